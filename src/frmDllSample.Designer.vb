<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDllSample
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If

        MyBase.Dispose(disposing)

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        txtBarcodeText = New TextBox()
        picBarcode = New PictureBox()
        CType(picBarcode, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' txtBarcodeText
        ' 
        txtBarcodeText.Location = New Point(12, 12)
        txtBarcodeText.Name = "txtBarcodeText"
        txtBarcodeText.Size = New Size(360, 23)
        txtBarcodeText.TabIndex = 0
        txtBarcodeText.Text = "Class Sample 123"
        ' 
        ' picBarcode
        ' 
        picBarcode.BackColor = Color.White
        picBarcode.BorderStyle = BorderStyle.Fixed3D
        picBarcode.Location = New Point(12, 45)
        picBarcode.Name = "picBarcode"
        picBarcode.Size = New Size(360, 160)
        picBarcode.TabIndex = 1
        picBarcode.TabStop = False
        ' 
        ' frmDllSample
        ' 
        ClientSize = New Size(384, 217)
        Controls.Add(txtBarcodeText)
        Controls.Add(picBarcode)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmDllSample"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Class Sample"
        CType(picBarcode, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents txtBarcodeText As TextBox
    Friend WithEvents picBarcode As PictureBox
End Class
