' Part of the replacement of the outside GSM SMS library (see README.md): SMS PDUs of 3GPP TS 23.040
' with the alphabets of TS 23.038, and the WAP Push Service Indication (WBXML in a WSP push).

''' <summary>
''' One entry of the last inbox read: a message, or the merged parts of one.
''' </summary>
Friend Class InboxEntry
    Public Indexes As New List(Of Integer)
    Public Phone As String = ""
    Public SMSC As String = ""
    Public Time As String = ""
    ' Concatenation: reference, number of parts, and the parts present (1-based).
    Public Reference As Integer = -1
    Public Total As Integer
    Public Parts As New List(Of Integer)

    ''' <summary>
    ''' "" for a single message, else which parts of how many, such as "1 of 2" or "1,2 of 2".
    ''' </summary>
    Public ReadOnly Property PartInfo() As String
        Get
            If Total = 0 Then Return ""
            Return String.Join(",", Parts.ConvertAll(Function(intPart) intPart.ToString).ToArray) & " of " & Total
        End Get
    End Property

    ''' <summary>
    ''' Merges the parts of each concatenated message, in part order, into the entry of its first
    ''' part.
    ''' </summary>
    Public Shared Function Merge(ByVal colEntries As List(Of InboxEntry)) As List(Of InboxEntry)
        Dim colMerged As New List(Of InboxEntry)
        For Each objEntry As InboxEntry In colEntries
            Dim objFirst As InboxEntry = colMerged.Find(Function(objOther) objOther.Total > 0 And objOther.Reference = objEntry.Reference And objOther.Total = objEntry.Total And objOther.Phone = objEntry.Phone)
            If objEntry.Total = 0 Or objFirst Is Nothing Then
                colMerged.Add(objEntry)
                Continue For
            End If
            Dim intAt As Integer = objFirst.Parts.FindIndex(Function(intPart) intPart > objEntry.Parts(0))
            If intAt < 0 Then intAt = objFirst.Parts.Count
            objFirst.mcolTexts.Insert(intAt, objEntry.Text)
            objFirst.Parts.Insert(intAt, objEntry.Parts(0))
            objFirst.Indexes.AddRange(objEntry.Indexes)
        Next
        Return colMerged
    End Function

    ' The text of each part, in the order of Parts.
    Private mcolTexts As New List(Of String)

    Public Sub New(ByVal strText As String)
        mcolTexts.Add(strText)
    End Sub

    Public ReadOnly Property Text() As String
        Get
            Return String.Concat(mcolTexts.ToArray)
        End Get
    End Property
End Class

Friend Module Pdu
    ' The GSM 7-bit default alphabet; the position is the septet. 27 is the escape to the
    ' extension table.
    Private ReadOnly GSM_BASIC As String = "@£$¥èéùìòÇ" & vbLf & "Øø" & vbCr & "ÅåΔ_ΦΓΛΩΠΨΣΘΞ" & ChrW(27) & "ÆæßÉ !""#¤%&'()*+,-./0123456789:;<=>?¡ABCDEFGHIJKLMNOPQRSTUVWXYZÄÖÑÜ§¿abcdefghijklmnopqrstuvwxyzäöñüà"
    Private ReadOnly GSM_EXTENSION As String = ChrW(12) & "^{}\[~]|€"
    Private ReadOnly GSM_EXTENSION_CODES() As Byte = {&HA, &H14, &H28, &H29, &H2F, &H3C, &H3D, &H3E, &H40, &H65}
    Private ReadOnly Ansi As Encoding = Encoding.GetEncoding(1252)

    Public Function ToHex(ByVal arrBytes() As Byte) As String
        Return BitConverter.ToString(arrBytes).Replace("-", "")
    End Function

    Private Function FromHex(ByVal strHex As String) As Byte()
        Dim arrBytes(strHex.Length \ 2 - 1) As Byte
        For intByte As Integer = 0 To arrBytes.Length - 1
            arrBytes(intByte) = Convert.ToByte(strHex.Substring(intByte * 2, 2), 16)
        Next
        Return arrBytes
    End Function

