Friend Class frmLayout

    ''' <summary>
    ''' ShowDialog hides the dialog on closing and keeps it for the next time, so the boxes are
    ''' filled from the main form's BarcodeView1 each time the dialog becomes visible.
    ''' </summary>
    Private Sub frmLayout_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then
            Me.txtBarcodeWidth.Text = My.Forms.frmDemo.BarcodeView1.BarcodeWidth
            Me.txtBarcodeHeight.Text = My.Forms.frmDemo.BarcodeView1.BarcodeHeight
            Me.txtMarginLeft.Text = My.Forms.frmDemo.BarcodeView1.MarginLeft
            Me.txtMarginTop.Text = My.Forms.frmDemo.BarcodeView1.MarginTop
        End If
    End Sub

    ''' <summary>
    ''' As with the gap boxes of the main form, empty or non-numeric text leaves that value as it was.
    ''' Cancel writes nothing back.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim value As Single
        If Single.TryParse(Me.txtBarcodeWidth.Text, value) Then
            My.Forms.frmDemo.BarcodeView1.BarcodeWidth = value
        End If
        If Single.TryParse(Me.txtBarcodeHeight.Text, value) Then
            My.Forms.frmDemo.BarcodeView1.BarcodeHeight = value
        End If
        If Single.TryParse(Me.txtMarginLeft.Text, value) Then
            My.Forms.frmDemo.BarcodeView1.MarginLeft = value
        End If
        If Single.TryParse(Me.txtMarginTop.Text, value) Then
            My.Forms.frmDemo.BarcodeView1.MarginTop = value
        End If
    End Sub

End Class
