<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDemo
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
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDemo))
        MenuStrip1 = New MenuStrip()
        mm_Help = New ToolStripMenuItem()
        mm_Help_HelpOnline = New ToolStripMenuItem()
        mm_Help_CheckUpdates = New ToolStripMenuItem()
        mm_Help_PurchaseNow = New ToolStripMenuItem()
        ToolStripSeparator3 = New ToolStripSeparator()
        mm_Help_About = New ToolStripMenuItem()
        StatusBar = New StatusStrip()
        sb_Ready = New ToolStripStatusLabel()
        sb_Barcode = New ToolStripStatusLabel()
        ToolBar = New ToolStrip()
        txtBarcodeText = New ToolStripTextBox()
        cboBarcodeType = New ToolStripComboBox()
        ToolStripSeparator1 = New ToolStripSeparator()
        bt_Rotate = New ToolStripDropDownButton()
        bt_None = New ToolStripMenuItem()
        bt_Degree90 = New ToolStripMenuItem()
        bt_Degree180 = New ToolStripMenuItem()
        bt_Degree270 = New ToolStripMenuItem()
        bt_CheckSum = New ToolStripButton()
        bt_ShowText = New ToolStripButton()
        bt_ShowIndicator = New ToolStripButton()
        bt_ShowStartStopChar = New ToolStripButton()
        bt_TextAlign = New ToolStripDropDownButton()
        bt_TopLeft = New ToolStripMenuItem()
        bt_TopCenter = New ToolStripMenuItem()
        bt_TopRight = New ToolStripMenuItem()
        bt_TopExpand = New ToolStripMenuItem()
        bt_BottomLeft = New ToolStripMenuItem()
        bt_BottomCenter = New ToolStripMenuItem()
        bt_BottomRight = New ToolStripMenuItem()
        bt_BottomExpand = New ToolStripMenuItem()
        bt_Layout = New ToolStripButton()
        ToolStripSeparator2 = New ToolStripSeparator()
        bt_BackColor = New ToolStripButton()
        bt_ForeColor = New ToolStripButton()
        SaveFileDialog1 = New SaveFileDialog()
        ImageList1 = New ImageList(components)
        ToolBarFont = New ToolStrip()
        cboFontName = New ToolStripComboBox()
        cboFontSize = New ToolStripComboBox()
        ToolStripSeparator9 = New ToolStripSeparator()
        bt_FontBold = New ToolStripButton()
        bt_FontItalic = New ToolStripButton()
        ColorDialog1 = New ColorDialog()
        toolbarSupplement = New ToolStrip()
        ToolStripLabel1 = New ToolStripLabel()
        cboSupplementType = New ToolStripComboBox()
        ToolStripLabel2 = New ToolStripLabel()
        txtSupplement = New ToolStripTextBox()
        ToolStripLabel3 = New ToolStripLabel()
        txtLeftGap = New ToolStripTextBox()
        ToolStripLabel4 = New ToolStripLabel()
        txtTopGap = New ToolStripTextBox()
        BarcodeView1 = New BaiqiSoft.BarcodeControl.BarcodeView()
        picFrame = New PictureBox()
        btnDllSample = New Button()
        MenuStrip1.SuspendLayout()
        StatusBar.SuspendLayout()
        ToolBar.SuspendLayout()
        ToolBarFont.SuspendLayout()
        toolbarSupplement.SuspendLayout()
        CType(picFrame, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' MenuStrip1
        ' 
        MenuStrip1.Items.AddRange(New ToolStripItem() {mm_Help})
        MenuStrip1.Location = New Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.Padding = New Padding(7, 3, 0, 3)
        MenuStrip1.Size = New Size(741, 27)
        MenuStrip1.TabIndex = 0
        MenuStrip1.Text = "MenuStrip1"
        ' 
        ' mm_Help
        ' 
        mm_Help.DropDownItems.AddRange(New ToolStripItem() {mm_Help_HelpOnline, mm_Help_CheckUpdates, mm_Help_PurchaseNow, ToolStripSeparator3, mm_Help_About})
        mm_Help.Name = "mm_Help"
        mm_Help.Size = New Size(47, 21)
        mm_Help.Text = "&Help"
        ' 
        ' mm_Help_HelpOnline
        ' 
        mm_Help_HelpOnline.Name = "mm_Help_HelpOnline"
        mm_Help_HelpOnline.Size = New Size(185, 22)
        mm_Help_HelpOnline.Text = "Help Online"
        ' 
        ' mm_Help_CheckUpdates
        ' 
        mm_Help_CheckUpdates.Name = "mm_Help_CheckUpdates"
        mm_Help_CheckUpdates.Size = New Size(185, 22)
        mm_Help_CheckUpdates.Text = "Check for Updates"
        ' 
        ' mm_Help_PurchaseNow
        ' 
        mm_Help_PurchaseNow.Name = "mm_Help_PurchaseNow"
        mm_Help_PurchaseNow.Size = New Size(185, 22)
        mm_Help_PurchaseNow.Text = "Purchase Now"
        ' 
        ' ToolStripSeparator3
        ' 
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New Size(182, 6)
        ' 
        ' mm_Help_About
        ' 
        mm_Help_About.Name = "mm_Help_About"
        mm_Help_About.Size = New Size(185, 22)
        mm_Help_About.Text = "About..."
        ' 
        ' StatusBar
        ' 
        StatusBar.Items.AddRange(New ToolStripItem() {sb_Ready, sb_Barcode})
        StatusBar.Location = New Point(0, 415)
        StatusBar.Name = "StatusBar"
        StatusBar.Padding = New Padding(1, 0, 16, 0)
        StatusBar.Size = New Size(741, 25)
        StatusBar.TabIndex = 1
        StatusBar.Text = "StatusStrip1"
        ' 
        ' sb_Ready
        ' 
        sb_Ready.AutoSize = False
        sb_Ready.BorderSides = ToolStripStatusLabelBorderSides.All
        sb_Ready.BorderStyle = Border3DStyle.SunkenOuter
        sb_Ready.Font = New Font("宋体", 9.75F)
        sb_Ready.Margin = New Padding(0)
        sb_Ready.Name = "sb_Ready"
        sb_Ready.Size = New Size(100, 25)
        sb_Ready.Text = "Ready"
        sb_Ready.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' sb_Barcode
        ' 
        sb_Barcode.AutoSize = False
        sb_Barcode.BorderSides = ToolStripStatusLabelBorderSides.All
        sb_Barcode.BorderStyle = Border3DStyle.SunkenOuter
        sb_Barcode.Font = New Font("宋体", 9.75F)
        sb_Barcode.Margin = New Padding(0)
        sb_Barcode.Name = "sb_Barcode"
        sb_Barcode.Size = New Size(624, 25)
        sb_Barcode.Spring = True
        sb_Barcode.Text = "Barcode:"
        sb_Barcode.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' ToolBar
        ' 
        ToolBar.Items.AddRange(New ToolStripItem() {txtBarcodeText, cboBarcodeType, ToolStripSeparator1, bt_Rotate, bt_CheckSum, bt_ShowText, bt_ShowIndicator, bt_ShowStartStopChar, bt_TextAlign, bt_Layout, ToolStripSeparator2, bt_BackColor, bt_ForeColor})
        ToolBar.Location = New Point(0, 27)
        ToolBar.Name = "ToolBar"
        ToolBar.RenderMode = ToolStripRenderMode.Professional
        ToolBar.Size = New Size(741, 26)
        ToolBar.TabIndex = 2
        ToolBar.Text = "ToolStrip1"
        ' 
        ' txtBarcodeText
        ' 
        txtBarcodeText.Font = New Font("宋体", 9.75F)
        txtBarcodeText.Margin = New Padding(1, 2, 1, 2)
        txtBarcodeText.Name = "txtBarcodeText"
        txtBarcodeText.Size = New Size(174, 22)
        ' 
        ' cboBarcodeType
        ' 
        cboBarcodeType.DropDownStyle = ComboBoxStyle.DropDownList
        cboBarcodeType.Font = New Font("宋体", 9.75F)
        cboBarcodeType.Margin = New Padding(1, 2, 1, 2)
        cboBarcodeType.Name = "cboBarcodeType"
        cboBarcodeType.Size = New Size(174, 22)
        ' 
        ' ToolStripSeparator1
        ' 
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New Size(6, 26)
        ' 
        ' bt_Rotate
        ' 
        bt_Rotate.DisplayStyle = ToolStripItemDisplayStyle.Image
        bt_Rotate.DropDownItems.AddRange(New ToolStripItem() {bt_None, bt_Degree90, bt_Degree180, bt_Degree270})
        bt_Rotate.Image = CType(resources.GetObject("bt_Rotate.Image"), Image)
        bt_Rotate.ImageTransparentColor = Color.Magenta
        bt_Rotate.Margin = New Padding(2, 1, 2, 2)
        bt_Rotate.Name = "bt_Rotate"
        bt_Rotate.Size = New Size(29, 23)
        bt_Rotate.Text = "Rotate"
        ' 
        ' bt_None
        ' 
        bt_None.Image = CType(resources.GetObject("bt_None.Image"), Image)
        bt_None.Name = "bt_None"
        bt_None.Size = New Size(160, 22)
        bt_None.Text = "0 - None"
        ' 
        ' bt_Degree90
        ' 
        bt_Degree90.Image = CType(resources.GetObject("bt_Degree90.Image"), Image)
        bt_Degree90.Name = "bt_Degree90"
        bt_Degree90.Size = New Size(160, 22)
        bt_Degree90.Text = "1 - Degree90"
        ' 
        ' bt_Degree180
        ' 
        bt_Degree180.Image = CType(resources.GetObject("bt_Degree180.Image"), Image)
        bt_Degree180.Name = "bt_Degree180"
        bt_Degree180.Size = New Size(160, 22)
        bt_Degree180.Text = "2 - Degree180"
        ' 
        ' bt_Degree270
        ' 
        bt_Degree270.Image = CType(resources.GetObject("bt_Degree270.Image"), Image)
        bt_Degree270.Name = "bt_Degree270"
        bt_Degree270.Size = New Size(160, 22)
        bt_Degree270.Text = "3 - Degree270"
        ' 
        ' bt_CheckSum
        ' 
        bt_CheckSum.CheckOnClick = True
        bt_CheckSum.DisplayStyle = ToolStripItemDisplayStyle.Image
        bt_CheckSum.Image = CType(resources.GetObject("bt_CheckSum.Image"), Image)
        bt_CheckSum.ImageTransparentColor = Color.Magenta
        bt_CheckSum.Margin = New Padding(2, 1, 2, 2)
        bt_CheckSum.Name = "bt_CheckSum"
        bt_CheckSum.Size = New Size(23, 23)
        bt_CheckSum.Text = "CheckSum"
        bt_CheckSum.ToolTipText = "CheckSum"
        ' 
        ' bt_ShowText
        ' 
        bt_ShowText.CheckOnClick = True
        bt_ShowText.DisplayStyle = ToolStripItemDisplayStyle.Image
        bt_ShowText.Image = CType(resources.GetObject("bt_ShowText.Image"), Image)
        bt_ShowText.ImageTransparentColor = Color.Magenta
        bt_ShowText.Margin = New Padding(2, 1, 2, 2)
        bt_ShowText.Name = "bt_ShowText"
        bt_ShowText.Size = New Size(23, 23)
        bt_ShowText.Text = "ShowText"
        bt_ShowText.ToolTipText = "ShowText"
        ' 
        ' bt_ShowIndicator
        ' 
        bt_ShowIndicator.CheckOnClick = True
        bt_ShowIndicator.DisplayStyle = ToolStripItemDisplayStyle.Image
        bt_ShowIndicator.Image = CType(resources.GetObject("bt_ShowIndicator.Image"), Image)
        bt_ShowIndicator.ImageTransparentColor = Color.Magenta
        bt_ShowIndicator.Margin = New Padding(2, 1, 2, 2)
        bt_ShowIndicator.Name = "bt_ShowIndicator"
        bt_ShowIndicator.Size = New Size(23, 23)
        bt_ShowIndicator.Text = "Show Indicator"
        ' 
        ' bt_ShowStartStopChar
        ' 
        bt_ShowStartStopChar.CheckOnClick = True
        bt_ShowStartStopChar.DisplayStyle = ToolStripItemDisplayStyle.Image
        bt_ShowStartStopChar.Image = CType(resources.GetObject("bt_ShowStartStopChar.Image"), Image)
        bt_ShowStartStopChar.ImageTransparentColor = Color.Magenta
        bt_ShowStartStopChar.Margin = New Padding(2, 1, 2, 2)
        bt_ShowStartStopChar.Name = "bt_ShowStartStopChar"
        bt_ShowStartStopChar.Size = New Size(23, 23)
        bt_ShowStartStopChar.Text = "Show Start Stop Char"
        ' 
        ' bt_TextAlign
        ' 
        bt_TextAlign.DisplayStyle = ToolStripItemDisplayStyle.Image
        bt_TextAlign.DropDownItems.AddRange(New ToolStripItem() {bt_TopLeft, bt_TopCenter, bt_TopRight, bt_TopExpand, bt_BottomLeft, bt_BottomCenter, bt_BottomRight, bt_BottomExpand})
        bt_TextAlign.Image = CType(resources.GetObject("bt_TextAlign.Image"), Image)
        bt_TextAlign.ImageTransparentColor = Color.Magenta
        bt_TextAlign.Margin = New Padding(2, 1, 2, 2)
        bt_TextAlign.Name = "bt_TextAlign"
        bt_TextAlign.Size = New Size(29, 23)
        bt_TextAlign.Text = "BarcodeTextAlign"
        ' 
        ' bt_TopLeft
        ' 
        bt_TopLeft.Image = CType(resources.GetObject("bt_TopLeft.Image"), Image)
        bt_TopLeft.Name = "bt_TopLeft"
        bt_TopLeft.Size = New Size(180, 22)
        bt_TopLeft.Text = "0 - TopLeft"
        ' 
        ' bt_TopCenter
        ' 
        bt_TopCenter.Image = CType(resources.GetObject("bt_TopCenter.Image"), Image)
        bt_TopCenter.Name = "bt_TopCenter"
        bt_TopCenter.Size = New Size(180, 22)
        bt_TopCenter.Text = "1 - TopCenter"
        ' 
        ' bt_TopRight
        ' 
        bt_TopRight.Image = CType(resources.GetObject("bt_TopRight.Image"), Image)
        bt_TopRight.Name = "bt_TopRight"
        bt_TopRight.Size = New Size(180, 22)
        bt_TopRight.Text = "2 - TopRight"
        ' 
        ' bt_TopExpand
        ' 
        bt_TopExpand.Image = CType(resources.GetObject("bt_TopExpand.Image"), Image)
        bt_TopExpand.Name = "bt_TopExpand"
        bt_TopExpand.Size = New Size(180, 22)
        bt_TopExpand.Text = "3 - TopJustify"
        ' 
        ' bt_BottomLeft
        ' 
        bt_BottomLeft.Image = CType(resources.GetObject("bt_BottomLeft.Image"), Image)
        bt_BottomLeft.Name = "bt_BottomLeft"
        bt_BottomLeft.Size = New Size(180, 22)
        bt_BottomLeft.Text = "4 - BottomLeft"
        ' 
        ' bt_BottomCenter
        ' 
        bt_BottomCenter.Image = CType(resources.GetObject("bt_BottomCenter.Image"), Image)
        bt_BottomCenter.Name = "bt_BottomCenter"
        bt_BottomCenter.Size = New Size(180, 22)
        bt_BottomCenter.Text = "5 - BottomCenter"
        ' 
        ' bt_BottomRight
        ' 
        bt_BottomRight.Image = CType(resources.GetObject("bt_BottomRight.Image"), Image)
        bt_BottomRight.Name = "bt_BottomRight"
        bt_BottomRight.Size = New Size(180, 22)
        bt_BottomRight.Text = "6 - BottomRight"
        ' 
        ' bt_BottomExpand
        ' 
        bt_BottomExpand.Image = CType(resources.GetObject("bt_BottomExpand.Image"), Image)
        bt_BottomExpand.Name = "bt_BottomExpand"
        bt_BottomExpand.Size = New Size(180, 22)
        bt_BottomExpand.Text = "7 - BottomJustify"
        ' 
        ' bt_Layout
        ' 
        bt_Layout.DisplayStyle = ToolStripItemDisplayStyle.Image
        bt_Layout.Image = CType(resources.GetObject("bt_Layout.Image"), Image)
        bt_Layout.ImageTransparentColor = Color.Magenta
        bt_Layout.Margin = New Padding(2, 1, 2, 2)
        bt_Layout.Name = "bt_Layout"
        bt_Layout.Size = New Size(23, 23)
        bt_Layout.Text = "Layout"
        ' 
        ' ToolStripSeparator2
        ' 
        ToolStripSeparator2.Margin = New Padding(2, 0, 2, 0)
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New Size(6, 26)
        ' 
        ' bt_BackColor
        ' 
        bt_BackColor.DisplayStyle = ToolStripItemDisplayStyle.Image
        bt_BackColor.Image = CType(resources.GetObject("bt_BackColor.Image"), Image)
        bt_BackColor.ImageTransparentColor = Color.Magenta
        bt_BackColor.Margin = New Padding(2, 1, 2, 2)
        bt_BackColor.Name = "bt_BackColor"
        bt_BackColor.Size = New Size(23, 23)
        bt_BackColor.Text = "BackColor"
        ' 
        ' bt_ForeColor
        ' 
        bt_ForeColor.DisplayStyle = ToolStripItemDisplayStyle.Image
        bt_ForeColor.Image = CType(resources.GetObject("bt_ForeColor.Image"), Image)
        bt_ForeColor.ImageTransparentColor = Color.Magenta
        bt_ForeColor.Margin = New Padding(2, 1, 2, 2)
        bt_ForeColor.Name = "bt_ForeColor"
        bt_ForeColor.Size = New Size(23, 23)
        bt_ForeColor.Text = "ForeColor"
        ' 
        ' ImageList1
        ' 
        ImageList1.ColorDepth = ColorDepth.Depth8Bit
        ImageList1.ImageSize = New Size(16, 16)
        ImageList1.TransparentColor = Color.Transparent
        ' 
        ' ToolBarFont
        ' 
        ToolBarFont.Items.AddRange(New ToolStripItem() {cboFontName, cboFontSize, ToolStripSeparator9, bt_FontBold, bt_FontItalic})
        ToolBarFont.Location = New Point(0, 78)
        ToolBarFont.Name = "ToolBarFont"
        ToolBarFont.RenderMode = ToolStripRenderMode.Professional
        ToolBarFont.Size = New Size(741, 25)
        ToolBarFont.TabIndex = 7
        ToolBarFont.Text = "ToolStrip1"
        ' 
        ' cboFontName
        ' 
        cboFontName.DropDownStyle = ComboBoxStyle.DropDownList
        cboFontName.Font = New Font("宋体", 9.75F)
        cboFontName.Margin = New Padding(1, 2, 1, 2)
        cboFontName.Name = "cboFontName"
        cboFontName.Size = New Size(174, 21)
        ' 
        ' cboFontSize
        ' 
        cboFontSize.Font = New Font("宋体", 9.75F)
        cboFontSize.Margin = New Padding(1, 2, 1, 2)
        cboFontSize.Name = "cboFontSize"
        cboFontSize.Size = New Size(87, 21)
        ' 
        ' ToolStripSeparator9
        ' 
        ToolStripSeparator9.Name = "ToolStripSeparator9"
        ToolStripSeparator9.Size = New Size(6, 25)
        ' 
        ' bt_FontBold
        ' 
        bt_FontBold.CheckOnClick = True
        bt_FontBold.DisplayStyle = ToolStripItemDisplayStyle.Image
        bt_FontBold.Image = CType(resources.GetObject("bt_FontBold.Image"), Image)
        bt_FontBold.ImageTransparentColor = Color.Magenta
        bt_FontBold.Margin = New Padding(2, 1, 2, 2)
        bt_FontBold.Name = "bt_FontBold"
        bt_FontBold.Size = New Size(23, 22)
        bt_FontBold.Text = "FontBold"
        ' 
        ' bt_FontItalic
        ' 
        bt_FontItalic.CheckOnClick = True
        bt_FontItalic.DisplayStyle = ToolStripItemDisplayStyle.Image
        bt_FontItalic.Image = CType(resources.GetObject("bt_FontItalic.Image"), Image)
        bt_FontItalic.ImageTransparentColor = Color.Magenta
        bt_FontItalic.Margin = New Padding(2, 1, 2, 2)
        bt_FontItalic.Name = "bt_FontItalic"
        bt_FontItalic.Size = New Size(23, 22)
        bt_FontItalic.Text = "FontItalic"
        ' 
        ' toolbarSupplement
        ' 
        toolbarSupplement.Items.AddRange(New ToolStripItem() {ToolStripLabel1, cboSupplementType, ToolStripLabel2, txtSupplement, ToolStripLabel3, txtLeftGap, ToolStripLabel4, txtTopGap})
        toolbarSupplement.Location = New Point(0, 53)
        toolbarSupplement.Name = "toolbarSupplement"
        toolbarSupplement.RenderMode = ToolStripRenderMode.Professional
        toolbarSupplement.Size = New Size(741, 25)
        toolbarSupplement.TabIndex = 9
        toolbarSupplement.Text = "ToolStrip1"
        ' 
        ' ToolStripLabel1
        ' 
        ToolStripLabel1.Name = "ToolStripLabel1"
        ToolStripLabel1.Size = New Size(105, 22)
        ToolStripLabel1.Text = "SupplementType"
        ' 
        ' cboSupplementType
        ' 
        cboSupplementType.DropDownStyle = ComboBoxStyle.DropDownList
        cboSupplementType.Items.AddRange(New Object() {"None", "Digits2", "Digits5"})
        cboSupplementType.Name = "cboSupplementType"
        cboSupplementType.Size = New Size(87, 25)
        ' 
        ' ToolStripLabel2
        ' 
        ToolStripLabel2.Name = "ToolStripLabel2"
        ToolStripLabel2.Size = New Size(101, 22)
        ToolStripLabel2.Text = "SupplementText"
        ' 
        ' txtSupplement
        ' 
        txtSupplement.Name = "txtSupplement"
        txtSupplement.Size = New Size(116, 25)
        ' 
        ' ToolStripLabel3
        ' 
        ToolStripLabel3.Name = "ToolStripLabel3"
        ToolStripLabel3.Size = New Size(53, 22)
        ToolStripLabel3.Text = "LeftGap"
        ' 
        ' txtLeftGap
        ' 
        txtLeftGap.Name = "txtLeftGap"
        txtLeftGap.Size = New Size(58, 25)
        ' 
        ' ToolStripLabel4
        ' 
        ToolStripLabel4.Name = "ToolStripLabel4"
        ToolStripLabel4.Size = New Size(55, 22)
        ToolStripLabel4.Text = "TopGap"
        ' 
        ' txtTopGap
        ' 
        txtTopGap.Name = "txtTopGap"
        txtTopGap.Size = New Size(58, 25)
        ' 
        ' BarcodeView1
        ' 
        BarcodeView1.BarcodeHeight = 100F
        BarcodeView1.BarcodeWidth = 200F
        BarcodeView1.CodeType = BaiqiSoft.BarcodeControl.CodeType.QRCode
        BarcodeView1.FontSize = 10F
        BarcodeView1.GuardHeight = 8F
        BarcodeView1.Location = New Point(10, 160)
        BarcodeView1.Margin = New Padding(4)
        BarcodeView1.MarginLeft = 10F
        BarcodeView1.MarginTop = 10F
        BarcodeView1.Name = "BarcodeView1"
        BarcodeView1.PDF417ErrorCorrectionLevel = BaiqiSoft.BarcodeControl.PDF417ErrorCorrectionLevel.L8
        BarcodeView1.Size = New Size(404, 222)
        BarcodeView1.SupplementLeftGap = 10F
        BarcodeView1.SupplementTopGap = 0F
        BarcodeView1.TabIndex = 10
        ' 
        ' picFrame
        ' 
        picFrame.BackColor = SystemColors.ControlDarkDark
        picFrame.BorderStyle = BorderStyle.Fixed3D
        picFrame.Location = New Point(0, 149)
        picFrame.Margin = New Padding(4)
        picFrame.Name = "picFrame"
        picFrame.Size = New Size(738, 263)
        picFrame.TabIndex = 4
        picFrame.TabStop = False
        ' 
        ' btnDllSample
        ' 
        btnDllSample.Location = New Point(571, 338)
        btnDllSample.Margin = New Padding(4)
        btnDllSample.Name = "btnDllSample"
        btnDllSample.Size = New Size(136, 44)
        btnDllSample.TabIndex = 11
        btnDllSample.Text = "Open Class Sample"
        btnDllSample.UseVisualStyleBackColor = True
        ' 
        ' frmDemo
        ' 
        AutoScaleDimensions = New SizeF(7F, 17F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(741, 440)
        Controls.Add(btnDllSample)
        Controls.Add(BarcodeView1)
        Controls.Add(ToolBarFont)
        Controls.Add(toolbarSupplement)
        Controls.Add(StatusBar)
        Controls.Add(picFrame)
        Controls.Add(ToolBar)
        Controls.Add(MenuStrip1)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MainMenuStrip = MenuStrip1
        Margin = New Padding(4)
        Name = "frmDemo"
        StartPosition = FormStartPosition.CenterScreen
        Text = "BaiqiSoft Barcode Control for .NET"
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        StatusBar.ResumeLayout(False)
        StatusBar.PerformLayout()
        ToolBar.ResumeLayout(False)
        ToolBar.PerformLayout()
        ToolBarFont.ResumeLayout(False)
        ToolBarFont.PerformLayout()
        toolbarSupplement.ResumeLayout(False)
        toolbarSupplement.PerformLayout()
        CType(picFrame, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents StatusBar As StatusStrip
    Friend WithEvents ToolBar As ToolStrip
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents sb_Ready As ToolStripStatusLabel
    Friend WithEvents sb_Barcode As ToolStripStatusLabel
    Friend WithEvents txtBarcodeText As ToolStripTextBox
    Friend WithEvents cboBarcodeType As ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents bt_CheckSum As ToolStripButton
    Friend WithEvents bt_ShowText As ToolStripButton
    Friend WithEvents bt_Layout As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents bt_BackColor As ToolStripButton
    Friend WithEvents bt_ForeColor As ToolStripButton
    Friend WithEvents picFrame As PictureBox
    Friend WithEvents ToolBarFont As ToolStrip
    Friend WithEvents cboFontName As ToolStripComboBox
    Friend WithEvents cboFontSize As ToolStripComboBox
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents bt_FontBold As ToolStripButton
    Friend WithEvents bt_FontItalic As ToolStripButton
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents mm_Help As ToolStripMenuItem
    Friend WithEvents mm_Help_HelpOnline As ToolStripMenuItem
    Friend WithEvents mm_Help_CheckUpdates As ToolStripMenuItem
    Friend WithEvents mm_Help_PurchaseNow As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents mm_Help_About As ToolStripMenuItem
    Friend WithEvents bt_Rotate As ToolStripDropDownButton
    Friend WithEvents bt_None As ToolStripMenuItem
    Friend WithEvents bt_Degree90 As ToolStripMenuItem
    Friend WithEvents bt_Degree180 As ToolStripMenuItem
    Friend WithEvents bt_Degree270 As ToolStripMenuItem
    Friend WithEvents bt_TextAlign As ToolStripDropDownButton
    Friend WithEvents bt_TopLeft As ToolStripMenuItem
    Friend WithEvents bt_TopCenter As ToolStripMenuItem
    Friend WithEvents bt_TopRight As ToolStripMenuItem
    Friend WithEvents bt_TopExpand As ToolStripMenuItem
    Friend WithEvents bt_BottomLeft As ToolStripMenuItem
    Friend WithEvents bt_BottomCenter As ToolStripMenuItem
    Friend WithEvents bt_BottomRight As ToolStripMenuItem
    Friend WithEvents bt_BottomExpand As ToolStripMenuItem
    Friend WithEvents bt_ShowIndicator As ToolStripButton
    Friend WithEvents bt_ShowStartStopChar As ToolStripButton
    Friend WithEvents toolbarSupplement As ToolStrip
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents cboSupplementType As ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents txtSupplement As ToolStripTextBox
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents txtLeftGap As ToolStripTextBox
    Friend WithEvents ToolStripLabel4 As ToolStripLabel
    Friend WithEvents txtTopGap As ToolStripTextBox
    Friend WithEvents BarcodeView1 As BaiqiSoft.BarcodeControl.BarcodeView
    Friend WithEvents btnDllSample As Button
End Class
