' Menu and picture-box handlers for the signature form: they open the file, overlay and save
' dialogs, show the about box, print and switch the overlay off. Printing asks for a printer,
' forces landscape and records in Color_Print whether colour was chosen. Clicking the signature
' picture turns on detail scanning, sets Click_On_PBX, calls SignatureDetails and then redraws.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO.Ports


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub cmdOuter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOuter.Click
    End Sub
    Private Sub cmdInner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInner.Click
    End Sub
    Private Sub AboutSignatureViewerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutSignatureViewerToolStripMenuItem.Click
        AboutBox.Show()
    End Sub

    ''' <summary>
    ''' Nothing prints unless the dialog returns OK. The chosen printer's name is copied onto
    ''' PrintDocument1 before printing.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        If (PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            PrintDocument1.DefaultPageSettings.Landscape = True

            PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName

            ' Color_Print becomes True only when the printer supports colour and the dialog's page
            ' settings ask for it. A monochrome printer leaves PrintDocument1's own colour setting
            ' unchanged.
            If PrintDocument1.PrinterSettings.SupportsColor Then
                If PrintDialog1.PrinterSettings.DefaultPageSettings.Color = True Then
                    PrintDocument1.DefaultPageSettings.Color = True
                    Color_Print = True
                Else
                    PrintDocument1.DefaultPageSettings.Color = False
                    Color_Print = False
                End If
            Else
                Color_Print = False
            End If
            ' Print raises PrintDocument1's page-printing events, which draw the page.
            PrintDocument1.Print()
        End If
    End Sub
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        OpenFile.ShowDialog()
    End Sub

    Private Sub OpenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem1.Click
        OpenOverlaySig.ShowDialog()
    End Sub

    Private Sub HideToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideToolStripMenuItem1.Click
        ' Clearing the flag and invalidating repaints the picture, and disabling this item keeps
        ' it from being chosen again.
        bOverlay = False
        pbxSignature.Invalidate()
        HideToolStripMenuItem1.Enabled = False
    End Sub

    Private Sub SaveAsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem1.Click
        SaveFileDialog1.ShowDialog()
    End Sub

    Private Sub pbxSignature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxSignature.Click
        cmdExitDetailScan.Enabled = True
        HScrollBar1.Focus()
        ' The flag is set before SignatureDetails runs, and the invalidate comes last so the
        ' repaint shows the new state.
        Click_On_PBX = True
        SignatureDetails()
        pbxSignature.Invalidate()
    End Sub
    Private Sub Read_INI()
    End Sub
    
End Class
