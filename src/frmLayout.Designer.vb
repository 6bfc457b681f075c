<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLayout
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
        Label1 = New Label()
        txtBarcodeWidth = New TextBox()
        Label2 = New Label()
        txtBarcodeHeight = New TextBox()
        Label3 = New Label()
        txtMarginLeft = New TextBox()
        Label4 = New Label()
        txtMarginTop = New TextBox()
        btnOK = New Button()
        btnCancel = New Button()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.Location = New Point(12, 15)
        Label1.Name = "Label1"
        Label1.Size = New Size(110, 20)
        Label1.Text = "BarcodeWidth"
        ' 
        ' txtBarcodeWidth
        ' 
        txtBarcodeWidth.Location = New Point(128, 12)
        txtBarcodeWidth.Name = "txtBarcodeWidth"
        txtBarcodeWidth.Size = New Size(100, 23)
        txtBarcodeWidth.TabIndex = 0
        ' 
        ' Label2
        ' 
        Label2.Location = New Point(12, 45)
        Label2.Name = "Label2"
        Label2.Size = New Size(110, 20)
        Label2.Text = "BarcodeHeight"
        ' 
        ' txtBarcodeHeight
        ' 
        txtBarcodeHeight.Location = New Point(128, 42)
        txtBarcodeHeight.Name = "txtBarcodeHeight"
        txtBarcodeHeight.Size = New Size(100, 23)
        txtBarcodeHeight.TabIndex = 1
        ' 
        ' Label3
        ' 
        Label3.Location = New Point(12, 75)
        Label3.Name = "Label3"
        Label3.Size = New Size(110, 20)
        Label3.Text = "MarginLeft"
        ' 
        ' txtMarginLeft
        ' 
        txtMarginLeft.Location = New Point(128, 72)
        txtMarginLeft.Name = "txtMarginLeft"
        txtMarginLeft.Size = New Size(100, 23)
        txtMarginLeft.TabIndex = 2
        ' 
        ' Label4
        ' 
        Label4.Location = New Point(12, 105)
        Label4.Name = "Label4"
        Label4.Size = New Size(110, 20)
        Label4.Text = "MarginTop"
        ' 
        ' txtMarginTop
        ' 
        txtMarginTop.Location = New Point(128, 102)
        txtMarginTop.Name = "txtMarginTop"
        txtMarginTop.Size = New Size(100, 23)
        txtMarginTop.TabIndex = 3
        ' 
        ' btnOK
        ' 
        btnOK.DialogResult = DialogResult.OK
        btnOK.Location = New Point(40, 140)
        btnOK.Name = "btnOK"
        btnOK.Size = New Size(90, 30)
        btnOK.TabIndex = 4
        btnOK.Text = "OK"
        btnOK.UseVisualStyleBackColor = True
        ' 
        ' btnCancel
        ' 
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.Location = New Point(138, 140)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New Size(90, 30)
        btnCancel.TabIndex = 5
        btnCancel.Text = "Cancel"
        btnCancel.UseVisualStyleBackColor = True
        ' 
        ' frmLayout
        ' 
        AcceptButton = btnOK
        CancelButton = btnCancel
        ClientSize = New Size(244, 184)
        Controls.Add(Label1)
        Controls.Add(txtBarcodeWidth)
        Controls.Add(Label2)
        Controls.Add(txtBarcodeHeight)
        Controls.Add(Label3)
        Controls.Add(txtMarginLeft)
        Controls.Add(Label4)
        Controls.Add(txtMarginTop)
        Controls.Add(btnOK)
        Controls.Add(btnCancel)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmLayout"
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Layout"
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents txtBarcodeWidth As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtBarcodeHeight As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtMarginLeft As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtMarginTop As TextBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
End Class
