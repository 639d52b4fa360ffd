''' <summary>The decode, detail-scan and error rules that the jobs rest on.</summary>
Public Class RuleTests

    <Fact>
    Public Sub EnvelopesAreDrawnOnlyForFilesOver5000Bytes()
        Using s As New Session(Signature())
            ' The LR view is chosen first, so the rows checked below are LR's envelope rows.
            s.Form.cmdLR.PerformClick()
            ' High envelope 60 and low envelope 2 lie on rows 218 and 326 of the LR view.
            Dim rows = {New Rectangle(100, 218, 400, 1), New Rectangle(100, 326, 400, 1)}
            ' Size 12300 is over 5000, so the file carries the envelope blocks.
            s.Open(s.Write("envelope.sws", Signature(sws:=True, size:=12300)))
            Dim shown = s.Picture()
            ' Each 400-pixel stretch of both envelope rows must be fully white.
            Assert.All(rows, Sub(r) Assert.Equal(400, Session.Count(shown, Color.White, r)))
            ' The total view draws the total's envelopes, on rows 180 and 300 and not on the LR
            ' envelope's 240, and its printed page on rows 355 and 595.
            s.Form.cmdTotal.PerformClick()
            shown = s.Picture()
            ' The total's envelopes, high 100 and low 20, fill rows 180 and 300 completely, while
            ' row 240 stays free of white.
            Assert.Equal({400, 400, 0}, {180, 300, 240}.Select(Function(y) Session.Count(shown, Color.White, New Rectangle(100, y, 400, 1))))
            Dim page = s.Page()
            ' On the printed page, column 800 from row 100 to row 749 is LightGray only on the two
            ' envelope rows.
            Assert.Equal({355, 595}, Enumerable.Range(100, 650).Where(Function(y) page.GetPixel(800, y).ToArgb = Color.LightGray.ToArgb))
            s.Form.cmdLR.PerformClick()
            ' Exactly 5000 bytes is not over 5000, so no envelope blocks are written and no white
            ' rows may be drawn.
            s.Open(s.Write("plain.sws", Signature(sws:=True, size:=5000)))
            shown = s.Picture()
            Assert.All(rows, Sub(r) Assert.Equal(0, Session.Count(shown, Color.White, r)))
            Assert.Empty(s.Boxes)
        End Using
    End Sub

    <Fact>
    Public Sub CapacitiesDecodeBothBytesAndTheDecimalPlace()
        Using s As New Session(Signature())
            Dim f = s.Form
            ' Corner capacity 0x0104 = 260: load 10 is 10 * 260 / 128 = 20.3 in both files.
            s.Open(s.Write("low.sig", Signature(corner:=&H104)))
            ' The overlay decodes the capacity the same way from the sws layout.
            s.OpenOverlay(s.Write("low.sws", Signature(sws:=True, corner:=&H104)))
            Assert.Equal({"20.3", "20.3"}, {f.lblLoad_LR.Text, f.lblOLoad_LR.Text})
            ' A decimal-place byte divides the capacity by ten: 1600 is 160.
            s.Open(s.Write("decimal.sig", Signature(corner:=1600, decimalByte:=1)))
            Assert.Equal("12.5", f.lblLoad_LR.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Degrees36To74TakeTheLoadsOfDegree75()
        Using s As New Session(Signature())
            Dim f = s.Form
            s.OpenOverlay(s.Write("over.sig", Signature()))
            s.Scroll(50)
            ' At degree 50 the distance (1) and the corner CCM (18) are degree 50's own values.
            ' The loads are degree 75's: total 5 * 35 = 175, LR 15 and RF 45, and the overlay gets
            ' LR 15 as well.
            Assert.Equal({"50", "1", "18", "175", "15", "45", "15"}, _
                         {f.lblDeg_Total.Text, f.lblDist_LR.Text, f.lblCCM_LR.Text, f.lblLoad_Total.Text, f.lblLoad_LR.Text, f.lblLoad_RF.Text, f.lblOLoad_LR.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ClickLeftOfTheCornerViewClampsTheDegreeTo35()
        Using s As New Session(Signature())
            Dim f = s.Form
            ' The click point is built in screen coordinates, 10 pixels in from the picture box's
            ' left edge, which is left of the corner view's first degree.
            Cursor.Position = New Point(f.Left + f.pbxSignature.Left + 10, f.Top + f.pbxSignature.Top + 100)
            Session.Raise(f.pbxSignature, "OnClick", EventArgs.Empty)
            ' The degree and the scroll bar both clamp to 35; the distance at 35 is 35 Mod 50 + 1
            ' = 36.
            Assert.Equal({"35", "36", "0", "35"}, {f.lblDeg_Total.Text, f.lblDist_LR.Text, f.lblLoad_LR.Text, CStr(f.HScrollBar1.Value)})
            Assert.True(f.cmdExitDetailScan.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AnotherExtensionIsRefusedAndDecodesNothing()
        Using s As New Session(Signature())
            Dim f = s.Form
            Dim title = f.Text
            ' Bytes of 99 would change every value if they were decoded, so unchanged labels prove
            ' that nothing was read.
            s.Open(s.Write("other.txt", Signature(field:=Function(d, k) 99)))
            Assert.Equal({"File Error: Incorrect file type. Only 'sws' or 'sig' files are supported"}, s.Boxes)
            ' The title and the LR load of 10 are still those of the start file.
            Assert.Equal({title, "10"}, {f.Text, f.lblLoad_LR.Text})
        End Using
    End Sub

    <Fact>
    Public Sub TooShortAFileLeavesTheMenusDisabled()
        ' At 100 bytes, the start file is far too short to reach the capacity bytes at 4020 to
        ' 4023.
        Using s As New Session(New Byte(99) {})
            Dim f = s.Form
            ' Exactly one message box reports the failure, and the file menus stay disabled.
            Assert.Single(s.Boxes)
            Assert.False(f.PrintToolStripMenuItem.Enabled Or f.SaveAsToolStripMenuItem1.Enabled Or f.OpenToolStripMenuItem1.Enabled)
        End Using
    End Sub

End Class
