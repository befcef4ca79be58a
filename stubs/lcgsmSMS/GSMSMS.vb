' Replacement of the outside GSM SMS library that the two demos drive (see README.md): only the
' members that they call. It speaks standard AT commands (3GPP TS 27.005 / 27.007) to a modem on a
' serial line, and SMS in PDU mode (TS 23.040 / 23.038). Every call that reaches the modem sets
' ErrorNo (0 = success) and ErrorDescription.

Public Class GSMSMS

    Private Const ERR_PORT As Integer = 1
    Private Const ERR_TIMEOUT As Integer = 2
    Private Const ERR_MODEM As Integer = 3
    Private Const ERR_MESSAGE As Integer = 4

    ' The trial edition reads the text of only the first ten entries and four characters of a
    ' phone number.
    Private Const TRIAL_ENTRIES As Integer = 10
    Private Const TRIAL_PHONE_CHARS As Integer = 4

    Private mLine As SerialLine
    Private mintErrorNo As Integer
    Private mstrErrorDescription As String = ""
    Private mstrInboxMemory As String = "SM"
    Private mstrPhoneBookMemory As String = "SM"
    Private mcolInbox As New List(Of InboxEntry)
    Private mcolPhoneBook As New List(Of String())
    Private marrWapPush() As Byte
    Private Shared mbytReference As Byte = CByte(Date.Now.Second)

    Public Property COMPort() As String
    Public Property BaudRate() As Integer = 9600
    Public Property DataBits() As Short = 8
    Public Property Parity() As String = "N"
    Public Property StopBits() As String = "1"
    Public Property FlowControl() As Short
    Public Property Timeout() As Short = 10
    Public Property SMSInterval() As Short
    Public Property SMSRetry() As Short
    Public Property Log() As Boolean
    Public Property CharEncoding() As Short = 7
    Public Property Concatenate() As Boolean
    Public Property ValidityPeriod() As String = ""
    Public Property InboxConcatenate() As Boolean
    Public Property WapPushAction() As Short = 1
    Public Property WapPushCreatedOn() As Boolean
    Public Property WapPushExpiryTime() As String = ""

    Public Sub New()
        COMPort = GetAvailableCOMPorts().Split(","c)(0)
    End Sub

    Public ReadOnly Property Version() As String
        Get
            Return GetType(GSMSMS).Assembly.GetName().Version.ToString()
        End Get
    End Property

    Public ReadOnly Property ErrorNo() As Integer
        Get
            Return mintErrorNo
        End Get
    End Property

    Public ReadOnly Property ErrorDescription() As String
        Get
            Return mstrErrorDescription
        End Get
    End Property

    ''' <summary>
    ''' The file that Log appends the dialogue with the modem to, beside the program.
    ''' </summary>
    Private Shared ReadOnly Property LogFile() As String
        Get
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "lcgsmSMS.log")
        End Get
    End Property

#Region "Port"

    ''' <summary>
    ''' The ports in GSMSMS_PORTS when it is set, else the machine's serial ports, joined by ",".
    ''' </summary>
    Public Function GetAvailableCOMPorts() As String
        Dim strPorts As String = Environment.GetEnvironmentVariable("GSMSMS_PORTS")
        If strPorts Is Nothing Then strPorts = String.Join(",", IO.Ports.SerialPort.GetPortNames())
        Succeed()
        Return strPorts
    End Function

    Public Function OpenCOMPort() As Boolean
        If mLine IsNot Nothing Then mLine.Close() : mLine = Nothing
        Try
            mLine = New SerialLine(COMPort, BaudRate, DataBits, Parity, StopBits, FlowControl)
        Catch ex As Exception
            Return Fail(ERR_PORT, "Can not open " & COMPort & ": " & ex.Message)
        End Try
        If Command("AT") Is Nothing Then
            mLine.Close()
            mLine = Nothing
            Return False
        End If
        Return True
    End Function

    Public Function CloseCOMPort() As Boolean
        If mLine Is Nothing Then Return Fail(ERR_PORT, "The COM port is not open.")
        mLine.Close()
        mLine = Nothing
        Succeed()
        Return True
    End Function

    ''' <summary>
    ''' Opens Port alone and returns its name when a modem answers AT with OK within Milliseconds,
    ''' else "".
    ''' </summary>
    Public Function DetectModem(ByVal Port As String, ByVal Milliseconds As Integer) As String
        Dim objLine As SerialLine
        Dim strReply As String
        Try
            objLine = New SerialLine(Port, BaudRate, DataBits, Parity, StopBits, FlowControl)
        Catch ex As Exception
            Fail(ERR_PORT, "Can not open " & Port & ": " & ex.Message)
            Return ""
        End Try
        Try
            strReply = Exchange(objLine, "AT" & vbCr, Milliseconds / 1000, False, Nothing)
        Finally
            objLine.Close()
        End Try
        If strReply Is Nothing OrElse Array.IndexOf(Lines(strReply), "OK") < 0 Then Return ""
        Succeed()
        Return Port
    End Function

    ''' <summary>
    ''' Writes the text as given and returns the modem's reply up to its final result code (or the
    ''' "> " prompt of a message).
    ''' </summary>
    Public Function SendCommand(ByVal Text As String) As String
        Dim strReply As String
        If mLine Is Nothing Then Fail(ERR_PORT, "The COM port is not open.") : Return ""
        strReply = Exchange(mLine, Text, Timeout, True, Nothing)
        If strReply Is Nothing Then Return ""
        Succeed()
        Return String.Join(vbCrLf, Lines(strReply))
    End Function