#Region "Alphabets"

    ''' <summary>
    ''' The text as units that must stay in one message: a septet, or the escape and its septet.
    ''' A character outside the alphabet becomes "?".
    ''' </summary>
    Private Function Septets(ByVal strText As String) As List(Of Byte())
        Dim colUnits As New List(Of Byte())
        For Each chrItem As Char In strText
            Dim intBasic As Integer = If(chrItem = ChrW(27), -1, GSM_BASIC.IndexOf(chrItem))
            Dim intExtension As Integer = GSM_EXTENSION.IndexOf(chrItem)
            If intBasic >= 0 Then
                colUnits.Add(New Byte() {CByte(intBasic)})
            ElseIf intExtension >= 0 Then
                colUnits.Add(New Byte() {27, GSM_EXTENSION_CODES(intExtension)})
            Else
                colUnits.Add(New Byte() {&H3F})
            End If
        Next
        Return colUnits
    End Function

    ''' <summary>
    ''' Packs septets into octets, least significant bit first, after intFill bits.
    ''' </summary>
    Private Function Pack(ByVal colSeptets As List(Of Byte), ByVal intFill As Integer) As Byte()
        Dim arrOctets((intFill + colSeptets.Count * 7 + 7) \ 8 - 1) As Byte
        Dim intBit As Integer = intFill
        For Each bytSeptet As Byte In colSeptets
            For intShift As Integer = 0 To 6
                If ((bytSeptet >> intShift) And 1) = 1 Then arrOctets(intBit \ 8) = arrOctets(intBit \ 8) Or CByte(1 << (intBit Mod 8))
                intBit += 1
            Next
        Next
        Return arrOctets
    End Function

    Private Function Unpack(ByVal arrOctets() As Byte, ByVal intStart As Integer, ByVal intSeptets As Integer) As List(Of Byte)
        Dim colSeptets As New List(Of Byte)
        For intSeptet As Integer = 0 To intSeptets - 1
            Dim intValue As Integer = 0
            For intShift As Integer = 0 To 6
                Dim intBit As Integer = (intSeptet * 7) + intShift
                If intStart + intBit \ 8 < arrOctets.Length AndAlso ((arrOctets(intStart + intBit \ 8) >> (intBit Mod 8)) And 1) = 1 Then intValue = intValue Or (1 << intShift)
            Next
            colSeptets.Add(CByte(intValue))
        Next
        Return colSeptets
    End Function

    Private Function SeptetText(ByVal colSeptets As List(Of Byte)) As String
        Dim sbText As New StringBuilder
        For intSeptet As Integer = 0 To colSeptets.Count - 1
            If colSeptets(intSeptet) = 27 And intSeptet < colSeptets.Count - 1 Then
                intSeptet += 1
                Dim intExtension As Integer = Array.IndexOf(GSM_EXTENSION_CODES, colSeptets(intSeptet))
                sbText.Append(If(intExtension >= 0, GSM_EXTENSION(intExtension), " "c))
            Else
                sbText.Append(GSM_BASIC(colSeptets(intSeptet)))
            End If
        Next
        Return sbText.ToString
    End Function

#End Region

#Region "Addresses and times"

    ''' <summary>
    ''' An address field: number of digits, type (international with "+"), swapped BCD digits.
    ''' </summary>
    Private Function Address(ByVal strNumber As String) As Byte()
        Dim colBytes As New List(Of Byte)
        Dim strDigits As String = strNumber.TrimStart("+"c)
        colBytes.Add(CByte(strDigits.Length))
        colBytes.Add(If(strNumber.StartsWith("+"), CByte(&H91), CByte(&H81)))
        colBytes.AddRange(SemiOctets(strDigits))
        Return colBytes.ToArray
    End Function

    Private Function SemiOctets(ByVal strDigits As String) As Byte()
        Dim arrBytes((strDigits.Length + 1) \ 2 - 1) As Byte
        For intDigit As Integer = 0 To strDigits.Length - 1
            Dim intValue As Integer = "0123456789*#abc".IndexOf(Char.ToLower(strDigits(intDigit)))
            If intValue < 0 Then intValue = 0
            If intDigit Mod 2 = 0 Then arrBytes(intDigit \ 2) = CByte(&HF0 Or intValue) Else arrBytes(intDigit \ 2) = CByte((arrBytes(intDigit \ 2) And &HF) Or (intValue << 4))
        Next
        Return arrBytes
    End Function

    Private Function Digits(ByVal arrBytes() As Byte, ByVal intStart As Integer, ByVal intCount As Integer) As String
        Dim sbDigits As New StringBuilder
        For intDigit As Integer = 0 To intCount - 1
            Dim intValue As Integer = (arrBytes(intStart + intDigit \ 2) >> (4 * (intDigit Mod 2))) And &HF
            If intValue < 15 Then sbDigits.Append("0123456789*#abc"(intValue))
        Next
        Return sbDigits.ToString
    End Function

    Private Function NumberType(ByVal bytType As Byte, ByVal strDigits As String) As String
        Return If((bytType And &H70) = &H10, "+", "") & strDigits
    End Function

    ''' <summary>
    ''' The relative validity octet for "&lt;n&gt;M", "H", "D" or "W", or -1 for none.
    ''' </summary>
    Public Function ValidityOctet(ByVal strValidity As String) As Integer
        Dim intValue As Integer
        Dim intMinutes As Integer
        If strValidity Is Nothing OrElse strValidity.Length < 2 OrElse Not Integer.TryParse(strValidity.Substring(0, strValidity.Length - 1), intValue) Then Return -1
        Select Case strValidity.Substring(strValidity.Length - 1).ToUpper
            Case "M" : intMinutes = intValue
            Case "H" : intMinutes = intValue * 60
            Case "D" : intMinutes = intValue * 1440
            Case "W" : intMinutes = intValue * 10080
            Case Else : Return -1
        End Select
        If intMinutes <= 720 Then Return Math.Max(0, (intMinutes + 4) \ 5 - 1)
        If intMinutes <= 1440 Then Return 143 + (intMinutes - 720 + 29) \ 30
        If intMinutes <= 43200 Then Return 166 + (intMinutes + 1439) \ 1440
        Return Math.Min(255, 192 + (intMinutes + 10079) \ 10080)
    End Function

    ''' <summary>
    ''' The date that "&lt;n&gt;H", "D", "W" or "M" (months) from now gives, or Nothing.
    ''' </summary>
    Public Function ExpiryDate(ByVal strExpiry As String) As Date?
        Dim intValue As Integer
        Dim dteNow As Date = Date.UtcNow
        If strExpiry Is Nothing OrElse strExpiry.Length < 2 OrElse Not Integer.TryParse(strExpiry.Substring(0, strExpiry.Length - 1), intValue) Then Return Nothing
        Select Case strExpiry.Substring(strExpiry.Length - 1).ToUpper
            Case "H" : Return dteNow.AddHours(intValue)
            Case "D" : Return dteNow.AddDays(intValue)
            Case "W" : Return dteNow.AddDays(7 * intValue)
            Case "M" : Return dteNow.AddMonths(intValue)
        End Select
        Return Nothing
    End Function

