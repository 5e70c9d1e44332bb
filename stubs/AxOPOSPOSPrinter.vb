' Stand-in for the OPOS POS printer ActiveX control and the printer behind it (a device that
' can't be had here). Its paper is a text file in the working folder named after the opened
' device; result codes, events and statistics follow the OPOS rules that the form relies on.
Namespace AxOposPOSPrinter_CCO

    Public Class _IOPOSPOSPrinterEvents_ErrorEventEvent
        Public resultCode, resultCodeExtended, errorLocus, pErrorResponse As Integer
    End Class

    Public Class _IOPOSPOSPrinterEvents_OutputCompleteEventEvent
        Public outputID As Integer
    End Class

    Public Class _IOPOSPOSPrinterEvents_StatusUpdateEventEvent
        Public data As Integer
    End Class

    Public Class AxOPOSPOSPrinter
        Inherits Control
        Implements ISupportInitialize

        Public Event ErrorEvent(ByVal sender As Object, ByVal e As _IOPOSPOSPrinterEvents_ErrorEventEvent)
        Public Event OutputCompleteEvent(ByVal sender As Object, ByVal e As _IOPOSPOSPrinterEvents_OutputCompleteEventEvent)
        Public Event StatusUpdateEvent(ByVal sender As Object, ByVal e As _IOPOSPOSPrinterEvents_StatusUpdateEventEvent)

        Public Property OcxState As AxHost.State
        Public Property AsyncMode As Boolean
        Public Property BinaryConversion As Integer
        Public Property MapCharacterSet As Boolean
        Public Property ResultCode As Integer
        Public ReadOnly Property ResultCodeExtended As Integer
        Public ReadOnly Property Claimed As Boolean
        Public ReadOnly Property CapRecBarCode As Boolean = True
        Public ReadOnly Property CapStatisticsReporting As Boolean = True
        Public ReadOnly Property CapMapCharacterSet As Boolean = True
        Public ReadOnly Property CharacterSet As Integer = 437
        Public ReadOnly Property CharacterSetList As String = "437"
        Public ReadOnly Property RecLineHeight As Integer = 24
        Public ReadOnly Property RecLineSpacing As Integer = 30
        Public ReadOnly Property RecLineWidth As Integer = 512
        Public ReadOnly Property RecBitmapRotationList As String = "0,R90,L90,180"

        Private paper As String
        Private openedAt As Date
        Private isEnabled As Boolean
        Private idleFlag As Boolean
        Private outputID As Integer
        Private ReadOnly queue As New Queue(Of Tuple(Of Integer, String, Action))
        Private ReadOnly bitmaps As New Dictionary(Of Integer, String)
        Private barcodes, cuts, characters, lineFeeds, lines, faults As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public ReadOnly Property CtlState As Integer
            Get
                If paper Is Nothing Then Return 1
                Return If(queue.Count > 0, 3, 2)
            End Get
        End Property

        Public Property DeviceEnabled As Boolean
            Get
                Return isEnabled
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not Claimed Then
                    ResultCode = 103
                Else
                    isEnabled = value
                    ResultCode = 0
                End If
            End Set
        End Property

        Public Property FlagWhenIdle As Boolean
            Get
                Return idleFlag
            End Get
            Set(ByVal value As Boolean)
                idleFlag = value
                CheckIdle()
            End Set
        End Property

        Public Function Open(ByVal DeviceName As String) As Integer
            ' Any nonempty name opens here, and reopening without Close succeeds, whereas a real
            ' control returns 109 for an unregistered device name and 106 when already open.
            If DeviceName = "" Then Return Done(109)
            paper = DeviceName & ".txt"
            openedAt = Now
            Return Done(0)
        End Function

        ''' <summary>
        ''' Timeout is ignored and, once opened, the claim always succeeds in this stub, while a
        ''' real control can fail with a timeout when another application holds the printer.
        ''' </summary>
        Public Function ClaimDevice(ByVal Timeout As Integer) As Integer
            If paper Is Nothing Then Return Done(101)
            _Claimed = True
            Return Done(0)
        End Function

        Public Function Close() As Integer
            If paper Is Nothing Then Return Done(101)
            queue.Clear()
            isEnabled = False
            _Claimed = False
            paper = Nothing
            Return Done(0)
        End Function

        ''' <summary>
        ''' In this stub, CheckHealth is queued like any output when AsyncMode is on and raises
        ''' OutputCompleteEvent, while real OPOS CheckHealth is always synchronous and raises no
        ''' output event.
        ''' </summary>
        Public Function CheckHealth(ByVal Level As Integer) As Integer
            Return Submit("[check health " & Level & "]" & vbCrLf)
        End Function

        Public Function PrintNormal(ByVal Station As Integer, ByVal Data As String) As Integer
            If BinaryConversion = 2 Then
                Dim bytes(Len(Data) \ 3 - 1) As Byte
                For i = 0 To bytes.Length - 1
                    bytes(i) = CByte(Mid(Data, i * 3 + 1, 3))
                Next
                Data = System.Text.Encoding.GetEncoding(CharacterSet).GetString(bytes)
            End If
            Return Submit(Regex.Replace(Data, "\x1B\|(\d*)([a-z]*[A-Z])", AddressOf Escape))
        End Function

        ' Escape sequences (ESC|...) set fonts and layout; ESC|nB prints bitmap n set by SetBitmap.
        Private Function Escape(ByVal sequence As Match) As String
            Dim number = Val(sequence.Groups(1).Value)
            If sequence.Groups(2).Value = "B" AndAlso bitmaps.ContainsKey(number) Then Return "[bitmap " & bitmaps(number) & "]" & vbCrLf
            Return ""
        End Function

        ''' <summary>
        ''' Height, Width, Alignment, TextPosition and Station are ignored in this stub, which
        ''' writes only the symbology and data as text instead of printing a symbol.
        ''' </summary>
        Public Function PrintBarCode(ByVal Station As Integer, ByVal Data As String, ByVal Symbology As Integer, ByVal Height As Integer, ByVal Width As Integer, ByVal Alignment As Integer, ByVal TextPosition As Integer) As Integer
            Return Submit("[barcode " & Symbology & " " & Data & "]" & vbCrLf, Sub() barcodes += 1)
        End Function

        Public Function SetBitmap(ByVal BitmapNumber As Integer, ByVal Station As Integer, ByVal FileName As String, ByVal Width As Integer, ByVal Alignment As Integer) As Integer
            If Check() <> 0 Then Return Done(Check())
            If Not IO.File.Exists(FileName) Then Return Done(109)
            bitmaps(BitmapNumber) = FileName
            Return Done(0)
        End Function

        Public Function PrintBitmap(ByVal Station As Integer, ByVal FileName As String, ByVal Width As Integer, ByVal Alignment As Integer) As Integer
            If Check() <> 0 Then Return Done(Check())
            If Not IO.File.Exists(FileName) Then Return Done(109)
            Return Submit("[bitmap " & FileName & "]" & vbCrLf)
        End Function

        Public Function RotatePrint(ByVal Station As Integer, ByVal Rotation As Integer) As Integer
            Return Submit("[rotate " & Rotation & "]" & vbCrLf)
        End Function

        Public Function TransactionPrint(ByVal Station As Integer, ByVal Control As Integer) As Integer
            Return Submit("[transaction " & Control & "]" & vbCrLf)
        End Function

        Public Function CutPaper(ByVal Percentage As Integer) As Integer
            Return Submit("[cut " & Percentage & "]" & vbCrLf, Sub() cuts += 1)
        End Function

        ''' <summary>
        ''' Command and Data are ignored and Data is never written back in this stub, which only
        ''' logs each character's code in hex, unlike a real control that passes the command to the
        ''' device.
        ''' </summary>
        Public Function DirectIO(ByVal Command As Integer, ByRef Data As Integer, ByRef Str As String) As Integer
            Dim bytes = ""
            For Each c In Str
                bytes &= Hex(AscW(c)) & " "
            Next
            Return Submit("[direct io " & bytes & "]" & vbCrLf)
        End Function

        Public Function RetrieveStatistics(ByRef StatisticsBuffer As String) As Integer
            If Check() <> 0 Then Return Done(Check())
            Dim statistics As New Dictionary(Of String, Object) From {
                {"UnifiedPOSVersion", "1.14"}, {"DeviceCategory", "POSPrinter"}, {"ManufacturerName", "Stand-in"},
                {"ModelName", "Text file printer"}, {"SerialNumber", "0001"}, {"ManufacturerDate", "2026-08-01"},
                {"MechanicalRevision", "1"}, {"FirmwareRevision", "1"}, {"Interface", "File"},
                {"InstallationDate", "2026-08-01"}, {"HoursPoweredCount", Int((Now - openedAt).TotalHours)},
                {"CommunicationErrorCount", 0}, {"BarcodePrintedCount", barcodes}, {"MaximumTempReachedCount", 0},
                {"NVRAMWriteCount", 0}, {"PaperCutCount", cuts}, {"FailedPaperCutCount", 0},
                {"PrinterFaultCount", faults}, {"ReceiptCharacterPrintedCount", characters},
                {"ReceiptCoverOpenCount", 0}, {"ReceiptLineFeedCount", lineFeeds}, {"ReceiptLinePrintedCount", lines}}
            Dim xml = "<?xml version=""1.0""?>" & vbCrLf & "<UPOSStat>" & vbCrLf
            For Each statistic In If(StatisticsBuffer = "", statistics.Keys.ToArray(), StatisticsBuffer.Split(","c))
                If Not statistics.ContainsKey(statistic) Then Return Done(106)
                xml &= "<Parameter><Name>" & statistic & "</Name><Value>" & statistics(statistic) & "</Value></Parameter>" & vbCrLf
            Next
            StatisticsBuffer = xml & "</UPOSStat>"
            Return Done(0)
        End Function

        Private Function Done(ByVal code As Integer) As Integer
            ResultCode = code
            Return code
        End Function

        Private Function Check() As Integer
            If paper Is Nothing Then Return 101
            If Not Claimed Then Return 103
            If Not isEnabled Then Return 105
            Return 0
        End Function

        ' Prints at once, or in AsyncMode queues the request for the message loop.
        Private Function Submit(ByVal text As String, Optional ByVal counted As Action = Nothing) As Integer
            If Check() <> 0 Then Return Done(Check())
            If Not AsyncMode Then Return Done(Print(text, counted))
            outputID += 1
            queue.Enqueue(Tuple.Create(outputID, text, counted))
            BeginInvoke(New MethodInvoker(AddressOf PrintNext))
            Return Done(0)
        End Function

        Private Sub PrintNext()
            If queue.Count = 0 Then Return
            Dim request = queue.Dequeue()
            If Print(request.Item2, request.Item3) = 0 Then
                RaiseEvent OutputCompleteEvent(Me, New _IOPOSPOSPrinterEvents_OutputCompleteEventEvent With {.outputID = request.Item1})
            Else
                queue.Clear()
                ' Nothing reads the handler's response field back here, and the queue is always
                ' cleared, whereas a real control retries or clears according to the response the
                ' handler returns.
                RaiseEvent ErrorEvent(Me, New _IOPOSPOSPrinterEvents_ErrorEventEvent With {.resultCode = 111, .errorLocus = 1, .pErrorResponse = 12})
            End If
            CheckIdle()
        End Sub

        Private Function Print(ByVal text As String, ByVal counted As Action) As Integer
            Try
                IO.File.AppendAllText(paper, text)
            Catch
                faults += 1
                Return 111
            End Try
            characters += text.Replace(vbCr, "").Replace(vbLf, "").Length
            Dim printed = Split(text, vbLf)
            lineFeeds += printed.Length - 1
            lines += printed.Count(Function(line) line.Replace(vbCr, "") <> "")
            If counted IsNot Nothing Then counted()
            Return 0
        End Function

        Private Sub CheckIdle()
            If idleFlag AndAlso queue.Count = 0 Then
                idleFlag = False
                RaiseEvent StatusUpdateEvent(Me, New _IOPOSPOSPrinterEvents_StatusUpdateEventEvent With {.data = 1001})
            End If
        End Sub

    End Class

End Namespace