#End Region

#Region "Dialogue with the modem"

    Private Sub Succeed()
        mintErrorNo = 0
        mstrErrorDescription = ""
    End Sub

    Private Function Fail(ByVal intErrorNo As Integer, ByVal strDescription As String) As Boolean
        mintErrorNo = intErrorNo
        mstrErrorDescription = strDescription
        Return False
    End Function

    ''' <summary>
    ''' The complete lines of a reply, trimmed, without the empty ones.
    ''' </summary>
    Private Shared Function Lines(ByVal strReply As String) As String()
        Dim colLines As New List(Of String)
        ' What follows the last line end is not a complete line yet.
        Dim intComplete As Integer = strReply.LastIndexOfAny(New Char() {ChrW(13), ChrW(10)})
        For Each strPart As String In strReply.Substring(0, intComplete + 1).Split(New Char() {ChrW(13), ChrW(10)})
            If strPart.Trim <> "" Then colLines.Add(strPart.Trim)
        Next
        Return colLines.ToArray
    End Function

    Private Shared Function IsFinal(ByVal strLine As String) As Boolean
        Select Case strLine
            Case "OK", "ERROR", "NO CARRIER", "BUSY", "NO ANSWER", "NO DIALTONE"
                Return True
        End Select
        Return strLine.StartsWith("+CMS ERROR") OrElse strLine.StartsWith("+CME ERROR")
    End Function

    Private Sub WriteLog(ByVal strText As String)
        If Not Log Then Exit Sub
        strText = strText.Replace(vbCr, "<CR>").Replace(vbLf, "<LF>").Replace(ChrW(26), "<SUB>")
        File.AppendAllText(LogFile, Date.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & " " & strText & vbCrLf)
    End Sub

    ''' <summary>
    ''' Writes the text and reads until a final result code (or, with blnPrompt, the "> " prompt)
    ''' has come, and with strUntil also a line that starts with it. Nothing when the time runs
    ''' out.
    ''' </summary>
    Private Function Exchange(ByVal objLine As SerialLine, ByVal strText As String, ByVal dblSeconds As Double, ByVal blnPrompt As Boolean, ByVal strUntil As String) As String
        Dim sbReply As New StringBuilder
        Dim dteEnd As Date = Date.Now.AddSeconds(dblSeconds)
        Dim blnFinal, blnUntil, blnError As Boolean
        Dim strEcho As String

        WriteLog("> " & strText)
        objLine.Write(strText)
        Do
            sbReply.Append(objLine.Read())
            blnFinal = False : blnUntil = strUntil Is Nothing : blnError = False
            ' The modem's echo of the written text is no result code, even when it reads like one.
            strEcho = strText.Trim
            For Each strLine As String In Lines(sbReply.ToString)
                If strLine = strEcho Then strEcho = Nothing : Continue For
                If IsFinal(strLine) Then blnFinal = True : blnError = strLine <> "OK"
                If strUntil IsNot Nothing AndAlso strLine.StartsWith(strUntil) Then blnUntil = True
            Next
            If (blnFinal And (blnUntil Or blnError)) Or (blnPrompt And sbReply.ToString.EndsWith("> ")) Then
                WriteLog("< " & sbReply.ToString)
                Return sbReply.ToString
            End If
        Loop While Date.Now < dteEnd
        WriteLog("< " & sbReply.ToString & " (no answer in time)")
        Fail(ERR_TIMEOUT, "The modem gave no answer within " & dblSeconds & " seconds.")
        Return Nothing
    End Function

    ''' <summary>
    ''' Sends an AT command and returns the lines of its answer without the echo and the final OK;
    ''' Nothing when the port is closed, the time runs out or the modem answered an error.
    ''' </summary>
    Private Function Command(ByVal strCommand As String, Optional ByVal strText As String = Nothing, Optional ByVal strUntil As String = Nothing) As String
        Dim strReply As String

        If mLine Is Nothing Then Fail(ERR_PORT, "The COM port is not open.") : Return Nothing
        If strText Is Nothing Then
            strReply = Exchange(mLine, strCommand & vbCr, Timeout, False, strUntil)
        Else
            ' A message: the PDU follows the "> " prompt and ends with Ctrl+Z.
            strReply = Exchange(mLine, strCommand & vbCr, Timeout, True, Nothing)
            If strReply Is Nothing Then Return Nothing
            If Not strReply.EndsWith("> ") Then Return CheckReply(strCommand, strReply)
            strReply = Exchange(mLine, strText & ChrW(26), Timeout, False, Nothing)
        End If
        If strReply Is Nothing Then Return Nothing
        Return CheckReply(strCommand, strReply)
    End Function

    Private Function CheckReply(ByVal strCommand As String, ByVal strReply As String) As String
        Dim colLines As New List(Of String)
        For Each strLine As String In Lines(strReply)
            If strLine = strCommand Or strLine = ">" Then Continue For
            If IsFinal(strLine) Then
                If strLine = "OK" Then Continue For
                Fail(ERR_MODEM, "The modem answered " & strLine & " to " & strCommand & ".")
                Return Nothing
            End If
            colLines.Add(strLine)
        Next
        Succeed()
        Return String.Join(vbLf, colLines.ToArray)
    End Function

    ''' <summary>
    ''' The value after "+XXX: " in an answer, split at the commas outside quotes, quotes removed.
    ''' </summary>
    Private Shared Function Fields(ByVal strLine As String) As String()
        Dim colFields As New List(Of String)
        Dim sbField As New StringBuilder
        Dim blnQuoted As Boolean
        If strLine.StartsWith("+") AndAlso strLine.IndexOf(":") > 0 Then strLine = strLine.Substring(strLine.IndexOf(":") + 1).Trim
        For Each chrItem As Char In strLine
            If chrItem = """"c Then
                blnQuoted = Not blnQuoted
            ElseIf chrItem = ","c And Not blnQuoted Then
                colFields.Add(sbField.ToString) : sbField.Length = 0
            Else
                sbField.Append(chrItem)
            End If
        Next
        colFields.Add(sbField.ToString)
        Return colFields.ToArray
    End Function

    ''' <summary>
    ''' The fields of the first answer line that starts with strPrefix, or Nothing.
    ''' </summary>
    Private Function Query(ByVal strCommand As String, ByVal strPrefix As String) As String()
        Dim strAnswer As String = Command(strCommand)
        If strAnswer Is Nothing Then Return Nothing
        For Each strLine As String In strAnswer.Split(ChrW(10))
            If strLine.StartsWith(strPrefix) Then Return Fields(strLine)
        Next
        Fail(ERR_MODEM, "The modem gave no " & strPrefix & " answer to " & strCommand & ".")
        Return Nothing
    End Function

