Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Sending 7/8-bit, Unicode and WAP Push messages from the main window.
''' </summary>
Public Class SendingTests

    ''' <summary>
    ''' The same recipient is used every time, so each expected PDU carries the same destination;
    ''' returns the boxes the send showed.
    ''' </summary>
    Private Shared Function Send(ByVal objSession As DemoSession, ByVal strText As String) As List(Of String)
        objSession.Main.txtPhoneNo.Text = "+15550123"
        objSession.Main.txtMessage.Text = strText
        Return objSession.Click(objSession.Main.btnSendMsg)
    End Function

    Private Shared Function Hex(ByVal strText As String) As String
        ' UTF-8 bytes as uppercase hex with no dashes, the form in which the modem log prints
        ' PDUs.
        Return BitConverter.ToString(Encoding.UTF8.GetBytes(strText)).Replace("-", "")
    End Function

    <Fact>
    Public Sub SevenBitMessageWithDeliveryReportAndValidityReachesTheModem()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            objSession.Main.chkDeliveryReport.Checked = True
            objSession.Main.txtValidityPeriod.Text = "2"
            ' A delivery report and two hours of validity must both show in the PDU checked below.
            objSession.Main.cboValidity.Text = "Hour"
            Dim colMessages As List(Of String) = Send(objSession, "Hello [1]")
            ' Reference number 1: this is the first message the modem accepts in the session.
            Assert.Equal({"Message sent successfully." & vbCrLf & "Message Reference Number: 1"}, colMessages)
            ' Status report requested, 2 hours of validity, 11 septets ("[" and "]" are escaped).
            Assert.Contains("AT+CMGS=22" & vbLf & "PDU 003100089151551032000017" & "0B" & "C8329BFD066D78B18D0F" & vbLf, objSession.WaitForModem("PDU"))
        End Using
    End Sub

    <Fact>
    Public Sub LongTextWithConcatenateArrivesAsParts()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            objSession.Main.chkConcatenate.Checked = True
            Dim colMessages As List(Of String) = Send(objSession, New String("x"c, 153) & New String("y"c, 8))
            Assert.Equal({"Message sent successfully." & vbCrLf & "Message Reference Number: 1,2"}, colMessages)
            ' The wait is for the second part's "0202", since waiting for "PDU" alone could end
            ' after the first part.
            Dim strLog As String = objSession.WaitForModem("0202")
            ' The reference byte is captured rather than fixed because the library chooses it; the
            ' second part must repeat it.
            Dim objFirst As Match = Regex.Match(strLog, "PDU 0051000891515510320000A7A0050003([0-9A-F]{2})0201")
            Assert.True(objFirst.Success, strLog)
            ' The second part: 7 septets of header and fill, then 8 septets of "y".
            Assert.Contains("PDU 0051000891515510320000A70F050003" & objFirst.Groups(1).Value & "0202" & "F2F97C3E9FCFE701" & vbLf, strLog)
        End Using
    End Sub

    <Fact>
    Public Sub EightBitAlertMessageIsSentAsFlashData()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            ' Index 1 selects the 8-bit character set.
            objSession.Main.cboCharacter.SelectedIndex = 1
            objSession.Main.chkAlert.Checked = True
            ' The euro sign puts a character outside ASCII through 8-bit mode; the expected PDU
            ' below fixes what is sent for it.
            Assert.StartsWith("Message sent successfully.", Send(objSession, "Hi €").Single)
            Assert.Contains("PDU 0011000891515510320014A7044869208" & "0" & vbLf, objSession.WaitForModem("PDU"))
        End Using
    End Sub

    <Fact>
    Public Sub BrowsedUnicodeFileIsSentAsUcs2()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            objSession.Main.rbUnicode.Checked = True
            objSession.FileToOpen = Path.Combine(objSession.Folder, "unicode.txt")
            ' FF FE is the UTF-16 little-endian byte order mark, followed by the text in that
            ' encoding.
            File.WriteAllBytes(objSession.FileToOpen, New Byte() {&HFF, &HFE}.Concat(Encoding.Unicode.GetBytes("Привет")).ToArray)
            ' The file dialog is answered with FileToOpen by the session's timer, and a good file
            ' loads without any message box.
            Assert.Empty(objSession.Click(objSession.Main.btnOpenUnicodeFile))
            Assert.Equal("Привет", objSession.Main.txtMessage.Text)
            objSession.Main.txtPhoneNo.Text = "+15550123"
            Assert.StartsWith("Message sent successfully.", objSession.Click(objSession.Main.btnSendMsg).Single)
            ' The text goes out as UCS-2, two bytes per character with the high byte first.
            Assert.Contains("PDU 0011000891515510320008A70C041F04400438043204350442" & vbLf, objSession.WaitForModem("PDU"))
        End Using
    End Sub

    <Fact>
    Public Sub BrowsedFileWithoutTheUnicodeMarkIsRefused()
        Using objSession As New DemoSession
            objSession.Main.rbUnicode.Checked = True
            objSession.FileToOpen = Path.Combine(objSession.Folder, "plain.txt")
            ' File.WriteAllText writes UTF-8 without a byte order mark, so the file lacks FF FE
            ' and is refused.
            File.WriteAllText(objSession.FileToOpen, "plain text")
            Assert.Equal({"Invalid unicode text file format!"}, objSession.Click(objSession.Main.btnOpenUnicodeFile))
            Assert.Equal("", objSession.Main.txtMessage.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TooLongTextWithoutConcatenateShowsTheLibraryErrorAndSendsNothing()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            ' 161 characters do not fit in one message; without Concatenate the library refuses
            ' before any AT+CMGS, which the log check confirms.
            Assert.Equal({"The message is too long for one SMS; set Concatenate to send it in parts."}, Send(objSession, New String("x"c, 161)))
            Assert.DoesNotContain("AT+CMGS", objSession.ModemLog())
        End Using
    End Sub

    <Fact>
    Public Sub WapPushCarriesTheUrlTextActionAndDates()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            objSession.Main.rbWapPush.Checked = True
            objSession.Main.txtWapPushUrl.Text = "http://www.example.org/news"
            ' Index 2 is the action that the pattern below expects as signal-high.
            objSession.Main.cboAction.SelectedIndex = 2
            objSession.Main.chkCreatedOn.Checked = True
            objSession.Main.chkExpiryTime.Checked = True
            Assert.StartsWith("Message sent successfully.", Send(objSession, "News").Single)
            Dim strLog As String = objSession.WaitForModem("PDU")
            ' 8-bit data to WAP port 2948; a WSP push of application/vnd.wap.sic; href "http://www."
            ' and the rest; signal-high; created and expiry dates; the text.
            Assert.Matches("PDU 0051000891515510320004A7[0-9A-F]{2}0605040B8423F0010601AE02056A0045C60D03" & Hex("example.org/news") & "00080AC3[0-9A-F]+10C3[0-9A-F]+01034E6577730001" & "01" & vbLf, strLog)
        End Using
    End Sub

    <Fact>
    Public Sub WapPushTooLongForOneMessageIsNotSent()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            objSession.Main.rbWapPush.Checked = True
            ' Even with no URL, 120 characters of text exceed one WAP Push message, so nothing
            ' reaches the modem.
            Assert.Equal({"Can not send the message since Wap Push message exceeds permissible length."}, Send(objSession, New String("x"c, 120)))
            Assert.DoesNotContain("AT+CMGS", objSession.ModemLog())
        End Using
    End Sub
End Class
