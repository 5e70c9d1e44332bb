' Each test drives Form1 as the program shows it: buttons clicked, messages pumped, then the
' lists, the text boxes and the printer's paper (a text file named after the device) read.
Public Class FormTests

    ''' <summary>
    ''' Deletes the device's paper file first, because the printer appends to it and assertions on
    ''' Paper must see only this test's output, then enters the device name and clicks Open.
    ''' </summary>
    Private Shared Function Opened(ByVal device As String) As Form1
        If IO.File.Exists(device & ".txt") Then IO.File.Delete(device & ".txt")
        Dim form As New Form1
        form.Show()
        form.Text1.Text = device
        form.cmdOPEN.PerformClick()
        Return form
    End Function

    Private Shared Function Paper(ByVal device As String) As String
        Return IO.File.ReadAllText(device & ".txt")
    End Function

    ''' <summary>
    ''' The cast throws if any list item is not a String, so every line the form logs is expected to
    ''' be text.
    ''' </summary>
    Private Shared Function Lines(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of String)().ToArray()
    End Function

    ''' <summary>
    ''' Gives up after five seconds without failing, so a timeout surfaces as the caller's next
    ''' assertion failing; DoEvents lets the PrintNext calls posted with BeginInvoke run on this
    ''' thread.
    ''' </summary>
    Private Shared Sub PumpUntil(ByVal done As Func(Of Boolean))
        Dim giveUp = Now.AddSeconds(5)
        Do Until done() OrElse Now > giveUp
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    <Fact>
    Public Sub OpenClaimsAndEnablesTheDevice()
        Dim form = Opened("open")
        Assert.Equal({"openPP:  0", "Claim:  0", "DeviceEnabled: True"}, Lines(form.List2).Take(3))
        Assert.Contains("RecLineWidth=  512", Lines(form.List2))
        Assert.True(form.cmdPrintData.Enabled)
        Assert.False(form.cmdOPEN.Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub OpenWithoutDeviceNameLeavesTheButtonsDisabled()
        Dim form = Opened("")
        Assert.Equal("openPP:  109", form.List2.Items(0))
        Assert.Contains("DeviceEnabled: False", Lines(form.List2))
        Assert.False(form.cmdPrintData.Enabled)
        Assert.True(form.cmdOPEN.Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub CheckHealthPrintsTheTestBarcodesAsynchronously()
        Dim form = Opened("health")
        form.cmdCheckHealth.PerformClick()
        ' CtlState is 3 while the printer's queue holds requests and 2 once it is empty, so this
        ' waits until every queued print has been written.
        PumpUntil(Function() form.OPOSPOSPrinter1.CtlState = 2)
        For Each code In {"111111", "222222", "333333", "444444", "555555", "666666"}
            Assert.Contains(code, Paper("health"))
        Next
        Assert.Contains("OPCEv--> 1", Lines(form.List1))
        ' Every List1 line must be an output-complete entry, so no error or status event may have
        ' been logged during the health check.
        Assert.All(Lines(form.List1), Sub(line) Assert.StartsWith("OPCEv-->", line))
        form.Close()
    End Sub

    <Fact>
    Public Sub PrintDataPrintsTheReceipt()
        Dim form = Opened("receipt")
        form.cmdPrintData.PerformClick()
        Assert.Equal("ob.PrintNormal()=  0", Lines(form.List2).Last())
        Assert.Contains(form.textReceipt.Text, Paper("receipt"))
        form.Close()
    End Sub

    <Fact>
    Public Sub SetBitmapThenPrintBitmapPrintsTheBitmapAndReportsIdle()
        Dim form = Opened("bitmap")
        form.cmdSetBMP.PerformClick()
        form.cmdPrintBMP.PerformClick()
        Assert.Contains("SetBitmap(1,tt):  0", Lines(form.List2))
        Assert.Contains("PrintBitmap=  0", Lines(form.List2))
        Assert.Contains("SUEv -->  1001", Lines(form.List1))
        Assert.Contains("tt.bmp", Paper("bitmap"))
        Assert.Contains("Caldanex POS Printer", Paper("bitmap"))
        form.Close()
    End Sub

    <Fact>
    Public Sub FontPrintPrintsTheFontLinesAndTheHighCharacters()
        Dim form = Opened("font")
        form.cmdFontPrint.PerformClick()
        ' Bytes 128 to 255 are decoded with the printer's character set, the same decoding that
        ' the printer's BinaryConversion path applies, so the paper must contain exactly that
        ' string.
        Dim high = Enumerable.Range(128, 128).Select(Function(i) CByte(i)).ToArray()
        Assert.Contains("6. Bold Wide Font B.", Paper("font"))
        Assert.Contains(System.Text.Encoding.GetEncoding(form.OPOSPOSPrinter1.CharacterSet).GetString(high), Paper("font"))
        form.Close()
    End Sub

    <Fact>
    Public Sub BarCodePrintsTheSixBarcodes()
        Dim form = Opened("barcode")
        form.cmdBarCode.PerformClick()
        For Each code In {"012345000027", "930810020032020004", "{A930810020032020004", "1210103003535", "1210000100009", "1234567890"}
            Assert.Contains(code, Paper("barcode"))
        Next
        form.Close()
    End Sub

    <Fact>
    Public Sub CutPaperCutsThePaper()
        Dim form = Opened("cut")
        form.cmdCutPaper.PerformClick()
        Assert.Contains("ob.CutPaper() =  0", Lines(form.List2))
        Assert.Contains("cut", Paper("cut"))
        form.Close()
    End Sub

    <Fact>
    Public Sub CloseReleasesTheDeviceAndDisablesTheButtons()
        Dim form = Opened("close")
        form.cmdCLOSE.PerformClick()
        Assert.Equal("Close()= 0", Lines(form.List2).Last())
        Assert.False(form.cmdPrintData.Enabled)
        Assert.True(form.cmdOPEN.Enabled)
        form.Close()
        ' Reopens the same device and then closes the form without clicking Close, so a CtlState
        ' of 1 shows that closing the form alone leaves the printer closed.
        form = Opened("close")
        form.Close()
        Assert.Equal(1, form.OPOSPOSPrinter1.CtlState)
    End Sub

    <Fact>
    Public Sub DirectIOSendsTheChosenCommand()
        Dim form = Opened("directio")
        form.ComboDirectIO.SelectedIndex = 3
        ' Selecting entry 3 fills the box with hex text; the paper matches only if the form sends
        ' characters with those codes, since the printer writes Hex of each character, for example
        ' character 27 as 1B and character 0 as 0.
        Assert.Equal("1B 70 0 64 64 ", form.txtDirectIO.Text)
        form.cmdDirectIO.PerformClick()
        Assert.Contains("1B 70 0 64 64", Paper("directio"))
        form.Close()
    End Sub

    <Fact>
    Public Sub RetrieveStatisticsReplacesDemoXmlAndShowsIt()
        Dim demoXml = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Form1).Assembly.Location), "demo.xml")
        ' Filling demo.xml with 10000 characters of junk first proves the file was replaced rather
        ' than appended to or left unchanged.
        IO.File.WriteAllText(demoXml, New String("x"c, 10000))
        Dim form = Opened("stats")
        form.cmdBarCode.PerformClick()
        form.cmdCutPaper.PerformClick()
        form.cmdRetrieveSt.PerformClick()
        Dim xml = IO.File.ReadAllText(demoXml)
        Assert.StartsWith("<?xml", xml)
        Assert.EndsWith("</UPOSStat>", xml)
        ' The six barcodes printed by cmdBarCode and the single cut must be reflected in the
        ' counters that the printer reports.
        Assert.Contains("<Name>BarcodePrintedCount</Name><Value>6</Value>", xml)
        Assert.Contains("<Name>PaperCutCount</Name><Value>1</Value>", xml)
        ' 22 is the number of entries in the printer's statistics table, so every statistic was
        ' requested, as happens when the buffer passed in is empty.
        Assert.Equal(22, Text.RegularExpressions.Regex.Matches(xml, "<Parameter>").Count)
        ' Single also fails if the statistics button opened more than one browser.
        Dim browser = Application.OpenForms.OfType(Of RetrieveStBrowser)().Single()
        Assert.Equal(xml, browser.txtStatistics.Text)
        browser.Close()
        form.Close()
    End Sub

    <Fact>
    Public Sub StateShowsClosedThenIdle()
        Dim form As New Form1
        form.Show()
        ' Nothing is clicked before this wait, so Text2 must show the closed state on its own
        ' while messages are pumped, and then show the idle state after Open.
        PumpUntil(Function() form.Text2.Text = "1")
        Assert.Equal("1", form.Text2.Text)
        form.cmdOPEN.PerformClick()
        PumpUntil(Function() form.Text2.Text = "2")
        Assert.Equal("2", form.Text2.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub PrintingFailsWhenThePaperCannotBeWritten()
        Dim form = Opened("jam")
        ' A directory named after the paper file makes AppendAllText throw, so each print returns
        ' 111 and increments the fault count.
        IO.Directory.CreateDirectory("jam.txt")
        form.cmdPrintData.PerformClick()
        ' This print is reported synchronously, returning 111 at once; the health check below
        ' fails later in PrintNext.
        Assert.Equal("ob.PrintNormal()=  111", Lines(form.List2).Last())
        form.cmdCheckHealth.PerformClick()
        PumpUntil(Function() form.OPOSPOSPrinter1.CtlState = 2)
        ' The asynchronous failure raises ErrorEvent with result 111, an extended code left at 0,
        ' locus 1 and response 12, which the form logs in that order.
        Assert.Contains("Error--> 111 0 1 12", Lines(form.List1))
        form.Close()
    End Sub

End Class
