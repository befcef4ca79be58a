/*
 * Drives the Read SMS and Read Phonebook windows through a DemoSession and checks what they list
 * and report. Each test opens the port and fills the modem first, then opens a window with
 * Click<T> and works on it inside the callback. It compares the window's list with rows flattened
 * by Rows. Timed tests pump the message loop through WaitForRows until the window's own timer has
 * filled the list.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace LC_SMS_CS_2005_Demo.Tests
{
    /// <summary>
    /// The Read SMS and Read Phonebook windows, opened from the main window. The inbox is filled by
    /// sending messages to the stand-in's own number.
    /// </summary>
    public class ReadWindowsTests
    {
        /// <summary>
        /// Asserting success on each send stops a test at the send that failed, rather than at a
        /// later count of rows.
        /// </summary>
        static void SendToSelf(DemoSession session, string text)
        {
            session.Main.txtPhoneNo.Text = "+15550100";
            session.Main.txtMessage.Text = text;
            Assert.StartsWith("Message sent successfully.", session.Click(session.Main.btnSendMsg).Single());
        }

        /// <summary>
        /// Index, message, phone, and with all, time, SMSC and part of each row.
        /// </summary>
        static string[] Rows(ListView list, bool all = false)
        {
            // Joins the kept sub-item texts with '|'. Without all, only indexes 0, 1, 2 and 5
            // stay, so an inbox row reads "1|two|+155|" with an empty part field, and a
            // three-column phonebook row reads "1|Alice|+155".
            return list.Items.Cast<ListViewItem>().Select(item => string.Join("|", item.SubItems.Cast<ListViewItem.ListViewSubItem>().Select(sub => sub.Text).Where((text, column) => all || column < 3 || column == 5))).ToArray();
        }

        static void WaitForRows(ListView list)
        {
            // Polls for up to five seconds, calling DoEvents so the window keeps handling its
            // messages meanwhile; on timeout it returns quietly and the row assertion after it
            // fails.
            DateTime end = DateTime.Now.AddSeconds(5);
            while (list.Items.Count == 0 && DateTime.Now < end)
            {
                Application.DoEvents();
                System.Threading.Thread.Sleep(20);
            }
        }

        [Fact]
        public void ReadsTheSimMessagesWithinTheTrialLimits()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                // Eleven messages put one past the ten whose text is read, so the last row shows
                // what lies beyond them.
                for (int message = 1; message <= 11; message++) SendToSelf(session, "Message " + message);
                session.Click<frmReadSMS>(session.Main.btnReadSMS, window =>
                {
                    Assert.Empty(session.Click(window.btnReadSMS));
                    string[] rows = Rows(window.lvInbox, true);
                    Assert.Equal(11, rows.Length);
                    // With all columns, the first row holds index, text, number, a
                    // dd/dd/dd,dd:dd:dd timestamp with a signed zone, the SMSC address and an
                    // empty part.
                    Assert.Matches(@"^1\|Message 1\|\+155\|\d\d/\d\d/\d\d,\d\d:\d\d:\d\d[+-]\d\d\|\+15550199\|$", rows[0]);
                    // The trial edition reads the text of the first ten messages only.
                    Assert.StartsWith("10|Message 10|", rows[9]);
                    Assert.StartsWith("11||+155|", rows[10]);
                });
                // The main window must be enabled again once the read window's callback has run.
                Assert.True(session.Main.Enabled);
            }
        }

        [Fact]
        public void ReadsAConcatenatedMessageMergedOrInParts()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                // 161 characters with Concatenate become two parts: first 153 x's, the most that
                // fit beside the 7-septet header, then "the end.".
                session.Main.chkConcatenate.Checked = true;
                SendToSelf(session, new string('x', 153) + "the end.");
                SendToSelf(session, "single");
                session.Click<frmReadSMS>(session.Main.btnReadSMS, window =>
                {
                    // Unmerged, each part is its own row marked "1 of 2" or "2 of 2". Merged, they
                    // form one row marked "1,2 of 2", and "single", stored at index 3, becomes row
                    // 2, so the first column counts rows.
                    window.chkInboxConcatenate.Checked = false;
                    session.Click(window.btnReadSMS);
                    Assert.Equal(new[] { "1|" + new string('x', 153) + "|+155|1 of 2", "2|the end.|+155|2 of 2", "3|single|+155|" }, Rows(window.lvInbox));
                    window.chkInboxConcatenate.Checked = true;
                    session.Click(window.btnReadSMS);
                    Assert.Equal(new[] { "1|" + new string('x', 153) + "the end.|+155|1,2 of 2", "2|single|+155|" }, Rows(window.lvInbox));
                });
            }
        }

        [Fact]
        public void PhoneMemoryIsReadOnItsOwn()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                SendToSelf(session, "in the SIM");
                session.Click<frmReadSMS>(session.Main.btnReadSMS, window =>
                {
                    // Index 1 selects phone memory (ME). The own-number messages land only in SIM
                    // memory, so nothing is found, yet the memory selection must still reach the
                    // modem.
                    window.cboMsgMemory.SelectedIndex = 1;
                    Assert.Equal(new[] { "No Messages found." }, session.Click(window.btnReadSMS));
                });
                Assert.Contains("AT+CPMS=\"ME\"", session.WaitForModem("AT+CPMS=\"ME\""));
            }
        }

        [Fact]
        public void DeletesTheCheckedMessagesThenClearsTheMemory()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                foreach (string text in new[] { "one", "two", "three" }) SendToSelf(session, text);
                session.Click<frmReadSMS>(session.Main.btnReadSMS, window =>
                {
                    session.Click(window.btnReadSMS);
                    // Rows 0 and 2 hold "one" and "three", so the deletes go out as AT+CMGD=1 then
                    // AT+CMGD=3, in that order, and "two", stored at index 2, is left as row 1.
                    window.lvInbox.Items[0].Checked = true;
                    window.lvInbox.Items[2].Checked = true;
                    Assert.Equal(new[] { "Deletion of message(s) from Inbox memory completed." }, session.Click(window.btnDeleteSMS));
                    Assert.Contains("AT+CMGD=1\nAT+CMGD=3\n", session.WaitForModem("AT+CMGD=3"));
                    Assert.Equal(new[] { "1|two|+155|" }, Rows(window.lvInbox));

                    Assert.Equal(new[] { "Successfully deleted all messages from Inbox memory." }, session.Click(window.btnClear));
                    Assert.Empty(window.lvInbox.Items);
                    Assert.Equal(new[] { "No Messages found." }, session.Click(window.btnReadSMS));
                });
            }
        }

        [Fact]
        public void TimedReadingFillsTheList()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                SendToSelf(session, "timed");
                session.Click<frmReadSMS>(session.Main.btnReadSMS, window =>
                {
                    // An empty interval is refused with a message and the box unticks itself; with
                    // 1 second the list fills without a click on Read.
                    window.txtInterval.Text = "";
                    window.chkInboxTimer.Checked = true;
                    Assert.Equal("Please enter the interval in whole seconds.", session.Messages.Last());
                    Assert.False(window.chkInboxTimer.Checked);
                    window.txtInterval.Text = "1";
                    window.chkInboxTimer.Checked = true;
                    WaitForRows(window.lvInbox);
                    window.chkInboxTimer.Checked = false;
                    Assert.Equal(new[] { "1|timed|+155|" }, Rows(window.lvInbox));
                });
            }
        }

        [Fact]
        public void ReadingWhileThePortIsClosedShowsTheError()
        {
            using (var session = new DemoSession())
            {
                // btnOpen is never clicked, so the read reports the closed port.
                session.Click<frmReadSMS>(session.Main.btnReadSMS, window =>
                    Assert.Equal(new[] { "The COM port is not open." }, session.Click(window.btnReadSMS)));
            }
        }

        [Fact]
        public void ReadsTheSimPhonebookAndTheDialledCalls()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                session.Main.txtPhoneNo.Text = "+15550123";
                // The modem files the dialled number in its DC book with no name, which the window
                // lists as "1||+155" once memory index 2 is chosen.
                session.Click(session.Main.btnDialCall);
                session.Click<frmReadPhoneBook>(session.Main.btnReadPhonebook, window =>
                {
                    session.Click(window.btnReadPhonebook);
                    Assert.Equal(new[] { "1|Alice|+155", "2|Bob|+155" }, Rows(window.lvPhonebook));
                    window.cboPBMemory.SelectedIndex = 2;
                    session.Click(window.btnReadPhonebook);
                    Assert.Equal(new[] { "1||+155" }, Rows(window.lvPhonebook));
                });
            }
        }

        [Fact]
        public void TimedPhonebookReadingFillsTheList()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                session.Click<frmReadPhoneBook>(session.Main.btnReadPhonebook, window =>
                {
                    window.cboPBMemory.SelectedIndex = 4;
                    // Zero is refused like an empty box; after 1 second the timer fills the list
                    // from memory index 4.
                    window.txtInterval.Text = "0";
                    window.chkPBTimer.Checked = true;
                    Assert.Equal("Please enter the interval in whole seconds.", session.Messages.Last());
                    Assert.False(window.chkPBTimer.Checked);
                    window.txtInterval.Text = "1";
                    window.chkPBTimer.Checked = true;
                    WaitForRows(window.lvPhonebook);
                    window.chkPBTimer.Checked = false;
                    Assert.Equal(new[] { "1|Eve|+155" }, Rows(window.lvPhonebook));
                });
            }
        }

        [Fact]
        public void PhonebookMemoryTheModemRefusesShowsTheError()
        {
            // The modem answers +CME ERROR: 11 to SIM commands only while the SIM is PIN-locked.
            // The window shows that reply with the refused command and leaves the list empty.
            using (var session = new DemoSession("1234"))
            {
                session.Click(session.Main.btnOpen);
                session.Click<frmReadPhoneBook>(session.Main.btnReadPhonebook, window =>
                {
                    Assert.Equal(new[] { "The modem answered +CME ERROR: 11 to AT+CPBS=\"SM\"." }, session.Click(window.btnReadPhonebook));
                    Assert.Empty(window.lvPhonebook.Items);
                });
            }
        }
    }
}
