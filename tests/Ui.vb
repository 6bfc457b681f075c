Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as it runs: the main form is My.Forms' default instance, and modal dialogs
''' are answered by a timer started before the call that shows them.
''' </summary>
Module Ui

    ''' <summary>Hands the next modal dialog to the handler, which must close it.</summary>
    Sub OnDialog(handler As Action(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If f.Modal Then
                        timer.Dispose()
                        handler(f)
                        Return
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    ''' <summary>Shows the main form as the program does; returns the trial warning's title.</summary>
    Function StartDemo() As String
        Dim warning As String = Nothing
        OnDialog(Sub(box)
                     warning = box.Text
                     box.Close()
                 End Sub)
        My.Forms.frmDemo.Show()
        Application.DoEvents()
        Return warning
    End Function

    Function Png(view As Control) As Byte()
        Using bmp As Bitmap = Snapshot(view), stream As New MemoryStream()
            bmp.Save(stream, Imaging.ImageFormat.Png)
            Return stream.ToArray()
        End Using
    End Function

    Function Snapshot(view As Control) As Bitmap
        Dim bmp As New Bitmap(view.Width, view.Height)
        view.DrawToBitmap(bmp, New Rectangle(0, 0, view.Width, view.Height))
        Return bmp
    End Function

    ''' <summary>The drawing cut to the symbol and a quiet zone: the Data Matrix reader looks for it near the middle.</summary>
    Function Box(view As Control) As Bitmap
        Using whole As Bitmap = Snapshot(view)
            Dim area As Rectangle = DarkBounds(whole)
            area.Inflate(20, 20)
            area.Intersect(New Rectangle(0, 0, whole.Width, whole.Height))
            Return whole.Clone(area, whole.PixelFormat)
        End Using
    End Function

    Function Read(image As Image, Optional extension As Boolean = False) As ZXing.Result
        Dim reader As New ZXing.BarcodeReader()
        reader.Options.TryHarder = True
        If extension Then reader.Options.AllowedEANExtensions = {2, 5}
        Return reader.Decode(CType(image, Bitmap))
    End Function

    ''' <summary>The box around the pixels in the area that are not the background's colour.</summary>
    Function DarkBounds(bmp As Bitmap, Optional area As Rectangle = Nothing) As Rectangle
        If area.IsEmpty Then area = New Rectangle(0, 0, bmp.Width, bmp.Height)
        Dim back As Integer = bmp.GetPixel(0, 0).ToArgb()
        Dim left As Integer = area.Right, top As Integer = area.Bottom, right As Integer = -1, bottom As Integer = -1
        For y As Integer = area.Top To area.Bottom - 1
            For x As Integer = area.Left To area.Right - 1
                If bmp.GetPixel(x, y).ToArgb() <> back Then
                    left = Math.Min(left, x)
                    top = Math.Min(top, y)
                    right = Math.Max(right, x)
                    bottom = Math.Max(bottom, y)
                End If
            Next
        Next
        Return Rectangle.FromLTRB(left, top, right + 1, bottom + 1)
    End Function

End Module

''' <summary>Each test starts the main form as the program does and closes it at the end.</summary>
Public MustInherit Class DemoTest
    Implements IDisposable

    Protected ReadOnly Warning As String = StartDemo()
    Friend ReadOnly Demo As frmDemo = My.Forms.frmDemo

    Public Sub Dispose() Implements IDisposable.Dispose
        Demo.Close()
    End Sub

End Class
