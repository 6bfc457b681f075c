' Demo window that lets a user change a barcode view control's properties through toolbar buttons,
' combo boxes and text boxes. On load it fills the type, font name and font size lists, then
' copies the control's current settings into those editors. After that, each change or click
' handler writes its editor's value straight back to the control, so the two stay in step only
' through these handlers. Combo indexes are cast directly to the control's enums, which makes list
' order a contract with those enums. The resize handler keeps the barcode filling the space
' between the font toolbar and the status bar.
Imports System.Drawing.Text
Imports BaiqiSoft.BarcodeControl

Friend Class frmDemo

    Public Sub New()
    End Sub

    Private Sub ResetStatusBar()
        ' Reads the size the control reports and formats it as, for example, "Barcode Size: 200 x
        ' 80". It is called on load and again after the layout dialog closes, so the line matches
        ' the control as it stands at those two points only.
        Me.StatusBar.Items.Item("sb_Barcode").Text = "Barcode Size: " + CStr(Me.BarcodeView1.BarcodeWidth) + " x " + CStr(Me.BarcodeView1.BarcodeHeight)
    End Sub

    Private Sub frmDemo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitializeComponent()
        ' The order of these 35 entries must match the numeric values of the control's CodeType
        ' enum, because the selected index is cast straight to CodeType and back. For example,
        ' "Code128 Auto" sits at index 7 and is sent as CodeType value 7. Inserting or reordering
        ' an entry shifts every type after it.
        Me.cboBarcodeType.Items.Add("EAN/JAN-13")
        Me.cboBarcodeType.Items.Add("EAN/JAN-8")
        Me.cboBarcodeType.Items.Add("Code39")
        Me.cboBarcodeType.Items.Add("Code39Extended")
        Me.cboBarcodeType.Items.Add("Code93")
        Me.cboBarcodeType.Items.Add("Code93Extended")
        Me.cboBarcodeType.Items.Add("Codabar")
        Me.cboBarcodeType.Items.Add("Code128 Auto")
        Me.cboBarcodeType.Items.Add("Code128A")
        Me.cboBarcodeType.Items.Add("Code128B")
        Me.cboBarcodeType.Items.Add("Code128C")
        Me.cboBarcodeType.Items.Add("Code11")
        Me.cboBarcodeType.Items.Add("UPCA")
        Me.cboBarcodeType.Items.Add("UPCE")
        Me.cboBarcodeType.Items.Add("Standard2of5")
        Me.cboBarcodeType.Items.Add("Interleaved2of5")
        Me.cboBarcodeType.Items.Add("UCC/EAN-128")
        Me.cboBarcodeType.Items.Add("GS1-128")
        Me.cboBarcodeType.Items.Add("PDF 417")
        Me.cboBarcodeType.Items.Add("QRCode")
        Me.cboBarcodeType.Items.Add("Aztec")
        Me.cboBarcodeType.Items.Add("DataMatrix")
        Me.cboBarcodeType.Items.Add("ITF-14")
        Me.cboBarcodeType.Items.Add("ISBN/ISMN/ISSN")
        Me.cboBarcodeType.Items.Add("Industrial2of5")
        Me.cboBarcodeType.Items.Add("MSI/Plessey")
        Me.cboBarcodeType.Items.Add("Telepen")
        Me.cboBarcodeType.Items.Add("Postnet")
        Me.cboBarcodeType.Items.Add("Pharmacode")
        Me.cboBarcodeType.Items.Add("GS1 DataMatrix")
        Me.cboBarcodeType.Items.Add("GS1 QRCode")
        Me.cboBarcodeType.Items.Add("Micro QRCode")
        Me.cboBarcodeType.Items.Add("Micro PDF417")
        Me.cboBarcodeType.Items.Add("UCC/EAN-14")
        Me.cboBarcodeType.Items.Add("SSCC-18")

        ' The installed font collection is disposable; the Using block releases it once the family
        ' names have been copied into the list as plain strings.
        Using fonts As New System.Drawing.Text.InstalledFontCollection
            Dim listFF() As FontFamily = fonts.Families()
            For i As Integer = 0 To listFF.Length - 1
                Me.cboFontName.Items.Add(listFF(i).Name)
            Next
        End Using

        ' Adds the sizes 5 through 72 inclusive, 68 entries in all, as text. The box stays
        ' editable, so the font handlers parse whatever text it holds rather than relying on these
        ' entries.
        For i As Integer = 5 To 72
            Me.cboFontSize.Items.Add(i.ToString)
        Next

        ' Read the current value from BarcodeView Object.
        Me.txtBarcodeText.Text = Me.BarcodeView1.Text
        ' Setting the index raises the type combo's change handlers, which write the same type and
        ' text back to the control. Reading the control's values first keeps that echo harmless.
        Me.cboBarcodeType.SelectedIndex = Me.BarcodeView1.CodeType
        ' Copies the matching menu item's icon onto the rotate drop-down so it shows the current
        ' angle. A value outside these four cases leaves the icon unchanged.
        Select Case Me.BarcodeView1.Rotate
            Case BaiqiSoft.BarcodeControl.Rotate.None
                Me.bt_Rotate.Image = Me.bt_None.Image
            Case BaiqiSoft.BarcodeControl.Rotate.Degree90
                Me.bt_Rotate.Image = Me.bt_Degree90.Image
            Case BaiqiSoft.BarcodeControl.Rotate.Degree180
                Me.bt_Rotate.Image = Me.bt_Degree180.Image
            Case BaiqiSoft.BarcodeControl.Rotate.Degree270
                Me.bt_Rotate.Image = Me.bt_Degree270.Image
        End Select
        Me.bt_CheckSum.Checked = Me.BarcodeView1.CheckSum
        Me.bt_ShowText.Checked = Me.BarcodeView1.ShowText
        Select Case Me.BarcodeView1.TextAlignment
            Case BaiqiSoft.BarcodeControl.BarcodeTextAlign.TopLeft
                Me.bt_TextAlign.Image = Me.bt_TopLeft.Image
            Case BaiqiSoft.BarcodeControl.BarcodeTextAlign.TopCenter
                Me.bt_TextAlign.Image = Me.bt_TopCenter.Image
            Case BaiqiSoft.BarcodeControl.BarcodeTextAlign.TopRight
                Me.bt_TextAlign.Image = Me.bt_TopRight.Image
            Case BaiqiSoft.BarcodeControl.BarcodeTextAlign.TopJustify
                Me.bt_TextAlign.Image = Me.bt_TopExpand.Image
            Case BaiqiSoft.BarcodeControl.BarcodeTextAlign.BottomLeft
                Me.bt_TextAlign.Image = Me.bt_BottomLeft.Image
            Case BaiqiSoft.BarcodeControl.BarcodeTextAlign.BottomCenter
                Me.bt_TextAlign.Image = Me.bt_BottomCenter.Image
            Case BaiqiSoft.BarcodeControl.BarcodeTextAlign.BottomRight
                Me.bt_TextAlign.Image = Me.bt_BottomRight.Image
            Case BaiqiSoft.BarcodeControl.BarcodeTextAlign.BottomJustify
                Me.bt_TextAlign.Image = Me.bt_BottomExpand.Image
        End Select
        ' The name is filled before the size. While the size box is still empty, the font
        ' handlers' guard skips rebuilding, and the first rebuild comes when the size text is set.
        ' That rebuild uses the bold and italic buttons as they are at that moment, before the
        ' next two lines sync them.
        Me.cboFontName.Text = Me.BarcodeView1.FontName
        Me.cboFontSize.Text = Me.BarcodeView1.FontSize
        Me.bt_FontBold.Checked = Me.BarcodeView1.FontBold
        Me.bt_FontItalic.Checked = Me.BarcodeView1.FontItalic
        ' Selection works through the item text, so the supplement combo's items must be spelled
        ' exactly like the SupplementType enum names for a match.
        Me.cboSupplementType.Text = Me.BarcodeView1.SupplementType.ToString
        Me.txtSupplement.Text = Me.BarcodeView1.SupplementText
        ' Assigning the numeric gaps as text raises the gap handlers, which parse the text and
        ' write the same values back.
        Me.txtLeftGap.Text = Me.BarcodeView1.SupplementLeftGap
        Me.txtTopGap.Text = Me.BarcodeView1.SupplementTopGap

        Call Me.ResetStatusBar()
        ' The form's layout is run once by hand so the barcode is placed before the first real
        ' resize event arrives.
        Call Me.frmDemo_Resize(Me, EventArgs.Empty)

        MessageBox.Show("The Font cannot be changed in the trial version.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)

    End Sub

    Private Sub frmDemo_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Me.picFrame.Left = 0
        ' The frame starts just below the font toolbar and fills the full client width down to the
        ' top of the status bar.
        Me.picFrame.Top = Me.ToolBarFont.Top + Me.ToolBarFont.Height
        Me.picFrame.Width = Me.ClientRectangle.Width

        Me.picFrame.Height = Me.StatusBar.Top - Me.picFrame.Top

        ' The barcode is inset 5 pixels on each side, so it is 10 smaller in both directions. For
        ' example, an 800-wide frame gives a barcode 790 wide starting at left 5.
        Me.BarcodeView1.Left = Me.picFrame.Left + 5
        Me.BarcodeView1.Top = Me.picFrame.Top + 5
        Me.BarcodeView1.Width = Me.picFrame.Width - 10
        Me.BarcodeView1.Height = Me.picFrame.Height - 10
    End Sub

    Private Sub txtBarcodeText_TextChanged(sender As Object, e As EventArgs) Handles txtBarcodeText.TextChanged
        Me.BarcodeView1.Text = Me.txtBarcodeText.Text
    End Sub

    Private Sub cboFontSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFontSize.SelectedIndexChanged
        ' Non-numeric text typed into the editable size box, or a lone minus sign, leaves the font as
        ' it is.
        Dim fontSize As Single
        ' The font is rebuilt only when a name is present and the size parses to a positive
        ' number; for example "12" gives 12.0. Parsing follows the current culture's number
        ' format. This guard and body are repeated in the five handlers below, so a change to how
        ' the font is built must be made in all six.
        If (Me.cboFontName.Text.Length > 0 AndAlso Me.cboFontSize.Text.Length > 0 AndAlso Single.TryParse(Me.cboFontSize.Text, fontSize) AndAlso fontSize > 0) Then
            ' The style starts as Regular and gains flags by Or, so with both buttons checked it
            ' becomes Bold plus Italic.
            Dim fs As System.Drawing.FontStyle = FontStyle.Regular
            If (Me.bt_FontBold.Checked) Then
                fs = fs Or FontStyle.Bold
            End If
            If (Me.bt_FontItalic.Checked) Then
                fs = fs Or FontStyle.Italic
            End If
            Me.BarcodeView1.Font = New Font(Me.cboFontName.Text, fontSize, fs)
        End If
    End Sub

    Private Sub cboFontSize_TextChanged(sender As Object, e As EventArgs) Handles cboFontSize.TextChanged
        Dim fontSize As Single
        ' Runs on every keystroke in the size box, so partial input such as "1" on the way to "14"
        ' briefly applies size 1.
        If (Me.cboFontName.Text.Length > 0 AndAlso Me.cboFontSize.Text.Length > 0 AndAlso Single.TryParse(Me.cboFontSize.Text, fontSize) AndAlso fontSize > 0) Then
            Dim fs As System.Drawing.FontStyle = FontStyle.Regular
            If (Me.bt_FontBold.Checked) Then
                fs = fs Or FontStyle.Bold
            End If
            If (Me.bt_FontItalic.Checked) Then
                fs = fs Or FontStyle.Italic
            End If
            Me.BarcodeView1.Font = New Font(Me.cboFontName.Text, fontSize, fs)
        End If
    End Sub

    Private Sub cboFontName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFontName.SelectedIndexChanged
        Dim fontSize As Single
        If (Me.cboFontName.Text.Length > 0 AndAlso Me.cboFontSize.Text.Length > 0 AndAlso Single.TryParse(Me.cboFontSize.Text, fontSize) AndAlso fontSize > 0) Then
            Dim fs As System.Drawing.FontStyle = FontStyle.Regular
            If (Me.bt_FontBold.Checked) Then
                fs = fs Or FontStyle.Bold
            End If
            If (Me.bt_FontItalic.Checked) Then
                fs = fs Or FontStyle.Italic
            End If
            Me.BarcodeView1.Font = New Font(Me.cboFontName.Text, fontSize, fs)
        End If
    End Sub

    Private Sub cboFontName_TextChanged(sender As Object, e As EventArgs) Handles cboFontName.TextChanged
        Dim fontSize As Single
        ' Typing a name character by character builds a Font for each partial name as it is typed.
        If (Me.cboFontName.Text.Length > 0 AndAlso Me.cboFontSize.Text.Length > 0 AndAlso Single.TryParse(Me.cboFontSize.Text, fontSize) AndAlso fontSize > 0) Then
            Dim fs As System.Drawing.FontStyle = FontStyle.Regular
            If (Me.bt_FontBold.Checked) Then
                fs = fs Or FontStyle.Bold
            End If
            If (Me.bt_FontItalic.Checked) Then
                fs = fs Or FontStyle.Italic
            End If
            Me.BarcodeView1.Font = New Font(Me.cboFontName.Text, fontSize, fs)
        End If
    End Sub

    Private Sub cboBarcodeType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboBarcodeType.SelectedIndexChanged
        ' The index is used as the enum value with no lookup, relying on the list order set on
        ' load. The text box contents are then applied again after the type change.
        Me.BarcodeView1.CodeType = CType(Me.cboBarcodeType.SelectedIndex, BaiqiSoft.BarcodeControl.CodeType)
        Me.BarcodeView1.Text = Me.txtBarcodeText.Text
    End Sub

    Private Sub cboBarcodeType_TextChanged(sender As Object, e As EventArgs) Handles cboBarcodeType.TextChanged
        Me.BarcodeView1.CodeType = CType(Me.cboBarcodeType.SelectedIndex, BaiqiSoft.BarcodeControl.CodeType)
        Me.BarcodeView1.Text = Me.txtBarcodeText.Text
    End Sub

    Private Sub bt_FontBold_Click(sender As Object, e As EventArgs) Handles bt_FontBold.Click
        Dim fontSize As Single
        ' Reads the button's Checked state at click time and rebuilds the whole font from the
        ' name, size and both style buttons, rather than toggling one flag on the existing font.
        If (Me.cboFontName.Text.Length > 0 AndAlso Me.cboFontSize.Text.Length > 0 AndAlso Single.TryParse(Me.cboFontSize.Text, fontSize) AndAlso fontSize > 0) Then
            Dim fs As System.Drawing.FontStyle = FontStyle.Regular
            If (Me.bt_FontBold.Checked) Then
                fs = fs Or FontStyle.Bold
            End If
            If (Me.bt_FontItalic.Checked) Then
                fs = fs Or FontStyle.Italic
            End If
            Me.BarcodeView1.Font = New Font(Me.cboFontName.Text, fontSize, fs)
        End If
    End Sub

    Private Sub bt_FontItalic_Click(sender As Object, e As EventArgs) Handles bt_FontItalic.Click
        Dim fontSize As Single
        If (Me.cboFontName.Text.Length > 0 AndAlso Me.cboFontSize.Text.Length > 0 AndAlso Single.TryParse(Me.cboFontSize.Text, fontSize) AndAlso fontSize > 0) Then
            Dim fs As System.Drawing.FontStyle = FontStyle.Regular
            If (Me.bt_FontBold.Checked) Then
                fs = fs Or FontStyle.Bold
            End If
            If (Me.bt_FontItalic.Checked) Then
                fs = fs Or FontStyle.Italic
            End If
            Me.BarcodeView1.Font = New Font(Me.cboFontName.Text, fontSize, fs)
        End If
    End Sub

    Private Sub bt_CheckSum_Click(sender As Object, e As EventArgs) Handles bt_CheckSum.Click
        ' The control option simply mirrors the button's Checked state; this and the next three
        ' handlers follow the same one-line pattern.
        Me.BarcodeView1.CheckSum = Me.bt_CheckSum.Checked
    End Sub

    Private Sub bt_ShowText_Click(sender As Object, e As EventArgs) Handles bt_ShowText.Click
        Me.BarcodeView1.ShowText = Me.bt_ShowText.Checked
    End Sub

    Private Sub bt_ShowIndicator_Click(sender As Object, e As EventArgs) Handles bt_ShowIndicator.Click
        Me.BarcodeView1.ShowIndicator = Me.bt_ShowIndicator.Checked
    End Sub

    Private Sub bt_ShowStartStopChar_Click(sender As Object, e As EventArgs) Handles bt_ShowStartStopChar.Click
        Me.BarcodeView1.ShowStartStopChar = Me.bt_ShowStartStopChar.Checked
    End Sub

    Private Sub bt_TopLeft_Click(sender As Object, e As EventArgs) Handles bt_TopLeft.Click
        ' Each alignment item sets the control's alignment and copies its own icon onto the
        ' alignment drop-down, the same icon scheme that load uses. The two Expand items map to
        ' the Justify values.
        Me.BarcodeView1.TextAlignment = BarcodeTextAlign.TopLeft
        Me.bt_TextAlign.Image = Me.bt_TopLeft.Image
    End Sub

    Private Sub bt_TopCenter_Click(sender As Object, e As EventArgs) Handles bt_TopCenter.Click
        Me.BarcodeView1.TextAlignment = BarcodeTextAlign.TopCenter
        Me.bt_TextAlign.Image = Me.bt_TopCenter.Image
    End Sub

    Private Sub bt_TopRight_Click(sender As Object, e As EventArgs) Handles bt_TopRight.Click
        Me.BarcodeView1.TextAlignment = BarcodeTextAlign.TopRight
        Me.bt_TextAlign.Image = Me.bt_TopRight.Image
    End Sub

    Private Sub bt_TopExpand_Click(sender As Object, e As EventArgs) Handles bt_TopExpand.Click
        Me.BarcodeView1.TextAlignment = BarcodeTextAlign.TopJustify
        Me.bt_TextAlign.Image = Me.bt_TopExpand.Image
    End Sub

    Private Sub bt_BottomLeft_Click(sender As Object, e As EventArgs) Handles bt_BottomLeft.Click
        Me.BarcodeView1.TextAlignment = BarcodeTextAlign.BottomLeft
        Me.bt_TextAlign.Image = Me.bt_BottomLeft.Image
    End Sub

    Private Sub bt_BottomCenter_Click(sender As Object, e As EventArgs) Handles bt_BottomCenter.Click
        Me.BarcodeView1.TextAlignment = BarcodeTextAlign.BottomCenter
        Me.bt_TextAlign.Image = Me.bt_BottomCenter.Image
    End Sub

    Private Sub bt_BottomRight_Click(sender As Object, e As EventArgs) Handles bt_BottomRight.Click
        Me.BarcodeView1.TextAlignment = BarcodeTextAlign.BottomRight
        Me.bt_TextAlign.Image = Me.bt_BottomRight.Image
    End Sub

    Private Sub bt_BottomExpand_Click(sender As Object, e As EventArgs) Handles bt_BottomExpand.Click
        Me.BarcodeView1.TextAlignment = BarcodeTextAlign.BottomJustify
        Me.bt_TextAlign.Image = Me.bt_BottomExpand.Image
    End Sub


    Private Sub bt_None_Click(sender As Object, e As EventArgs) Handles bt_None.Click
        ' Rotation items follow the same pattern as alignment: set the angle, then show the chosen
        ' item's icon on the rotate drop-down.
        Me.BarcodeView1.Rotate = Rotate.None
        Me.bt_Rotate.Image = Me.bt_None.Image
    End Sub

    Private Sub bt_Degree90_Click(sender As Object, e As EventArgs) Handles bt_Degree90.Click
        Me.BarcodeView1.Rotate = Rotate.Degree90
        Me.bt_Rotate.Image = Me.bt_Degree90.Image
    End Sub

    Private Sub bt_Degree180_Click(sender As Object, e As EventArgs) Handles bt_Degree180.Click
        Me.BarcodeView1.Rotate = Rotate.Degree180
        Me.bt_Rotate.Image = Me.bt_Degree180.Image
    End Sub

    Private Sub bt_Degree270_Click(sender As Object, e As EventArgs) Handles bt_Degree270.Click
        Me.BarcodeView1.Rotate = Rotate.Degree270
        Me.bt_Rotate.Image = Me.bt_Degree270.Image
    End Sub

    Private Sub bt_BackColor_Click(sender As Object, e As EventArgs) Handles bt_BackColor.Click
        ' The dialog is preset to the current colour and its result is not checked. Cancelling
        ' leaves the dialog's colour at that preset, so the assignment after it puts back the same
        ' colour.
        Me.ColorDialog1.Color = Me.BarcodeView1.BackColor
        Me.ColorDialog1.ShowDialog()
        Me.BarcodeView1.BackColor = Me.ColorDialog1.Color
    End Sub

    Private Sub bt_ForeColor_Click(sender As Object, e As EventArgs) Handles bt_ForeColor.Click
        Me.ColorDialog1.Color = Me.BarcodeView1.ForeColor
        Me.ColorDialog1.ShowDialog()
        Me.BarcodeView1.ForeColor = Me.ColorDialog1.Color
    End Sub

    Private Sub bt_Layout_Click(sender As Object, e As EventArgs) Handles bt_Layout.Click
        ' The layout dialog is modal, so the status bar refresh runs only after it closes and
        ' picks up any size it changed.
        My.Forms.frmLayout.ShowDialog()
        Call Me.ResetStatusBar()
    End Sub

    Private Sub mm_Help_HelpOnline_Click(sender As Object, e As EventArgs) Handles mm_Help_HelpOnline.Click
        ' OpenWebLink is called on the control's type rather than on the instance on the form.
        BarcodeView.OpenWebLink("http://www.barcodevendor.example/help/barcodecontrol")
    End Sub

    Private Sub mm_Help_CheckUpdates_Click(sender As Object, e As EventArgs) Handles mm_Help_CheckUpdates.Click
        BarcodeView.OpenWebLink("http://www.barcodevendor.example")
    End Sub

    Private Sub mm_Help_PurchaseNow_Click(sender As Object, e As EventArgs) Handles mm_Help_PurchaseNow.Click
        BarcodeView.OpenWebLink("http://www.barcodevendor.example/purchase/")
    End Sub

    Private Sub mm_Help_About_Click(sender As Object, e As EventArgs) Handles mm_Help_About.Click
        BarcodeView1.AboutBox()
    End Sub

    Private Sub cboSupplementType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSupplementType.SelectedIndexChanged
        ' As with the barcode type, the index is cast straight to SupplementType, so the
        ' designer's item order must follow that enum.
        Me.BarcodeView1.SupplementType = CType(Me.cboSupplementType.SelectedIndex, BaiqiSoft.BarcodeControl.SupplementType)
    End Sub

    Private Sub txtSupplement_TextChanged(sender As Object, e As EventArgs) Handles txtSupplement.TextChanged
        ' The supplement text is passed on unchanged with each edit, including an empty string.
        Me.BarcodeView1.SupplementText = Me.txtSupplement.Text
    End Sub

    Private Sub txtLeftGap_TextChanged(sender As Object, e As EventArgs) Handles txtLeftGap.TextChanged
        Dim gap As Single
        ' Text that does not parse, such as an empty box or "2.", is ignored here but "2.5" sets
        ' 2.5, so the control keeps its last valid gap while the user types. Negative numbers pass
        ' this check.
        If Single.TryParse(Me.txtLeftGap.Text, gap) Then
            Me.BarcodeView1.SupplementLeftGap = gap
        End If
    End Sub

    Private Sub txtTopGap_TextChanged(sender As Object, e As EventArgs) Handles txtTopGap.TextChanged
        Dim gap As Single
        ' Same rule as the left gap: only text that parses as a Single reaches the control.
        If Single.TryParse(Me.txtTopGap.Text, gap) Then
            Me.BarcodeView1.SupplementTopGap = gap
        End If
    End Sub


    Private Sub btnDllSample_Click(sender As Object, e As EventArgs) Handles btnDllSample.Click
        ' Opens the second sample as a modal dialog; this window waits until it closes.
        My.Forms.frmDllSample.ShowDialog()

    End Sub

End Class
