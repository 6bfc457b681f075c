Imports BaiqiSoft.BarcodeControl

''' <summary>
''' Each test picks a barcode type and text on the running demo form, captures what the view draws,
''' and checks it by decoding with ZXing or by measuring pixels that differ from the background.
''' Pick runs first in most tests, so later steps start from the same size, margins, text and type.
''' Box trims a capture to the symbol before decoding, while DarkBounds measures whole or partial
''' snapshots.
''' </summary>
Public Class BarcodeViewTests
    Inherits DemoTest

    Private Sub Pick(type As CodeType, text As String)
        ' Modules and quiet zones wide enough for a reader.
        Demo.BarcodeView1.BarcodeWidth = 400
        Demo.BarcodeView1.BarcodeHeight = 180
        Demo.BarcodeView1.MarginLeft = 20
        Demo.BarcodeView1.MarginTop = 20
        Demo.txtBarcodeText.Text = text
        ' The CodeType value is used directly as the combo index, which works only while the combo
        ' lists types in enum order.
        Demo.cboBarcodeType.SelectedIndex = type
    End Sub

    <Theory>
    <InlineData(CodeType.Code128Auto, "Demo-128 text")>
    <InlineData(CodeType.DataMatrix, "Data Matrix 2D")>
    Public Sub TextAndType_DrawSymbolThatReadsBack(type As CodeType, text As String)
        Pick(type, text)
        Dim result As ZXing.Result = Read(Box(Demo.BarcodeView1))
        Assert.Equal(text, result.Text)
        ' Code128Auto is expected to read back as plain CODE_128, and Data Matrix as DATA_MATRIX.
        Assert.Equal(If(type = CodeType.DataMatrix, ZXing.BarcodeFormat.DATA_MATRIX, ZXing.BarcodeFormat.CODE_128), result.BarcodeFormat)
    End Sub

    <Fact>
    Public Sub RejectedText_DrawsMessageAndKeepsRunning()
        ' Letters in an EAN-13 text must leave nothing a reader decodes, yet still draw something
        ' and leave the form open.
        Pick(CodeType.EAN13, "ABC")
        Dim drawn As Bitmap = Snapshot(Demo.BarcodeView1)
        Assert.Null(Read(drawn))
        Assert.True(DarkBounds(drawn).Width > 0, "the encoder's message is drawn")
        Assert.True(Demo.Visible)
    End Sub

    <Fact>
    Public Sub Rotate_TurnsTheSymbol()
        Pick(CodeType.Code128Auto, "ROTATE")
        ' The view is made smaller so the flat Code 128 is clearly wider than tall, and a quarter
        ' turn must swap that.
        Demo.BarcodeView1.BarcodeWidth = 210
        Demo.BarcodeView1.BarcodeHeight = 100
        Dim flat As Rectangle = DarkBounds(Snapshot(Demo.BarcodeView1))
        Demo.bt_Degree90.PerformClick()
        Dim turned As Rectangle = DarkBounds(Snapshot(Demo.BarcodeView1))
        Assert.True(flat.Width > flat.Height AndAlso turned.Height > turned.Width, flat.ToString() & " " & turned.ToString())
        ' Reading the turned symbol shows that the rotation kept the data intact.
        Assert.Equal("ROTATE", Read(Box(Demo.BarcodeView1)).Text)
    End Sub

    <Fact>
    Public Sub CheckSum_AddsTheCode39CheckCharacter()
        Pick(CodeType.Code39, "ABC")
        Assert.Equal("ABC", Read(Box(Demo.BarcodeView1)).Text)
        ' The reader returns the check character as part of the text, so enabling it makes the
        ' decoded string one character longer.
        Demo.bt_CheckSum.PerformClick()
        ' A, B and C are worth 10, 11 and 12: 33 mod 43 is "X".
        Assert.Equal("ABCX", Read(Box(Demo.BarcodeView1)).Text)
    End Sub

    <Fact>
    Public Sub ShowTextAndAlignment_PlaceTheText()
        Pick(CodeType.Code128Auto, "TEXT")
        ' Snapshots are taken in order: default text below, then text moved to the top left, then
        ' text hidden.
        Dim below As Bitmap = Snapshot(Demo.BarcodeView1)
        Demo.bt_TopLeft.PerformClick()
        Dim above As Bitmap = Snapshot(Demo.BarcodeView1)
        Demo.bt_ShowText.PerformClick()
        Dim none As Bitmap = Snapshot(Demo.BarcodeView1)
        ' The last bar, which no text reaches, ends above the text below and starts under the text above.
        Dim bars As Rectangle = DarkBounds(none)
        ' This is a one-pixel column at the right edge of the bars, where the text never reaches.
        Dim lastBar As New Rectangle(bars.Right - 1, 0, 1, none.Height)
        Dim barBelow As Rectangle = DarkBounds(below, lastBar), barAbove As Rectangle = DarkBounds(above, lastBar)
        ' With text below, the bar starts at the symbol's top but stops short of its bottom.
        Assert.True(barBelow.Top = bars.Top AndAlso barBelow.Bottom < bars.Bottom, barBelow.ToString())
        Assert.True(barAbove.Top > bars.Top AndAlso barAbove.Bottom = bars.Bottom, barAbove.ToString())
        ' Centred below, at the left edge above.
        Dim textBelow As Rectangle = DarkBounds(below, Rectangle.FromLTRB(0, barBelow.Bottom, below.Width, below.Height))
        Dim textAbove As Rectangle = DarkBounds(above, Rectangle.FromLTRB(0, 0, above.Width, barAbove.Top))
        ' Text drawn above must start within 3 pixels of the bars' left edge, and centred text
        ' below must start more than 50 pixels in.
        Assert.True(textAbove.Left < bars.Left + 3 AndAlso textBelow.Left > bars.Left + 50, textAbove.ToString() & " " & textBelow.ToString())
    End Sub

    <Fact>
    Public Sub PickedFont_SetsViewFontButTextKeepsTrialFont()
        Pick(CodeType.Code128Auto, "FONT")
        Dim before As Byte() = Png(Demo.BarcodeView1)
        Demo.cboFontName.SelectedIndex = Demo.cboFontName.Items.Count - 1
        Demo.bt_FontBold.PerformClick()
        Assert.Equal(Demo.cboFontName.Text, Demo.BarcodeView1.Font.Name)
        Assert.True(Demo.BarcodeView1.Font.Bold)
        ' Equal PNG bytes show that the drawing stayed the same even though the view's Font
        ' property changed.
        Assert.Equal(before, Png(Demo.BarcodeView1))
        ' A size that doesn't read as a number leaves the font as it is.
        Demo.cboFontSize.Text = "-"
        Demo.bt_FontItalic.PerformClick()
        ' Italic is not applied either, so an unreadable size skips the whole font update, not
        ' just the size.
        Assert.Equal(10.0F, Demo.BarcodeView1.Font.Size)
        Assert.False(Demo.BarcodeView1.Font.Italic)
    End Sub

    <Fact>
    Public Sub Supplement_DrawsAddOnAndKeepsLastValidGap()
        Pick(CodeType.EAN13, "590123412345")
        Demo.cboSupplementType.SelectedIndex = 2
        Demo.txtSupplement.Text = "52495"
        Demo.txtLeftGap.Text = "30"
        Demo.txtLeftGap.Text = "wide"
        Demo.txtTopGap.Text = ""
        ' Index 2 of the supplement combo maps to the five-digit add-on.
        Assert.Equal(SupplementType.Digits5, Demo.BarcodeView1.SupplementType)
        Assert.Equal(30.0F, Demo.BarcodeView1.SupplementLeftGap)
        Assert.Equal(0.0F, Demo.BarcodeView1.SupplementTopGap)
        ' The reader only reports the add-on when EAN extensions are allowed.
        Dim result As ZXing.Result = Read(Box(Demo.BarcodeView1), True)
        ' The 13th digit is the check digit: odd positions 5+0+2+4+2+4=17, even positions
        ' 9+1+3+1+3+5=22, times 3 is 66, total 83, and 10 minus 3 gives 7.
        Assert.Equal("5901234123457", result.Text)
        Assert.Equal("52495", result.ResultMetadata(ZXing.ResultMetadataType.UPC_EAN_EXTENSION))
    End Sub

    <Fact>
    Public Sub ColourButtons_PaintBackAndBars()
        ' The handler is queued before the click, because the click blocks until the modal dialog
        ' closes.
        OnDialog(Sub(dialog)
                     Demo.ColorDialog1.Color = Color.Yellow
                     dialog.Close()
                 End Sub)
        Demo.bt_BackColor.PerformClick()
        OnDialog(Sub(dialog)
                     Demo.ColorDialog1.Color = Color.Red
                     dialog.Close()
                 End Sub)
        Demo.bt_ForeColor.PerformClick()
        ' The QR code's top left finder pattern starts at the margins, 10 pixels in.
        Using bmp As Bitmap = Snapshot(Demo.BarcodeView1)
            ' The pixel at (2,2) lies in the margin and the pixel at (12,12) lies inside the
            ' finder pattern.
            Assert.Equal(Color.Yellow.ToArgb(), bmp.GetPixel(2, 2).ToArgb())
            Assert.Equal(Color.Red.ToArgb(), bmp.GetPixel(12, 12).ToArgb())
        End Using
    End Sub

End Class
