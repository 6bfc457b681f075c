Imports BaiqiSoft.BarcodeControl

''' <summary>
''' Checks the state right after startup: the trial warning title, all 35 types in enum order, the
''' font size, the status text, and a readable default barcode.
''' </summary>
Public Class StartTests
    Inherits DemoTest

    <Fact>
    Public Sub Start_WarnsThenShowsTypesFontSizeAndStatus()
        Assert.Equal("Warning", Warning)
        Assert.Equal(35, Demo.cboBarcodeType.Items.Count)
        Assert.Equal("Micro PDF417", Demo.cboBarcodeType.Items(CodeType.MicroPDF417))
        Assert.Equal(CInt(Demo.BarcodeView1.CodeType), Demo.cboBarcodeType.SelectedIndex)
        Assert.Equal("10", Demo.cboFontSize.Text)
        Assert.Equal("Barcode Size: 200 x 100", Demo.StatusBar.Items("sb_Barcode").Text)
        ' The barcode drawn at startup must decode to the view's own text.
        Assert.Equal(Demo.BarcodeView1.Text, Read(Snapshot(Demo.BarcodeView1)).Text)
    End Sub

End Class
