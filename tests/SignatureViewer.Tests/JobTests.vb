Imports System.IO

''' <summary>One test a job, each through Form1's own handlers as a user reaches them.</summary>
Public Class JobTests

    <Fact>
    Public Sub StartWithFileArgumentShowsDegree180AndEnablesTheMenus()
        Using s As New Session(Signature())
            Dim f = s.Form
            ' Degree 180 in the standard signature: distance byte 4 * 31 = 124 shows as 31, the
            ' total load byte 64 + 20 shows as 5 * 20 = 100, and the corner CCM 20 becomes 100 for
            ' the total.
            Assert.Equal({"180", "31", "100", "100"}, {f.lblDeg_Total.Text, f.lblDist_Total.Text, f.lblLoad_Total.Text, f.lblCCM_Total.Text})
            ' Each corner load is its base 10, 20, 30 or 40 plus 180 Mod 10 = 0, and the corner
            ' CCM is 180 Mod 32 = 20.
            Assert.Equal({"10", "20", "30", "40", "20"}, {f.lblLoad_LR.Text, f.lblLoad_RR.Text, f.lblLoad_LF.Text, f.lblLoad_RF.Text, f.lblCCM_LR.Text})
            Assert.True(f.PrintToolStripMenuItem.Enabled And f.SaveAsToolStripMenuItem1.Enabled And f.OpenToolStripMenuItem1.Enabled)
            Assert.Empty(s.Boxes)
        End Using
    End Sub

    <Fact>
    Public Sub OpenDecodesSigAndSwsAlikeAndNamesTheFile()
        Using s As New Session(Signature())
            Dim f = s.Form
            Dim shown = Function() {f.lblDist_LR.Text, f.lblLoad_Total.Text, f.lblLoad_LR.Text, f.lblLoad_RF.Text, f.lblCCM_RR.Text}
            ' Distance byte 200 reads as 50; every other byte is 3 above the standard one, so at
            ' degree 180 the total load is 5 * (20 + 3) = 115, LR is 13, RF is 43 and the corner
            ' CCM is 23.
            Dim other = Function(d As Integer, k As Integer) If(k = 0, 200, Standard(d, k) + 3)
            Dim sig = s.Write("one.sig", Signature(field:=other))
            s.Open(sig)
            Assert.Equal({"50", "115", "13", "43", "23"}, shown())
            Assert.Equal("Signature Viewer - " & sig, f.Text)
            ' The sws record sits 10 bytes later, yet the same values must appear, so both layouts
            ' decode alike.
            Dim sws = s.Write("two.sws", Signature(sws:=True, field:=other))
            s.Open(sws)
            Assert.Equal({"50", "115", "13", "43", "23"}, shown())
            Assert.Equal("Signature Viewer - " & sws, f.Text)
            Assert.Empty(s.Boxes)
        End Using
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheOpenBytes()
        ' A size over 5000 also fills the envelope blocks, so the save must carry those bytes as
        ' well.
        Dim bytes = Signature(sws:=True, size:=12300)
        Using s As New Session(Signature())
            s.Open(s.Write("in.sws", bytes))
            ' The target already exists and is empty, so equal bytes show that the save replaced
            ' its whole content.
            Dim target = s.Write("out.sws", {})
            s.Form.SaveFileDialog1.FileName = target
            ' Raising OnFileOk directly accepts the save dialog without showing it.
            Session.Raise(s.Form.SaveFileDialog1, "OnFileOk", New ComponentModel.CancelEventArgs)
            Assert.Equal(bytes, File.ReadAllBytes(target))
        End Using
    End Sub

    <Fact>
    Public Sub OverlayOpenShowsItsLoadsAndHideTakesThemOff()
        Using s As New Session(Signature())
            Dim f = s.Form
            ' The gray pixels belong to the overlay, so the graph has none before an overlay is
            ' opened.
            Assert.Equal(0, Session.Count(s.Picture(), Color.Gray))
            ' Distance and CCM bytes are 0; load bytes are 64 + 2 * (k - 1), so the total load is
            ' 2 * 5 = 10 and LR, RR, LF and RF are 4, 6, 8 and 10.
            s.OpenOverlay(s.Write("over.sws", Signature(sws:=True, field:=Function(d, k) If(k < 2, 0, 64 + 2 * (k - 1)))))
            Assert.Equal({"180", "10", "4", "6", "8", "10"}, {f.lblODeg_LR.Text, f.lblOLoad_Total.Text, f.lblOLoad_LR.Text, f.lblOLoad_RR.Text, f.lblOLoad_LF.Text, f.lblOLoad_RF.Text})
            Assert.NotEqual(0, Session.Count(s.Picture(), Color.Gray))
            Assert.True(f.HideToolStripMenuItem1.Enabled)
            ' Hiding must remove every gray pixel and disable the Hide item again.
            f.HideToolStripMenuItem1.PerformClick()
            Assert.Equal(0, Session.Count(s.Picture(), Color.Gray))
            Assert.False(f.HideToolStripMenuItem1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ViewButtonsDrawTheirOwnCurves()
        ' Curve colours in the same order as the views below: LR, RR, LF, RF.
        Dim corners = {Color.Violet, Color.Cyan, Color.DodgerBlue, Color.LimeGreen}
        Using s As New Session(Signature())
            Dim f = s.Form
            Dim views = {f.cmdLR, f.cmdRR, f.cmdLF, f.cmdRF}
            For i = 0 To 3
                views(i).PerformClick()
                Dim shown = s.Picture()
                For j = 0 To 3
                    ' Only the clicked corner's colour may appear, and the yellow total curve must
                    ' be absent.
                    Assert.Equal(i = j, Session.Count(shown, corners(j)) > 0)
                Next
                Assert.Equal(0, Session.Count(shown, Color.Yellow))
            Next
            f.cmdTotal.PerformClick()
            Dim total = s.Picture()
            Assert.NotEqual(0, Session.Count(total, Color.Yellow))
            Assert.All(corners, Sub(c) Assert.Equal(0, Session.Count(total, c)))
            ' The all view and the corner view both draw all four corner curves and no total
            ' curve.
            For Each view In {f.cmdAll, f.cmdCorner}
                view.PerformClick()
                Dim all = s.Picture()
                Assert.All(corners, Sub(c) Assert.NotEqual(0, Session.Count(all, c)))
                Assert.Equal(0, Session.Count(all, Color.Yellow))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CornerViewTitlesNameTheirPanes()
        Using s As New Session(Signature())
            Dim panes = s.Picture()
            ' RR's curve is in the upper right pane and LF's in the lower left, and so are their titles.
            Assert.Equal(0, Session.Count(panes, Color.Cyan, New Rectangle(0, 0, 270, 420)))
            Assert.Equal(0, Session.Count(panes, Color.DodgerBlue, New Rectangle(290, 0, 270, 420)))
            ' White reference text drawn at the spots where the graph's RR and LF titles must be.
            Dim titles As New Bitmap(panes.Width, panes.Height)
            Using g As Graphics = Graphics.FromImage(titles)
                g.DrawString("RR", New Font("Arial", 11, FontStyle.Bold), Brushes.White, New PointF(310, 10))
                g.DrawString("LF", New Font("Arial", 11, FontStyle.Bold), Brushes.White, New PointF(30, 220))
            End Using
            For Each title In {New Rectangle(305, 8, 40, 22), New Rectangle(25, 218, 40, 22)}
                For x = title.Left To title.Right
                    For y = title.Top To title.Bottom
                        ' Alpha 255 marks fully inked text and 0 marks blank; anti-aliased edge
                        ' pixels are skipped.
                        Dim ink As Integer = titles.GetPixel(x, y).A
                        ' Inked pixels must be bright in the graph's red channel and blank pixels
                        ' dark, so the titles sit exactly there.
                        If ink = 255 Then Assert.True(panes.GetPixel(x, y).R > 200)
                        If ink = 0 Then Assert.True(panes.GetPixel(x, y).R < 200)
                    Next
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ScrollToAnotherDegreeShowsItsValues()
        Using s As New Session(Signature())
            Dim f = s.Form
            ' At degree 203 the distance byte is 4 * 4 = 16, which shows as 4. The total load is 5
            ' * 3 = 15, the total CCM is 5 * 11 = 55 and the corner loads are 13, 23, 33 and 43.
            s.Scroll(203)
            Assert.Equal({"203", "4", "15", "55", "13", "23", "33", "43", "11"}, _
                         {f.lblDeg_Total.Text, f.lblDist_Total.Text, f.lblLoad_Total.Text, f.lblCCM_Total.Text, _
                          f.lblLoad_LR.Text, f.lblLoad_RR.Text, f.lblLoad_LF.Text, f.lblLoad_RF.Text, f.lblCCM_LF.Text})
            ' Scrolling to a degree enables the exit button, and pressing it disables it again.
            Assert.True(f.cmdExitDetailScan.Enabled)
            f.cmdExitDetailScan.PerformClick()
            Assert.False(f.cmdExitDetailScan.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub PrintDrawsTheCurrentViewOnOnePage()
        Using s As New Session(Signature())
            s.Form.cmdTotal.PerformClick()
            Dim page = s.Page()
            ' The page must not be blank, and the total view must put red on it.
            Assert.NotEqual(page.Width * page.Height, Session.Count(page, Color.White))
            Assert.NotEqual(0, Session.Count(page, Color.Red))
            Assert.Empty(s.Boxes)
        End Using
    End Sub

    <Fact>
    Public Sub PrintedSingleViewRunsAcrossTheFrameOnItsZeroTick()
        ' Zero loads under a CCM of 64: the black LR curve lies on the zero tick at 655 and reaches
        ' the right side of the page.
        Using s As New Session(Signature(field:=Function(d, k) If(k = 1, 128, 64)))
            ' CCM byte 128 puts the CCM at 64 while every load byte is 64, which is a load of
            ' zero.
            s.Form.cmdLR.PerformClick()
            Dim page = s.Page()
            ' Column 800 from row 50 to row 799 must meet black exactly once, at row 655.
            Assert.Equal({655}, Enumerable.Range(50, 750).Where(Function(y) page.GetPixel(800, y).ToArgb = Color.Black.ToArgb))
            ' At x 65 on the same row the pixel is DimGray, on the zero tick at the left of the
            ' frame.
            Assert.Equal(Color.DimGray.ToArgb, page.GetPixel(65, 655).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub AboutOpensTheAboutBox()
        Using s As New Session(Signature())
            s.Form.AboutSignatureViewerToolStripMenuItem.PerformClick()
            Application.DoEvents()
            ' The About item must leave a visible AboutBox among the open forms.
            Assert.Contains(Application.OpenForms.Cast(Of Form), Function(box) TypeOf box Is AboutBox AndAlso box.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheForm()
        Using s As New Session(Signature())
            s.Form.ExitToolStripMenuItem.PerformClick()
            Application.DoEvents()
            ' Exit must close the main form, which disposes it.
            Assert.True(s.Form.IsDisposed)
        End Using
    End Sub

End Class
