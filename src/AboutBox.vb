''' <summary>
''' Help > About Signature Viewer: the program's name and version, and a button that closes the box.
''' </summary>
Public Class AboutBox
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button

    Public Sub New()
        Me.lblProduct = New System.Windows.Forms.Label
        Me.cmdOK = New System.Windows.Forms.Button
        Me.lblProduct.Location = New System.Drawing.Point(12, 12)
        Me.lblProduct.Size = New System.Drawing.Size(260, 40)
        ' The label's two lines come from the assembly's product name and version, split by
        ' vbCrLf; its 40-pixel height fits both.
        Me.lblProduct.Text = My.Application.Info.ProductName & vbCrLf & "Version " & My.Application.Info.Version.ToString
        Me.cmdOK.Location = New System.Drawing.Point(197, 60)
        Me.cmdOK.Text = "OK"
        ' Enter and Escape both press OK, so either key closes the box through cmdOK_Click.
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdOK
        Me.ClientSize = New System.Drawing.Size(284, 95)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.cmdOK)
        ' A fixed border and no maximize or minimize box keep the 284 by 95 layout from being
        ' resized.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Text = "About " & My.Application.Info.ProductName
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
