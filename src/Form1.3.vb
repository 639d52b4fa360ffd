Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Talsaro_Signature As Boolean


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sArgs() As String

        Try
            'Get the freaking arguments passed
            sArgs = Environment.GetCommandLineArgs()

            OpenToolStripMenuItem1.Enabled = False
            HideToolStripMenuItem1.Enabled = False
            PrintToolStripMenuItem.Enabled = False
            SaveAsToolStripMenuItem1.Enabled = False

            'check the first one and if it is more than 1 then we need to open it

            If sArgs.Length > 1 Then
                ' Element 0 of GetCommandLineArgs is the program's own path, so index 1 is the
                ' first real argument; any further arguments are ignored.
                OpenProject(sArgs(1))
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Public Sub OpenProject(ByVal fileName_load As String)
        Try
            FileName = fileName_load

            If FileName = "" Then
                MsgBox("You must select a file", MsgBoxStyle.Exclamation, "File Error")
                Exit Sub
            End If

            FileInfo = My.Computer.FileSystem.GetFileInfo(FileName)

            ' FileLen throws when the file is missing, so the catch runs with FileName and
            ' FileInfo already changed but both flags still holding the previous file's values.
            ' Size is in bytes and the limit is strict: a 5000-byte file counts as small, a
            ' 5001-byte file as an envelope.
            If FileLen(FileName) > 5000 Then
                bEnvelope = True
            Else
                bEnvelope = False
            End If

            ' The match ignores case and needs the dot, so ".sws", ".SWS" and ".Sws" all match.
            If FileName.EndsWith(".sws", StringComparison.OrdinalIgnoreCase) Then
                Talsaro_Signature = True
            Else
                Talsaro_Signature = False
            End If


            RecallSignature()
            SignatureDetails()

            ' Invalidate asks for a repaint so the newly loaded signature is drawn.
            pbxSignature.Invalidate()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub


End Class
