/*
 * These tests check the main window. They cover the port list built from GSMSMS_PORTS and combo
 * box changes reaching the library's static objSMS and the serial line. They also cover open and
 * close messages, auto detect across two ports, the terminal box's Enter and Ctrl+Z handling, and
 * the log file. Each test runs in its own DemoSession, so it gets its own modem program,
 * pseudo-terminal and temporary folder.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace LC_SMS_CS_2005_Demo.Tests
{
    /// <summary>
    /// The main window: start, serial port settings, open and close, auto detect, the sample
    /// terminal and the log.
    /// </summary>
    public class MainWindowTests
    {
        [Fact]
        public void StartsWithTheStandInPortAndTheLibrarySettings()
        {
            using (var session = new DemoSession())
            {
                frmMain main = session.Main;
                // The list holds a "Select Port" item followed by each port in GSMSMS_PORTS. This
                // session lists just one port.
                Assert.Equal(new object[] { "Select Port", session.Port }, main.cboPort.Items.Cast<object>().ToArray());
                Assert.Equal(session.Port, main.cboPort.Text);
                Assert.Equal(new[] { "9600", "8", "None", "1", "None", "10" }, new[] { main.cboBaudRate.Text, main.cboDataBits.Text, main.cboParity.Text, main.cboStopBits.Text, main.cboFlowControl.Text, main.txtTimeout.Text });
                Assert.Equal("LC SMS C# 2005 Demo - Dll Version " + frmMain.objSMS.Version, main.Text);
            }
        }

        [Fact]
        public void ChosenSettingsReachTheLibraryAndTheLine()
        {
            using (var session = new DemoSession())
            {
                frmMain main = session.Main;
                main.cboBaudRate.Text = "19200";
                main.cboDataBits.Text = "7";
                main.cboParity.Text = "Odd";
                main.cboStopBits.Text = "2";
                main.cboFlowControl.Text = "Hardware";
                // The port is not open yet, so changing the combo boxes alone must set the
                // library's properties. Parity comes back as a letter and stop bits as a string.
                Assert.Equal(new object[] { 19200, (short)7, "O", "2", (short)1 }, new object[] { frmMain.objSMS.BaudRate, frmMain.objSMS.DataBits, frmMain.objSMS.Parity, frmMain.objSMS.StopBits, frmMain.objSMS.FlowControl });

                Assert.Equal(new[] { "Successfully opened the specified COM port." }, session.Click(main.btnOpen));
                var stty = Process.Start(new ProcessStartInfo("stty", "-F " + session.Port + " -a") { UseShellExecute = false, RedirectStandardOutput = true });
                // stty separates its fields with "; " and line breaks. Turning both into spaces
                // lets each setting be matched with a space on either side, so " cstopb " cannot
                // match inside "-cstopb".
                string line = stty.StandardOutput.ReadToEnd().Replace(";", " ").Replace("\n", " ");
                // A pseudo-terminal keeps eight data bits and no parity whatever it is told.
                foreach (string setting in new[] { "speed 19200 baud", " cstopb ", " crtscts ", " -ixon ", "min = 0", "time = 1" })
                    Assert.Contains(setting, line);
            }
        }

        [Fact]
        public void OpensThenClosesThePort()
        {
            using (var session = new DemoSession())
            {
                Assert.Equal(new[] { "Successfully opened the specified COM port." }, session.Click(session.Main.btnOpen));
                // Opening the port sends a bare AT to the modem.
                Assert.Contains("AT\n", session.WaitForModem("AT"));
                Assert.Equal(new[] { "Successfully closed the specified COM port." }, session.Click(session.Main.btnClose));
                // The port is already closed, so the second close reports an error.
                Assert.Equal(new[] { "Error occured while closing the specified COM port." }, session.Click(session.Main.btnClose));
            }
        }

        [Fact]
        public void OpenWithSelectPortChosenShowsTheError()
        {
            using (var session = new DemoSession())
            {
                // Index 0 is the "Select Port" item, which is not a real device, so opening it
                // fails with that name in the message.
                session.Main.cboPort.SelectedIndex = 0;
                Assert.StartsWith("Error: Can not open Select Port", session.Click(session.Main.btnOpen).Single());
            }
        }

        [Fact]
        public void AutoDetectFindsTheStandInAmongTwoPortsOneSilent()
        {
            using (var session = new DemoSession(silentPort: true))
            {
                // The silent port is listed first, so it starts selected. The queued Yes answers
                // the single box that auto detect shows.
                session.Answers.Enqueue(DialogResult.Yes);
                Assert.NotEqual(session.Port, session.Main.cboPort.Text);
                Assert.StartsWith("Modem found at " + session.Port + ". ", session.Click(session.Main.btnAutoDetectModem).Single());
                Assert.Equal(session.Port, session.Main.cboPort.Text);
                Assert.Equal(session.Port, frmMain.objSMS.COMPort);
                Assert.Equal("Auto Detect Modem", session.Main.btnAutoDetectModem.Text);
            }
        }

        [Fact]
        public void TerminalCommandGetsTheModemReplyAppended()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                session.Main.txtTerminal.Text = "AT\r\nAT+CGMM";
                // Press raises the box's own key handler with Enter, without typing the character
                // into the text.
                DemoSession.Press(session.Main.txtTerminal, '\r');
                // Only the last line is sent; the modem echoes it.
                Assert.Equal("AT\r\nAT+CGMM\r\nAT+CGMM\r\nGSM Stand-in 1\r\nOK", session.Main.txtTerminal.Text);
            }
        }

        [Fact]
        public void TerminalCtrlZSendsTheMessageTypedAfterThePrompt()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                session.Main.txtTerminal.Text = "AT+CMGS=13";
                session.Main.txtTerminal.Focus();
                DemoSession.TypeKeys(session.Main.txtTerminal, "~0011000891515510000000AA01C1");
                // Ctrl+Z, pressed after the typing as a user does, is also the box's own undo.
                DemoSession.TypeKeys(session.Main.txtTerminal, "^z");
                // The expected text shows the command, the typed line, its echo from the modem and
                // the modem's reply.
                Assert.Equal("AT+CMGS=13\r\nAT+CMGS=13\n0011000891515510000000AA01C1\r\n0011000891515510000000AA01C1\r\n+CMGS: 1\r\nOK", session.Main.txtTerminal.Text);
            }
        }

        [Fact]
        public void TerminalOnAClosedPortShowsTheError()
        {
            using (var session = new DemoSession())
            {
                session.Main.txtTerminal.Text = "AT";
                DemoSession.Press(session.Main.txtTerminal, '\r');
                // Unlike dialling, the terminal shows the library's message without the "Error: "
                // prefix.
                Assert.Equal(new[] { "The COM port is not open." }, session.Messages);
            }
        }

        [Fact]
        public void GenerateLogWritesTheDialogueToTheLogFile()
        {
            using (var session = new DemoSession())
            {
                string logFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "lcgsmSMS.log");
                // The file is deleted first so that only this test's dialogue is in it.
                File.Delete(logFile);
                session.Main.chkLog.Checked = true;
                session.Click(session.Main.btnOpen);
                session.Main.chkLog.Checked = false;
                session.Click(session.Main.btnClose);
                session.Click(session.Main.btnOpen);
                string log = File.ReadAllText(logFile);
                // Logging is on only for the first open. Exactly one sent AT line is therefore
                // logged, even though the port was opened twice.
                Assert.Single(log.Split(new[] { "\r\n" }, StringSplitOptions.RemoveEmptyEntries), line => line.EndsWith(" > AT<CR>"));
                // Received text is written with its control characters spelled out as <CR> and
                // <LF>.
                Assert.Contains("< AT<CR><CR><LF>OK<CR><LF>", log);
            }
        }
    }
}
