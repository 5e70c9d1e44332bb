''' <summary>
''' Drives the OPOS printer control OPOSPOSPrinter1 from test buttons and logs the results in two
''' list boxes. The open handler opens, claims and enables the device, and it unlocks the print
''' buttons only when that succeeds; the close handler releases the device and locks the buttons
''' again. The print handlers write printer return codes to List2 through AddList2, while the
''' control's error, output-complete and status events write to List1 through AddList1. Most
''' handlers share the late-bound field ob. The direct-IO fields are filled by the combo box before
''' the direct-IO button sends them, and a timer polls the control state into Text2.
''' </summary>
Friend Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Next row index for List1. AddList1 advances it and the open handler resets it to 0. Because
	''' it is an Object, the addition in AddList1 is late-bound.
	''' </summary>
	Dim idx1 As Object
    ''' <summary>
    ''' Next row index for List2. AddList2 advances it, and it is reset together with idx1 when the
    ''' device is opened.
    ''' </summary>
    Dim idx2 As Short
    ''' <summary>
    ''' Late-bound reference to OPOSPOSPrinter1, assigned at the top of most handlers so their calls
    ''' resolve at run time. cmdPrintData and the last line of cmdBarCode use it without assigning
    ''' it, so an earlier handler must have set it.
    ''' </summary>
    Dim ob As Object
	''' <summary>
	''' Last control state seen by Timer1_Tick. Form1_Load starts it at -1, a value PPState does not
	''' recognise, so the first tick normally refreshes Text2.
	''' </summary>
	Dim nowState As Short


	'----------Direct IO --------------

	Dim IO_cmd As String
	''' <summary>
	''' Byte count of IO_cmd. It is recomputed with Len on every combo selection and passed with the
	''' command to DirectIO.
	''' </summary>
	Dim LEN_cmd As Integer
	''' <summary>
	''' DirectIO command number. The combo handler resets it to 0 on every selection, and no other
	''' code changes it.
	''' </summary>
	Dim cmd As Integer

	Private Sub cmdDirectIO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDirectIO.Click
		Dim Result As Integer

		' Sends the number, length and bytes last prepared by ComboDirectIO_SelectedIndexChanged.
		' Until an entry has been picked, cmd and LEN_cmd are still 0. The return code is kept in
		' Result and is not logged.
		Result = OPOSPOSPrinter1.DirectIO(cmd, LEN_cmd, IO_cmd)

	End Sub

	Private Sub cmdPrintData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintData.Click

        ' Prints the text box contents plus CR LF on station 2, the station every print call in
        ' this form passes. Str puts a leading space before non-negative codes, so a result of 0
        ' appears as "ob.PrintNormal()=  0".
        AddList2("ob.PrintNormal()= " & Str(ob.PrintNormal(2, textReceipt.Text & vbCrLf)))
        System.Windows.Forms.Application.DoEvents()
	End Sub

	Private Sub ComboDirectIO_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboDirectIO.SelectedIndexChanged
		Dim ii As Short

		' Both fields are cleared first, so an index with no matching Case leaves an empty command
		' of length 0 instead of the previous one.
		cmd = 0
		IO_cmd = ""

		Select Case ComboDirectIO.SelectedIndex
			Case 0
				IO_cmd = Chr(27) & "@"
			Case 1
				IO_cmd = Chr(27) & "c5" & Chr(0)
			Case 2
				IO_cmd = Chr(27) & "c5" & Chr(1)
			Case 3
				IO_cmd = Chr(27) & "p" & Chr(0) & "dd"
			Case 4
				IO_cmd = Chr(27) & "{" & Chr(31)
			Case 5
				IO_cmd = Chr(27) & "{" & Chr(0)
			Case 6
				IO_cmd = Chr(28) & "p" & Chr(1) & Chr(0)
		End Select

		LEN_cmd = Len(IO_cmd)
		txtDirectIO.Text = ""
		' Shows each byte as unpadded hex followed by a space. For entry 0, Chr(27) and "@" (codes
		' 27 and 64) give "1B 40 ". For entry 1 the result is "1B 63 35 0 ", with the trailing
		' Chr(0) shown as "0" rather than "00".
		For ii = 0 To LEN_cmd - 1
            txtDirectIO.Text = txtDirectIO.Text & Hex(Asc(Mid(IO_cmd, ii + 1, 1))) & " "
        Next

	End Sub

	''' <summary>
	''' Opens, claims and enables the printer in that order, because each step needs the one before
	''' it. ClaimDevice waits up to 1000 ms for exclusive access.
	''' </summary>
	Private Sub cmdOPEN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOPEN.Click
		'===========================================================================
		'              Openning an OPOS POS printer device                        '
		'===========================================================================
        ob = OPOSPOSPrinter1
		idx1 = 0
		idx2 = 0
		' Clearing both lists goes together with resetting idx1 and idx2, so new entries are
		' written from row 0 again.
		List1.Items.Clear()
		List2.Items.Clear()
        AddList2("openPP: " & Str(ob.Open(Text1.Text)))
        AddList2("Claim: " & Str(ob.ClaimDevice(1000)))
        System.Windows.Forms.Application.DoEvents()
		' Enabling is attempted even when Open or ClaimDevice returned an error code; the logged
		' codes show which step failed.
		ob.DeviceEnabled = True
		AddList2("DeviceEnabled: " & Str(ob.DeviceEnabled))

		' Claimed and DeviceEnabled are read back from the control. If either is false, the print
		' buttons stay disabled, but the property dump below still runs.
		If OPOSPOSPrinter1.Claimed And OPOSPOSPrinter1.DeviceEnabled Then
			cmdOPEN.Enabled = False
			cmdCheckHealth.Enabled = True
			cmdPrintData.Enabled = True
			cmdSetBMP.Enabled = True
			cmdPrintBMP.Enabled = True
			cmdFontPrint.Enabled = True
			cmdBarCode.Enabled = True
			cmdCutPaper.Enabled = True
			cmdCLOSE.Enabled = True
			cmdDirectIO.Enabled = True
		End If


		' Logs the receipt line metrics and the character-set properties. CharacterSetList and
		' RecBitmapRotationList are strings, so they are joined with + instead of going through
		' Str.
		AddList2("RecLineHeight= " & Str(ob.RecLineHeight))
		AddList2("RecLineSpacing= " & Str(ob.RecLineSpacing))
		AddList2("RecLineWidth= " & Str(ob.RecLineWidth))
        AddList2("CharacterSetList= " + ob.CharacterSetList)
		AddList2("CharacterSet= " & Str(ob.CharacterSet))
		AddList2("CapMapCharacterSet= " & Str(ob.CapMapCharacterSet))
		AddList2("MapCharacterSet= " & Str(ob.MapCharacterSet))

		' MapCharacterSet is switched on and read back, so List2 shows its value before and after
		' the change.
		ob.MapCharacterSet = True
		AddList2("MapCharacterSet= " & Str(ob.MapCharacterSet))
        AddList2("RecBitmapRotationList= " + ob.RecBitmapRotationList)

		' The statistics button follows CapStatisticsReporting alone, whether or not the claim and
		' enable succeeded.
		cmdRetrieveSt.Enabled = OPOSPOSPrinter1.CapStatisticsReporting

		System.Windows.Forms.Application.DoEvents()

	End Sub


	''' <summary>
	''' Runs a fixed sequence in asynchronous mode: CheckHealth, then barcodes each followed by text
	''' under different RotatePrint settings, mostly inside a TransactionPrint pair, and finally a
	''' second CheckHealth. With AsyncMode on, each call returns once the request is queued. List2
	''' therefore shows queuing codes, while completions arrive later as OutputCompleteEvent entries
	''' in List1.
	''' </summary>
	Private Sub cmdCheckHealth_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCheckHealth.Click

		'--------Test 1. AsyncMode ---------
		ob = OPOSPOSPrinter1

		ob.AsyncMode = True
        AddList2("ob.AsyncMode" & Str(ob.AsyncMode))

		'---------------------------
		AddList2("ob.CheckHealth(Ex)" & Str(ob.CheckHealth(2)))
		System.Windows.Forms.Application.DoEvents()
		AddList2("ob.PrintBarCode(1)" & Str(ob.PrintBarCode(2, "111111", 108, 40, ob.RecLineWidth, -2, -12)))
		System.Windows.Forms.Application.DoEvents()

		AddList2("ob.PrintNormal(n)" & Str(ob.PrintNormal(2, "  normal" & vbCrLf)))
		System.Windows.Forms.Application.DoEvents()

		' TransactionPrint is called with 11 here and with 12 near the end, which the log labels
		' begin and end. The calls between them form the grouped output.
		AddList2("ob.Transaction(begin)" & Str(ob.TransactionPrint(2, 11)))
		System.Windows.Forms.Application.DoEvents()

		' Each RotatePrint setting applies to the barcode and text that follow it, until the next
		' RotatePrint call. The last call before the transaction ends passes 1, logged as "0", so
		' later prints do not stay rotated.
		AddList2("ob.RotatePrint(L90)" & Str(ob.RotatePrint(2, 258)))
		System.Windows.Forms.Application.DoEvents()

		AddList2("ob.PrintBarCode(2)" & Str(ob.PrintBarCode(2, "222222", 108, 40, ob.RecLineWidth, -1, -13)))
		System.Windows.Forms.Application.DoEvents()
		AddList2("ob.PrintNormal(L90)" & Str(ob.PrintNormal(2, " L90-1                     " & vbCrLf & vbCrLf)))
		System.Windows.Forms.Application.DoEvents()
		AddList2("ob.RotatePrint(180)" & Str(ob.RotatePrint(2, 259)))
		System.Windows.Forms.Application.DoEvents()

		AddList2("ob.PrintBarCode(3)" & Str(ob.PrintBarCode(2, "333333", 108, 40, ob.RecLineWidth, -3, -13)))
		System.Windows.Forms.Application.DoEvents()
		AddList2("ob.PrintNormal(u180)" & Str(ob.PrintNormal(2, vbCrLf)))
		System.Windows.Forms.Application.DoEvents()

		AddList2("ob.RotatePrint(0)" & Str(ob.RotatePrint(2, 1)))
		System.Windows.Forms.Application.DoEvents()

		AddList2("ob.PrintBarCode(4)" & Str(ob.PrintBarCode(2, "444444", 108, 40, ob.RecLineWidth, -1, -13)))
		System.Windows.Forms.Application.DoEvents()
		AddList2("ob.PrintNormal(n)" & Str(ob.PrintNormal(2, "  normal" & vbCrLf)))
		System.Windows.Forms.Application.DoEvents()

		AddList2("ob.RotatePrint(r90)" & Str(ob.RotatePrint(2, 257)))
		System.Windows.Forms.Application.DoEvents()
		AddList2("ob.PrintBarCode(5)" & Str(ob.PrintBarCode(2, "555555", 108, 40, ob.RecLineWidth, -1, -13)))
		System.Windows.Forms.Application.DoEvents()
		AddList2("ob.PrintNormal(r90)" & Str(ob.PrintNormal(2, "                    R90" & vbCrLf & vbCrLf)))
		System.Windows.Forms.Application.DoEvents()
		AddList2("ob.RotatePrint(L90)" & Str(ob.RotatePrint(2, 258)))
		System.Windows.Forms.Application.DoEvents()
		AddList2("ob.PrintBarCode(6)" & Str(ob.PrintBarCode(2, "666666", 108, 40, ob.RecLineWidth, -1, -13)))
		System.Windows.Forms.Application.DoEvents()
		AddList2("ob.PrintNormal(L90)" & Str(ob.PrintNormal(2, "        L90-2" & vbCrLf)))
		System.Windows.Forms.Application.DoEvents()
		AddList2("ob.RotatePrint(0)" & Str(ob.RotatePrint(2, 1)))
		System.Windows.Forms.Application.DoEvents()
		AddList2("ob.Transaction(end)" & Str(ob.TransactionPrint(2, 12)))
		System.Windows.Forms.Application.DoEvents()
		AddList2("ob.CheckHealth(In)" & Str(ob.CheckHealth(1)))
		System.Windows.Forms.Application.DoEvents()

		' AsyncMode is switched back off, so handlers that do not set it themselves, such as
		' cmdPrintData and cmdBarCode, then print synchronously.
		ob.AsyncMode = False


	End Sub

	''' <summary>
	''' Closes the device and returns the print buttons to the disabled state Form1_Load gives them,
	''' with Open enabled again.
	''' </summary>
	Private Sub cmdCLOSE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCLOSE.Click
		ob = OPOSPOSPrinter1
		AddList2("Close()=" & Str(ob.Close))
		System.Windows.Forms.Application.DoEvents()
		cmdOPEN.Enabled = True
		cmdCheckHealth.Enabled = False
		cmdPrintData.Enabled = False
		cmdSetBMP.Enabled = False
		cmdPrintBMP.Enabled = False
		cmdFontPrint.Enabled = False
		cmdBarCode.Enabled = False
		cmdCutPaper.Enabled = False
		cmdCLOSE.Enabled = False
		cmdDirectIO.Enabled = False
	End Sub

	Private Sub cmdEXIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEXIT.Click
		End
	End Sub

	''' <summary>
	''' Registers tt.bmp as bitmap number 1 for station 2 while in asynchronous mode with
	''' FlagWhenIdle set. FlagWhenIdle is logged before and after SetBitmap, so the log shows
	''' whether the call changed it.
	''' </summary>
	Private Sub cmdSetBMP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetBMP.Click

        ob = OPOSPOSPrinter1
        System.Windows.Forms.Application.DoEvents()

        ob.PrintNormal(2, Chr(27) & "|1B")
        ob.AsyncMode = True
        ob.FlagWhenIdle = True
        AddList2("flagWI: " & Str(ob.FlagWhenIdle))
        AddList2("SetBitmap(1,tt): " & Str(ob.SetBitmap(1, 2, "tt.bmp", -11, -3)))
        AddList2("flagWI: " & Str(ob.FlagWhenIdle))

        ' Turning AsyncMode off here limits the asynchronous mode to the SetBitmap call.
        ob.AsyncMode = False
    End Sub

    Private Sub cmdPrintBMP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintBMP.Click
        ob = OPOSPOSPrinter1
        ' Prints tt.bmp straight from the file rather than as the bitmap registered by cmdSetBMP,
        ' so both handlers depend on that same file.
        AddList2("PrintBitmap= " & Str(ob.PrintBitmap(2, "tt.bmp", -11, -2)))
        System.Windows.Forms.Application.DoEvents()
        AddList2("flagWI: " & Str(ob.FlagWhenIdle))
        AddList2("PrintNormal(): " & Str(ob.PrintNormal(2, "Caldanex POS Printer" & vbLf & Chr(27) & "|1B" & vbLf)))
        AddList2("flagWI: " & Str(ob.FlagWhenIdle))
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub cmdFontPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFontPrint.Click
        Dim i As Short
        Dim esc As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(1)
        Dim StrDate As String
        Dim Str2 As String

        ob = OPOSPOSPrinter1

        esc.Value = Chr(27)

        StrDate = Microsoft.VisualBasic.Compatibility.VB6.Format(Now, "mmmm dd, yyyy  AM/PM h:mm")
        AddList2("async: " & Str(ob.AsyncMode))
        'TEST FONT B
        Str2 = Chr(27) & "|cA" & Chr(27) & "|2fT"
        Str2 = Str2 & "3. This is Font B."
        Str2 = Str2 & Chr(27) & "|N" & Chr(13) & Chr(10)
        AddList2("ob.PrintNormal()= " & Str(ob.PrintNormal(2, Str2)))
        System.Windows.Forms.Application.DoEvents()

        Str2 = Chr(27) & "|cA" & Chr(27) & "|2fT"
        Str2 = Str2 & Chr(27) & "|bC"
        Str2 = Str2 & "4. This is Bold Font B."
        Str2 = Str2 & Chr(27) & "|N" & Chr(13) & Chr(10)
        AddList2("ob.PrintNormal()= " & Str(ob.PrintNormal(2, Str2)))
        System.Windows.Forms.Application.DoEvents()

        Str2 = Chr(27) & "|cA" & Chr(27) & "|2fT"
        Str2 = Str2 & Chr(27) & "|2C"
        Str2 = Str2 & "5. This is Wide Font B."
        Str2 = Str2 & Chr(27) & "|N" & Chr(13) & Chr(10)
        AddList2("ob.PrintNormal()= " & Str(ob.PrintNormal(2, Str2)))
        System.Windows.Forms.Application.DoEvents()

        Str2 = Chr(27) & "|cA" & Chr(27) & "|bC"
        Str2 = Str2 & Chr(27) & "|2C" & Chr(27) & "|2fT"
        Str2 = Str2 & "6. Bold Wide Font B."
        Str2 = Str2 & Chr(27) & "|N" & Chr(13) & Chr(10)
        AddList2("ob.PrintNormal()= " & Str(ob.PrintNormal(2, Str2)))
        System.Windows.Forms.Application.DoEvents()

        'TEST FONT A
        Str2 = Chr(27) & "|cA"
        Str2 = Str2 & "7. This is Font A."
        Str2 = Str2 & Chr(27) & "|N" & Chr(13) & Chr(10)
        AddList2("ob.PrintNormal()= " & Str(ob.PrintNormal(2, Str2)))
        System.Windows.Forms.Application.DoEvents()

        Str2 = Chr(27) & "|cA" & Chr(27) & "|0fT" & Chr(27) & "|bC"
        Str2 = Str2 & "8. This is Bold Font A."
        Str2 = Str2 & Chr(27) & "|N" & Chr(13) & Chr(10)
        AddList2("ob.PrintNormal()= " & Str(ob.PrintNormal(2, Str2)))
        System.Windows.Forms.Application.DoEvents()

        Str2 = Chr(27) & "|cA" & Chr(27) & "|2C"
        Str2 = Str2 & "9. Wide Font A"
        Str2 = Str2 & Chr(27) & "|N" & Chr(13) & Chr(10)
        AddList2("ob.PrintNormal()= " & Str(ob.PrintNormal(2, Str2)))
        System.Windows.Forms.Application.DoEvents()

        Str2 = Chr(27) & "|cA" & Chr(27) & "|2C" & Chr(27) & "|bC"
        Str2 = Str2 & "0. Bold Wide Font A"
        Str2 = Str2 & Chr(27) & "|N" & Chr(13) & Chr(10)
        AddList2("ob.PrintNormal()= " & Str(ob.PrintNormal(2, Str2)))
        System.Windows.Forms.Application.DoEvents()

        'test international character set
        ob.PrintNormal(2, Chr(27) & "|N" & Chr(13) & Chr(10) & "Print international character set: " & Chr(13) & Chr(10))
        ob.PrintNormal(2, "23 24 40 5B 5C 5D 5E 60 7B 7C 7D 7E (hex)" & Chr(13) & Chr(10))
        ob.PrintNormal(2, "#  $  @  [  \  ]  ^  `  {  " & Chr(124) & "  }  ~       " & Chr(13) & Chr(10))
        ob.PrintNormal(2, "Print chars: 80h~ FFh (CharacterSet=" & LTrim(Str(ob.CharacterSet)) & ")" & Chr(13) & Chr(10))
        Str2 = ""
        ' Builds the decimal codes 128 through 255 back to back, with LTrim removing Str's leading
        ' space. The result is "128129130...255": 128 three-digit groups, or 384 characters.
        For i = 128 To 255
            Str2 = Str2 & LTrim(Str(i))
        Next i

        ' With BinaryConversion set to 2, each group of three decimal digits is read as one byte,
        ' so "128129..." is sent as bytes 128, 129 and onward. The loop body runs once.
        ob.BinaryConversion = 2
        For i = 1 To 1
            ob.PrintNormal(2, Str2)
        Next i

        ' Conversion is reset to 0 before the closing line feeds. Otherwise those line feeds, and
        ' any later text, would also be read as digit groups.
        ob.BinaryConversion = 0
        ob.PrintNormal(2, Chr(13) & Chr(10) & Chr(13) & Chr(10))
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub cmdCutPaper_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCutPaper.Click
        ob = OPOSPOSPrinter1
        ' Asynchronous mode is turned off so CutPaper finishes before its code is logged; 90 is
        ' its percentage argument.
        ob.AsyncMode = False
        AddList2("ob.CutPaper() = " & Str(ob.CutPaper(90)))
        System.Windows.Forms.Application.DoEvents()
        AddList2("flag= " & Str(OPOSPOSPrinter1.FlagWhenIdle))
        System.Windows.Forms.Application.DoEvents()

    End Sub

    '---------- barcode --------------------
    Private Sub cmdBarCode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBarCode.Click
        Dim BarCode, StrHRI As Object
        ' d is typed as the ActiveX wrapper, so unlike ob its member calls are checked at compile
        ' time.
        Dim d As AxOposPOSPrinter_CCO.AxOPOSPOSPrinter
        Dim BCData As String

        d = OPOSPOSPrinter1

        ' Nothing is printed when the device reports no receipt barcode capability.
        If d.CapRecBarCode Then

            BarCode = "012345000027"
            StrHRI = "1234567"
            BCData = ""

            ' BCData is empty, so this PrintNormal sends no text and only logs its return code.
            AddList2("ob.PrintNormal()= " & Str(d.PrintNormal(2, BCData)))

            AddList2(".PrintBarCode= " & Str(d.PrintBarCode(2, BarCode, 108, 40, d.RecLineWidth, -2, -13))) ' 'BD-(1 for UPC-A)
            BarCode = "930810020032020004"
            AddList2(".PrintBarCode= " & Str(d.PrintBarCode(2, BarCode, 110, 80, d.RecLineWidth, -2, -13))) ' 'BD-(1 for EAN13)
            BarCode = "{A930810020032020004"
            AddList2(".PrintBarCode= " & Str(d.PrintBarCode(2, BarCode, 110, 80, d.RecLineWidth, -2, -13))) ' 'BD-(1 for EAN13)
            BarCode = "1210103003535"
            ' These two symbols get half the receipt line width; the other barcodes get the full
            ' width.
            AddList2(".PrintBarCode= " & Str(d.PrintBarCode(2, BarCode, 104, 80, d.RecLineWidth / 2, -2, -13))) ' 'BD-(1 for Iterleaved 2 of 5)
            BarCode = "1210000100009"
            AddList2(".PrintBarCode= " & Str(d.PrintBarCode(2, BarCode, 104, 80, d.RecLineWidth / 2, -2, -13))) ' BD-(1 for Iterleaved 2 of 5)
            BarCode = "1234567890"
            AddList2(".PrintBarCode= " & Str(d.PrintBarCode(2, BarCode, 204, 60, d.RecLineWidth, -2, -13))) ' 'BD-(1 for CODE39 )

            ' This call goes through ob rather than d. It prints the last BarCode value,
            ' "1234567890", as centred text.
            AddList2("ob.PrintNormal()= " & Str(ob.PrintNormal(2, vbCrLf & Chr(27) & "|cA" + BarCode + vbCrLf)))

        End If

        ' Clearing d only drops this local reference; the form's control is not affected.
        d = Nothing

    End Sub

    ''' <summary>
    ''' Loads the comma-separated statistic names used as the RetrieveStatistics query. It also
    ''' disables the print, cut, direct-IO and close buttons until a device is opened.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '-----System state------

        txtRetrieveSt.Text = "UnifiedPOSVersion,DeviceCategory,ManufacturerName,ModelName,SerialNumber,ManufacturerDate,MechanicalRevision,FirmwareRevision,Interface,InstallationDate,HoursPoweredCount,CommunicationErrorCount"
        txtRetrieveSt.Text = txtRetrieveSt.Text & ",BarcodePrintedCount,MaximumTempReachedCount,NVRAMWriteCount,PaperCutCount,FailedPaperCutCount,PrinterFaultCount,ReceiptCharacterPrintedCount" & ",ReceiptCoverOpenCount,ReceiptLineFeedCount,ReceiptLinePrintedCount"

        nowState = -1

        cmdOPEN.Enabled = True
        cmdEXIT.Enabled = True
        cmdCheckHealth.Enabled = False
        cmdPrintData.Enabled = False
        cmdSetBMP.Enabled = False
        cmdPrintBMP.Enabled = False
        cmdFontPrint.Enabled = False
        cmdBarCode.Enabled = False

        cmdCutPaper.Enabled = False
        cmdCLOSE.Enabled = False
        cmdDirectIO.Enabled = False


    End Sub

	Private Sub Form1_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

		' Closes the device when the form closes, releasing the claim taken in cmdOPEN_Click.
		OPOSPOSPrinter1.Close()

	End Sub

	Private Sub OPOSPOSPrinter1_ErrorEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxOposPOSPrinter_CCO._IOPOSPOSPrinterEvents_ErrorEventEvent) Handles OPOSPOSPrinter1.ErrorEvent


		' Logs the four error values back to back, with Str's leading space before non-negative
		' numbers acting as the separator. The handler only reads pErrorResponse and leaves it as
		' the control delivered it.
		AddList1("Error-->" & Str(eventArgs.resultCode) & Str(eventArgs.resultCodeExtended) & Str(eventArgs.errorLocus) & Str(eventArgs.pErrorResponse))
		System.Windows.Forms.Application.DoEvents()

	End Sub

	Private Sub OPOSPOSPrinter1_OutputComplete(ByVal id As Integer)

        AddList1("OPC-->" & Str(id))
        System.Windows.Forms.Application.DoEvents()

	End Sub

    Private Sub OPOSPOSPrinter1_OutputCompleteEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxOposPOSPrinter_CCO._IOPOSPOSPrinterEvents_OutputCompleteEventEvent) Handles OPOSPOSPrinter1.OutputCompleteEvent

        ' Logs the ID the control reports when a queued output request finishes.
        AddList1("OPCEv-->" & Str(eventArgs.outputID))
        System.Windows.Forms.Application.DoEvents()

    End Sub

	Private Sub OPOSPOSPrinter1_StatusUpdate(ByVal st As Integer)

        AddList1("SU-->" & Str(st))
        System.Windows.Forms.Application.DoEvents()

	End Sub

    Private Sub OPOSPOSPrinter1_StatusUpdateEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxOposPOSPrinter_CCO._IOPOSPOSPrinterEvents_StatusUpdateEventEvent) Handles OPOSPOSPrinter1.StatusUpdateEvent

        ' Status values go to both lists so they appear in order among the method results in
        ' List2. Two specific values also open a modal message box, which holds this handler until
        ' it is dismissed.
        AddList1("SUEv --> " & Str(eventArgs.data))
        AddList2("SUEv --> " & Str(eventArgs.data))
        System.Windows.Forms.Application.DoEvents()
        If eventArgs.data = &H7D4 Then
            MsgBox("The PP7000 printer is <Power OFF> ...", MsgBoxStyle.OkOnly)
        ElseIf eventArgs.data = &H7D1 Then
            MsgBox("The PP7000 printer is <Power ON>.", MsgBoxStyle.OkOnly)
        End If


    End Sub

    ''' <summary>
    ''' Writes ss at row idx1 of List1 and advances idx1. idx1 is read only after the first DoEvents
    ''' and advanced before the second, so an event that calls AddList1 during either DoEvents gets
    ''' its own row.
    ''' </summary>
    Private Sub AddList1(ByVal ss As String)

        System.Windows.Forms.Application.DoEvents()
        Microsoft.VisualBasic.Compatibility.VB6.SetItemString(List1, idx1, ss)
        idx1 = idx1 + 1
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Same as AddList1, but for List2 and idx2; the status event handler also writes here.
    ''' </summary>
    Private Sub AddList2(ByVal ss As String)

        System.Windows.Forms.Application.DoEvents()
        Microsoft.VisualBasic.Compatibility.VB6.SetItemString(List2, idx2, ss)
        idx2 = idx2 + 1
        System.Windows.Forms.Application.DoEvents()

    End Sub

	''' <summary>
	''' Requests the statistics named in txtRetrieveSt. On success it saves the result as demo.xml
	''' in the program folder and shows RetrieveStBrowser.
	''' </summary>
	Private Sub cmdRetrieveSt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRetrieveSt.Click


		System.Windows.Forms.Application.DoEvents()

        Dim StState As String
        Dim foundFile, Msg As String
        Dim tempFile As String

		StState = txtRetrieveSt.Text
		foundFile = ""
		Msg = ""

		With OPOSPOSPrinter1


			' StState is passed in, and the file below is written from StState after the call, so
			' the saved content is whatever the control leaves in that variable.
			.RetrieveStatistics(StState)
			' On a non-zero ResultCode, the message box shows both result codes and no file is
			' written.
			If .ResultCode <> 0 Then
				Msg = "RetrieveStatistics method error." & vbCrLf & vbCrLf
				Msg = Msg & "ResultCode = " & .ResultCode & vbCrLf
				Msg = Msg & "ResultCodeExtended = " & .ResultCodeExtended
				MsgBox(Msg, MsgBoxStyle.Exclamation, "CashDrawer")
				'Currently nothing in our sample is expecting a negative number.
				'Stat returns a ngative nubmer for non-suported information
				'Note that the retrieved values must echo the query values in order.
				'If retrieving only one value, then this sample works since we name a
				'single statistic in the query.  However, if you name more than one
				'statistic then some names in the query list will not always appear
				'in the result string.
			Else
				'Do not let this use of a recipt printer display the results on a recipt!
				'Simple save that info to a temporary xml file that an ebrowser is then told
				'to display.

				tempFile = My.Application.Info.DirectoryPath & "\demo.xml"
				' Any existing demo.xml is deleted first, because Binary mode does not truncate
				' the file. A shorter new result would otherwise leave old bytes at the end.
				foundFile = Dir(tempFile)
				If foundFile <> "" Then Kill(tempFile)

				' File number 1 is fixed, so no other open file may be using it when this runs.
				FileOpen(1, tempFile, OpenMode.Binary, OpenAccess.Write)

				FilePut(1, StState)

				FileClose(1)

				' The file is closed before the browser form is shown.
				RetrieveStBrowser.Show()

				System.Windows.Forms.Application.DoEvents()
			End If
		End With
	End Sub


	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick

        ' Reads CtlState on every tick, but rewrites Text2 only when it differs from the value
        ' kept in nowState.
        If nowState <> OPOSPOSPrinter1.CtlState Then
            nowState = OPOSPOSPrinter1.CtlState
            Text2.Text = PPState(nowState)
        End If

	End Sub


	''' <summary>
	''' Returns mState unchanged when it is 1, 2, 3 or 4, and 0 otherwise; for example 3 gives 3,
	''' while 5 or -1 give 0. mState is only read, even though it is passed ByRef.
	''' </summary>
	Private Function PPState(ByRef mState As Short) As Integer

		If mState = 1 Then
			PPState = 1
		ElseIf mState = 2 Then
			PPState = 2
		ElseIf mState = 3 Then
			PPState = 3
		ElseIf mState = 4 Then
			PPState = 4
		Else
			PPState = 0
		End If
	End Function
End Class