#End Region

#Region "SMS-SUBMIT"

    ''' <summary>
    ''' The SMS-SUBMIT TPDUs (without the SMSC, which the modem adds) for the text: one, or parts
    ''' with a concatenation header when blnConcatenate is set; Nothing when the text needs more
    ''' than one message and that is not allowed.
    ''' </summary>
    Public Function SubmitPdus(ByVal strNumber As String, ByVal strText As String, ByVal shtEncoding As Short, ByVal blnConcatenate As Boolean, ByVal blnReport As Boolean, ByVal blnFlash As Boolean, ByVal intValidity As Integer, ByVal bytReference As Byte) As List(Of Byte())
        Dim colUnits As New List(Of Byte())
        Dim colParts As New List(Of List(Of Byte()))
        Dim colPdus As New List(Of Byte())
        Dim intSingle, intPart, intSize, intTotal As Integer
        Dim bytDcs As Byte

        Select Case shtEncoding
            Case 8
                bytDcs = &H4 : intSingle = 140 : intPart = 134
                For Each bytItem As Byte In Ansi.GetBytes(strText)
                    colUnits.Add(New Byte() {bytItem})
                Next
            Case 16
                bytDcs = &H8 : intSingle = 140 : intPart = 134
                For intChar As Integer = 0 To strText.Length - 1
                    ' A surrogate pair stays in one part.
                    Dim intLength As Integer = If(Char.IsHighSurrogate(strText(intChar)) And intChar < strText.Length - 1, 2, 1)
                    colUnits.Add(Encoding.BigEndianUnicode.GetBytes(strText.Substring(intChar, intLength)))
                    intChar += intLength - 1
                Next
            Case Else
                bytDcs = &H0 : intSingle = 160 : intPart = 153
                colUnits = Septets(strText)
        End Select
        ' An alert is a flash message: message class 0.
        If blnFlash Then bytDcs = bytDcs Or CByte(&H10)

        colParts.Add(New List(Of Byte()))
        For Each arrUnit As Byte() In colUnits
            intTotal += arrUnit.Length
        Next
        For Each arrUnit As Byte() In colUnits
            If intSize + arrUnit.Length > intPart And intTotal > intSingle Then
                colParts.Add(New List(Of Byte()))
                intSize = 0
            End If
            colParts(colParts.Count - 1).Add(arrUnit)
            intSize += arrUnit.Length
        Next
        If colParts.Count > 1 And Not blnConcatenate Then Return Nothing
        If colParts.Count > 255 Then Return Nothing

        For intNumber As Integer = 0 To colParts.Count - 1
            Dim colData As New List(Of Byte)
            Dim arrHeader() As Byte = {}
            If colParts.Count > 1 Then arrHeader = New Byte() {5, 0, 3, bytReference, CByte(colParts.Count), CByte(intNumber + 1)}
            For Each arrUnit As Byte() In colParts(intNumber)
                colData.AddRange(arrUnit)
            Next
            If shtEncoding = 8 Or shtEncoding = 16 Then
                colPdus.Add(Submit(strNumber, blnReport, intValidity, bytDcs, arrHeader, arrHeader.Length + colData.Count, colData.ToArray))
            Else
                ' The septets start at the next septet boundary after the header.
                Dim intHeaderSeptets As Integer = (arrHeader.Length * 8 + 6) \ 7
                colPdus.Add(Submit(strNumber, blnReport, intValidity, bytDcs, arrHeader, intHeaderSeptets + colData.Count, Pack(colData, intHeaderSeptets * 7 - arrHeader.Length * 8)))
            End If
        Next
        Return colPdus
    End Function

    Private Function Submit(ByVal strNumber As String, ByVal blnReport As Boolean, ByVal intValidity As Integer, ByVal bytDcs As Byte, ByVal arrHeader() As Byte, ByVal intLength As Integer, ByVal arrData() As Byte) As Byte()
        Dim colPdu As New List(Of Byte)
        ' SMS-SUBMIT; relative validity; status report request; user data header.
        Dim bytFirst As Byte = &H1
        If intValidity >= 0 Then bytFirst = bytFirst Or CByte(&H10)
        If blnReport Then bytFirst = bytFirst Or CByte(&H20)
        If arrHeader.Length > 0 Then bytFirst = bytFirst Or CByte(&H40)
        colPdu.Add(bytFirst)
        colPdu.Add(0)
        colPdu.AddRange(Address(strNumber))
        colPdu.Add(0)
        colPdu.Add(bytDcs)
        If intValidity >= 0 Then colPdu.Add(CByte(intValidity))
        colPdu.Add(CByte(intLength))
        colPdu.AddRange(arrHeader)
        colPdu.AddRange(arrData)
        Return colPdu.ToArray
    End Function

#End Region

#Region "SMS-DELIVER"

    ''' <summary>
    ''' Decodes an SMS-DELIVER PDU as AT+CMGL gives it (with the SMSC first); Nothing for another
    ''' kind of PDU.
    ''' </summary>
    Public Function Deliver(ByVal strHex As String) As InboxEntry
        Dim arrPdu() As Byte = FromHex(strHex.Trim)
        Dim intAt As Integer = arrPdu(0) + 1
        Dim strSMSC As String = ""
        Dim bytFirst, bytDcs As Byte
        Dim strPhone As String
        Dim intLength, intHeader As Integer
        Dim objEntry As InboxEntry
        Dim arrData() As Byte
        Dim intReference As Integer = -1, intTotal As Integer = 0, intPart As Integer = 0

        If arrPdu(0) > 1 Then strSMSC = NumberType(arrPdu(1), Digits(arrPdu, 2, (arrPdu(0) - 1) * 2))
        bytFirst = arrPdu(intAt) : intAt += 1
        If (bytFirst And 3) <> 0 Then Return Nothing

        Dim intDigits As Integer = arrPdu(intAt)
        Dim bytType As Byte = arrPdu(intAt + 1)
        If (bytType And &H70) = &H50 Then
            ' An alphanumeric sender, in 7-bit characters.
            strPhone = SeptetText(Unpack(arrPdu, intAt + 2, intDigits * 4 \ 7))
        Else
            strPhone = NumberType(bytType, Digits(arrPdu, intAt + 2, intDigits))
        End If
        intAt += 2 + (intDigits + 1) \ 2
        bytDcs = arrPdu(intAt + 1)
        Dim strTime As String = Digits(arrPdu, intAt + 2, 12)
        Dim bytZone As Byte = arrPdu(intAt + 8)
        Dim intZone As Integer = CInt(Digits(New Byte() {CByte(bytZone And &HF7)}, 0, 2))
        strTime = String.Format("{0}/{1}/{2},{3}:{4}:{5}{6}{7:00}", strTime.Substring(0, 2), strTime.Substring(2, 2), strTime.Substring(4, 2), strTime.Substring(6, 2), strTime.Substring(8, 2), strTime.Substring(10, 2), If((bytZone And 8) = 8, "-", "+"), intZone)
        intAt += 9
        intLength = arrPdu(intAt) : intAt += 1
        arrData = New Byte(arrPdu.Length - intAt - 1) {}
        Array.Copy(arrPdu, intAt, arrData, 0, arrData.Length)

        If (bytFirst And &H40) <> 0 Then
            intHeader = arrData(0) + 1
            Dim intElement As Integer = 1
            While intElement < intHeader - 1
                Select Case arrData(intElement)
                    Case 0
                        intReference = arrData(intElement + 2) : intTotal = arrData(intElement + 3) : intPart = arrData(intElement + 4)
                    Case 8
                        intReference = arrData(intElement + 2) * 256 + arrData(intElement + 3) : intTotal = arrData(intElement + 4) : intPart = arrData(intElement + 5)
                End Select
                intElement += 2 + arrData(intElement + 1)
            End While
        End If

        Select Case Alphabet(bytDcs)
            Case 8
                objEntry = New InboxEntry(Ansi.GetString(arrData, intHeader, Math.Min(intLength, arrData.Length) - intHeader))
            Case 16
                objEntry = New InboxEntry(Encoding.BigEndianUnicode.GetString(arrData, intHeader, Math.Min(intLength, arrData.Length) - intHeader))
            Case Else
                Dim intHeaderSeptets As Integer = (intHeader * 8 + 6) \ 7
                objEntry = New InboxEntry(SeptetText(Unpack(arrData, 0, intLength).GetRange(intHeaderSeptets, intLength - intHeaderSeptets)))
        End Select
        objEntry.Phone = strPhone
        objEntry.SMSC = strSMSC
        objEntry.Time = strTime
        If intTotal > 1 Then
            objEntry.Reference = intReference
            objEntry.Total = intTotal
            objEntry.Parts.Add(intPart)
        End If
        Return objEntry
    End Function

    ''' <summary>
    ''' 7, 8 or 16 bits, from the data coding scheme.
    ''' </summary>
    Private Function Alphabet(ByVal bytDcs As Byte) As Integer
        If (bytDcs And &HC0) = 0 Then
            Select Case (bytDcs >> 2) And 3
                Case 1 : Return 8
                Case 2 : Return 16
            End Select
        ElseIf (bytDcs And &HF0) = &HF0 Then
            If (bytDcs And 4) = 4 Then Return 8
        ElseIf (bytDcs And &HF0) = &HE0 Then
            Return 16
        End If
        Return 7
    End Function

