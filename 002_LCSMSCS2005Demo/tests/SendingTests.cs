/*
 * Sends from the main window through a DemoSession and checks the PDU hex that the modem logs
 * after AT+CMGS. Each test opens the port, sets options on the main window, sends with Send and
 * waits on the log with WaitForModem. Refused sends are checked by the message shown and by no
 * AT+CMGS in the log. The number +15550123 appears in every PDU as 08 91 51551032, eight digits in
 * swapped pairs.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using System.Text.RegularExpressions;
using Xunit;

namespace LC_SMS_CS_2005_Demo.Tests
{
    /// <summary>
    /// Sending 7/8-bit, Unicode and WAP Push messages from the main window.
    /// </summary>
    public class SendingTests
    {
        static List<string> Send(DemoSession session, string text)
        {
            session.Main.txtPhoneNo.Text = "+15550123";
            session.Main.txtMessage.Text = text;
            return session.Click(session.Main.btnSendMsg);
        }

        /// <summary>
        /// Upper-case hex of the UTF-8 bytes, the form in which the push payload carries its
        /// strings (charset 6A).
        /// </summary>
        static string Hex(string text)
        {
            return BitConverter.ToString(Encoding.UTF8.GetBytes(text)).Replace("-", "");
        }

        [Fact]
        public void SevenBitMessageWithDeliveryReportAndValidityReachesTheModem()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                session.Main.chkDeliveryReport.Checked = true;
                session.Main.txtValidityPeriod.Text = "3";
                session.Main.cboValidity.Text = "Day";
                // AT+CMGS=22 counts the TPDU without the leading 00 for the default SMSC: 12
                // octets of header plus 10 octets for 11 septets. First octet 31 asks for the
                // report with relative validity, and A9 is 166 plus 3 days.
                Assert.Equal(new[] { "Message sent successfully.\r\nMessage Reference Number: 1" }, Send(session, "Hello [1]"));
                // Status report requested, 3 days of validity, 11 septets ("[" and "]" are escaped).
                Assert.Contains("AT+CMGS=22\nPDU 0031000891515510320000A9" + "0B" + "C8329BFD066D78B18D0F\n", session.WaitForModem("PDU"));
            }
        }

        [Fact]
        public void LongTextWithConcatenateArrivesAsParts()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                session.Main.chkConcatenate.Checked = true;
                // 161 characters need two parts of at most 153 septets, hence two reference
                // numbers. Part one has first octet 51 (header present), A7 (one day), length A0
                // (160 septets) and header 00 03 with a captured reference, 2 parts, part 1; part
                // two must reuse that reference.
                Assert.Equal(new[] { "Message sent successfully.\r\nMessage Reference Number: 1,2" }, Send(session, new string('x', 153) + new string('y', 8)));
                string log = session.WaitForModem("0202");
                Match first = Regex.Match(log, "PDU 0051000891515510320000A7A0050003([0-9A-F]{2})0201");
                Assert.True(first.Success, log);
                // The second part: 7 septets of header and fill, then 8 septets of "y".
                Assert.Contains("PDU 0051000891515510320000A70F050003" + first.Groups[1].Value + "0202" + "F2F97C3E9FCFE701\n", log);
            }
        }

        [Fact]
        public void EightBitAlertMessageIsSentAsFlashData()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                // Index 1 with Alert gives coding 14, 8-bit data of class 0 (flash). Each
                // character is one byte, € being 80 as in Windows-1252.
                session.Main.cboCharacter.SelectedIndex = 1;
                session.Main.chkAlert.Checked = true;
                Assert.StartsWith("Message sent successfully.", Send(session, "Hi €").Single());
                Assert.Contains("PDU 0011000891515510320014A70448692080\n", session.WaitForModem("PDU"));
            }
        }

        [Fact]
        public void BrowsedUnicodeFileIsSentAsUcs2()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                session.Main.rbUnicode.Checked = true;
                session.FileToOpen = Path.Combine(session.Folder, "unicode.txt");
                // The file is UTF-16 little-endian after an FF FE mark. It goes out with coding 08
                // and length 0C, six characters at two big-endian octets each, so П (U+041F)
                // becomes 041F.
                File.WriteAllBytes(session.FileToOpen, new byte[] { 0xFF, 0xFE }.Concat(Encoding.Unicode.GetBytes("Привет")).ToArray());
                Assert.Empty(session.Click(session.Main.btnOpenUnicodeFile));
                Assert.Equal("Привет", session.Main.txtMessage.Text);
                session.Main.txtPhoneNo.Text = "+15550123";
                Assert.StartsWith("Message sent successfully.", session.Click(session.Main.btnSendMsg).Single());
                Assert.Contains("PDU 0011000891515510320008A70C041F04400438043204350442\n", session.WaitForModem("PDU"));
            }
        }

        [Fact]
        public void BrowsedFileWithoutTheUnicodeMarkIsRefused()
        {
            using (var session = new DemoSession())
            {
                // No port is opened: the file is refused on loading, before any send, and the box
                // stays empty.
                session.Main.rbUnicode.Checked = true;
                session.FileToOpen = Path.Combine(session.Folder, "plain.txt");
                File.WriteAllText(session.FileToOpen, "plain text");
                Assert.Equal(new[] { "Invalid unicode text file format!" }, session.Click(session.Main.btnOpenUnicodeFile));
                Assert.Equal("", session.Main.txtMessage.Text);
            }
        }

        [Fact]
        public void TooLongTextWithoutConcatenateShowsTheLibraryErrorAndSendsNothing()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                session.Main.cboCharacter.SelectedIndex = 2;
                // At two octets each, 71 characters need 142 octets, two past the 140 of one
                // message.
                Assert.Equal(new[] { "The message is too long for one SMS; set Concatenate to send it in parts." }, Send(session, new string('ж', 71)));
                Assert.DoesNotContain("AT+CMGS", session.ModemLog());
            }
        }

        [Fact]
        public void WapPushCarriesTheUrlTextAndAction()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                session.Main.rbWapPush.Checked = true;
                session.Main.txtWapPushUrl.Text = "https://example.org/";
                // Every octet of the payload is fixed except the length; action index 0 appears as
                // the 06 after the URL.
                session.Main.cboAction.SelectedIndex = 0;
                Assert.StartsWith("Message sent successfully.", Send(session, "Offer").Single());
                // 8-bit data to WAP port 2948; a WSP push of application/vnd.wap.sic; href "https://"
                // and the rest; signal-low; no dates; the text.
                Assert.Matches("PDU 0051000891515510320004A7[0-9A-F]{2}0605040B8423F0010601AE02056A0045C60E03" + Hex("example.org/") + "000601" + "03" + Hex("Offer") + "000101\n", session.WaitForModem("PDU"));
            }
        }

        [Fact]
        public void WapPushTooLongForOneMessageIsNotSent()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                session.Main.rbWapPush.Checked = true;
                // With its user-data header and push headers, 120 characters of text pass the 140
                // octets of one message, so nothing reaches the modem.
                Assert.Equal(new[] { "Can not send the message since Wap Push message exceeds permissible length." }, Send(session, new string('x', 120)));
                Assert.DoesNotContain("AT+CMGS", session.ModemLog());
            }
        }
    }
}
