Imports System.IO

''' <summary>
''' These tests answer modal dialogs opened from the main form by queuing an OnDialog handler before
''' each click that shows one. The handler fills in or reads the dialog and then closes it, and the
''' assertions run after the click returns. The help-menu test puts a recording xdg-open script on
''' PATH, so that link launches can be checked.
''' </summary>
Public Class DialogTests
    Inherits DemoTest

    Private Sub Layout(width As String, height As String, ok As Boolean)
        OnDialog(Sub(dialog)
                     Dim layout As frmLayout = CType(dialog, frmLayout)
                     layout.txtBarcodeWidth.Text = width
                     layout.txtBarcodeHeight.Text = height
                     If ok Then layout.btnOK.PerformClick() Else layout.btnCancel.PerformClick()
                 End Sub)
        ' The click returns only after the queued handler has pressed OK or Cancel.
        Demo.bt_Layout.PerformClick()
    End Sub

    <Fact>
    Public Sub Layout_OkResizesBarcodeAndStatus()
        Layout("300", "120", True)
        Assert.Equal(300.0F, Demo.BarcodeView1.BarcodeWidth)
        Assert.Equal(120.0F, Demo.BarcodeView1.BarcodeHeight)
        Assert.Equal("Barcode Size: 300 x 120", Demo.StatusBar.Items("sb_Barcode").Text)
    End Sub

    <Fact>
    Public Sub Layout_CancelOrUnreadableBoxKeepsValues()
        Layout("300", "120", False)
        ' After a cancel, the status bar still shows the starting 200 x 100.
        Assert.Equal("Barcode Size: 200 x 100", Demo.StatusBar.Items("sb_Barcode").Text)
        ' An empty width and a non-numeric height are both ignored, even when OK is pressed.
        Layout("", "tall", True)
        Assert.Equal(200.0F, Demo.BarcodeView1.BarcodeWidth)
        Assert.Equal(100.0F, Demo.BarcodeView1.BarcodeHeight)
    End Sub

    <Fact>
    Public Sub ClassSample_ShowsBarcodeOfTypedText()
        ' Results are saved inside the handler, while the dialog is still open.
        Dim shown As String = Nothing, emptyImage As Image = Nothing
        OnDialog(Sub(dialog)
                     Dim sample As frmDllSample = CType(dialog, frmDllSample)
                     sample.txtBarcodeText.Text = "Sample 42"
                     shown = Read(sample.picBarcode.Image).Text
                     ' Clearing the text must remove the picture entirely, not just blank it.
                     sample.txtBarcodeText.Text = ""
                     emptyImage = sample.picBarcode.Image
                     sample.Close()
                 End Sub)
        Demo.btnDllSample.PerformClick()
        Assert.Equal("Sample 42", shown)
        Assert.Null(emptyImage)
    End Sub

    <Fact>
    Public Sub HelpLinks_OpenTheirPagesAndAboutShowsBox()
        ' A recording xdg-open on PATH stands in for the browser.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "xdg-open-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim log As String = Path.Combine(dir, "opened.txt")
        ' The script adds its first argument to the log file as one line.
        File.WriteAllText(Path.Combine(dir, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & log & "'" & vbLf)
        Process.Start(New ProcessStartInfo("chmod", "+x " & Path.Combine(dir, "xdg-open")) With {.UseShellExecute = False}).WaitForExit()
        ' Putting the folder first on PATH makes its script run instead of any system xdg-open.
        Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
        Demo.mm_Help_HelpOnline.PerformClick()
        Demo.mm_Help_CheckUpdates.PerformClick()
        Demo.mm_Help_PurchaseNow.PerformClick()
        Dim opened As String() = {}
        ' Launches run asynchronously, so the log is polled for up to 5 seconds (50 tries of 100
        ' ms), until three links appear.
        For i As Integer = 1 To 50
            If File.Exists(log) Then opened = Array.FindAll(File.ReadAllLines(log), Function(line) line.StartsWith("http"))
            If opened.Length = 3 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' Sorting removes any dependence on the order in which the launches finish.
        Array.Sort(opened)
        Assert.Equal({"http://www.barcodevendor.example", "http://www.barcodevendor.example/help/barcodecontrol", "http://www.barcodevendor.example/purchase/"}, opened)
        Dim about As String = Nothing
        OnDialog(Sub(box)
                     about = box.Text
                     box.Close()
                 End Sub)
        Demo.mm_Help_About.PerformClick()
        Assert.Equal("About BarcodeView", about)
    End Sub

End Class
