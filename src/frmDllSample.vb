Imports BaiqiSoft.BarcodeControl

''' <summary>
''' Uses the barcode library as a class from code: the BarcodeView is created here, never placed on
''' a form, and only its drawing is shown.
''' </summary>
Friend Class frmDllSample

    Private Sub frmDllSample_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Me.ShowBarcode()
    End Sub

    Private Sub txtBarcodeText_TextChanged(sender As Object, e As EventArgs) Handles txtBarcodeText.TextChanged
        Call Me.ShowBarcode()
    End Sub

    Private Sub ShowBarcode()
        If Me.picBarcode.Image IsNot Nothing Then
            Me.picBarcode.Image.Dispose()
            Me.picBarcode.Image = Nothing
        End If
        ' An empty text has nothing to encode, so no picture is shown.
        If Me.txtBarcodeText.Text.Length = 0 Then
            Return
        End If
        Using view As New BarcodeView()
            view.CodeType = CodeType.Code128Auto
            view.Text = Me.txtBarcodeText.Text
            view.Size = Me.picBarcode.ClientSize
            ' A quiet zone wide enough for a scanner on each side of the bars.
            view.MarginLeft = 20
            view.BarcodeWidth = view.Width - 40
            view.BarcodeHeight = view.Height - 20
            Dim bmp As New Bitmap(view.Width, view.Height)
            view.DrawToBitmap(bmp, New Rectangle(0, 0, view.Width, view.Height))
            Me.picBarcode.Image = bmp
        End Using
    End Sub

End Class
