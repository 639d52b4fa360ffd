' Draws one printed page of load curves for the loaded file, and the tag of pbxSignature picks the
' layout: all four corners on one set of axes, the total, a single corner, or, for any other tag,
' a two-by-two grid with one panel per corner. Every layout follows the same order: frame and tick
' marks first, then a loop over samples 35 to 284 that draws, segment by segment, the optional
' grey overlay, the live curve and the red iCCM reference curve. After that come the optional
' light grey high/low envelope, the scale numbers, and a heading with the file's creation time and
' name. All values come from form-level arrays that must be filled before printing starts, and
' Capacity is reloaded from FileCapacity on each page. Any exception while drawing is shown in a
' message box instead of ending the print job with an error.
Option Compare Binary
Option Explicit On
Imports System.IO
Imports System.Drawing.Printing
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region " PRINT FUNCTIONS "

    ''' <summary>
    ''' Runs once for each page PrintDocument1 asks for. It never sets e.HasMorePages, so a job ends
    ''' after this single page. Vertically, a value maps to baseline − value × height / capacity.
    ''' Horizontally, a position counter maps to counter × step + left offset. Each segment joins
    ''' sample i − 1 at counter n to sample i at counter n + 1, so consecutive segments meet end to
    ''' end.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Every line and string below goes onto the printer page through this Graphics. The
        ' hard-coded coordinates span roughly x 30 to 1070 and y 25 to 790 in its page units.
        Dim g As Graphics = e.Graphics

        ' Sample index into every data array. The loops run it from 36 to 284 and also read
        ' element i − 1.
        Dim i As Integer

        ' Each pair below holds the y of a segment's start sample and end sample. The names have
        ' no fixed meaning: each case reuses them for whichever corner, overlay or envelope it
        ' draws, and each value is written just before the line that draws it.
        Dim y0 As Integer
        Dim y1 As Integer

        Dim y2 As Integer
        Dim y3 As Integer

        Dim y4 As Integer
        Dim y5 As Integer
        Dim y6 As Integer
        Dim y7 As Integer

        Dim O4 As Integer
        Dim O5 As Integer
        Dim O6 As Integer
        Dim O7 As Integer

        Dim y8 As Integer
        Dim y9 As Integer
        Dim y10 As Integer
        Dim y11 As Integer

        Dim y12 As Integer
        Dim y13 As Integer
        Dim y14 As Integer
        Dim y15 As Integer

        Dim E4 As Integer
        Dim E5 As Integer
        Dim E6 As Integer
        Dim E7 As Integer

        Dim y18 As Integer
        Dim y19 As Integer

        Dim y20 As Integer
        Dim y21 As Integer
        Dim y22 As Integer
        Dim y23 As Integer

        ' Used only by the print-all envelope, for the high and low bounds of the two upper
        ' panels.
        Dim Y20_HIGH, Y21_HIGH As Integer
        Dim Y22_HIGH, Y23_HIGH As Integer

        Dim Y20_LOW, Y21_LOW As Integer
        Dim Y22_LOW, Y23_LOW As Integer

        ' Left_Curve and Left_Env are the x positions, counted in samples, for the curve loop and
        ' the envelope loop. They are kept apart because Left_Curve has already advanced 249 steps
        ' when an envelope loop begins. Left_Env restarts from the same start, so both sets of lines
        ' share x positions. Both start at 10 here, and print-all resets them to 21.
        Dim Left_Curve As Decimal = 10
        Dim Left_Env As Decimal = 10

        Try

            ' Capacity is overwritten on each page, so the scale follows the loaded file's values.
            ' Index 0 scales only the total view; index 1 scales every other view, print-all
            ' included.
            Capacity(0) = FileCapacity(0)
            Capacity(1) = FileCapacity(1)

            ' A zero capacity falls back to 800 for the total and 200 per corner. Without this,
            ' every scale factor below would divide by zero, and converting the result to Integer
            ' would throw, sending the page into the Catch block before any curve was drawn.
            If Capacity(0) = 0 Then Capacity(0) = 800
            If Capacity(1) = 0 Then Capacity(1) = 200

            ' Tag is compared with the eSENSING_ELEMENTS_GROUP values. A tag that matches none of
            ' the five listed values falls through to Case Else and prints the four-panel grid.
            Select Case pbxSignature.Tag

                ' SE_ALL draws all four corners on one shared set of axes, each in its own colour,
                ' together with the overlay and the reference curve. It draws no envelope,
                ' whatever bEnvelope says.
                Case eSENSING_ELEMENTS_GROUP.SE_ALL

                    'FILLING OUT THE GRAPH:

                    'BORDER OF GRAPH:
                    g.DrawLine(Pens.DimGray, 60, 55, 1040, 55)

                    ' Ticks every 120 units, from 175 down to 655, mark 100 %, 75 %, 50 %, 25 %
                    ' and 0 % of Capacity(1) under this case's 480 / Capacity(1) scale. The top
                    ' border at 55 is the 125 % level. Each tick sticks out 10 units left of the
                    ' axis at 70.
                    g.DrawLine(Pens.DimGray, 60, 175, 70, 175)
                    g.DrawLine(Pens.DimGray, 60, 295, 70, 295)
                    g.DrawLine(Pens.DimGray, 60, 415, 70, 415)
                    g.DrawLine(Pens.DimGray, 60, 535, 70, 535)
                    g.DrawLine(Pens.DimGray, 60, 655, 70, 655)
                    ' The bottom border at 775 is 120 units below the zero baseline at 655. That
                    ' leaves room for readings down to −25 % of Capacity(1) before a curve leaves
                    ' the frame.
                    g.DrawLine(Pens.DimGray, 60, 775, 1040, 775)

                    ' The vertical borders match the ends of the sample loop: counter 10 gives
                    ' about 69, and the last segment ends at counter 259, giving 259 × 3.8955 + 30
                    ' ≈ 1039.
                    g.DrawLine(Pens.DimGray, 70, 55, 70, 775)
                    g.DrawLine(Pens.DimGray, 1040, 55, 1040, 775)

                    'AXLE LINES
                    'Why do we need axle lines when you have a tail gate that does the same thing...
                    'Tailgate Lift Position
                    g.DrawLine(Pens.LightGray, 636, 55, 636, 775)

                    'Label then tail gate lift position: Remember this is 180 for LOADS (because we are pressing the button!)
                    g.DrawString("180", New Font("Arial", 8), Brushes.Black, New PointF(623, 778))

                    ' Because element i − 1 is read, the first segment joins samples 35 and 36, so
                    ' every array used here must hold at least indices 35 to 284. The loop draws
                    ' 249 segments per curve.
                    For i = 36 To 284   '36 to 284 is the acceptable zone to see the sensor drop.


                        'OVERLAY GRAPH:
                        If bOverlay = True Then

                            ' The overlay is drawn first in grey, then the same variables are
                            ' overwritten with the live values, so each live curve is painted on
                            ' top of its overlay wherever the two cross.
                            y6 = 655 - iOuterOverlayLRTonnage(i - 1) * (480 / Capacity(1))
                            y7 = 655 - iOuterOverlayLRTonnage(i) * (480 / Capacity(1))

                            O4 = 655 - iOuterOverlayRRTonnage(i - 1) * (480 / Capacity(1))
                            O5 = 655 - iOuterOverlayRRTonnage(i) * (480 / Capacity(1))

                            y18 = 655 - iOuterOverlayLFTonnage(i - 1) * (480 / Capacity(1))
                            y19 = 655 - iOuterOverlayLFTonnage(i) * (480 / Capacity(1))

                            E4 = 655 - iOuterOverlayRFTonnage(i - 1) * (480 / Capacity(1))
                            E5 = 655 - iOuterOverlayRFTonnage(i) * (480 / Capacity(1))

                            ' In the single views each sample advances x by 3.8955 units from an
                            ' origin of 30. The first segment starts at 10 × 3.8955 + 30 ≈ 69.
                            g.DrawLine(Pens.Gray, CSng(Left_Curve * 389.55D / 100 + 30), y6, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y7)
                            g.DrawLine(Pens.Gray, CSng(Left_Curve * 389.55D / 100 + 30), O4, CSng((Left_Curve + 1) * 389.55D / 100 + 30), O5)
                            g.DrawLine(Pens.Gray, CSng(Left_Curve * 389.55D / 100 + 30), y18, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y19)
                            g.DrawLine(Pens.Gray, CSng(Left_Curve * 389.55D / 100 + 30), E4, CSng((Left_Curve + 1) * 389.55D / 100 + 30), E5)

                        End If

                        ' A corner value v maps to y = 655 − v × 480 / Capacity(1), so zero sits
                        ' at 655 and full capacity sits 480 units higher. With Capacity(1) = 200
                        ' that is 2.4 units per unit of tonnage, and a reading of 100 lands at 655
                        ' − 240 = 415. Each y is an Integer, so the result is rounded to a whole
                        ' unit.
                        y6 = 655 - iOuterLRTonnage(i - 1) * (480 / Capacity(1))
                        y7 = 655 - iOuterLRTonnage(i) * (480 / Capacity(1))

                        O4 = 655 - iOuterRRTonnage(i - 1) * (480 / Capacity(1))
                        O5 = 655 - iOuterRRTonnage(i) * (480 / Capacity(1))

                        y18 = 655 - iOuterLFTonnage(i - 1) * (480 / Capacity(1))
                        y19 = 655 - iOuterLFTonnage(i) * (480 / Capacity(1))

                        E4 = 655 - iOuterRFTonnage(i - 1) * (480 / Capacity(1))
                        E5 = 655 - iOuterRFTonnage(i) * (480 / Capacity(1))

                        ' In colour each corner gets its own pen. With Color_Print off, all four
                        ' corners turn black and can only be told apart by shape; the overlay
                        ' stays grey and the reference curve stays red either way.
                        If Color_Print = True Then
                            g.DrawLine(Pens.Violet, CSng(Left_Curve * 389.55D / 100 + 30), y6, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y7)
                            g.DrawLine(Pens.Cyan, CSng(Left_Curve * 389.55D / 100 + 30), O4, CSng((Left_Curve + 1) * 389.55D / 100 + 30), O5)
                            g.DrawLine(Pens.DodgerBlue, CSng(Left_Curve * 389.55D / 100 + 30), y18, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y19)
                            g.DrawLine(Pens.LimeGreen, CSng(Left_Curve * 389.55D / 100 + 30), E4, CSng((Left_Curve + 1) * 389.55D / 100 + 30), E5)
                        Else
                            g.DrawLine(Pens.Black, CSng(Left_Curve * 389.55D / 100 + 30), y6, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y7)
                            g.DrawLine(Pens.Black, CSng(Left_Curve * 389.55D / 100 + 30), O4, CSng((Left_Curve + 1) * 389.55D / 100 + 30), O5)
                            g.DrawLine(Pens.Black, CSng(Left_Curve * 389.55D / 100 + 30), y18, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y19)
                            g.DrawLine(Pens.Black, CSng(Left_Curve * 389.55D / 100 + 30), E4, CSng((Left_Curve + 1) * 389.55D / 100 + 30), E5)
                        End If

                        ' The iCCM reference curve uses the same per-corner scale as the four
                        ' corners. It is drawn after them, so it lies on top of all four live
                        ' curves.
                        y22 = 655 - iCCM(i - 1) * (480 / Capacity(1))
                        y23 = 655 - iCCM(i) * (480 / Capacity(1))

                        g.DrawLine(Pens.Red, CSng(Left_Curve * 389.55D / 100 + 30), y22, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y23)

                        ' Left_Curve steps once per sample, after every line for that sample, so all
                        ' curves of one sample share x positions.
                        Left_Curve = Left_Curve + 1

                    Next i

                    'GRADUATION NUMBERS

                    g.DrawString("0", New Font("Arial", 10), Brushes.Black, New PointF(30, 647))
                    ' Each scale number sits 8 units above its tick, so the text is roughly
                    ' centred on it. With Capacity(1) = 200 they read 0, 50, 100, 150, 200 and 250
                    ' from the baseline up, and 250 marks the top border.
                    g.DrawString((Capacity(1) * 0.25).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 527))
                    g.DrawString((Capacity(1) * 0.5).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 407))
                    g.DrawString((Capacity(1) * 0.75).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 287))
                    g.DrawString((Capacity(1)).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 167))
                    g.DrawString((Capacity(1) * 1.25).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 47))

                    'TEXT/INFO - GRAPH OF
                    g.DrawString("Corner: ALL - Time: " & FileInfo.CreationTime.ToString & " - Filename: " & FileName, New Font("Arial", 12), Brushes.Black, New PointF(100, 25))

                ' The total view draws one live curve scaled by Capacity(0) instead of
                ' Capacity(1), and unlike SE_ALL it honours bEnvelope.
                Case eSENSING_ELEMENTS_GROUP.SE_TOTAL  'Total Tonnage


                    ' The frame, ticks and the light grey line at 636 are identical to the SE_ALL
                    ' case, coordinate for coordinate.
                    g.DrawLine(Pens.DimGray, 60, 55, 1040, 55)

                    g.DrawLine(Pens.DimGray, 60, 175, 70, 175)
                    g.DrawLine(Pens.DimGray, 60, 295, 70, 295)
                    g.DrawLine(Pens.DimGray, 60, 415, 70, 415)
                    g.DrawLine(Pens.DimGray, 60, 535, 70, 535)
                    g.DrawLine(Pens.DimGray, 60, 655, 70, 655)
                    g.DrawLine(Pens.DimGray, 60, 775, 1040, 775)

                    g.DrawLine(Pens.DimGray, 70, 55, 70, 775)
                    g.DrawLine(Pens.DimGray, 1040, 55, 1040, 775)

                    g.DrawLine(Pens.LightGray, 636, 55, 636, 775)
                    g.DrawString("180", New Font("Arial", 8), Brushes.Black, New PointF(623, 778))

                    ' Left_Curve still holds its starting value of 10 here, as in every
                    ' single-view case, so the segments land at the same x positions as in the
                    ' other single views.
                    For i = 36 To 284


                        If bOverlay = True Then
                            ' The total scale is 1920 / Capacity(0). With the default Capacity(0)
                            ' = 800 that is 2.4 units per unit of tonnage, the same as a corner
                            ' with Capacity(1) = 200, so a total of 100 lands at 655 − 240 = 415.
                            y22 = 655 - iOuterOverlayTotalTonnage(i - 1) * (1920 / Capacity(0))
                            y23 = 655 - iOuterOverlayTotalTonnage(i) * (1920 / Capacity(0))
                            g.DrawLine(Pens.Gray, CSng(Left_Curve * 389.55D / 100 + 30), y22, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y23)
                        End If

                        y22 = 655 - iOuterTotalTonnage(i - 1) * (1920 / Capacity(0))
                        y23 = 655 - iOuterTotalTonnage(i) * (1920 / Capacity(0))

                        ' Yellow is used only for the total curve; black replaces it when
                        ' Color_Print is off.
                        If Color_Print = True Then
                            g.DrawLine(Pens.Yellow, CSng(Left_Curve * 389.55D / 100 + 30), y22, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y23)
                        Else
                            g.DrawLine(Pens.Black, CSng(Left_Curve * 389.55D / 100 + 30), y22, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y23)
                        End If

                        ' The same iCCM array is scaled here by the total factor, not by the
                        ' per-corner factor used in every other case, so its height on the page
                        ' depends on which view is printed.
                        y22 = 655 - iCCM(i - 1) * (1920 / Capacity(0))
                        y23 = 655 - iCCM(i) * (1920 / Capacity(0))

                        g.DrawLine(Pens.Red, CSng(Left_Curve * 389.55D / 100 + 30), y22, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y23)

                        Left_Curve = Left_Curve + 1

                    Next i


                    'ENVELOPE GRAPH: (EACH END HERE IS AN ESTIMATION) + OR -.03 TO .05 IS A BIT OUT IF NEEDED... YOU CAN ALWAYS SEE
                    'WHAT IS HAPPENED IN THE RANGE OF .005 OR MORE
                    If bEnvelope = True Then


                        ' The envelope pass runs after every curve segment is drawn, so its light
                        ' grey lines are painted over the curves wherever they cross. Left_Env
                        ' counts from 10, just as Left_Curve did.
                        For i = 36 To 284

                            ' Each sample adds two segments, the high bound and then the low
                            ' bound. Both use the total scale, so they sit on the same axis as the
                            ' total curve.
                            y0 = 655 - iOuterHighEnvTotalTonnage(i - 1) * (1920 / Capacity(0))
                            y1 = 655 - iOuterHighEnvTotalTonnage(i) * (1920 / Capacity(0))

                            g.DrawLine(Pens.LightGray, CSng(Left_Env * 389.55D / 100 + 30), y0, CSng((Left_Env + 1) * 389.55D / 100 + 30), y1)

                            y10 = 655 - iOuterLowEnvTotalTonnage(i - 1) * (1920 / Capacity(0))
                            y11 = 655 - iOuterLowEnvTotalTonnage(i) * (1920 / Capacity(0))

                            g.DrawLine(Pens.LightGray, CSng(Left_Env * 389.55D / 100 + 30), y10, CSng((Left_Env + 1) * 389.55D / 100 + 30), y11)

                            Left_Env = Left_Env + 1

                        Next i

                    End If

                    'NUMBERS FOR GRAPH
                    g.DrawString("0", New Font("Arial", 10), Brushes.Black, New PointF(30, 647))
                    ' The numbers are multiples of Capacity(0), placed at the same 120-unit steps
                    ' and text offsets as the per-corner views.
                    g.DrawString((Capacity(0) * 0.25).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 527))
                    g.DrawString((Capacity(0) * 0.5).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 407))
                    g.DrawString((Capacity(0) * 0.75).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 287))
                    g.DrawString((Capacity(0)).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 167))
                    g.DrawString((Capacity(0) * 1.25).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 47))

                    'TEXT/INFO - WHAT GRAPH IS OF
                    g.DrawString("Corner: TOTAL - Time: " & FileInfo.CreationTime.ToString & " - Filename: " & FileName, New Font("Arial", 12), Brushes.Black, New PointF(100, 25))

                ' SE_LR to SE_RF repeat the SE_ALL layout for one corner each and keep that corner's
                ' SE_ALL colour (Violet LR, Cyan RR, DodgerBlue LF, LimeGreen RF). A corner
                ' therefore looks the same in every view.
                Case eSENSING_ELEMENTS_GROUP.SE_LR  'LR LOADS


                    ' SE_LR redraws the shared frame. Only its loop contents, envelope arrays and
                    ' heading differ from the other single-corner cases.
                    g.DrawLine(Pens.DimGray, 60, 55, 1040, 55)

                    g.DrawLine(Pens.DimGray, 60, 175, 70, 175)
                    g.DrawLine(Pens.DimGray, 60, 295, 70, 295)
                    g.DrawLine(Pens.DimGray, 60, 415, 70, 415)
                    g.DrawLine(Pens.DimGray, 60, 535, 70, 535)
                    g.DrawLine(Pens.DimGray, 60, 655, 70, 655)
                    g.DrawLine(Pens.DimGray, 60, 775, 1040, 775)

                    g.DrawLine(Pens.DimGray, 70, 55, 70, 775)
                    g.DrawLine(Pens.DimGray, 1040, 55, 1040, 775)

                    g.DrawLine(Pens.LightGray, 636, 55, 636, 775)
                    g.DrawString("180", New Font("Arial", 8), Brushes.Black, New PointF(623, 778))

                    ' Only the LR arrays and iCCM are read here, so the other three corners do not
                    ' appear on this page.
                    For i = 36 To 284

                        'CHECK FOR OVERLAY
                        If bOverlay = True Then

                            ' The LR overlay is read into y6/y7 and drawn in grey, and then y6/y7
                            ' are reused for the live LR values just below.
                            y6 = 655 - iOuterOverlayLRTonnage(i - 1) * (480 / Capacity(1))
                            y7 = 655 - iOuterOverlayLRTonnage(i) * (480 / Capacity(1))

                            ' The extra parentheses do not change the value; this x is identical
                            ' to the live LR line's x.
                            g.DrawLine(Pens.Gray, CSng((Left_Curve * 389.55D / 100) + 30), y6, CSng(((Left_Curve + 1) * 389.55D / 100) + 30), y7)
                        End If

                        y6 = 655 - iOuterLRTonnage(i - 1) * (480 / Capacity(1))
                        y7 = 655 - iOuterLRTonnage(i) * (480 / Capacity(1))

                        If Color_Print = True Then
                            g.DrawLine(Pens.Violet, CSng(Left_Curve * 389.55D / 100 + 30), y6, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y7)
                        Else
                            g.DrawLine(Pens.Black, CSng(Left_Curve * 389.55D / 100 + 30), y6, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y7)
                        End If


                        ' The reference curve uses 480 / Capacity(1), as in SE_ALL, so for one
                        ' file it sits at the same height in SE_ALL and in all four single-corner
                        ' views.
                        y22 = 655 - iCCM(i - 1) * (480 / Capacity(1))
                        y23 = 655 - iCCM(i) * (480 / Capacity(1))

                        g.DrawLine(Pens.Red, CSng(Left_Curve * 389.55D / 100 + 30), y22, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y23)

                        Left_Curve = Left_Curve + 1
                    Next i

                    'WHAT IS ENVELOPE AND WHAT DOES IT DO.. HOW IS IT CREATED?
                    'Well, it's an estimation of the beam... the OME (OUR OWN MADE UP FORMULA) that finds a the lowest reading, the
                    'highest reading, the start (beginning reading) and the end reading... then figured out the inbetweens... this
                    'is the full description :)
                    If bEnvelope = True Then

                        ' Both LR bounds use the LR curve's own scale and x positions, so a
                        ' reading equal to a bound touches the envelope line.
                        For i = 36 To 284
                            y2 = 655 - iOuterHighEnvLRTonnage(i - 1) * (480 / Capacity(1))
                            y3 = 655 - iOuterHighEnvLRTonnage(i) * (480 / Capacity(1))

                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 389.55D / 100) + 30), y2, CSng(((Left_Env + 1) * 389.55D / 100) + 30), y3)

                            y12 = 655 - iOuterLowEnvLRTonnage(i - 1) * (480 / Capacity(1))
                            y13 = 655 - iOuterLowEnvLRTonnage(i) * (480 / Capacity(1))

                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 389.55D / 100) + 30), y12, CSng(((Left_Env + 1) * 389.55D / 100) + 30), y13)

                            Left_Env = Left_Env + 1
                        Next i

                    End If


                    g.DrawString("0", New Font("Arial", 10), Brushes.Black, New PointF(30, 647))
                    ' These are the same Capacity(1) multiples at the same positions as in SE_ALL.
                    g.DrawString((Capacity(1) * 0.25).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 527))
                    g.DrawString((Capacity(1) * 0.5).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 407))
                    g.DrawString((Capacity(1) * 0.75).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 287))
                    g.DrawString((Capacity(1)).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 167))
                    g.DrawString((Capacity(1) * 1.25).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 47))

                    ' The heading names the corner, and its time is FileInfo's CreationTime, not
                    ' the moment of printing.
                    g.DrawString("Corner: LR - Time: " & FileInfo.CreationTime.ToString & " - Filename: " & FileName, New Font("Arial", 12), Brushes.Black, New PointF(100, 25))

                ' RR repeats the SE_LR layout with the RR arrays and the cyan pen, holding its
                ' values in O4/O5 as SE_ALL does.
                Case eSENSING_ELEMENTS_GROUP.SE_RR  'RR Loads

                    g.DrawLine(Pens.DimGray, 60, 55, 1040, 55)

                    g.DrawLine(Pens.DimGray, 60, 175, 70, 175)
                    g.DrawLine(Pens.DimGray, 60, 295, 70, 295)
                    g.DrawLine(Pens.DimGray, 60, 415, 70, 415)
                    g.DrawLine(Pens.DimGray, 60, 535, 70, 535)
                    g.DrawLine(Pens.DimGray, 60, 655, 70, 655)
                    g.DrawLine(Pens.DimGray, 60, 775, 1040, 775)

                    g.DrawLine(Pens.DimGray, 70, 55, 70, 775)
                    g.DrawLine(Pens.DimGray, 1040, 55, 1040, 775)

                    g.DrawLine(Pens.LightGray, 636, 55, 636, 775)
                    g.DrawString("180", New Font("Arial", 8), Brushes.Black, New PointF(623, 778))

                    For i = 36 To 284

                        If bOverlay = True Then

                            O4 = 655 - iOuterOverlayRRTonnage(i - 1) * (480 / Capacity(1))
                            O5 = 655 - iOuterOverlayRRTonnage(i) * (480 / Capacity(1))
                            g.DrawLine(Pens.Gray, CSng(Left_Curve * 389.55D / 100 + 30), O4, CSng((Left_Curve + 1) * 389.55D / 100 + 30), O5)

                        End If


                        ' O4/O5 are reused for the live values once the grey overlay has been
                        ' drawn from them.
                        O4 = 655 - iOuterRRTonnage(i - 1) * (480 / Capacity(1))
                        O5 = 655 - iOuterRRTonnage(i) * (480 / Capacity(1))

                        If Color_Print = True Then
                            g.DrawLine(Pens.Cyan, CSng(Left_Curve * 389.55D / 100 + 30), O4, CSng((Left_Curve + 1) * 389.55D / 100 + 30), O5)
                        Else
                            g.DrawLine(Pens.Black, CSng(Left_Curve * 389.55D / 100 + 30), O4, CSng((Left_Curve + 1) * 389.55D / 100 + 30), O5)
                        End If

                        y22 = 655 - iCCM(i - 1) * (480 / Capacity(1))
                        y23 = 655 - iCCM(i) * (480 / Capacity(1))

                        g.DrawLine(Pens.Red, CSng(Left_Curve * 389.55D / 100 + 30), y22, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y23)


                        Left_Curve = Left_Curve + 1
                    Next i

                    ' The RR envelope reuses y2/y3 and y12/y13 exactly as the LR case does; only
                    ' the source arrays change.
                    If bEnvelope = True Then

                        For i = 36 To 284

                            y2 = 655 - iOuterHighEnvRRTonnage(i - 1) * (480 / Capacity(1))
                            y3 = 655 - iOuterHighEnvRRTonnage(i) * (480 / Capacity(1))

                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 389.55D / 100) + 30), y2, CSng(((Left_Env + 1) * 389.55D / 100) + 30), y3)

                            y12 = 655 - iOuterLowEnvRRTonnage(i - 1) * (480 / Capacity(1))
                            y13 = 655 - iOuterLowEnvRRTonnage(i) * (480 / Capacity(1))

                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 389.55D / 100) + 30), y12, CSng(((Left_Env + 1) * 389.55D / 100) + 30), y13)

                            Left_Env = Left_Env + 1
                        Next i
                    End If

                    ' The scale numbers match the other single-corner cases, since all of them use
                    ' Capacity(1).
                    g.DrawString("0", New Font("Arial", 10), Brushes.Black, New PointF(30, 647))
                    g.DrawString((Capacity(1) * 0.25).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 527))
                    g.DrawString((Capacity(1) * 0.5).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 407))
                    g.DrawString((Capacity(1) * 0.75).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 287))
                    g.DrawString((Capacity(1)).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 167))
                    g.DrawString((Capacity(1) * 1.25).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 47))


                    g.DrawString("Corner: RR - Time: " & FileInfo.CreationTime.ToString & " - Filename: " & FileName, New Font("Arial", 12), Brushes.Black, New PointF(100, 25))


                ' LF follows the same pattern, with y18/y19 and the DodgerBlue pen.
                Case eSENSING_ELEMENTS_GROUP.SE_LF  'LF Loads

                    g.DrawLine(Pens.DimGray, 60, 55, 1040, 55)

                    g.DrawLine(Pens.DimGray, 60, 175, 70, 175)
                    g.DrawLine(Pens.DimGray, 60, 295, 70, 295)
                    g.DrawLine(Pens.DimGray, 60, 415, 70, 415)
                    g.DrawLine(Pens.DimGray, 60, 535, 70, 535)
                    g.DrawLine(Pens.DimGray, 60, 655, 70, 655)
                    g.DrawLine(Pens.DimGray, 60, 775, 1040, 775)

                    g.DrawLine(Pens.DimGray, 70, 55, 70, 775)
                    g.DrawLine(Pens.DimGray, 1040, 55, 1040, 775)

                    g.DrawLine(Pens.LightGray, 636, 55, 636, 775)
                    g.DrawString("180", New Font("Arial", 8), Brushes.Black, New PointF(623, 778))


                    For i = 36 To 284

                        If bOverlay = True Then

                            y18 = 655 - iOuterOverlayLFTonnage(i - 1) * (480 / Capacity(1))
                            y19 = 655 - iOuterOverlayLFTonnage(i) * (480 / Capacity(1))
                            g.DrawLine(Pens.Gray, CSng(Left_Curve * 389.55D / 100 + 30), y18, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y19)

                        End If

                        ' The live LF values replace the overlay values in y18/y19 only after the
                        ' grey overlay segment has been drawn.
                        y18 = 655 - iOuterLFTonnage(i - 1) * (480 / Capacity(1))
                        y19 = 655 - iOuterLFTonnage(i) * (480 / Capacity(1))

                        If Color_Print = True Then
                            g.DrawLine(Pens.DodgerBlue, CSng(Left_Curve * 389.55D / 100 + 30), y18, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y19)
                        Else
                            g.DrawLine(Pens.Black, CSng(Left_Curve * 389.55D / 100 + 30), y18, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y19)
                        End If

                        y22 = 655 - iCCM(i - 1) * (480 / Capacity(1))
                        y23 = 655 - iCCM(i) * (480 / Capacity(1))

                        g.DrawLine(Pens.Red, CSng(Left_Curve * 389.55D / 100 + 30), y22, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y23)

                        Left_Curve = Left_Curve + 1

                    Next i


                    ' The LF envelope is drawn after the LF and reference curves, in light grey,
                    ' on the same 655 baseline and scale.
                    If bEnvelope = True Then

                        For i = 36 To 284

                            y2 = 655 - iOuterHighEnvLFTonnage(i - 1) * (480 / Capacity(1))
                            y3 = 655 - iOuterHighEnvLFTonnage(i) * (480 / Capacity(1))

                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 389.55D / 100) + 30), y2, CSng(((Left_Env + 1) * 389.55D / 100) + 30), y3)

                            y12 = 655 - iOuterLowEnvLFTonnage(i - 1) * (480 / Capacity(1))
                            y13 = 655 - iOuterLowEnvLFTonnage(i) * (480 / Capacity(1))

                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 389.55D / 100) + 30), y12, CSng(((Left_Env + 1) * 389.55D / 100) + 30), y13)

                            Left_Env = Left_Env + 1
                        Next i
                    End If
                    ' The scale numbers are again Capacity(1) multiples at the 120-unit tick
                    ' steps.
                    g.DrawString("0", New Font("Arial", 10), Brushes.Black, New PointF(30, 647))
                    g.DrawString((Capacity(1) * 0.25).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 527))
                    g.DrawString((Capacity(1) * 0.5).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 407))
                    g.DrawString((Capacity(1) * 0.75).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 287))
                    g.DrawString((Capacity(1)).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 167))
                    g.DrawString((Capacity(1) * 1.25).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 47))

                    g.DrawString("Corner: LF - Time: " & FileInfo.CreationTime.ToString & " - Filename: " & FileName, New Font("Arial", 12), Brushes.Black, New PointF(100, 25))

                ' RF follows the same pattern, with E4/E5 and the LimeGreen pen.
                Case eSENSING_ELEMENTS_GROUP.SE_RF  'RF Loads

                    g.DrawLine(Pens.DimGray, 60, 55, 1040, 55)

                    g.DrawLine(Pens.DimGray, 60, 175, 70, 175)
                    g.DrawLine(Pens.DimGray, 60, 295, 70, 295)
                    g.DrawLine(Pens.DimGray, 60, 415, 70, 415)
                    g.DrawLine(Pens.DimGray, 60, 535, 70, 535)
                    g.DrawLine(Pens.DimGray, 60, 655, 70, 655)
                    g.DrawLine(Pens.DimGray, 60, 775, 1040, 775)

                    g.DrawLine(Pens.DimGray, 70, 55, 70, 775)
                    g.DrawLine(Pens.DimGray, 1040, 55, 1040, 775)

                    g.DrawLine(Pens.LightGray, 636, 55, 636, 775)
                    g.DrawString("180", New Font("Arial", 8), Brushes.Black, New PointF(623, 778))


                    For i = 36 To 284

                        If bOverlay = True Then

                            E4 = 655 - iOuterOverlayRFTonnage(i - 1) * (480 / Capacity(1))
                            E5 = 655 - iOuterOverlayRFTonnage(i) * (480 / Capacity(1))
                            g.DrawLine(Pens.Gray, CSng(Left_Curve * 389.55D / 100 + 30), E4, CSng((Left_Curve + 1) * 389.55D / 100 + 30), E5)

                        End If

                        ' E4/E5 are overwritten with live RF values after the overlay segment is
                        ' drawn.
                        E4 = 655 - iOuterRFTonnage(i - 1) * (480 / Capacity(1))
                        E5 = 655 - iOuterRFTonnage(i) * (480 / Capacity(1))

                        If Color_Print = True Then
                            g.DrawLine(Pens.LimeGreen, CSng(Left_Curve * 389.55D / 100 + 30), E4, CSng((Left_Curve + 1) * 389.55D / 100 + 30), E5)
                        Else
                            g.DrawLine(Pens.Black, CSng(Left_Curve * 389.55D / 100 + 30), E4, CSng((Left_Curve + 1) * 389.55D / 100 + 30), E5)
                        End If

                        y22 = 655 - iCCM(i - 1) * (480 / Capacity(1))
                        y23 = 655 - iCCM(i) * (480 / Capacity(1))

                        g.DrawLine(Pens.Red, CSng(Left_Curve * 389.55D / 100 + 30), y22, CSng((Left_Curve + 1) * 389.55D / 100 + 30), y23)

                        Left_Curve = Left_Curve + 1
                    Next i

                    ' The RF high and low bounds share the RF curve's scale and x positions.
                    If bEnvelope = True Then

                        For i = 36 To 284

                            y2 = 655 - iOuterHighEnvRFTonnage(i - 1) * (480 / Capacity(1))
                            y3 = 655 - iOuterHighEnvRFTonnage(i) * (480 / Capacity(1))

                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 389.55D / 100) + 30), y2, CSng(((Left_Env + 1) * 389.55D / 100) + 30), y3)

                            y12 = 655 - iOuterLowEnvRFTonnage(i - 1) * (480 / Capacity(1))
                            y13 = 655 - iOuterLowEnvRFTonnage(i) * (480 / Capacity(1))

                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 389.55D / 100) + 30), y12, CSng(((Left_Env + 1) * 389.55D / 100) + 30), y13)

                            Left_Env = Left_Env + 1
                        Next i
                    End If
                    ' These are the same scale numbers as the other single-corner pages.
                    g.DrawString("0", New Font("Arial", 10), Brushes.Black, New PointF(30, 647))
                    g.DrawString((Capacity(1) * 0.25).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 527))
                    g.DrawString((Capacity(1) * 0.5).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 407))
                    g.DrawString((Capacity(1) * 0.75).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 287))
                    g.DrawString((Capacity(1)).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 167))
                    g.DrawString((Capacity(1) * 1.25).ToString, New Font("Arial", 10), Brushes.Black, New PointF(30, 47))

                    g.DrawString("Corner: RF - Time: " & FileInfo.CreationTime.ToString & " - Filename: " & FileName, New Font("Arial", 12), Brushes.Black, New PointF(100, 25))

                ' Any other Tag prints a grid with LR at top left, RR at top right, LF at bottom
                ' left and RF at bottom right. Each panel is half as wide (step 1.948 against
                ' 3.8955) and half as tall (240 against 480) as a single view.
                Case Else   'PRINT ALL

                    ' Counter 21 with step 1.948 puts the first point at 21 × 1.948 + 30 ≈ 70.9,
                    ' next to the left axis at 70. The last point is at (21 + 249) × 1.948 + 30 ≈
                    ' 556, at the middle axis at 555. The right column adds 515 instead of 30, so
                    ' it spans about 556 to 1041.
                    Left_Curve = 21
                    ' Left_Env must start at the same value as Left_Curve, or the envelope lines
                    ' shift sideways against the curves.
                    Left_Env = 21

                    ' The top border is the upper row's 125 % line: 355 − 1.25 × 240 = 55.
                    g.DrawLine(Pens.DimGray, 60, 55, 1040, 55)        'Long line across top of all graphs

                    ' Under the 240 / Capacity(1) scale, the upper row's ticks are 60 units apart:
                    ' 115 is 100 %, 175 is 75 %, 235 is 50 %, 295 is 25 %, and 355 is the zero
                    ' baseline.
                    g.DrawLine(Pens.DimGray, 60, 115, 70, 115)      'This is also part of that same line. It just marks the 1.2
                    g.DrawLine(Pens.DimGray, 60, 175, 70, 175)
                    g.DrawLine(Pens.DimGray, 60, 235, 70, 235)
                    g.DrawLine(Pens.DimGray, 60, 295, 70, 295)
                    g.DrawLine(Pens.DimGray, 60, 355, 70, 355)

                    g.DrawLine(Pens.DimGray, 545, 115, 555, 115)       'These 5 lines are for the Upper Right Corner
                    g.DrawLine(Pens.DimGray, 545, 175, 555, 175)
                    g.DrawLine(Pens.DimGray, 545, 235, 555, 235)
                    g.DrawLine(Pens.DimGray, 545, 295, 555, 295)
                    g.DrawLine(Pens.DimGray, 545, 355, 555, 355)

                    ' At 415 this line serves two panels. It is the lower row's 125 % level (715 −
                    ' 300), and it lies 60 units below the upper row's zero, which is −25 % for
                    ' the upper panels.
                    g.DrawLine(Pens.DimGray, 60, 415, 1070, 415)        'Bottom line zeroing out the 2 top graphs.  The 1070 is just 30 more because of the end

                    ' The lower row uses the same 60-unit steps, from 475 (100 %) down to the zero
                    ' baseline at 715.
                    g.DrawLine(Pens.DimGray, 60, 475, 70, 475)      'These 5 lines are for the Bottom Left
                    g.DrawLine(Pens.DimGray, 60, 535, 70, 535)
                    g.DrawLine(Pens.DimGray, 60, 595, 70, 595)
                    g.DrawLine(Pens.DimGray, 60, 655, 70, 655)
                    g.DrawLine(Pens.DimGray, 60, 715, 70, 715)

                    g.DrawLine(Pens.DimGray, 545, 475, 555, 475)       'These 5 lines are for the Bottom Right
                    g.DrawLine(Pens.DimGray, 545, 535, 555, 535)
                    g.DrawLine(Pens.DimGray, 545, 595, 555, 595)
                    g.DrawLine(Pens.DimGray, 545, 655, 555, 655)
                    g.DrawLine(Pens.DimGray, 545, 715, 555, 715)

                    ' The bottom border at 775 is 60 units below the lower baseline, the lower
                    ' row's −25 % level.
                    g.DrawLine(Pens.DimGray, 60, 775, 1040, 775)

                    g.DrawLine(Pens.DimGray, 70, 55, 70, 775)         'Left most line for the top left graph
                    g.DrawLine(Pens.DimGray, 555, 55, 555, 775)       'Left most line for the top right graph
                    ' The right border at 1040 matches the right column's last point at about
                    ' 1041.
                    g.DrawLine(Pens.DimGray, 1040, 55, 1040, 775)
                    ' The two light grey lines at 356 and 841 are 485 apart, the same as the 515 −
                    ' 30 offset between the columns, so both mark the same counter, about (356 −
                    ' 30) / 1.948 ≈ 167, in their column. They extend to 785, below the frame,
                    ' over the 180 labels drawn at the end.
                    g.DrawLine(Pens.LightGray, 356, 55, 356, 785)
                    g.DrawLine(Pens.LightGray, 841, 55, 841, 785)

                    For i = 36 To 284   ' Had to be this :) This is the start at 5:02 .4 and carries through to 11:56.4 This is pretty much all available data on the file :)

                        'CHECK FOR OVERLAY
                        If bOverlay = True Then

                            ' Upper panels use baseline 355 and lower panels use 715, both with
                            ' 240 / Capacity(1). With Capacity(1) = 200 that is 1.2 units per unit
                            ' of tonnage, so an LR reading of 100 lands at 355 − 120 = 235, the 50
                            ' % tick.
                            y6 = 355 - iOuterOverlayLRTonnage(i - 1) * (240 / Capacity(1))
                            y7 = 355 - iOuterOverlayLRTonnage(i) * (240 / Capacity(1))

                            O4 = 355 - iOuterOverlayRRTonnage(i - 1) * (240 / Capacity(1))
                            O5 = 355 - iOuterOverlayRRTonnage(i) * (240 / Capacity(1))

                            y18 = 715 - iOuterOverlayLFTonnage(i - 1) * (240 / Capacity(1))
                            y19 = 715 - iOuterOverlayLFTonnage(i) * (240 / Capacity(1))

                            E4 = 715 - iOuterOverlayRFTonnage(i - 1) * (240 / Capacity(1))
                            E5 = 715 - iOuterOverlayRFTonnage(i) * (240 / Capacity(1))

                            ' The left column adds 30 and the right column adds 515 to the same
                            ' counter, so matching samples in LR and RR, or in LF and RF, sit
                            ' exactly 485 units apart.
                            g.DrawLine(Pens.Gray, CSng(Left_Curve * 1948 / 1000 + 30), y6, CSng((Left_Curve + 1) * 1948 / 1000 + 30), y7)                'LEFT TOP
                            g.DrawLine(Pens.Gray, CSng(Left_Curve * 1948 / 1000 + 515), O4, CSng((Left_Curve + 1) * 1948 / 1000 + 515), O5)      'RIGHT TOP
                            g.DrawLine(Pens.Gray, CSng(Left_Curve * 1948 / 1000 + 30), y18, CSng((Left_Curve + 1) * 1948 / 1000 + 30), y19)        'LEFT BOTTOM
                            g.DrawLine(Pens.Gray, CSng(Left_Curve * 1948 / 1000 + 515), E4, CSng((Left_Curve + 1) * 1948 / 1000 + 515), E5)        'RIGHT BOTTOM

                        End If

                        y6 = 355 - iOuterLRTonnage(i - 1) * (240 / Capacity(1))
                        y7 = 355 - iOuterLRTonnage(i) * (240 / Capacity(1))

                        O4 = 355 - iOuterRRTonnage(i - 1) * (240 / Capacity(1))
                        O5 = 355 - iOuterRRTonnage(i) * (240 / Capacity(1))

                        y18 = 715 - iOuterLFTonnage(i - 1) * (240 / Capacity(1))
                        y19 = 715 - iOuterLFTonnage(i) * (240 / Capacity(1))

                        E4 = 715 - iOuterRFTonnage(i - 1) * (240 / Capacity(1))
                        E5 = 715 - iOuterRFTonnage(i) * (240 / Capacity(1))


                        ' With Color_Print off, all four panels use black, and the panel position
                        ' and the corner labels still tell them apart.
                        If Color_Print = True Then
                            g.DrawLine(Pens.Violet, CSng(Left_Curve * 1948 / 1000 + 30), y6, CSng((Left_Curve + 1) * 1948 / 1000 + 30), y7)                'LEFT TOP
                            g.DrawLine(Pens.Cyan, CSng(Left_Curve * 1948 / 1000 + 515), O4, CSng((Left_Curve + 1) * 1948 / 1000 + 515), O5)      'RIGHT TOP
                            g.DrawLine(Pens.DodgerBlue, CSng(Left_Curve * 1948 / 1000 + 30), y18, CSng((Left_Curve + 1) * 1948 / 1000 + 30), y19)        'LEFT BOTTOM
                            g.DrawLine(Pens.LimeGreen, CSng(Left_Curve * 1948 / 1000 + 515), E4, CSng((Left_Curve + 1) * 1948 / 1000 + 515), E5)        'RIGHT BOTTOM
                        Else
                            g.DrawLine(Pens.Black, CSng(Left_Curve * 1948 / 1000 + 30), y6, CSng((Left_Curve + 1) * 1948 / 1000 + 30), y7)                'LEFT TOP
                            g.DrawLine(Pens.Black, CSng(Left_Curve * 1948 / 1000 + 515), O4, CSng((Left_Curve + 1) * 1948 / 1000 + 515), O5)      'RIGHT TOP
                            g.DrawLine(Pens.Black, CSng(Left_Curve * 1948 / 1000 + 30), y18, CSng((Left_Curve + 1) * 1948 / 1000 + 30), y19)        'LEFT BOTTOM
                            g.DrawLine(Pens.Black, CSng(Left_Curve * 1948 / 1000 + 515), E4, CSng((Left_Curve + 1) * 1948 / 1000 + 515), E5)        'RIGHT BOTTOM
                        End If

                        ' The reference curve is the same in every panel, so its y is computed
                        ' once per row: y20/y21 for the upper row and y8/y9 for the lower row,
                        ' each drawn in both columns.
                        y20 = 355 - iCCM(i - 1) * (240 / Capacity(1))     'Computer cycle map lines
                        y21 = 355 - iCCM(i) * (240 / Capacity(1))         'Computer cycle map lines

                        y8 = 715 - iCCM(i - 1) * (240 / Capacity(1))
                        y9 = 715 - iCCM(i) * (240 / Capacity(1))


                        g.DrawLine(Pens.Red, CSng(Left_Curve * 1948 / 1000 + 30), y20, CSng((Left_Curve + 1) * 1948 / 1000 + 30), y21)      'UPPER LEFT CORNER COMPUTER CYCLE MAP LINE
                        g.DrawLine(Pens.Red, CSng(Left_Curve * 1948 / 1000 + 515), y20, CSng((Left_Curve + 1) * 1948 / 1000 + 515), y21)    'UPPER RIGHT CORNER COMPUTER CYCLE MAP LINE

                        g.DrawLine(Pens.Red, CSng(Left_Curve * 1948 / 1000 + 30), y8, CSng((Left_Curve + 1) * 1948 / 1000 + 30), y9)      'LOWER LEFT CORNER COMPUTER CYCLE MAP LINE
                        g.DrawLine(Pens.Red, CSng(Left_Curve * 1948 / 1000 + 515), y8, CSng((Left_Curve + 1) * 1948 / 1000 + 515), y9)    'LOWER RIGHT CORNER COMPUTER CYCLE MAP LINE

                        Left_Curve = Left_Curve + 1
                    Next i


                    ' Each pass draws eight light grey segments, a high and a low bound for each
                    ' panel. Because this runs after all curves, the bounds lie on top of them.
                    If bEnvelope = True Then

                        For i = 36 To 284

                            ' High bounds: Y20/Y21_HIGH for LR and Y22/Y23_HIGH for RR on the 355
                            ' baseline, O6/O7 for LF and E6/E7 for RF on the 715 baseline.
                            Y20_HIGH = 355 - iOuterHighEnvLRTonnage(i - 1) * (240 / Capacity(1))
                            Y21_HIGH = 355 - iOuterHighEnvLRTonnage(i) * (240 / Capacity(1))

                            Y22_HIGH = 355 - iOuterHighEnvRRTonnage(i - 1) * (240 / Capacity(1))
                            Y23_HIGH = 355 - iOuterHighEnvRRTonnage(i) * (240 / Capacity(1))

                            O6 = 715 - iOuterHighEnvLFTonnage(i - 1) * (240 / Capacity(1))
                            O7 = 715 - iOuterHighEnvLFTonnage(i) * (240 / Capacity(1))

                            E6 = 715 - iOuterHighEnvRFTonnage(i - 1) * (240 / Capacity(1))
                            E7 = 715 - iOuterHighEnvRFTonnage(i) * (240 / Capacity(1))

                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 1948 / 1000) + 30), Y20_HIGH, CSng(((Left_Env + 1) * 1948 / 1000) + 30), Y21_HIGH)
                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 1948 / 1000) + 515), Y22_HIGH, CSng(((Left_Env + 1) * 1948 / 1000) + 515), Y23_HIGH)
                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 1948 / 1000) + 30), O6, CSng(((Left_Env + 1) * 1948 / 1000) + 30), O7)
                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 1948 / 1000) + 515), E6, CSng(((Left_Env + 1) * 1948 / 1000) + 515), E7)


                            ' Low bounds use Y20/Y21_LOW for LR, Y22/Y23_LOW for RR, y14/y15 for
                            ' LF and y4/y5 for RF, on the same baselines as the high bounds.
                            Y20_LOW = 355 - iOuterLowEnvLRTonnage(i - 1) * (240 / Capacity(1))
                            Y21_LOW = 355 - iOuterLowEnvLRTonnage(i) * (240 / Capacity(1))

                            Y22_LOW = 355 - iOuterLowEnvRRTonnage(i - 1) * (240 / Capacity(1))
                            Y23_LOW = 355 - iOuterLowEnvRRTonnage(i) * (240 / Capacity(1))

                            y14 = 715 - iOuterLowEnvLFTonnage(i - 1) * (240 / Capacity(1))
                            y15 = 715 - iOuterLowEnvLFTonnage(i) * (240 / Capacity(1))

                            y4 = 715 - iOuterLowEnvRFTonnage(i - 1) * (240 / Capacity(1))
                            y5 = 715 - iOuterLowEnvRFTonnage(i) * (240 / Capacity(1))

                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 1948 / 1000) + 30), Y20_LOW, CSng(((Left_Env + 1) * 1948 / 1000) + 30), Y21_LOW)
                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 1948 / 1000) + 515), Y22_LOW, CSng(((Left_Env + 1) * 1948 / 1000) + 515), Y23_LOW)
                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 1948 / 1000) + 30), y14, CSng(((Left_Env + 1) * 1948 / 1000) + 30), y15)
                            g.DrawLine(Pens.LightGray, CSng((Left_Env * 1948 / 1000) + 515), y4, CSng(((Left_Env + 1) * 1948 / 1000) + 515), y5)

                            Left_Env = Left_Env + 1
                        Next i
                    End If

                    ' The grid's scale numbers use a 6-point font and sit 5 units above each tick.
                    ' This column labels the upper-left panel, from 0 at 350 to 1.25 × Capacity(1)
                    ' at 50.
                    g.DrawString("0", New Font("Arial", 6), Brushes.Black, New PointF(30, 350))
                    g.DrawString((Capacity(1) * 0.25).ToString, New Font("Arial", 6), Brushes.Black, New PointF(30, 290))
                    g.DrawString((Capacity(1) * 0.5).ToString, New Font("Arial", 6), Brushes.Black, New PointF(30, 230))
                    g.DrawString((Capacity(1) * 0.75).ToString, New Font("Arial", 6), Brushes.Black, New PointF(30, 170))
                    g.DrawString((Capacity(1)).ToString, New Font("Arial", 6), Brushes.Black, New PointF(30, 110))
                    g.DrawString((Capacity(1) * 1.25).ToString, New Font("Arial", 6), Brushes.Black, New PointF(30, 50))


                    ' At x 528 the right column's numbers sit just left of its axis at 555.
                    g.DrawString("0", New Font("Arial", 6), Brushes.Black, New PointF(528, 350))
                    g.DrawString((Capacity(1) * 0.25).ToString, New Font("Arial", 6), Brushes.Black, New PointF(528, 290))
                    g.DrawString((Capacity(1) * 0.5).ToString, New Font("Arial", 6), Brushes.Black, New PointF(528, 230))
                    g.DrawString((Capacity(1) * 0.75).ToString, New Font("Arial", 6), Brushes.Black, New PointF(528, 170))
                    g.DrawString((Capacity(1)).ToString, New Font("Arial", 6), Brushes.Black, New PointF(528, 110))
                    g.DrawString((Capacity(1) * 1.25).ToString, New Font("Arial", 6), Brushes.Black, New PointF(528, 50))

                    ' The lower row repeats the same numbers 360 units lower, matching the 715
                    ' baseline.
                    g.DrawString("0", New Font("Arial", 6), Brushes.Black, New PointF(30, 710))
                    g.DrawString((Capacity(1) * 0.25).ToString, New Font("Arial", 6), Brushes.Black, New PointF(30, 650))
                    g.DrawString((Capacity(1) * 0.5).ToString, New Font("Arial", 6), Brushes.Black, New PointF(30, 590))
                    g.DrawString((Capacity(1) * 0.75).ToString, New Font("Arial", 6), Brushes.Black, New PointF(30, 530))
                    g.DrawString((Capacity(1)).ToString, New Font("Arial", 6), Brushes.Black, New PointF(30, 470))
                    g.DrawString((Capacity(1) * 1.25).ToString, New Font("Arial", 6), Brushes.Black, New PointF(30, 410))

                    g.DrawString("0", New Font("Arial", 6), Brushes.Black, New PointF(528, 710))
                    g.DrawString((Capacity(1) * 0.25).ToString, New Font("Arial", 6), Brushes.Black, New PointF(528, 650))
                    g.DrawString((Capacity(1) * 0.5).ToString, New Font("Arial", 6), Brushes.Black, New PointF(528, 590))
                    g.DrawString((Capacity(1) * 0.75).ToString, New Font("Arial", 6), Brushes.Black, New PointF(528, 530))
                    g.DrawString((Capacity(1)).ToString, New Font("Arial", 6), Brushes.Black, New PointF(528, 470))
                    g.DrawString((Capacity(1) * 1.25).ToString, New Font("Arial", 6), Brushes.Black, New PointF(528, 410))


                    ' The grid heading has no corner name. The four labels after it name the
                    ' panels instead, each near the top of its own panel.
                    g.DrawString("Time: " & FileInfo.CreationTime.ToString & " - Filename: " & FileName, New Font("Arial", 12), Brushes.Black, New PointF(100, 25))
                    g.DrawString("LR", New Font("Arial", 12), Brushes.Black, New PointF(300, 60))
                    g.DrawString("RR", New Font("Arial", 12), Brushes.Black, New PointF(788, 60))
                    g.DrawString("LF", New Font("Arial", 12), Brushes.Black, New PointF(300, 420))
                    g.DrawString("RF", New Font("Arial", 12), Brushes.Black, New PointF(788, 420))
                    ' These label the two light grey lines at 356 and 841, just past where those
                    ' lines end at 785.
                    g.DrawString("180", New Font("Arial", 6), Brushes.Black, New PointF(341, 786))
                    g.DrawString("180", New Font("Arial", 6), Brushes.Black, New PointF(826, 786))

            End Select
        Catch ex As Exception
            ' The full exception text is shown and the handler then returns normally.
            ' e.HasMorePages stays unset, so the job still ends after this page.
            MsgBox(ex.ToString)
        End Try

    End Sub

#End Region

End Class
