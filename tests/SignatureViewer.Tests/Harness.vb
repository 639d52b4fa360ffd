Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Signature bytes written by the file layout: a 16-byte record a degree from offset 2 (distance
''' x4, CCM, total, LR, RR, LF, RF), 'sws' 10 bytes later; capacities low byte first at 4020
''' (total) and 4022 (corner), decimal-place byte at 4001; over 5000 bytes, high envelopes from
''' 4100 ('sws' 4122) and low envelopes from 8196 ('sws' 8230), total first: high 100 and low 20
''' for the total, 60 and 2 for each corner.
''' </summary>
Friend Module Signatures

    Public Function Signature(Optional ByVal sws As Boolean = False, Optional ByVal size As Integer = 4100, _
                              Optional ByVal corner As Integer = 128, Optional ByVal total As Integer = 640, _
                              Optional ByVal decimalByte As Byte = 0, _
                              Optional ByVal field As Func(Of Integer, Integer, Integer) = Nothing) As Byte()
        Dim shift As Integer = If(sws, 10, 0)
        Dim b(size - 1) As Byte
        If field Is Nothing Then field = AddressOf Standard
        For d = 35 To 284
            For f = 0 To 6
                b(2 + shift + 16 * (d - 35) + f) = CByte(field(d, f))
            Next
            If size > 5000 Then
                For f = 0 To 4
                    b(If(sws, 4122, 4100) + 16 * (d - 35) + f) = 64 + If(f = 0, 100, 60)
                    b(If(sws, 8230, 8196) + 16 * (d - 35) + f) = 64 + If(f = 0, 20, 2)
                Next
            End If
        Next
        b(4001 + shift) = decimalByte
        b(4020 + shift) = CByte(total And 255) : b(4021 + shift) = CByte(total >> 8)
        b(4022 + shift) = CByte(corner And 255) : b(4023 + shift) = CByte(corner >> 8)
        Return b
    End Function

    ''' <summary>
    ''' With capacities 128 and 640, degree d holds distance d Mod 50 + 1, corner CCM d Mod 32
    ''' (total CCM 5 times that), total load 5 * (d Mod 40), and LR, RR, LF, RF loads 10, 20, 30
    ''' and 40 plus d Mod 10.
    ''' </summary>
    Public Function Standard(ByVal d As Integer, ByVal f As Integer) As Integer
        Select Case f
            Case 0 : Return 4 * (d Mod 50 + 1)
            Case 1 : Return 64 + d Mod 32
            Case 2 : Return 64 + d Mod 40
            Case Else : Return 64 + 10 * (f - 2) + d Mod 10
        End Select
    End Function

End Module

''' <summary>
''' Starts the program as a user does, with a file argument: Form1 reads the host process's first
''' command-line argument, so the start file is written under that name. Message boxes shown
''' meanwhile are read and closed as a user would close them.
''' </summary>
Friend NotInheritable Class Session
    Implements IDisposable

    Public ReadOnly Form As Form1
    Public ReadOnly Boxes As New List(Of String)
    Private WithEvents Closer As New Timer With {.Interval = 50}
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly StartFile As String = Environment.GetCommandLineArgs()(1)

    Public Sub New(ByVal start As Byte())
        Assert.False(File.Exists(StartFile), "the host's first argument names an existing file")
        File.WriteAllBytes(StartFile, start)
        Directory.CreateDirectory(Folder)
        Closer.Start()
        Form = New Form1
        Form.Show()
        Application.DoEvents()
    End Sub

    Public Function Write(ByVal name As String, ByVal bytes As Byte()) As String
        Dim p As String = Path.Combine(Folder, name)
        File.WriteAllBytes(p, bytes)
        Return p
    End Function

    ''' <summary>Raises an event the way the control does, through its protected On method.</summary>
    Public Shared Sub Raise(ByVal target As Object, ByVal onMethod As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {e})
        Application.DoEvents()
    End Sub

    ''' <summary>Signature > Open: the file picked and accepted in the open dialog.</summary>
    Public Sub Open(ByVal file As String)
        Form.OpenFile.FileName = file
        Raise(Form.OpenFile, "OnFileOk", New CancelEventArgs)
    End Sub

    Public Sub OpenOverlay(ByVal file As String)
        Form.OpenOverlaySig.FileName = file
        Raise(Form.OpenOverlaySig, "OnFileOk", New CancelEventArgs)
    End Sub

    Public Sub Scroll(ByVal degree As Integer)
        Form.HScrollBar1.Value = degree
        Raise(Form.HScrollBar1, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, degree))
    End Sub

    ''' <summary>The graph as it is painted now.</summary>
    Public Function Picture() As Bitmap
        Dim bmp As New Bitmap(Form.pbxSignature.Width, Form.pbxSignature.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            Raise(Form.pbxSignature, "OnPaint", New PaintEventArgs(g, New Rectangle(Point.Empty, bmp.Size)))
        End Using
        Return bmp
    End Function

    ''' <summary>File > Print's landscape page for the current view, printed to a preview.</summary>
    Public Function Page() As Bitmap
        Dim preview As New PreviewPrintController
        Form.PrintDocument1.DefaultPageSettings.Landscape = True
        Form.PrintDocument1.PrintController = preview
        Form.PrintDocument1.Print()
        Return CType(preview.GetPreviewPageInfo()(0).Image, Bitmap)
    End Function

    Public Shared Function Count(ByVal bmp As Bitmap, ByVal colour As Color, ByVal area As Rectangle) As Integer
        Dim n As Integer = 0
        For x = area.Left To area.Right - 1
            For y = area.Top To area.Bottom - 1
                If bmp.GetPixel(x, y).ToArgb = colour.ToArgb Then n += 1
            Next
        Next
        Return n
    End Function

    Public Shared Function Count(ByVal bmp As Bitmap, ByVal colour As Color) As Integer
        Return Count(bmp, colour, New Rectangle(Point.Empty, bmp.Size))
    End Function

    Private Sub Closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Closer.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            If text IsNot Nothing Then
                Boxes.Add(box.Text & ": " & CStr(text.GetValue(box)))
                box.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Closer.Stop()
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            open.Close()
        Next
        Form.Dispose()
        File.Delete(StartFile)
        Directory.Delete(Folder, True)
    End Sub

End Class