#End Region

#Region "Sending"

    ''' <summary>
    ''' Sends the text in one message, or in parts when Concatenate is set, and returns the message
    ''' references joined by ",".
    ''' </summary>
    Public Function SendMessage(ByVal Message As String, ByVal PhoneNo As String, ByVal DeliveryReport As Boolean, ByVal Alert As Boolean) As String
        Dim colPdus As List(Of Byte())
        Dim colReferences As New List(Of String)
        Dim strReference As String

        mbytReference = CByte((mbytReference + 1) Mod 256)
        colPdus = Pdu.SubmitPdus(PhoneNo, Message, CharEncoding, Concatenate, DeliveryReport, Alert, Pdu.ValidityOctet(ValidityPeriod), mbytReference)
        If colPdus Is Nothing Then
            Fail(ERR_MESSAGE, "The message is too long for one SMS; set Concatenate to send it in parts.")
            Return ""
        End If
        If Command("AT+CMGF=0") Is Nothing Then Return ""
        For intPart As Integer = 0 To colPdus.Count - 1
            If intPart > 0 Then Threading.Thread.Sleep(SMSInterval * 1000)
            strReference = SendPdu(colPdus(intPart))
            If strReference Is Nothing Then Return String.Join(",", colReferences.ToArray)
            colReferences.Add(strReference)
        Next
        Return String.Join(",", colReferences.ToArray)
    End Function

    ''' <summary>
    ''' Submits one TPDU with AT+CMGS, tried again SMSRetry times when it fails; returns the
    ''' reference or Nothing.
    ''' </summary>
    Private Function SendPdu(ByVal arrTpdu() As Byte) As String
        Dim arrAnswer() As String = Nothing
        For intTry As Integer = 0 To SMSRetry
            If intTry > 0 Then Threading.Thread.Sleep(SMSInterval * 1000)
            Dim strAnswer As String = Command("AT+CMGS=" & arrTpdu.Length, "00" & Pdu.ToHex(arrTpdu))
            If strAnswer IsNot Nothing Then
                For Each strLine As String In strAnswer.Split(ChrW(10))
                    If strLine.StartsWith("+CMGS:") Then Return Fields(strLine)(0)
                Next
                Return ""
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds a WAP Push Service Indication for the number; WapPushCheckLength then tells whether
    ''' it fits one message, and WapPushSend sends it.
    ''' </summary>
    Public Sub WapPushEncode(ByVal PhoneNo As String, ByVal Text As String, ByVal URL As String, ByVal DeliveryReport As Boolean)
        Dim dteCreated As Date? = Nothing
        If WapPushCreatedOn Then dteCreated = Date.UtcNow
        marrWapPush = Pdu.WapPushPdu(PhoneNo, DeliveryReport, Pdu.ValidityOctet(ValidityPeriod), Pdu.ServiceIndication(URL, Text, WapPushAction, dteCreated, Pdu.ExpiryDate(WapPushExpiryTime)))
        Succeed()
    End Sub

    Public Function WapPushCheckLength() As Boolean
        Return marrWapPush IsNot Nothing
    End Function

    Public Function WapPushSend() As String
        Dim strReference As String
        If Not WapPushCheckLength() Then
            Fail(ERR_MESSAGE, "No WAP Push message that fits one SMS has been encoded.")
            Return ""
        End If
        If Command("AT+CMGF=0") Is Nothing Then Return ""
        strReference = SendPdu(marrWapPush)
        Return If(strReference, "")
    End Function

