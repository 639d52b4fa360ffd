Namespace My

    ' The start: My.Application.Run opens Form1 as the main window.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Signature_Viewer.Form1
        End Sub

    End Class

End Namespace