#End Region

#Region "WAP Push"

    ''' <summary>
    ''' A Service Indication in WBXML (SI 1.0, UTF-8): the URL, the action (0 signal-low,
    ''' 1 signal-medium, 2 signal-high), the created and expiry dates when given, and the text.
    ''' </summary>
    Public Function ServiceIndication(ByVal strUrl As String, ByVal strText As String, ByVal shtAction As Short, ByVal dteCreated As Date?, ByVal dteExpires As Date?) As Byte()
        Dim colWbxml As New List(Of Byte)
        Dim arrPrefixes() As String = {"http://", "http://www.", "https://", "https://www."}
        Dim intPrefix As Integer = -1

        ' WBXML 1.2, SI 1.0, UTF-8, no string table; <si><indication ...>.
        colWbxml.AddRange(New Byte() {&H2, &H5, &H6A, &H0, &H45, &HC6})
        For intItem As Integer = 0 To arrPrefixes.Length - 1
            If strUrl.StartsWith(arrPrefixes(intItem), StringComparison.OrdinalIgnoreCase) Then intPrefix = intItem
        Next
        If intPrefix < 0 Then
            colWbxml.Add(&HB)
            InlineString(colWbxml, strUrl)
        Else
            colWbxml.Add(CByte(&HC + intPrefix))
            InlineString(colWbxml, strUrl.Substring(arrPrefixes(intPrefix).Length))
        End If
        colWbxml.Add(CByte(&H6 + Math.Max(0, Math.Min(2, CInt(shtAction)))))
        If dteCreated.HasValue Then
            colWbxml.Add(&HA)
            DateValue(colWbxml, dteCreated.Value)
        End If
        If dteExpires.HasValue Then
            colWbxml.Add(&H10)
            DateValue(colWbxml, dteExpires.Value)
        End If
        colWbxml.Add(&H1)
        If strText <> "" Then InlineString(colWbxml, strText)
        colWbxml.AddRange(New Byte() {&H1, &H1})
        Return colWbxml.ToArray
    End Function

    Private Sub InlineString(ByVal colWbxml As List(Of Byte), ByVal strText As String)
        colWbxml.Add(&H3)
        colWbxml.AddRange(Encoding.UTF8.GetBytes(strText))
        colWbxml.Add(&H0)
    End Sub

    ''' <summary>
    ''' A date as opaque data: two digits an octet, trailing zero octets left out.
    ''' </summary>
    Private Sub DateValue(ByVal colWbxml As List(Of Byte), ByVal dteValue As Date)
        Dim strDigits As String = dteValue.ToString("yyyyMMddHHmmss")
        Dim colOctets As New List(Of Byte)
        For intOctet As Integer = 0 To 6
            colOctets.Add(Convert.ToByte(strDigits.Substring(intOctet * 2, 2), 16))
        Next
        While colOctets(colOctets.Count - 1) = 0
            colOctets.RemoveAt(colOctets.Count - 1)
        End While
        colWbxml.Add(&HC3)
        colWbxml.Add(CByte(colOctets.Count))
        colWbxml.AddRange(colOctets)
    End Sub

    ''' <summary>
    ''' The SMS-SUBMIT of a WAP Push: 8-bit data to WAP port 2948, a WSP push of an SI; Nothing
    ''' when it does not fit one message (140 octets).
    ''' </summary>
    Public Function WapPushPdu(ByVal strNumber As String, ByVal blnReport As Boolean, ByVal intValidity As Integer, ByVal arrServiceIndication() As Byte) As Byte()
        Dim arrHeader() As Byte = {6, 5, 4, &HB, &H84, &H23, &HF0}
        ' Transaction 1, Push, headers of one octet: content type application/vnd.wap.sic.
        Dim colData As New List(Of Byte)(New Byte() {&H1, &H6, &H1, &HAE})
        colData.AddRange(arrServiceIndication)
        If arrHeader.Length + colData.Count > 140 Then Return Nothing
        Return Submit(strNumber, blnReport, intValidity, &H4, arrHeader, arrHeader.Length + colData.Count, colData.ToArray)
    End Function

#End Region

End Module