#End Region

#Region "Inbox"

    Public Property InboxMemory() As String
        Get
            Return mstrInboxMemory
        End Get
        Set(ByVal value As String)
            If Command("AT+CPMS=""" & value & """") IsNot Nothing Then mstrInboxMemory = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the messages of the given status (4 = all) from InboxMemory.
    ''' </summary>
    Public Sub ReadInbox(ByVal Status As Integer)
        Dim strAnswer As String
        Dim arrLines() As String
        Dim colRead As New List(Of InboxEntry)

        If Command("AT+CMGF=0") Is Nothing Then Exit Sub
        strAnswer = Command("AT+CMGL=" & Status)
        If strAnswer Is Nothing Then Exit Sub
        arrLines = strAnswer.Split(ChrW(10))
        For intLine As Integer = 0 To arrLines.Length - 2
            If arrLines(intLine).StartsWith("+CMGL:") Then
                Dim objEntry As InboxEntry = Pdu.Deliver(arrLines(intLine + 1))
                If objEntry IsNot Nothing Then
                    objEntry.Indexes.Add(CInt(Fields(arrLines(intLine))(0)))
                    colRead.Add(objEntry)
                End If
            End If
        Next
        If InboxConcatenate Then colRead = InboxEntry.Merge(colRead)
        mcolInbox = colRead
    End Sub

    Public ReadOnly Property InboxCount() As Integer
        Get
            Return mcolInbox.Count
        End Get
    End Property

    Public ReadOnly Property InboxMessage(ByVal Index As Integer) As String
        Get
            If Index > TRIAL_ENTRIES Then Return ""
            Return mcolInbox(Index - 1).Text
        End Get
    End Property

    Public ReadOnly Property InboxPhone(ByVal Index As Integer) As String
        Get
            Return Left(mcolInbox(Index - 1).Phone, TRIAL_PHONE_CHARS)
        End Get
    End Property

    Public ReadOnly Property InboxTime(ByVal Index As Integer) As String
        Get
            Return mcolInbox(Index - 1).Time
        End Get
    End Property

    Public ReadOnly Property InboxSMSC(ByVal Index As Integer) As String
        Get
            Return mcolInbox(Index - 1).SMSC
        End Get
    End Property

    Public ReadOnly Property InboxPart(ByVal Index As Integer) As String
        Get
            Return mcolInbox(Index - 1).PartInfo
        End Get
    End Property

    ''' <summary>
    ''' Deletes entry Index of the last read (all its parts) from the modem. The last read itself
    ''' stays as it was, so that several entries can be deleted by their numbers one after another.
    ''' </summary>
    Public Sub InboxDelete(ByVal Index As Integer)
        If Index < 1 Or Index > mcolInbox.Count Then
            Fail(ERR_MESSAGE, "There is no message " & Index & " in the last read.")
            Exit Sub
        End If
        For Each intIndex As Integer In mcolInbox(Index - 1).Indexes
            If Command("AT+CMGD=" & intIndex) Is Nothing Then Exit Sub
        Next
    End Sub

    ''' <summary>
    ''' Deletes every message in InboxMemory.
    ''' </summary>
    Public Sub InboxClear()
        If Command("AT+CMGD=1,4") IsNot Nothing Then mcolInbox.Clear()
    End Sub

#End Region

#Region "Phonebook"

    Public Property PhoneBookMemory() As String
        Get
            Return mstrPhoneBookMemory
        End Get
        Set(ByVal value As String)
            If Command("AT+CPBS=""" & value & """") IsNot Nothing Then mstrPhoneBookMemory = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the whole range of PhoneBookMemory.
    ''' </summary>
    Public Sub ReadPhoneBook()
        Dim arrRange() As String
        Dim strAnswer As String
        Dim colRead As New List(Of String())

        arrRange = Query("AT+CPBR=?", "+CPBR:")
        If arrRange Is Nothing Then Exit Sub
        arrRange = arrRange(0).Trim("("c, ")"c).Split("-"c)
        strAnswer = Command("AT+CPBR=" & arrRange(0) & "," & arrRange(arrRange.Length - 1))
        If strAnswer Is Nothing Then Exit Sub
        For Each strLine As String In strAnswer.Split(ChrW(10))
            If strLine.StartsWith("+CPBR:") Then
                Dim arrFields() As String = Fields(strLine)
                colRead.Add(New String() {arrFields(3), arrFields(1)})
            End If
        Next
        mcolPhoneBook = colRead
    End Sub

    Public ReadOnly Property PhoneBookCount() As Integer
        Get
            Return mcolPhoneBook.Count
        End Get
    End Property

    Public ReadOnly Property PhoneBookName(ByVal Index As Integer) As String
        Get
            If Index > TRIAL_ENTRIES Then Return ""
            Return mcolPhoneBook(Index - 1)(0)
        End Get
    End Property

    Public ReadOnly Property PhoneBookPhone(ByVal Index As Integer) As String
        Get
            Return Left(mcolPhoneBook(Index - 1)(1), TRIAL_PHONE_CHARS)
        End Get
    End Property

#End Region

#Region "Calls, network and modem information"

    Public Function DialCall(ByVal PhoneNo As String) As Boolean
        Return Command("ATD" & PhoneNo & ";") IsNot Nothing
    End Function

    Public Function EndCall() As Boolean
        Return Command("ATH") IsNot Nothing
    End Function

    ''' <summary>
    ''' Sends a USSD request and returns the network's answer text. Dcs 0 leaves the coding to the
    ''' modem; Wait 0 waits Timeout seconds for the answer.
    ''' </summary>
    Public Function USSD(ByVal Code As String, ByVal Dcs As Integer, ByVal Wait As Integer) As String
        Dim strAnswer As String
        Dim shtTimeout As Short = Timeout
        If Wait > 0 Then Timeout = CShort(Wait)
        Try
            strAnswer = Command("AT+CUSD=1,""" & Code & """" & If(Dcs = 0, "", "," & Dcs), Nothing, "+CUSD:")
        Finally
            Timeout = shtTimeout
        End Try
        If strAnswer Is Nothing Then Return ""
        For Each strLine As String In strAnswer.Split(ChrW(10))
            If strLine.StartsWith("+CUSD:") Then
                Dim arrFields() As String = Fields(strLine)
                If arrFields.Length > 1 Then Return arrFields(1)
                Fail(ERR_MODEM, "The network answered " & strLine & ".")
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' The first line of the answer, or "".
    ''' </summary>
    Private Function Answer(ByVal strCommand As String) As String
        Dim strAnswer As String = Command(strCommand)
        If strAnswer Is Nothing Then Return ""
        Return strAnswer.Split(ChrW(10))(0)
    End Function

    Private Function QueryNumber(ByVal strCommand As String, ByVal strPrefix As String, ByVal intField As Integer) As Integer
        Dim arrFields() As String = Query(strCommand, strPrefix)
        If arrFields Is Nothing Then Return 0
        Return CInt(arrFields(intField))
    End Function

    Public ReadOnly Property BatteryIndicator() As Integer
        Get
            Return QueryNumber("AT+CBC", "+CBC:", 1)
        End Get
    End Property

    Public ReadOnly Property SignalStrength() As Integer
        Get
            Return QueryNumber("AT+CSQ", "+CSQ:", 0)
        End Get
    End Property

    Public ReadOnly Property IMEI() As String
        Get
            Return Answer("AT+CGSN")
        End Get
    End Property

    Public ReadOnly Property IMSI() As String
        Get
            Return Answer("AT+CIMI")
        End Get
    End Property

    Public ReadOnly Property Manufacturer() As String
        Get
            Return Answer("AT+CGMI")
        End Get
    End Property

    Public ReadOnly Property Model() As String
        Get
            Return Answer("AT+CGMM")
        End Get
    End Property

    Public ReadOnly Property Firmware() As String
        Get
            Return Answer("AT+CGMR")
        End Get
    End Property

    ''' <summary>
    ''' The operator that the modem is registered with.
    ''' </summary>
    Public ReadOnly Property NetworkInfo() As String
        Get
            Dim arrFields() As String = Query("AT+COPS?", "+COPS:")
            If arrFields Is Nothing OrElse arrFields.Length < 3 Then Return ""
            Return arrFields(2)
        End Get
    End Property

    ''' <summary>
    ''' True when the modem both receives and sends SMS.
    ''' </summary>
    Public ReadOnly Property SMSSupported() As Boolean
        Get
            Dim arrFields() As String = Query("AT+CSMS?", "+CSMS:")
            Return arrFields IsNot Nothing AndAlso arrFields.Length >= 3 AndAlso arrFields(1) = "1" AndAlso arrFields(2) = "1"
        End Get
    End Property

    ''' <summary>
    ''' Unlocks a SIM that asks for its PIN; nothing to do when it does not.
    ''' </summary>
    Public WriteOnly Property PIN() As String
        Set(ByVal value As String)
            Dim arrFields() As String = Query("AT+CPIN?", "+CPIN:")
            If arrFields Is Nothing OrElse arrFields(0) = "READY" Then Exit Property
            Command("AT+CPIN=""" & value & """")
        End Set
    End Property

    Public Property SMSC() As String
        Get
            Dim arrFields() As String = Query("AT+CSCA?", "+CSCA:")
            If arrFields Is Nothing Then Return ""
            Return arrFields(0)
        End Get
        Set(ByVal value As String)
            If value = "" Then Exit Property
            Command("AT+CSCA=""" & value & """," & If(value.StartsWith("+"), 145, 129))
        End Set
    End Property

#End Region

End Class
