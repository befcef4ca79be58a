/*
 * Each test clicks the main window's buttons through its own DemoSession and checks three things:
 * the message boxes the click showed, the fields it filled, and the commands the modem program
 * logged. Commands need an open port, so most tests click btnOpen first. The expected answers,
 * such as the balance text and the modem details, come from the modem program's data file. Some
 * checks read the library's state through the static frmMain.objSMS.
 */
using System.Linq;
using Xunit;

namespace LC_SMS_CS_2005_Demo.Tests
{
    /// <summary>
    /// Calls, USSD, the modem information window and the miscellaneous settings.
    /// </summary>
    public class CallsAndSettingsTests
    {
        [Fact]
        public void DialsThenEndsTheCall()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                session.Main.txtPhoneNo.Text = "5550123";
                Assert.Equal(new[] { "Call dialled successfully." }, session.Click(session.Main.btnDialCall));
                Assert.Equal(new[] { "Call ended successfully." }, session.Click(session.Main.btnEndCall));
                // WaitForModem waits for the hang-up command, and the check then requires the dial
                // command directly before it in the log.
                Assert.Contains("ATD5550123;\nATH\n", session.WaitForModem("ATH"));
            }
        }

        [Fact]
        public void DialOnAPortThatIsNotOpenShowsTheError()
        {
            using (var session = new DemoSession())
            {
                // btnOpen is never clicked, so dialling fails and the library's message is shown
                // with "Error: " in front.
                Assert.Equal(new[] { "Error: The COM port is not open." }, session.Click(session.Main.btnDialCall));
            }
        }

        [Fact]
        public void UssdShowsTheNetworkAnswerForAKnownCode()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                session.Main.txtUSSD.Text = "*100#";
                Assert.Equal(new[] { "Your balance is 10.00" }, session.Click(session.Main.btnUSSD));
                // An unknown code gets the modem's error and an empty answer.
                session.Main.txtUSSD.Text = "*999#";
                // The window still shows a box for a failed code, but it is empty. The modem's
                // error text is left in ErrorDescription.
                Assert.Equal(new[] { "" }, session.Click(session.Main.btnUSSD));
                Assert.Equal("The modem answered +CME ERROR: 100 to AT+CUSD=1,\"*999#\".", frmMain.objSMS.ErrorDescription);
            }
        }

        [Fact]
        public void ModemInformationFillsItsWindowAndGivesControlBack()
        {
            using (var session = new DemoSession())
            {
                session.Click(session.Main.btnOpen);
                session.Click(session.Main.btnModemInformation);
                // The main window stays disabled while the information window is open. Only that
                // window's FormClosed handler enables it again.
                Assert.False(session.Main.Enabled);
                frmModemInfo info = DemoSession.Window<frmModemInfo>();
                Assert.Equal(new[] { "85", "350000000000017", "001010123456789", "Stand-in Modems", "GSM Stand-in 1", "1.0", "21", "Test Network", "True" },
                    new[] { info.txtBatteryLevel.Text, info.txtIMEI.Text, info.txtIMSI.Text, info.txtManufacturer.Text, info.txtModel.Text, info.txtFirmware.Text, info.txtSignalStrength.Text, info.txtNetworkInfo.Text, info.txtSMSSupported.Text });
                Assert.Equal("Modem Information", info.Text);
                // The designer creates btnClose disabled, so an enabled button shows that the main
                // window's handler turned it on after filling the fields.
                Assert.True(info.btnClose.Enabled);
                session.Click(info.btnClose);
                Assert.Null(DemoSession.Window<frmModemInfo>());
                Assert.True(session.Main.Enabled);
            }
        }

        [Fact]
        public void ApplySettingsUnlocksTheSimWithTheRightPinAndGetSettingsReadsThemBack()
        {
            // Passing a PIN makes the modem program start with its SIM locked.
            using (var session = new DemoSession("1234"))
            {
                frmMain main = session.Main;
                session.Click(main.btnOpen);
                main.txtPin.Text = "4321";
                session.Click(main.btnApplySettings);
                // With the wrong PIN applied, the SIM stays locked, so reading the SMSC fails with
                // the modem's error.
                Assert.Equal(new[] { "The modem answered +CME ERROR: 11 to AT+CSCA?." }, session.Click(main.btnRefreshSettings));

                main.txtPin.Text = "1234";
                main.txtSMSC.Text = "+15550777";
                main.txtSMSDelay.Text = "2";
                main.txtSMSRetry.Text = "3";
                main.txtTimeout.Text = "20";
                session.Click(main.btnApplySettings);
                main.txtSMSC.Text = main.txtSMSDelay.Text = main.txtSMSRetry.Text = main.txtTimeout.Text = "";
                // All four boxes are cleared before the refresh, so the values checked next can
                // only have come back from the library and the modem.
                Assert.Empty(session.Click(main.btnRefreshSettings));
                Assert.Equal(new[] { "+15550777", "2", "3", "20" }, new[] { main.txtSMSC.Text, main.txtSMSDelay.Text, main.txtSMSRetry.Text, main.txtTimeout.Text });
                // This waits for the SMSC write, then confirms that the earlier wrong PIN was also
                // sent.
                Assert.Contains("AT+CPIN=\"4321\"\n", session.WaitForModem("AT+CSCA=\"+15550777\",145"));

                main.txtTimeout.Text = "";
                Assert.Equal(new[] { "Please enter a number in Timeout, SMS Interval and SMS Retry." }, session.Click(main.btnApplySettings));
                // The rejected apply leaves the library's Timeout at 20, the value set by the
                // previous apply.
                Assert.Equal(20, frmMain.objSMS.Timeout);
            }
        }
    }
}
