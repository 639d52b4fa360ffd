' Paints the signature picture box: a grid, sampled curves, optional gray overlay and white
' envelope curves, a red marker line and scale labels. The value in pbxSignature.Tag picks the
' layout. It is one of the ALL, TOTAL, LR, RR, LF or RF single charts, or, for any other Tag, a
' four-pane view with LR and RR on top and LF and RF below. Every layout plots samples 35 through
' 284 as 249 straight segments, reading form-level arrays, flags, Degree and the Capacity pair.
' Click_On_PBX is cleared after a paint completes, so a click position steers only the paint that
' follows it.
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every repaint of pbxSignature and draws everything onto e.Graphics, so each call
    ''' rebuilds the whole chart from the current form state. All the work sits in one Try. Any
    ''' exception, such as an array shorter than 285 elements or a y value outside the Int32 range,
    ''' stops drawing at that point and shows the exception in a message box, so it does not escape
    ''' the paint event.
    ''' </summary>
    Private Sub pbxSignature_Paint(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxSignature.Paint

        ' Sample index for the curve and envelope loops. It always runs 36 to 284, and each pass
        ' also reads loopindex - 1, so every array used here needs valid indices 35 through 284.
        Dim loopindex As Integer
        ' segment, count and dRightPaneOffset are Decimal, and 2.249D and 1.124D are Decimal literals,
        ' so the x products are exact Decimal values until Convert.ToSingle.
        Dim segment, count, dRightPaneOffset As Decimal
        ' Alias for e.Graphics. The Graphics object belongs to this paint event, so it should only
        ' be used inside this handler and not kept for later drawing.
        Dim localGraphicsControl As System.Drawing.Graphics
        ' Scratch y pixel values shared by every layout. Each curve segment needs a start y from
        ' sample loopindex - 1 and an end y from sample loopindex, and these variables hold such
        ' pairs. In the ALL and four-pane views, iLft/iRgt carry LR, iMid/iRight carry RR,
        ' iTop/iBottom carry LF and iLeft/iMiddle carry RF. The single views reuse whichever pair
        ' they need.
        Dim iLeft, iRight, iTop, iBottom, iMiddle As Integer
        ' Start and end y of the red iCCM segment. The TOTAL view also reuses this pair for its
        ' overlay and live curve, one after the other.
        Dim iCcmLeft, iCcmRight As Integer
        Dim iLft, iRgt, iMid As Integer
        ' Start and end y pairs for the four-pane envelopes. iTopLt/iBottomLt and iTopRt/iBottomRt
        ' hold the top-row LR and RR values on baseline 165. iTopLc/iBottomLc and iTopRc/iBottomRc
        ' hold the bottom-row LF and RF values on baseline 375. Each pass fills them with the high
        ' envelope, draws it, then overwrites them with the low envelope.
        Dim iTopLt, iBottomLt, iTopRt, iBottomRt As Integer
        Dim iTopLc, iBottomLc, iTopRc, iBottomRc As Integer
        ' Integer x of the red marker line. It comes from the cursor position right after a click,
        ' otherwise from Degree. It is computed in every branch but only drawn while
        ' cmdExitDetailScan is enabled.
        Dim iLeftDegree As Integer

        Try
            localGraphicsControl = e.Graphics

            ' Both x counters start at 0 on each paint. segment is advanced by the curve loop and
            ' count by the envelope loop. Only one layout branch runs per paint, so neither
            ' counter carries a position from one layout into another.
            segment = 0
            count = 0
            ' Horizontal shift of the right-hand column in the four-pane view. It equals the x of
            ' the white column divider, so RR and RF curves start on that divider.
            dRightPaneOffset = 280

            ' Capacity(0) sets the scale of the TOTAL view and Capacity(1) the scale of every
            ' other view. A zero in FileCapacity falls back to 800 or 200. After these two blocks
            ' neither capacity is zero, so divisors such as 240 / Capacity(1) are never zero
            ' during this paint.
            If FileCapacity(0) = 0 Then
                Capacity(0) = 800
            Else
                Capacity(0) = FileCapacity(0)
            End If
            If FileCapacity(1) = 0 Then
                Capacity(1) = 200
            Else
                Capacity(1) = FileCapacity(1)
            End If

            ' Tag is tested against each group value in turn and the first match picks the layout.
            ' A Tag equal to none of SE_ALL, SE_TOTAL, SE_LR, SE_RR, SE_LF or SE_RF falls through
            ' to the four-pane view in the final Else.
            If pbxSignature.Tag = eSENSING_ELEMENTS_GROUP.SE_ALL Then

                'draw all tonnage lines
                If Click_On_PBX = True Then
                    ' rel is the cursor's screen x minus the form's Left and the box's Left. Below
                    ' 4 it gives 1, above 544 it gives 541, and in between the marker sits 3 px
                    ' left of rel. The ranges meet without a jump: rel 4 gives 1, rel 544 gives
                    ' 541, and rel 200 gives 197.
                    If Cursor.Position.X - (Left + pbxSignature.Left) < 4 Then
                        iLeftDegree = 1
                    ElseIf Cursor.Position.X - (Left + pbxSignature.Left) > 544 Then
                        iLeftDegree = 541
                    Else
                        iLeftDegree = Cursor.Position.X - (Left + pbxSignature.Left) - 3
                    End If
                Else
                    ' Without a click the marker follows Degree. Curve sample s is drawn at x = (s
                    ' - 35) * 2.249 = s * 2.249 - 78.715, and the code subtracts 79 for that
                    ' offset. Degree 35 gives -0.285, rounded to 0, and Degree 284 gives 559.716,
                    ' rounded to 560: the two ends of the grid. Convert.ToInt32 rounds to the
                    ' nearest pixel, sending exact halves to the even neighbour.
                    iLeftDegree = Convert.ToInt32((Degree * 2.249D) - 79)
                End If

                ' Grid for the single-chart views: 13 horizontal lines every 30 px from y 30 to
                ' 390 across the 560 px width. They are drawn first so curves, marker and labels
                ' paint over them. The pens come from System.Drawing.Pens, which are shared
                ' objects and are never disposed here. All pixel sizes are written out in each
                ' branch, so resizing the chart means editing every copy.
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 30, 560, 30)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 60, 560, 60)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 90, 560, 90)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 120, 560, 120)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 150, 560, 150)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 180, 560, 180)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 210, 560, 210)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 240, 560, 240)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 270, 560, 270)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 300, 560, 300)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 330, 560, 330)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 360, 560, 360)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 390, 560, 390)
                ' Vertical grid: 13 lines every 40 px from x 40 to 520, each spanning the full 420
                ' px height.
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 40, 0, 40, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 80, 0, 80, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 120, 0, 120, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 160, 0, 160, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 200, 0, 200, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 240, 0, 240, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 280, 0, 280, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 320, 0, 320, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 360, 0, 360, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 400, 0, 400, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 440, 0, 440, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 480, 0, 480, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 520, 0, 520, 420)

                ' loopindex only picks samples; segment counts segments from 0, so x = segment *
                ' 2.249 starts at the left edge whatever the first index is. 249 segments * 2.249 =
                ' 560.0 px, the full grid width. Each pass draws from sample loopindex - 1 to
                ' loopindex, so sample 35 is read as the first start point.
                For loopindex = 36 To 284 Step 1

                    'draw the other OVERLAY lines
                    If bOverlay = True Then
                        ' Value v maps to y = 330 - v * 240 / Capacity(1). v = 0 lands on the y
                        ' 330 grid line and v = Capacity(1) on y 90, and each quarter of
                        ' Capacity(1) moves 60 px. With the default 200 that is 1.2 px per unit,
                        ' so v = 50 gives 330 - 60 = 270. Values above 1.25 * Capacity(1) go above
                        ' y 30, and negative values go below 330.
                        iLft = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayLRTonnage(loopindex - 1)) * (240 / Capacity(1)))) 'GET LR overlay y start
                        ' The end y reads sample loopindex and the next pass's start y reads the
                        ' same sample as loopindex - 1. Adjacent segments therefore meet at
                        ' exactly the same y, and the curve looks continuous.
                        iRgt = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayLRTonnage(loopindex)) * (240 / Capacity(1)))) 'GET LR overlay y end
                        iMid = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayRRTonnage(loopindex - 1)) * (240 / Capacity(1)))) 'GET RR overlay y start
                        iRight = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayRRTonnage(loopindex)) * (240 / Capacity(1)))) 'GET RR overlay y end
                        iTop = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayLFTonnage(loopindex - 1)) * (240 / Capacity(1)))) 'GET LF overlay y start
                        iBottom = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayLFTonnage(loopindex)) * (240 / Capacity(1)))) 'GET LF overlay y end
                        iLeft = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayRFTonnage(loopindex - 1)) * (240 / Capacity(1)))) 'GET RF overlay y start
                        iMiddle = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayRFTonnage(loopindex)) * (240 / Capacity(1)))) 'GET RF overlay y end
                        ' x runs from segment * 2.249 to (segment + 1) * 2.249; for segment = 10 that
                        ' is 22.49 to 24.739. Convert.ToSingle keeps the fraction, so consecutive
                        ' segments share an end point and leave no gaps. The y ends are whole pixels
                        ' because they were rounded to Integer above.
                        localGraphicsControl.DrawLine(System.Drawing.Pens.Gray, Convert.ToSingle(segment * 2.249D), Convert.ToSingle(iLft), Convert.ToSingle((segment + 1) * 2.249D), Convert.ToSingle(iRgt))
                        ' The overlay curves are drawn in gray before the live curves of the same
                        ' segment, so where both pass through the same pixels the coloured line
                        ' ends up on top.
                        localGraphicsControl.DrawLine(System.Drawing.Pens.Gray, Convert.ToSingle(segment * 2.249D), Convert.ToSingle(iMid), Convert.ToSingle((segment + 1) * 2.249D), Convert.ToSingle(iRight))
                        localGraphicsControl.DrawLine(System.Drawing.Pens.Gray, Convert.ToSingle(segment * 2.249D), Convert.ToSingle(iTop), Convert.ToSingle((segment + 1) * 2.249D), Convert.ToSingle(iBottom))
                        localGraphicsControl.DrawLine(System.Drawing.Pens.Gray, Convert.ToSingle(segment * 2.249D), Convert.ToSingle(iLeft), Convert.ToSingle((segment + 1) * 2.249D), Convert.ToSingle(iMiddle))
                    End If

                    'draw the OUTER
                    iLft = Convert.ToInt32(330 - (Convert.ToDouble(iOuterLRTonnage(loopindex - 1)) * (240 / Capacity(1))))
                    ' Convert.ToInt32 on the Double result throws OverflowException if a sample is
                    ' so large that y leaves the Int32 range. The Catch then reports it, and the
                    ' rest of this paint is skipped.
                    iRgt = Convert.ToInt32(330 - (Convert.ToDouble(iOuterLRTonnage(loopindex)) * (240 / Capacity(1))))
                    iMid = Convert.ToInt32(330 - (Convert.ToDouble(iOuterRRTonnage(loopindex - 1)) * (240 / Capacity(1))))
                    iRight = Convert.ToInt32(330 - (Convert.ToDouble(iOuterRRTonnage(loopindex)) * (240 / Capacity(1))))
                    iTop = Convert.ToInt32(330 - (Convert.ToDouble(iOuterLFTonnage(loopindex - 1)) * (240 / Capacity(1))))
                    iBottom = Convert.ToInt32(330 - (Convert.ToDouble(iOuterLFTonnage(loopindex)) * (240 / Capacity(1))))
                    iLeft = Convert.ToInt32(330 - (Convert.ToDouble(iOuterRFTonnage(loopindex - 1)) * (240 / Capacity(1))))
                    iMiddle = Convert.ToInt32(330 - (Convert.ToDouble(iOuterRFTonnage(loopindex)) * (240 / Capacity(1))))
                    ' Live-curve colours are violet for LR, cyan for RR, DodgerBlue for LF and
                    ' lime green for RF. Each single view and the four-pane view use the same
                    ' colour for the same group.
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Violet, Convert.ToSingle(segment * 2.249D), Convert.ToSingle(iLft), Convert.ToSingle((segment + 1) * 2.249D), Convert.ToSingle(iRgt))
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Cyan, Convert.ToSingle(segment * 2.249D), Convert.ToSingle(iMid), Convert.ToSingle((segment + 1) * 2.249D), Convert.ToSingle(iRight))
                    localGraphicsControl.DrawLine(System.Drawing.Pens.DodgerBlue, Convert.ToSingle(segment * 2.249D), Convert.ToSingle(iTop), Convert.ToSingle((segment + 1) * 2.249D), Convert.ToSingle(iBottom))
                    localGraphicsControl.DrawLine(System.Drawing.Pens.LimeGreen, Convert.ToSingle(segment * 2.249D), Convert.ToSingle(iLeft), Convert.ToSingle((segment + 1) * 2.249D), Convert.ToSingle(iMiddle))

                    'draw the CCM line
                    iCcmLeft = Convert.ToInt32(330 - (iCCM(loopindex - 1) * (240 / Capacity(1))))
                    iCcmRight = Convert.ToInt32(330 - (iCCM(loopindex) * (240 / Capacity(1))))
                    ' The red iCCM line is drawn last in each segment, so it lies over the overlay
                    ' and live curves wherever they cross.
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  Convert.ToSingle(segment * 2.249D), _
                                                  Convert.ToSingle(iCcmLeft), _
                                                  Convert.ToSingle((segment + 1) * 2.249D), _
                                                  Convert.ToSingle(iCcmRight))

                    ' segment advances once per segment and gives the x position. It is not reset,
                    ' so after this loop it stands at 249.
                    segment += 1 ' Increment segment  
                Next loopindex

                ' The marker is drawn after all curves so it lies on top. Its x is an Integer, so
                ' it snaps to whole pixels, unlike the fractional curve ends.
                If cmdExitDetailScan.Enabled = True Then
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  iLeftDegree, _
                                                  0, _
                                                  iLeftDegree, _
                                                  420)
                End If

                ' Scale labels sit 7 px above the grid line each names. 0 is at y 323 for the 330
                ' line. Then 0.25, 0.5, 0.75, 1 and 1.25 times Capacity(1) are at 263, 203, 143,
                ' 83 and 23, for the lines at 270, 210, 150, 90 and 30. They are drawn last so
                ' they remain readable over the curves.
                localGraphicsControl.DrawString("0", _
                                                 New Font("Arial", 10), _
                                                 Brushes.White, _
                                                 New PointF(0, 323))
                ' The product is turned into text by ToString with the current culture, so
                ' fractional capacities show decimals in that culture's format. With the default
                ' 200 the labels read 50, 100, 150, 200 and 250.
                localGraphicsControl.DrawString((Capacity(1) * 0.25).ToString, _
                                                 New Font("Arial", 10), _
                                                 Brushes.White, _
                                                 New PointF(0, 263))
                localGraphicsControl.DrawString((Capacity(1) * 0.5).ToString, _
                                                 New Font("Arial", 10), _
                                                 Brushes.White, _
                                                 New PointF(0, 203))
                localGraphicsControl.DrawString((Capacity(1) * 0.75).ToString, _
                                                 New Font("Arial", 10), _
                                                 Brushes.White, _
                                                 New PointF(0, 143))
                localGraphicsControl.DrawString((Capacity(1)).ToString, _
                                                New Font("Arial", 10), _
                                                Brushes.White, _
                                                New PointF(0, 83))
                localGraphicsControl.DrawString((Capacity(1) * 1.25).ToString, _
                                                New Font("Arial", 10), _
                                                Brushes.White, _
                                                New PointF(0, 23))
                ' Group caption at the top left, just right of the first vertical grid line at x
                ' 40, in a larger bold font than the scale labels.
                localGraphicsControl.DrawString("ALL", _
                                                New Font("Arial", 13, FontStyle.Bold), _
                                                Brushes.White, _
                                                New PointF(45, 12))

            ElseIf pbxSignature.Tag = eSENSING_ELEMENTS_GROUP.SE_TOTAL Then

                ' Same marker rules as the ALL view. The TOTAL chart uses the same 2.249 px
                ' segment width, so a given Degree marks the same sample column here.
                If Click_On_PBX = True Then
                    If Cursor.Position.X - (Left + pbxSignature.Left) < 4 Then
                        iLeftDegree = 1
                    ElseIf Cursor.Position.X - (Left + pbxSignature.Left) > 544 Then
                        iLeftDegree = 541
                    Else
                        iLeftDegree = Cursor.Position.X - (Left + pbxSignature.Left) - 3
                    End If
                Else
                    iLeftDegree = Convert.ToInt32((Degree * 2.249D) - 79)
                End If

                ' Grid identical to the ALL view. Only the curve scale and the labels differ in
                ' the TOTAL branch.
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 30, 560, 30)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 60, 560, 60)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 90, 560, 90)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 120, 560, 120)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 150, 560, 150)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 180, 560, 180)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 210, 560, 210)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 240, 560, 240)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 270, 560, 270)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 300, 560, 300)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 330, 560, 330)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 360, 560, 360)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 390, 560, 390)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 40, 0, 40, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 80, 0, 80, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 120, 0, 120, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 160, 0, 160, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 200, 0, 200, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 240, 0, 240, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 280, 0, 280, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 320, 0, 320, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 360, 0, 360, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 400, 0, 400, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 440, 0, 440, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 480, 0, 480, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 520, 0, 520, 420)

                ' TOTAL curve loop. Each pass draws up to three segments over the same x span: the
                ' gray overlay when bOverlay is set, the yellow live curve, and the red iCCM line.
                ' All are on the Capacity(0) scale.
                For loopindex = 36 To 284 Step 1

                    'draw the other OVERLAY lines
                    If bOverlay = True Then

                        ' The TOTAL scale is y = 330 - v * 960 / Capacity(0). With the default 800
                        ' that is 1.2 px per unit, so v = 100 lands at 330 - 120 = 210. iCcmLeft
                        ' and iCcmRight serve the overlay, the live curve and iCCM in turn, so
                        ' each pair must be set right before the DrawLine that uses it.
                        iCcmLeft = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayTotalTonnage(loopindex - 1)) * (960 / Capacity(0))))
                        iCcmRight = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayTotalTonnage(loopindex)) * (960 / Capacity(0))))
                        localGraphicsControl.DrawLine(Pens.Gray, _
                                                      Convert.ToSingle(segment * 2.249D), _
                                                      Convert.ToSingle(iCcmLeft), _
                                                      Convert.ToSingle((segment + 1) * 2.249D), _
                                                      Convert.ToSingle(iCcmRight))

                    End If

                    'draw the OUTER
                    iCcmLeft = Convert.ToInt32(330 - (Convert.ToDouble(iOuterTotalTonnage(loopindex - 1)) * (960 / Capacity(0))))
                    ' This overwrites the overlay y values from just above. The overlay segment
                    ' has already been drawn, so only the live total curve uses these.
                    iCcmRight = Convert.ToInt32(330 - (Convert.ToDouble(iOuterTotalTonnage(loopindex)) * (960 / Capacity(0))))
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Yellow, _
                                                  Convert.ToSingle(segment * 2.249D), _
                                                  Convert.ToSingle(iCcmLeft), _
                                                  Convert.ToSingle((segment + 1) * 2.249D), _
                                                  Convert.ToSingle(iCcmRight))

                    'draw the CCM line
                    iCcmLeft = Convert.ToInt32(330 - (iCCM(loopindex - 1) * (960 / Capacity(0))))
                    ' In this view iCCM shares the 960 / Capacity(0) scale, so it is plotted on
                    ' the same axis as the total curve rather than on the per-group scale.
                    iCcmRight = Convert.ToInt32(330 - (iCCM(loopindex) * (960 / Capacity(0))))
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  Convert.ToSingle(segment * 2.249D), _
                                                  Convert.ToSingle(iCcmLeft), _
                                                  Convert.ToSingle((segment + 1) * 2.249D), _
                                                  Convert.ToSingle(iCcmRight))

                    ' segment is advanced only after all three lines, so the overlay, live curve
                    ' and iCCM of one pass cover the same x span.
                    segment += 1

                Next loopindex


                'draw the ENVELOPES
                If bEnvelope = True Then

                    ' count restarts x at 0 because segment already stands at 249 after the curve
                    ' loop. Reusing segment would put the first envelope point at 249 * 2.249 = 560,
                    ' past the right edge.
                    For loopindex = 36 To 284 Step 1

                        'draw the OUTER ENVELOPE
                        iTop = Convert.ToInt32(330 - (iOuterHighEnvTotalTonnage(loopindex - 1) * (960 / Capacity(0))))
                        ' The high and low envelopes are two white polylines using the same y
                        ' formula as the live curve. Because y falls as the value rises, a curve
                        ' point lies between the two white lines on screen exactly when its value
                        ' lies between the two envelope values.
                        iBottom = Convert.ToInt32(330 - (iOuterHighEnvTotalTonnage(loopindex) * (960 / Capacity(0))))
                        ' x comes from count, which starts at 0 like segment did. Envelope sample
                        ' s is therefore drawn at the same x as curve sample s, namely (s - 35) *
                        ' 2.249.
                        localGraphicsControl.DrawLine(Pens.White, _
                                                      Convert.ToSingle(count * 2.249D), _
                                                      Convert.ToSingle(iTop), _
                                                      Convert.ToSingle((count + 1) * 2.249D), _
                                                      Convert.ToSingle(iBottom))

                        ' The low envelope reuses iTop and iBottom. The high-envelope DrawLine
                        ' above has already used the previous values, so overwriting them here
                        ' loses nothing.
                        iTop = Convert.ToInt32(330 - (iOuterLowEnvTotalTonnage(loopindex - 1) * (960 / Capacity(0))))
                        iBottom = Convert.ToInt32(330 - (iOuterLowEnvTotalTonnage(loopindex) * (960 / Capacity(0))))
                        localGraphicsControl.DrawLine(Pens.White, _
                                                      Convert.ToSingle(count * 2.249D), _
                                                      Convert.ToSingle(iTop), _
                                                      Convert.ToSingle((count + 1) * 2.249D), _
                                                      Convert.ToSingle(iBottom))

                        ' count is not reset after this loop and ends at 249. It is used again
                        ' only on the next paint, which sets it back to 0.
                        count += 1 ' Increment count  
                    Next loopindex

                End If

                ' Drawn after the envelopes, so the red marker stays visible over the white
                ' envelope lines.
                If cmdExitDetailScan.Enabled = True Then
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  iLeftDegree, _
                                                  0, _
                                                  iLeftDegree, _
                                                  420)
                End If

                ' TOTAL labels use Capacity(0) but sit at the same y rows and in the same font as
                ' the labels of the other single views.
                localGraphicsControl.DrawString("0", _
                                                     New Font("Arial", 10), _
                                                     Brushes.White, _
                                                     New PointF(0, 323))
                localGraphicsControl.DrawString((Capacity(0) * 0.25).ToString, _
                                                     New Font("Arial", 10), _
                                                     Brushes.White, _
                                                     New PointF(0, 263))
                localGraphicsControl.DrawString((Capacity(0) * 0.5).ToString, _
                                                     New Font("Arial", 10), _
                                                     Brushes.White, _
                                                     New PointF(0, 203))
                localGraphicsControl.DrawString((Capacity(0) * 0.75).ToString, _
                                                     New Font("Arial", 10), _
                                                     Brushes.White, _
                                                     New PointF(0, 143))
                localGraphicsControl.DrawString((Capacity(0)).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 83))
                localGraphicsControl.DrawString((Capacity(0) * 1.25).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 23))
                ' Caption for the TOTAL chart, at the same spot as every single-view caption.
                localGraphicsControl.DrawString("TOTAL", _
                                                New Font("Arial", 13, FontStyle.Bold), _
                                                Brushes.White, _
                                                New PointF(45, 12))


            ElseIf pbxSignature.Tag = eSENSING_ELEMENTS_GROUP.SE_LR Then

                ' After a click the marker is clamped to x 1 through 541, so it stays inside the
                ' 560 px grid. Without a click the Degree mapping is the same as in the ALL view.
                If Click_On_PBX = True Then
                    If Cursor.Position.X - (Left + pbxSignature.Left) < 4 Then
                        iLeftDegree = 1
                    ElseIf Cursor.Position.X - (Left + pbxSignature.Left) > 544 Then
                        iLeftDegree = 541
                    Else
                        iLeftDegree = Cursor.Position.X - (Left + pbxSignature.Left) - 3
                    End If
                Else
                    iLeftDegree = Convert.ToInt32((Degree * 2.249D) - 79)
                End If

                ' Grid identical to the other single views. Only the four-pane view draws its own
                ' finer grid.
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 30, 560, 30)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 60, 560, 60)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 90, 560, 90)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 120, 560, 120)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 150, 560, 150)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 180, 560, 180)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 210, 560, 210)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 240, 560, 240)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 270, 560, 270)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 300, 560, 300)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 330, 560, 330)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 360, 560, 360)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 390, 560, 390)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 40, 0, 40, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 80, 0, 80, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 120, 0, 120, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 160, 0, 160, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 200, 0, 200, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 240, 0, 240, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 280, 0, 280, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 320, 0, 320, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 360, 0, 360, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 400, 0, 400, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 440, 0, 440, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 480, 0, 480, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 520, 0, 520, 420)

                ' LR view: each pass draws only the LR overlay, the violet LR curve and iCCM, all
                ' on the 240 / Capacity(1) scale.
                For loopindex = 36 To 284 Step 1

                    'draw the other OVERLAY lines
                    If bOverlay = True Then
                        ' Same 330 - v * 240 / Capacity(1) mapping as the ALL view, so an LR value
                        ' sits at the same height here as it does in the ALL chart.
                        iLft = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayLRTonnage(loopindex - 1)) * (240 / Capacity(1)))) 'GET LR overlay y start
                        iRgt = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayLRTonnage(loopindex)) * (240 / Capacity(1)))) 'GET LR overlay y end
                        localGraphicsControl.DrawLine(Pens.Gray, _
                                                      Convert.ToSingle(segment * 2.249D), _
                                                      Convert.ToSingle(iLft), _
                                                      Convert.ToSingle((segment + 1) * 2.249D), _
                                                      Convert.ToSingle(iRgt))
                    End If

                    'draw the OUTER
                    iLft = Convert.ToInt32(330 - (Convert.ToDouble(iOuterLRTonnage(loopindex - 1)) * (240 / Capacity(1))))
                    ' iLft and iRgt now take the live LR values. The overlay segment drawn from
                    ' their previous values is already on the screen.
                    iRgt = Convert.ToInt32(330 - (Convert.ToDouble(iOuterLRTonnage(loopindex)) * (240 / Capacity(1))))
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Violet, _
                                                  Convert.ToSingle(segment * 2.249D), _
                                                  Convert.ToSingle(iLft), _
                                                  Convert.ToSingle((segment + 1) * 2.249D), _
                                                  Convert.ToSingle(iRgt))

                    'draw the CCM line
                    iCcmLeft = Convert.ToInt32(330 - (iCCM(loopindex - 1) * (240 / Capacity(1))))
                    ' iCCM is drawn in every single view. Here it shares the LR scale, so it can
                    ' be read against the LR curve directly.
                    iCcmRight = Convert.ToInt32(330 - (iCCM(loopindex) * (240 / Capacity(1))))
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  Convert.ToSingle(segment * 2.249D), _
                                                  Convert.ToSingle(iCcmLeft), _
                                                  Convert.ToSingle((segment + 1) * 2.249D), _
                                                  Convert.ToSingle(iCcmRight))

                    ' One step per pass. After 249 passes segment is 249, and the last segment
                    ' spans 248 * 2.249 = 557.752 to 249 * 2.249 = 560.001 px.
                    segment += 1

                Next loopindex


                'draw the ENVELOPES
                If bEnvelope = True Then

                    ' count starts at 0 here for the same reason as in the total view: segment has
                    ' already reached 249.
                    For loopindex = 36 To 284 Step 1

                        'draw the OUTER ENVELOPE
                        iTop = Convert.ToInt32(330 - (iOuterHighEnvLRTonnage(loopindex - 1) * (240 / Capacity(1))))
                        ' LR high envelope, scaled exactly like the LR curve so both can be
                        ' compared directly on screen.
                        iBottom = Convert.ToInt32(330 - (iOuterHighEnvLRTonnage(loopindex) * (240 / Capacity(1))))
                        localGraphicsControl.DrawLine(System.Drawing.Pens.White, _
                                                      Convert.ToSingle(count * 2.249D), _
                                                      Convert.ToSingle(iTop), _
                                                      Convert.ToSingle((count + 1) * 2.249D), _
                                                      Convert.ToSingle(iBottom))

                        ' LR low envelope, drawn in the same white as the high one. The two are
                        ' told apart only by their position.
                        iTop = Convert.ToInt32(330 - (iOuterLowEnvLRTonnage(loopindex - 1) * (240 / Capacity(1))))
                        iBottom = Convert.ToInt32(330 - (iOuterLowEnvLRTonnage(loopindex) * (240 / Capacity(1))))
                        localGraphicsControl.DrawLine(System.Drawing.Pens.White, _
                                                      Convert.ToSingle(count * 2.249D), _
                                                      Convert.ToSingle(iTop), _
                                                      Convert.ToSingle((count + 1) * 2.249D), _
                                                      Convert.ToSingle(iBottom))

                        ' count sets the x for the envelope segments only, and steps once per
                        ' sample like segment in the curve loop.
                        count += 1 ' Increment count  
                    Next loopindex

                End If

                ' Marker over curves and envelopes, drawn only while cmdExitDetailScan is enabled.
                If cmdExitDetailScan.Enabled = True Then
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  iLeftDegree, _
                                                  0, _
                                                  iLeftDegree, _
                                                  420)
                End If

                ' LR scale labels, 7 px above the grid lines they name, from 0 at y 323 to 1.25 *
                ' Capacity(1) at y 23.
                localGraphicsControl.DrawString("0", _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 323))
                localGraphicsControl.DrawString((Capacity(1) * 0.25).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 263))
                localGraphicsControl.DrawString((Capacity(1) * 0.5).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 203))
                localGraphicsControl.DrawString((Capacity(1) * 0.75).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 143))
                localGraphicsControl.DrawString((Capacity(1)).ToString, _
                                                   New Font("Arial", 10), _
                                                   Brushes.White, _
                                                   New PointF(0, 83))
                localGraphicsControl.DrawString((Capacity(1) * 1.25).ToString, _
                                                   New Font("Arial", 10), _
                                                   Brushes.White, _
                                                   New PointF(0, 23))
                ' Caption naming the group plotted in this branch.
                localGraphicsControl.DrawString("LR", _
                                                New Font("Arial", 13, FontStyle.Bold), _
                                                Brushes.White, _
                                                New PointF(45, 12))

            ElseIf pbxSignature.Tag = eSENSING_ELEMENTS_GROUP.SE_RR Then

                ' The marker rules are written out separately in every branch. A change to the
                ' clamping or to the Degree offset has to be made in all five single-view copies
                ' and in the four-pane version.
                If Click_On_PBX = True Then
                    If Cursor.Position.X - (Left + pbxSignature.Left) < 4 Then
                        iLeftDegree = 1
                    ElseIf Cursor.Position.X - (Left + pbxSignature.Left) > 544 Then
                        iLeftDegree = 541
                    Else
                        iLeftDegree = Cursor.Position.X - (Left + pbxSignature.Left) - 3
                    End If
                Else
                    iLeftDegree = Convert.ToInt32((Degree * 2.249D) - 79)
                End If


                ' Grid identical to the other single views.
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 30, 560, 30)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 60, 560, 60)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 90, 560, 90)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 120, 560, 120)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 150, 560, 150)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 180, 560, 180)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 210, 560, 210)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 240, 560, 240)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 270, 560, 270)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 300, 560, 300)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 330, 560, 330)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 360, 560, 360)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 390, 560, 390)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 40, 0, 40, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 80, 0, 80, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 120, 0, 120, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 160, 0, 160, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 200, 0, 200, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 240, 0, 240, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 280, 0, 280, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 320, 0, 320, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 360, 0, 360, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 400, 0, 400, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 440, 0, 440, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 480, 0, 480, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 520, 0, 520, 420)


                ' The RR view mirrors the LR view but uses the iMid/iRight pair and cyan for the
                ' live curve.
                For loopindex = 36 To 284 Step 1

                    'draw the other OVERLAY lines
                    If bOverlay = True Then
                        ' iMid and iRight hold RR y values here, just as they do in the ALL view.
                        iMid = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayRRTonnage(loopindex - 1)) * (240 / Capacity(1)))) 'GET RR overlay y start
                        iRight = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayRRTonnage(loopindex)) * (240 / Capacity(1)))) 'GET RR overlay y end
                        localGraphicsControl.DrawLine(Pens.Gray, _
                                                      Convert.ToSingle(segment * 2.249D), _
                                                      Convert.ToSingle(iMid), _
                                                      Convert.ToSingle((segment + 1) * 2.249D), _
                                                      Convert.ToSingle(iRight))
                    End If

                    'draw the OUTER
                    iMid = Convert.ToInt32(330 - (Convert.ToDouble(iOuterRRTonnage(loopindex - 1)) * (240 / Capacity(1))))
                    ' Live RR values replace the overlay values in the same pair once the gray
                    ' overlay segment has been drawn.
                    iRight = Convert.ToInt32(330 - (Convert.ToDouble(iOuterRRTonnage(loopindex)) * (240 / Capacity(1))))
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Cyan, _
                                                  Convert.ToSingle(segment * 2.249D), _
                                                  Convert.ToSingle(iMid), _
                                                  Convert.ToSingle((segment + 1) * 2.249D), _
                                                  Convert.ToSingle(iRight))

                    'draw the CCM line
                    iCcmLeft = Convert.ToInt32(330 - (iCCM(loopindex - 1) * (240 / Capacity(1))))
                    ' iCCM on the RR scale, 240 / Capacity(1), the same scale the other per-group
                    ' views use.
                    iCcmRight = Convert.ToInt32(330 - (iCCM(loopindex) * (240 / Capacity(1))))
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  Convert.ToSingle(segment * 2.249D), _
                                                  Convert.ToSingle(iCcmLeft), _
                                                  Convert.ToSingle((segment + 1) * 2.249D), _
                                                  Convert.ToSingle(iCcmRight))

                    ' Keeps curve x in step with the sample index, so sample s always maps to (s -
                    ' 35) * 2.249.
                    segment += 1

                Next loopindex


                'draw the ENVELOPES
                If bEnvelope = True Then

                    ' RR envelopes run over the same 36 to 284 range as the curve loop, so each
                    ' envelope segment spans the x range of the matching curve segment.
                    For loopindex = 36 To 284 Step 1

                        'draw the OUTER ENVELOPE
                        iTop = Convert.ToInt32(330 - (iOuterHighEnvRRTonnage(loopindex - 1) * (240 / Capacity(1))))
                        ' RR high envelope on the same scale as the cyan RR curve.
                        iBottom = Convert.ToInt32(330 - (iOuterHighEnvRRTonnage(loopindex) * (240 / Capacity(1))))
                        localGraphicsControl.DrawLine(System.Drawing.Pens.White, _
                                                      Convert.ToSingle(count * 2.249D), _
                                                      Convert.ToSingle(iTop), _
                                                      Convert.ToSingle((count + 1) * 2.249D), _
                                                      Convert.ToSingle(iBottom))

                        ' RR low envelope, overwriting iTop and iBottom right after the high
                        ' envelope used them.
                        iTop = Convert.ToInt32(330 - (iOuterLowEnvRRTonnage(loopindex - 1) * (240 / Capacity(1))))
                        iBottom = Convert.ToInt32(330 - (iOuterLowEnvRRTonnage(loopindex) * (240 / Capacity(1))))
                        localGraphicsControl.DrawLine(System.Drawing.Pens.White, _
                                                      Convert.ToSingle(count * 2.249D), _
                                                      Convert.ToSingle(iTop), _
                                                      Convert.ToSingle((count + 1) * 2.249D), _
                                                      Convert.ToSingle(iBottom))

                        ' count ends at 249 here too and is reset only on the next paint.
                        count += 1 ' Increment count  
                    Next loopindex

                End If

                ' RR marker, drawn after the envelopes so it is not covered by them.
                If cmdExitDetailScan.Enabled = True Then
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  iLeftDegree, _
                                                  0, _
                                                  iLeftDegree, _
                                                  420)
                End If

                ' RR labels at the same rows and values as the LR view, since both use
                ' Capacity(1).
                localGraphicsControl.DrawString("0", _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 323))
                localGraphicsControl.DrawString((Capacity(1) * 0.25).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 263))
                localGraphicsControl.DrawString((Capacity(1) * 0.5).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 203))
                localGraphicsControl.DrawString((Capacity(1) * 0.75).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 143))

                localGraphicsControl.DrawString((Capacity(1)).ToString, _
                                                           New Font("Arial", 10), _
                                                           Brushes.White, _
                                                           New PointF(0, 83))
                localGraphicsControl.DrawString((Capacity(1) * 1.25).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 23))


                ' Caption naming the group plotted in this branch.
                localGraphicsControl.DrawString("RR", _
                                                New Font("Arial", 13, FontStyle.Bold), _
                                                Brushes.White, _
                                                New PointF(45, 12))

            ElseIf pbxSignature.Tag = eSENSING_ELEMENTS_GROUP.SE_LF Then
                ' Marker placement for the LF view, using the same clamp and Degree mapping as the
                ' other single views.
                If Click_On_PBX = True Then
                    If Cursor.Position.X - (Left + pbxSignature.Left) < 4 Then
                        iLeftDegree = 1
                    ElseIf Cursor.Position.X - (Left + pbxSignature.Left) > 544 Then
                        iLeftDegree = 541
                    Else
                        iLeftDegree = Cursor.Position.X - (Left + pbxSignature.Left) - 3
                    End If
                Else
                    iLeftDegree = Convert.ToInt32((Degree * 2.249D) - 79)
                End If

                ' Grid identical to the other single views.
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 30, 560, 30)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 60, 560, 60)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 90, 560, 90)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 120, 560, 120)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 150, 560, 150)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 180, 560, 180)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 210, 560, 210)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 240, 560, 240)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 270, 560, 270)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 300, 560, 300)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 330, 560, 330)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 360, 560, 360)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 390, 560, 390)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 40, 0, 40, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 80, 0, 80, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 120, 0, 120, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 160, 0, 160, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 200, 0, 200, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 240, 0, 240, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 280, 0, 280, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 320, 0, 320, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 360, 0, 360, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 400, 0, 400, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 440, 0, 440, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 480, 0, 480, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 520, 0, 520, 420)


                ' The LF view draws the LF overlay, the DodgerBlue LF curve and iCCM, using the
                ' iTop/iBottom pair for both the overlay and the live curve.
                For loopindex = 36 To 284 Step 1


                    'draw the other OVERLAY lines
                    If bOverlay = True Then
                        ' The LF overlay y uses the 330 baseline and 240 / Capacity(1), so it
                        ' lines up with the ALL view's LF curve.
                        iTop = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayLFTonnage(loopindex - 1)) * (240 / Capacity(1)))) 'GET LF overlay y start
                        iBottom = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayLFTonnage(loopindex)) * (240 / Capacity(1)))) 'GET LF overlay y end
                        localGraphicsControl.DrawLine(Pens.Gray, _
                                                      Convert.ToSingle(segment * 2.249D), _
                                                      Convert.ToSingle(iTop), _
                                                      Convert.ToSingle((segment + 1) * 2.249D), _
                                                      Convert.ToSingle(iBottom))

                    End If

                    'draw the OUTER
                    iTop = Convert.ToInt32(330 - (Convert.ToDouble(iOuterLFTonnage(loopindex - 1)) * (240 / Capacity(1))))
                    iBottom = Convert.ToInt32(330 - (Convert.ToDouble(iOuterLFTonnage(loopindex)) * (240 / Capacity(1))))
                    ' Live LF segment, drawn after the gray overlay so the blue line stays on top.
                    localGraphicsControl.DrawLine(System.Drawing.Pens.DodgerBlue, _
                                                  Convert.ToSingle(segment * 2.249D), _
                                                  Convert.ToSingle(iTop), _
                                                  Convert.ToSingle((segment + 1) * 2.249D), _
                                                  Convert.ToSingle(iBottom))

                    'draw the CCM line
                    iCcmLeft = Convert.ToInt32(330 - (iCCM(loopindex - 1) * (240 / Capacity(1))))
                    ' iCCM on the LF scale. Its pair is separate from iTop/iBottom, so the LF
                    ' values are untouched.
                    iCcmRight = Convert.ToInt32(330 - (iCCM(loopindex) * (240 / Capacity(1))))
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  Convert.ToSingle(segment * 2.249D), _
                                                  Convert.ToSingle(iCcmLeft), _
                                                  Convert.ToSingle((segment + 1) * 2.249D), _
                                                  Convert.ToSingle(iCcmRight))
                    ' Step to the next 2.249 px column. The loop always finishes with segment at
                    ' 249.
                    segment += 1

                Next loopindex


                'draw the ENVELOPES
                If bEnvelope = True Then


                    ' LF envelopes, drawn after every curve so the white lines lie over the blue
                    ' and red lines.
                    For loopindex = 36 To 284 Step 1

                        'draw the OUTER ENVELOPE
                        iTop = Convert.ToInt32(330 - (iOuterHighEnvLFTonnage(loopindex - 1) * (240 / Capacity(1))))
                        ' LF high envelope on the same scale as the LF curve.
                        iBottom = Convert.ToInt32(330 - (iOuterHighEnvLFTonnage(loopindex) * (240 / Capacity(1))))
                        localGraphicsControl.DrawLine(System.Drawing.Pens.White, _
                                                      Convert.ToSingle(count * 2.249D), _
                                                      Convert.ToSingle(iTop), _
                                                      Convert.ToSingle((count + 1) * 2.249D), _
                                                      Convert.ToSingle(iBottom))

                        ' LF low envelope, reusing iTop and iBottom after the high envelope has
                        ' been drawn.
                        iTop = Convert.ToInt32(330 - (iOuterLowEnvLFTonnage(loopindex - 1) * (240 / Capacity(1))))
                        iBottom = Convert.ToInt32(330 - (iOuterLowEnvLFTonnage(loopindex) * (240 / Capacity(1))))
                        localGraphicsControl.DrawLine(System.Drawing.Pens.White, _
                                                      Convert.ToSingle(count * 2.249D), _
                                                      Convert.ToSingle(iTop), _
                                                      Convert.ToSingle((count + 1) * 2.249D), _
                                                      Convert.ToSingle(iBottom))

                        ' count steps once per sample, so envelope sample s lands at the same x as
                        ' curve sample s.
                        count += 1 ' Increment count  
                    Next loopindex

                End If

                ' LF marker, drawn only while cmdExitDetailScan is enabled.
                If cmdExitDetailScan.Enabled = True Then
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  iLeftDegree, _
                                                  0, _
                                                  iLeftDegree, _
                                                  420)
                End If

                ' LF labels at the shared single-view rows, multiples of Capacity(1).
                localGraphicsControl.DrawString("0", _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 323))
                localGraphicsControl.DrawString((Capacity(1) * 0.25).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 263))
                localGraphicsControl.DrawString((Capacity(1) * 0.5).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 203))
                localGraphicsControl.DrawString((Capacity(1) * 0.75).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 143))

                localGraphicsControl.DrawString((Capacity(1)).ToString, _
                                                           New Font("Arial", 10), _
                                                           Brushes.White, _
                                                           New PointF(0, 83))
                localGraphicsControl.DrawString((Capacity(1) * 1.25).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 23))
                ' Caption naming the group plotted in this branch.
                localGraphicsControl.DrawString("LF", _
                                                New Font("Arial", 13, FontStyle.Bold), _
                                                Brushes.White, _
                                                New PointF(45, 12))

            ElseIf pbxSignature.Tag = eSENSING_ELEMENTS_GROUP.SE_RF Then


                ' Marker placement for the RF view, identical to the other single views.
                If Click_On_PBX = True Then
                    If Cursor.Position.X - (Left + pbxSignature.Left) < 4 Then
                        iLeftDegree = 1
                    ElseIf Cursor.Position.X - (Left + pbxSignature.Left) > 544 Then
                        iLeftDegree = 541
                    Else
                        iLeftDegree = Cursor.Position.X - (Left + pbxSignature.Left) - 3
                    End If
                Else
                    iLeftDegree = Convert.ToInt32((Degree * 2.249D) - 79)
                End If

                ' Grid identical to the other single views.
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 30, 560, 30)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 60, 560, 60)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 90, 560, 90)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 120, 560, 120)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 150, 560, 150)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 180, 560, 180)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 210, 560, 210)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 240, 560, 240)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 270, 560, 270)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 300, 560, 300)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 330, 560, 330)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 360, 560, 360)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 0, 390, 560, 390)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 40, 0, 40, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 80, 0, 80, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 120, 0, 120, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 160, 0, 160, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 200, 0, 200, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 240, 0, 240, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 280, 0, 280, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 320, 0, 320, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 360, 0, 360, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 400, 0, 400, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 440, 0, 440, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 480, 0, 480, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DimGray, 520, 0, 520, 420)


                ' The RF view draws the RF overlay, the lime-green RF curve and iCCM. Like the LF
                ' view it uses iTop/iBottom for its curve values.
                For loopindex = 36 To 284 Step 1

                    If bOverlay = True Then
                        ' The RF overlay y uses the single-view scale, 330 - v * 240 /
                        ' Capacity(1).
                        iTop = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayRFTonnage(loopindex - 1)) * (240 / Capacity(1))))
                        iBottom = Convert.ToInt32(330 - (Convert.ToDouble(iOuterOverlayRFTonnage(loopindex)) * (240 / Capacity(1))))
                        localGraphicsControl.DrawLine(Pens.Gray, _
                                                      Convert.ToSingle(segment * 2.249D), _
                                             Convert.ToSingle(iTop), _
                                             Convert.ToSingle((segment + 1) * 2.249D), _
                                             Convert.ToSingle(iBottom))

                    End If
                    'draw the OUTER
                    iTop = Convert.ToInt32(330 - (Convert.ToDouble(iOuterRFTonnage(loopindex - 1)) * (240 / Capacity(1))))
                    ' Live RF values replace the overlay values in iTop and iBottom, which have
                    ' already been drawn.
                    iBottom = Convert.ToInt32(330 - (Convert.ToDouble(iOuterRFTonnage(loopindex)) * (240 / Capacity(1))))
                    ' Lime green for RF, the same colour the ALL and four-pane views use for RF.
                    localGraphicsControl.DrawLine(System.Drawing.Pens.LimeGreen, _
                                                  Convert.ToSingle(segment * 2.249D), _
                                                  Convert.ToSingle(iTop), _
                                                  Convert.ToSingle((segment + 1) * 2.249D), _
                                                  Convert.ToSingle(iBottom))

                    'draw the CCM line
                    iCcmLeft = Convert.ToInt32(330 - (iCCM(loopindex - 1) * (240 / Capacity(1))))
                    ' iCCM on the RF scale.
                    iCcmRight = Convert.ToInt32(330 - (iCCM(loopindex) * (240 / Capacity(1))))
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  Convert.ToSingle(segment * 2.249D), _
                                                  Convert.ToSingle(iCcmLeft), _
                                                  Convert.ToSingle((segment + 1) * 2.249D), _
                                                  Convert.ToSingle(iCcmRight))

                    ' One 2.249 px step per sample. The last segment ends at 560.001 px, the
                    ' grid's right edge.
                    segment += 1

                Next loopindex


                ' Envelopes only when bEnvelope is set. Each is a pair of white lines around the
                ' RF curve.
                If bEnvelope = True Then
                    For loopindex = 36 To 284 Step 1

                        'draw the OUTER TOP ENVELOPE
                        iTop = Convert.ToInt32(330 - (iOuterHighEnvRFTonnage(loopindex - 1) * (240 / Capacity(1))))
                        ' RF high envelope, scaled like the RF curve.
                        iBottom = Convert.ToInt32(330 - (iOuterHighEnvRFTonnage(loopindex) * (240 / Capacity(1))))
                        localGraphicsControl.DrawLine(Pens.White, _
                                                      Convert.ToSingle(count * 2.249D), _
                                                      Convert.ToSingle(iTop), _
                                                      Convert.ToSingle((count + 1) * 2.249D), _
                                                      Convert.ToSingle(iBottom))

                        'draw the OUTER LOW ENVELOPE
                        iTop = Convert.ToInt32(330 - (iOuterLowEnvRFTonnage(loopindex - 1) * (240 / Capacity(1))))
                        ' RF low envelope, reusing iTop and iBottom after the high envelope
                        ' segment has been drawn.
                        iBottom = Convert.ToInt32(330 - (iOuterLowEnvRFTonnage(loopindex) * (240 / Capacity(1))))
                        localGraphicsControl.DrawLine(Pens.White, _
                                                      Convert.ToSingle(count * 2.249D), _
                                                      Convert.ToSingle(iTop), _
                                                      Convert.ToSingle((count + 1) * 2.249D), _
                                                      Convert.ToSingle(iBottom))

                        ' count advances with loopindex and ends at 249.
                        count += 1 ' Increment count  
                    Next loopindex

                End If

                ' RF marker, on top of curves and envelopes.
                If cmdExitDetailScan.Enabled = True Then
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  iLeftDegree, _
                                                  0, _
                                                  iLeftDegree, _
                                                  420)
                End If
                ' RF labels, the same multiples of Capacity(1) as the other per-group views.
                localGraphicsControl.DrawString("0", _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 323))
                localGraphicsControl.DrawString((Capacity(1) * 0.25).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 263))
                localGraphicsControl.DrawString((Capacity(1) * 0.5).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 203))
                localGraphicsControl.DrawString((Capacity(1) * 0.75).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 143))
                localGraphicsControl.DrawString((Capacity(1)).ToString, _
                                                           New Font("Arial", 10), _
                                                           Brushes.White, _
                                                           New PointF(0, 83))
                localGraphicsControl.DrawString((Capacity(1) * 1.25).ToString, _
                                                    New Font("Arial", 10), _
                                                    Brushes.White, _
                                                    New PointF(0, 23))

                ' Caption naming the group plotted in this branch.
                localGraphicsControl.DrawString("RF", _
                                                New Font("Arial", 13, FontStyle.Bold), _
                                                Brushes.White, _
                                                New PointF(45, 12))

            Else

                ' Four-pane marker. rel below 4 gives 0 and rel above 544 gives 284. rel from 4
                ' through 284 is used as is. rel from 285 through 544 has 284 taken off, which
                ' folds a click in the right column back onto a left-column x. For example, rel
                ' 100 gives 100 and rel 400 gives 116.
                If Click_On_PBX = True Then
                    'If clicked on pbx
                    If Cursor.Position.X - (Left + pbxSignature.Left) < 4 Then
                        iLeftDegree = 0
                    ElseIf Cursor.Position.X - (Left + pbxSignature.Left) > 544 Then
                        iLeftDegree = 284
                    ElseIf Cursor.Position.X - (Left + pbxSignature.Left) >= 4 And Cursor.Position.X - (Left + pbxSignature.Left) < 285 Then
                        iLeftDegree = Cursor.Position.X - (Left + pbxSignature.Left)
                    Else
                        iLeftDegree = Cursor.Position.X - (Left + pbxSignature.Left) - 284
                    End If
                Else
                    ' Degree mapping for the half-width columns: sample s is drawn at (s - 35) *
                    ' 1.124 = s * 1.124 - 39.34, and the code subtracts 39. Degree 35 gives 0.34,
                    ' rounded to 0, and Degree 284 gives 280.216, rounded to 280, spanning one
                    ' column.
                    iLeftDegree = Convert.ToInt32((Degree * 1.124D) - 39)
                End If

                ' Finer grid: horizontal lines every 15 px from 15 to 405 and vertical lines every
                ' 40 px. White lines at y 210 and x 280 split the 560 x 420 box into four 280 x
                ' 210 panes, each with its own axis.
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 15, 560, 15)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 30, 560, 30)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 45, 560, 45)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 60, 560, 60)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 75, 560, 75)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 90, 560, 90)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 105, 560, 105)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 120, 560, 120)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 135, 560, 135)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 150, 560, 150)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 165, 560, 165)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 180, 560, 180)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 195, 560, 195)
                ' White horizontal divider between the top row (LR, RR) and the bottom row (LF,
                ' RF).
                localGraphicsControl.DrawLine(System.Drawing.Pens.White, 0, 210, 560, 210)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 225, 560, 225)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 240, 560, 240)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 255, 560, 255)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 270, 560, 270)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 285, 560, 285)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 300, 560, 300)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 315, 560, 315)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 330, 560, 330)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 345, 560, 345)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 360, 560, 360)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 375, 560, 375)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 390, 560, 390)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 0, 405, 560, 405)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 40, 0, 40, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 80, 0, 80, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 120, 0, 120, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 160, 0, 160, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 200, 0, 200, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 240, 0, 240, 420)
                ' White vertical divider. dRightPaneOffset equals this x, so the right-column
                ' curves start on it.
                localGraphicsControl.DrawLine(System.Drawing.Pens.White, 280, 0, 280, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 320, 0, 320, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 360, 0, 360, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 400, 0, 400, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 440, 0, 440, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 480, 0, 480, 420)
                localGraphicsControl.DrawLine(System.Drawing.Pens.DarkSlateGray, 520, 0, 520, 420)


                ' Same 249 segments as the single views, but x = segment * 1.124. 249 * 1.124 =
                ' 279.9, so each column fills just under the 280 px offset, and the right-hand curves
                ' start at the white divider.
                For loopindex = 36 To 284 Step 1

                    'draw all the OVERLAY lines
                    If bOverlay = True Then

                        ' Top-row mapping: y = 165 - v * 120 / Capacity(1), half the single-view
                        ' scale. v = 0 sits on the y 165 line and v = Capacity(1) at 45. With the
                        ' default 200, v = 100 gives 165 - 60 = 105. The curves are not clipped,
                        ' so values beyond the range can cross into the other row.
                        iLft = Convert.ToInt32(165 - (Convert.ToDouble(iOuterOverlayLRTonnage(loopindex - 1)) * (120 / Capacity(1)))) 'GET LR overlay y start
                        iRgt = Convert.ToInt32(165 - (Convert.ToDouble(iOuterOverlayLRTonnage(loopindex)) * (120 / Capacity(1)))) 'GET LR overlay y end
                        iMid = Convert.ToInt32(165 - (Convert.ToDouble(iOuterOverlayRRTonnage(loopindex - 1)) * (120 / Capacity(1)))) 'GET RR overlay y start
                        iRight = Convert.ToInt32(165 - (Convert.ToDouble(iOuterOverlayRRTonnage(loopindex)) * (120 / Capacity(1)))) 'GET RR overlay y end
                        ' The bottom row uses baseline 375, exactly 210 px (one pane height) below
                        ' the top row's 165, with the same 120 / Capacity(1) scale.
                        iTop = Convert.ToInt32(375 - (Convert.ToDouble(iOuterOverlayLFTonnage(loopindex - 1)) * (120 / Capacity(1)))) 'GET LF overlay y start
                        iBottom = Convert.ToInt32(375 - (Convert.ToDouble(iOuterOverlayLFTonnage(loopindex)) * (120 / Capacity(1)))) 'GET LF overlay y end
                        iLeft = Convert.ToInt32(375 - (Convert.ToDouble(iOuterOverlayRFTonnage(loopindex - 1)) * (120 / Capacity(1)))) 'GET RF overlay y start
                        iMiddle = Convert.ToInt32(375 - (Convert.ToDouble(iOuterOverlayRFTonnage(loopindex)) * (120 / Capacity(1)))) 'GET RF overlay y end
                        ' LR overlay in the top-left pane, with x from segment * 1.124 and no
                        ' offset.
                        localGraphicsControl.DrawLine(System.Drawing.Pens.Gray, _
                                                      Convert.ToSingle(segment * 1.124D), _
                                                      Convert.ToSingle(iLft), _
                                                      Convert.ToSingle((segment + 1) * 1.124D), _
                                                      Convert.ToSingle(iRgt))
                        ' RR overlay in the top-right pane, at the same x plus dRightPaneOffset.
                        ' Segment 0 starts at 280, and the last segment ends at 280 + 249 * 1.124
                        ' = 559.876.
                        localGraphicsControl.DrawLine(System.Drawing.Pens.Gray, _
                                                      Convert.ToSingle((segment * 1.124D) + dRightPaneOffset), _
                                                      Convert.ToSingle(iMid), _
                                                      Convert.ToSingle(((segment + 1) * 1.124D) + dRightPaneOffset), _
                                                      Convert.ToSingle(iRight))
                        ' LF overlay in the bottom-left pane: same x as LR, y from the 375
                        ' baseline.
                        localGraphicsControl.DrawLine(System.Drawing.Pens.Gray, _
                                                      Convert.ToSingle(segment * 1.124D), _
                                                      Convert.ToSingle(iTop), _
                                                      Convert.ToSingle((segment + 1) * 1.124D), _
                                                      Convert.ToSingle(iBottom))
                        ' RF overlay in the bottom-right pane: shifted right by 280 and on the 375
                        ' baseline.
                        localGraphicsControl.DrawLine(System.Drawing.Pens.Gray, _
                                                      Convert.ToSingle((segment * 1.124D) + dRightPaneOffset), _
                                                      Convert.ToSingle(iLeft), _
                                                      Convert.ToSingle(((segment + 1) * 1.124D) + dRightPaneOffset), _
                                                      Convert.ToSingle(iMiddle))

                    End If


                    'draw the OUTER
                    iLft = Convert.ToInt32(165 - (Convert.ToDouble(iOuterLRTonnage(loopindex - 1)) * (120 / Capacity(1))))
                    ' Live curves use the same pane placement as the overlays, with LR top-left,
                    ' RR top-right, LF bottom-left and RF bottom-right, in the same colours as the
                    ' ALL view.
                    iRgt = Convert.ToInt32(165 - (Convert.ToDouble(iOuterLRTonnage(loopindex)) * (120 / Capacity(1))))
                    iMid = Convert.ToInt32(165 - (Convert.ToDouble(iOuterRRTonnage(loopindex - 1)) * (120 / Capacity(1))))
                    iRight = Convert.ToInt32(165 - (Convert.ToDouble(iOuterRRTonnage(loopindex)) * (120 / Capacity(1))))
                    iTop = Convert.ToInt32(375 - (Convert.ToDouble(iOuterLFTonnage(loopindex - 1)) * (120 / Capacity(1))))
                    iBottom = Convert.ToInt32(375 - (Convert.ToDouble(iOuterLFTonnage(loopindex)) * (120 / Capacity(1))))
                    iLeft = Convert.ToInt32(375 - (Convert.ToDouble(iOuterRFTonnage(loopindex - 1)) * (120 / Capacity(1))))
                    iMiddle = Convert.ToInt32(375 - (Convert.ToDouble(iOuterRFTonnage(loopindex)) * (120 / Capacity(1))))
                    ' Violet LR segment in the top-left pane.
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Violet, _
                                                  Convert.ToSingle(segment * 1.124D), _
                                                  Convert.ToSingle(iLft), _
                                                  Convert.ToSingle((segment + 1) * 1.124D), _
                                                  Convert.ToSingle(iRgt))
                    ' Cyan RR segment in the top-right pane, x shifted by dRightPaneOffset.
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Cyan, _
                                                  Convert.ToSingle((segment * 1.124D) + dRightPaneOffset), _
                                                  Convert.ToSingle(iMid), _
                                                  Convert.ToSingle(((segment + 1) * 1.124D) + dRightPaneOffset), _
                                                  Convert.ToSingle(iRight))
                    ' DodgerBlue LF segment in the bottom-left pane.
                    localGraphicsControl.DrawLine(System.Drawing.Pens.DodgerBlue, _
                                                  Convert.ToSingle(segment * 1.124D), _
                                                  Convert.ToSingle(iTop), _
                                                  Convert.ToSingle((segment + 1) * 1.124D), _
                                                  Convert.ToSingle(iBottom))
                    ' Lime-green RF segment in the bottom-right pane.
                    localGraphicsControl.DrawLine(System.Drawing.Pens.LimeGreen, _
                                                  Convert.ToSingle((segment * 1.124D) + dRightPaneOffset), _
                                                  Convert.ToSingle(iLeft), _
                                                  Convert.ToSingle(((segment + 1) * 1.124D) + dRightPaneOffset), _
                                                  Convert.ToSingle(iMiddle))

                    'draw the CCM line
                    iCcmLeft = Convert.ToInt32(165 - (iCCM(loopindex - 1) * (120 / Capacity(1))))
                    ' iCCM is drawn in all four panes. iCcmLeft and iCcmRight hold its top-row y
                    ' on baseline 165 and serve both top panes.
                    iCcmRight = Convert.ToInt32(165 - (iCCM(loopindex) * (120 / Capacity(1))))

                    ' iLeft and iMiddle are reused for the bottom-row iCCM y on baseline 375. The
                    ' RF segment that used them has already been drawn, so its values are no
                    ' longer needed.
                    iLeft = Convert.ToInt32(375 - (iCCM(loopindex - 1) * (120 / Capacity(1))))
                    iMiddle = Convert.ToInt32(375 - (iCCM(loopindex) * (120 / Capacity(1))))
                    ' iCCM in the top-left pane.
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  Convert.ToSingle(segment * 1.124D), _
                                                  Convert.ToSingle(iCcmLeft), _
                                                  Convert.ToSingle((segment + 1) * 1.124D), _
                                                  Convert.ToSingle(iCcmRight))
                    ' iCCM in the top-right pane: the same y as the top-left pane, shifted right
                    ' by 280.
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  Convert.ToSingle((segment * 1.124D) + dRightPaneOffset), _
                                                  Convert.ToSingle(iCcmLeft), _
                                                  Convert.ToSingle(((segment + 1) * 1.124D) + dRightPaneOffset), _
                                                  Convert.ToSingle(iCcmRight))

                    ' iCCM in the bottom-left pane, using the 375-baseline pair.
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  Convert.ToSingle(segment * 1.124D), _
                                                  Convert.ToSingle(iLeft), _
                                                  Convert.ToSingle((segment + 1) * 1.124D), _
                                                  Convert.ToSingle(iMiddle))
                    ' iCCM in the bottom-right pane: the bottom-row y shifted right by 280.
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  Convert.ToSingle((segment * 1.124D) + dRightPaneOffset), _
                                                  Convert.ToSingle(iLeft), _
                                                  Convert.ToSingle(((segment + 1) * 1.124D) + dRightPaneOffset), _
                                                  Convert.ToSingle(iMiddle))
                    ' One segment step is 1.124 px in this view.
                    segment += 1
                Next loopindex


                'draw the ENVELOPES
                If bEnvelope = True Then


                    ' count restarts x at 0 because segment already stands at 249, and 249 * 1.124 =
                    ' 279.9 would start the envelopes in the right column.
                    For loopindex = 36 To 284 Step 1


                        'draw the OUTER HIGH ENVELOPE
                        iTopLt = Convert.ToInt32(165 - (iOuterHighEnvLRTonnage(loopindex - 1) * (120 / Capacity(1))))
                        ' Each pass computes the high envelope for all four groups, draws it, then
                        ' reuses the same eight variables for the low envelope. The top row (LR,
                        ' RR) uses baseline 165 and the bottom row (LF, RF) uses 375, matching the
                        ' curves.
                        iBottomLt = Convert.ToInt32(165 - (iOuterHighEnvLRTonnage(loopindex) * (120 / Capacity(1))))
                        iTopRt = Convert.ToInt32(165 - (iOuterHighEnvRRTonnage(loopindex - 1) * (120 / Capacity(1))))
                        iBottomRt = Convert.ToInt32(165 - (iOuterHighEnvRRTonnage(loopindex) * (120 / Capacity(1))))

                        ' Bottom-row high envelopes for LF and RF, 210 px below the top-row pair.
                        iTopLc = Convert.ToInt32(375 - (iOuterHighEnvLFTonnage(loopindex - 1) * (120 / Capacity(1))))
                        iBottomLc = Convert.ToInt32(375 - (iOuterHighEnvLFTonnage(loopindex) * (120 / Capacity(1))))
                        iTopRc = Convert.ToInt32(375 - (iOuterHighEnvRFTonnage(loopindex - 1) * (120 / Capacity(1))))
                        iBottomRc = Convert.ToInt32(375 - (iOuterHighEnvRFTonnage(loopindex) * (120 / Capacity(1))))
                        ' High envelope, top-left pane (LR). x comes from count, so it lines up
                        ' with the LR curve sample for sample.
                        localGraphicsControl.DrawLine(System.Drawing.Pens.White, _
                                                      Convert.ToSingle(count * 1.124D), _
                                                      Convert.ToSingle(iTopLt), _
                                                      Convert.ToSingle((count + 1) * 1.124D), _
                                                      Convert.ToSingle(iBottomLt))
                        ' High envelope, top-right pane (RR), shifted right by 280.
                        localGraphicsControl.DrawLine(System.Drawing.Pens.White, _
                                                      Convert.ToSingle((count * 1.124D) + dRightPaneOffset), _
                                                      Convert.ToSingle(iTopRt), _
                                                      Convert.ToSingle(((count + 1) * 1.124D) + dRightPaneOffset), _
                                                      Convert.ToSingle(iBottomRt))
                        localGraphicsControl.DrawLine(System.Drawing.Pens.White, _
                                                      Convert.ToSingle(count * 1.124D), _
                                                      Convert.ToSingle(iTopLc), _
                                                      Convert.ToSingle((count + 1) * 1.124D), _
                                                      Convert.ToSingle(iBottomLc))
                        localGraphicsControl.DrawLine(System.Drawing.Pens.White, _
                                                      Convert.ToSingle((count * 1.124D) + dRightPaneOffset), _
                                                      Convert.ToSingle(iTopRc), _
                                                      Convert.ToSingle(((count + 1) * 1.124D) + dRightPaneOffset), _
                                                      Convert.ToSingle(iBottomRc))

                        'draw the OUTER LOW ENVELOPE
                        iTopLt = Convert.ToInt32(165 - (iOuterLowEnvLRTonnage(loopindex - 1) * (120 / Capacity(1))))
                        ' Low envelopes overwrite all eight variables. The four high-envelope
                        ' segments above have already been drawn from them.
                        iBottomLt = Convert.ToInt32(165 - (iOuterLowEnvLRTonnage(loopindex) * (120 / Capacity(1))))
                        iTopRt = Convert.ToInt32(165 - (iOuterLowEnvRRTonnage(loopindex - 1) * (120 / Capacity(1))))
                        iBottomRt = Convert.ToInt32(165 - (iOuterLowEnvRRTonnage(loopindex) * (120 / Capacity(1))))

                        ' Bottom-row low envelopes for LF and RF on the 375 baseline.
                        iTopLc = Convert.ToInt32(375 - (iOuterLowEnvLFTonnage(loopindex - 1) * (120 / Capacity(1))))
                        iBottomLc = Convert.ToInt32(375 - (iOuterLowEnvLFTonnage(loopindex) * (120 / Capacity(1))))
                        iTopRc = Convert.ToInt32(375 - (iOuterLowEnvRFTonnage(loopindex - 1) * (120 / Capacity(1))))
                        iBottomRc = Convert.ToInt32(375 - (iOuterLowEnvRFTonnage(loopindex) * (120 / Capacity(1))))
                        ' The low-envelope segments are drawn in the same four panes and the same
                        ' order as the high ones.
                        localGraphicsControl.DrawLine(System.Drawing.Pens.White, _
                                                      Convert.ToSingle(count * 1.124D), _
                                                      Convert.ToSingle(iTopLt), _
                                                      Convert.ToSingle((count + 1) * 1.124D), _
                                                      Convert.ToSingle(iBottomLt))
                        localGraphicsControl.DrawLine(System.Drawing.Pens.White, _
                                                      Convert.ToSingle((count * 1.124D) + dRightPaneOffset), _
                                                      Convert.ToSingle(iTopRt), _
                                                      Convert.ToSingle(((count + 1) * 1.124D) + dRightPaneOffset), _
                                                      Convert.ToSingle(iBottomRt))
                        localGraphicsControl.DrawLine(System.Drawing.Pens.White, _
                                                      Convert.ToSingle(count * 1.124D), _
                                                      Convert.ToSingle(iTopLc), _
                                                      Convert.ToSingle((count + 1) * 1.124D), _
                                                      Convert.ToSingle(iBottomLc))
                        localGraphicsControl.DrawLine(System.Drawing.Pens.White, _
                                                      Convert.ToSingle((count * 1.124D) + dRightPaneOffset), _
                                                      Convert.ToSingle(iTopRc), _
                                                      Convert.ToSingle(((count + 1) * 1.124D) + dRightPaneOffset), _
                                                      Convert.ToSingle(iBottomRc))
                        ' count reaches 249. x for the envelopes stops at 249 * 1.124 = 279.876 in
                        ' the left column and 559.876 in the right.
                        count += 1 ' Increment count  
                    Next loopindex

                End If


                ' Two marker lines, at x in the left column and x + 280 in the right column, so
                ' the same sample is marked in both. For example, x 100 puts them at 100 and 380.
                If cmdExitDetailScan.Enabled = True Then
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  iLeftDegree, _
                                                  0, _
                                                  iLeftDegree, _
                                                  420)

                    ' Right-column copy of the marker, offset by the same 280 px as
                    ' dRightPaneOffset.
                    localGraphicsControl.DrawLine(System.Drawing.Pens.Red, _
                                                  iLeftDegree + 280, _
                                                  0, _
                                                  iLeftDegree + 280, _
                                                  420)
                End If

                ' Labels in 6 pt text, 5 px above the grid line each names. Top-left, 0 through
                ' 1.25 * Capacity(1) sit at y 160, 130, 100, 70, 40 and 10, for the lines at 165,
                ' 135, 105, 75, 45 and 15.
                localGraphicsControl.DrawString("0", _
                                                       New Font("Arial", 6), _
                                                       Brushes.White, _
                                                       New PointF(0, 160))
                localGraphicsControl.DrawString((Capacity(1) * 0.25).ToString, _
                                                       New Font("Arial", 6), _
                                                       Brushes.White, _
                                                       New PointF(0, 130))
                localGraphicsControl.DrawString((Capacity(1) * 0.5).ToString, _
                                                       New Font("Arial", 6), _
                                                       Brushes.White, _
                                                       New PointF(0, 100))
                localGraphicsControl.DrawString((Capacity(1) * 0.75).ToString, _
                                                       New Font("Arial", 6), _
                                                       Brushes.White, _
                                                       New PointF(0, 70))
                localGraphicsControl.DrawString((Capacity(1)).ToString, _
                                                       New Font("Arial", 6), _
                                                       Brushes.White, _
                                                       New PointF(0, 40))
                localGraphicsControl.DrawString((Capacity(1) * 1.25).ToString, _
                                                       New Font("Arial", 6), _
                                                       Brushes.White, _
                                                       New PointF(0, 10))

                ' Top-right labels repeat the top-left ones at x 280, since RR uses the same
                ' Capacity(1) scale as LR.
                localGraphicsControl.DrawString("0", _
                                                       New Font("Arial", 6), _
                                                       Brushes.White, _
                                                       New PointF(280, 160))
                localGraphicsControl.DrawString((Capacity(1) * 0.25).ToString, _
                                                       New Font("Arial", 6), _
                                                       Brushes.White, _
                                                       New PointF(280, 130))
                localGraphicsControl.DrawString((Capacity(1) * 0.5).ToString, _
                                                       New Font("Arial", 6), _
                                                       Brushes.White, _
                                                       New PointF(280, 100))
                localGraphicsControl.DrawString((Capacity(1) * 0.75).ToString, _
                                                       New Font("Arial", 6), _
                                                       Brushes.White, _
                                                       New PointF(280, 70))
                localGraphicsControl.DrawString((Capacity(1)).ToString, _
                                                       New Font("Arial", 6), _
                                                       Brushes.White, _
                                                       New PointF(280, 40))
                localGraphicsControl.DrawString((Capacity(1) * 1.25).ToString, _
                                                       New Font("Arial", 6), _
                                                       Brushes.White, _
                                                       New PointF(280, 10))

                ' Bottom-left labels: the top-row set shifted down 210 px, from 0 at y 370 (375
                ' line) to 1.25 * Capacity(1) at y 220 (225 line).
                localGraphicsControl.DrawString("0", _
                                                   New Font("Arial", 6), _
                                                   Brushes.White, _
                                                   New PointF(0, 370))
                localGraphicsControl.DrawString((Capacity(1) * 0.25).ToString, _
                                                   New Font("Arial", 6), _
                                                   Brushes.White, _
                                                   New PointF(0, 340))
                localGraphicsControl.DrawString((Capacity(1) * 0.5).ToString, _
                                                   New Font("Arial", 6), _
                                                   Brushes.White, _
                                                   New PointF(0, 310))
                localGraphicsControl.DrawString((Capacity(1) * 0.75).ToString, _
                                                   New Font("Arial", 6), _
                                                   Brushes.White, _
                                                   New PointF(0, 280))
                localGraphicsControl.DrawString((Capacity(1)).ToString, _
                                                   New Font("Arial", 6), _
                                                   Brushes.White, _
                                                   New PointF(0, 250))
                localGraphicsControl.DrawString((Capacity(1) * 1.25).ToString, _
                                                   New Font("Arial", 6), _
                                                   Brushes.White, _
                                                   New PointF(0, 220))

                ' Bottom-right labels, the bottom-left set moved to x 280.
                localGraphicsControl.DrawString("0", _
                                                   New Font("Arial", 6), _
                                                   Brushes.White, _
                                                   New PointF(280, 370))
                localGraphicsControl.DrawString((Capacity(1) * 0.25).ToString, _
                                                   New Font("Arial", 6), _
                                                   Brushes.White, _
                                                   New PointF(280, 340))
                localGraphicsControl.DrawString((Capacity(1) * 0.5).ToString, _
                                                   New Font("Arial", 6), _
                                                   Brushes.White, _
                                                   New PointF(280, 310))
                localGraphicsControl.DrawString((Capacity(1) * 0.75).ToString, _
                                                   New Font("Arial", 6), _
                                                   Brushes.White, _
                                                   New PointF(280, 280))
                localGraphicsControl.DrawString((Capacity(1)).ToString, _
                                                   New Font("Arial", 6), _
                                                   Brushes.White, _
                                                   New PointF(280, 250))
                localGraphicsControl.DrawString((Capacity(1) * 1.25).ToString, _
                                                   New Font("Arial", 6), _
                                                   Brushes.White, _
                                                   New PointF(280, 220))

                ' Pane captions: top row at y 10 and bottom row at y 220, left column at x 30 and
                ' right column at x 310 (30 + 280).
                localGraphicsControl.DrawString("LR", _
                                                       New Font("Arial", 11, FontStyle.Bold), _
                                                       Brushes.White, _
                                                       New PointF(30, 10))
                localGraphicsControl.DrawString("RR", _
                                                       New Font("Arial", 11, FontStyle.Bold), _
                                                       Brushes.White, _
                                                       New PointF(310, 10))
                localGraphicsControl.DrawString("LF", _
                                                       New Font("Arial", 11, FontStyle.Bold), _
                                                       Brushes.White, _
                                                       New PointF(30, 220))
                localGraphicsControl.DrawString("RF", _
                                                       New Font("Arial", 11, FontStyle.Bold), _
                                                       Brushes.White, _
                                                       New PointF(310, 220))

            End If

            ' Reached only when drawing finished without an exception. If the Catch runs instead,
            ' the flag stays True and the next paint again places the marker from the cursor.
            Click_On_PBX = False
        Catch ex As Exception
            ' Shows the full exception text, including its stack trace, and returns. Whatever was
            ' drawn before the failure stays on screen for this paint.
            MsgBox(ex.ToString)
        End Try

    End Sub

End Class
