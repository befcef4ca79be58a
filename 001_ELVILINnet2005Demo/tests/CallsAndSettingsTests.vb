''' <summary>
''' Calls, USSD, the modem information window and the miscellaneous settings.
''' </summary>
Public Class CallsAndSettingsTests

    ''' <summary>
    ''' Opening the port comes first because dialling on a closed port fails (see the next test);
    ''' each button reports through exactly one message box.
    ''' </summary>
    <Fact>
    Public Sub DialsThenEndsTheCall()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            objSession.Main.txtPhoneNo.Text = "+15550123"
            Assert.Equal({"Call dialled successfully."}, objSession.Click(objSession.Main.btnDialCall))
            Assert.Equal({"Call ended successfully."}, objSession.Click(objSession.Main.btnEndCall))
            ' WaitForModem polls the log for up to five seconds, and the joined string proves the
            ' dial command, with its trailing semicolon, came directly before the hang-up.
            Assert.Contains("ATD+15550123;" & vbLf & "ATH" & vbLf, objSession.WaitForModem("ATH"))
        End Using
    End Sub

    <Fact>
    Public Sub DialOnAPortThatIsNotOpenShowsTheError()
        Using objSession As New DemoSession
            objSession.Main.txtPhoneNo.Text = "+15550123"
            ' With no btnOpen click the library's own text comes back, prefixed with "Error: " by
            ' the demo.
            Assert.Equal({"Error: The COM port is not open."}, objSession.Click(objSession.Main.btnDialCall))
        End Using
    End Sub

    <Fact>
    Public Sub UssdShowsTheNetworkAnswerForAKnownCode()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            ' The padded code still gets the known answer, so the surrounding spaces must not
            ' reach the modem's lookup.
            objSession.Main.txtUSSD.Text = " *100# "
            Assert.Equal({"Your balance is 10.00"}, objSession.Click(objSession.Main.btnUSSD))
            ' An unknown code gets the modem's error and an empty answer.
            objSession.Main.txtUSSD.Text = "*999#"
            Assert.Equal({""}, objSession.Click(objSession.Main.btnUSSD))
            ' The failure is read from the shared default instance frmMain.objSMS, and it names
            ' both the modem's reply and the exact command sent.
            Assert.Equal("The modem answered +CME ERROR: 100 to AT+CUSD=1,""*999#"".", frmMain.objSMS.ErrorDescription)
        End Using
    End Sub

    <Fact>
    Public Sub ModemInformationFillsItsWindowAndGivesControlBack()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            objSession.Click(objSession.Main.btnModemInformation)
            ' The button disables the main window while the info window is open; the window's
            ' FormClosed handler enables it again.
            Assert.False(objSession.Main.Enabled)
            Dim frmInfo As frmModemInfo = DemoSession.Window(Of frmModemInfo)()
            With frmInfo
                ' All nine boxes are compared in one array, so a single failure shows every field
                ' at once; the values are what the modem answered.
                Assert.Equal({"85", "350000000000017", "001010123456789", "Stand-in Modems", "GSM Stand-in 1", "1.0", "21", "Test Network", "True"}, {.txtBatteryLevel.Text, .txtIMEI.Text, .txtIMSI.Text, .txtManufacturer.Text, .txtModel.Text, .txtFirmware.Text, .txtSignalStrength.Text, .txtNetworkInfo.Text, .txtSMSSupported.Text})
                Assert.Equal("Modem Information", .Text)
                Assert.True(.btnClose.Enabled)
                objSession.Click(.btnClose)
            End With
            ' After Close the form leaves Application.OpenForms, so Window returns Nothing.
            Assert.Null(DemoSession.Window(Of frmModemInfo)())
            Assert.True(objSession.Main.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ModemInformationOnAPortThatIsNotOpenFillsItsWindowAndGivesControlBack()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnModemInformation)
            With DemoSession.Window(Of frmModemInfo)()
                ' With the port closed every field keeps its empty default: zero for the numbers,
                ' blank text, and False for SMS support.
                Assert.Equal({"0", "", "", "", "", "", "0", "", "False"}, {.txtBatteryLevel.Text, .txtIMEI.Text, .txtIMSI.Text, .txtManufacturer.Text, .txtModel.Text, .txtFirmware.Text, .txtSignalStrength.Text, .txtNetworkInfo.Text, .txtSMSSupported.Text})
                Assert.Equal("The COM port is not open.", frmMain.objSMS.ErrorDescription)
                objSession.Click(.btnClose)
            End With
            Assert.True(objSession.Main.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ApplySettingsUnlocksTheSimWithTheRightPinAndGetSettingsReadsThemBack()
        ' Passing a PIN makes the SIM start locked, so commands that need the SIM fail until the
        ' matching PIN is applied.
        Using objSession As New DemoSession("1234")
            With objSession.Main
                objSession.Click(.btnOpen)
                .txtPin.Text = "4321"
                objSession.Click(.btnApplySettings)
                ' The wrong PIN leaves the SIM locked, so reading the settings back fails at the
                ' first query.
                Assert.Equal({"The modem answered +CME ERROR: 11 to AT+CSCA?."}, objSession.Click(.btnRefreshSettings))

                .txtPin.Text = "1234"
                .txtSMSC.Text = "+15550777"
                .txtSMSDelay.Text = "2"
                .txtSMSRetry.Text = "3"
                .txtTimeout.Text = "20"
                objSession.Click(.btnApplySettings)
                ' The boxes are blanked first so that only the refresh, not leftover text, can put
                ' the values back.
                .txtSMSC.Text = "" : .txtSMSDelay.Text = "" : .txtSMSRetry.Text = "" : .txtTimeout.Text = ""
                Assert.Empty(objSession.Click(.btnRefreshSettings))
                Assert.Equal({"+15550777", "2", "3", "20"}, {.txtSMSC.Text, .txtSMSDelay.Text, .txtSMSRetry.Text, .txtTimeout.Text})
                ' The log must still hold the wrong PIN attempt from the first apply, sent before
                ' the service centre number was written.
                Assert.Contains("AT+CPIN=""4321""" & vbLf, objSession.WaitForModem("AT+CSCA=""+15550777"",145"))

                .txtTimeout.Text = ""
                Assert.Equal({"Please enter a number in Timeout, SMS Interval and SMS Retry."}, objSession.Click(.btnApplySettings))
                ' An empty Timeout stops the apply at validation, so the library keeps the 20 set
                ' earlier.
                Assert.Equal(20S, frmMain.objSMS.Timeout)
            End With
        End Using
    End Sub
End Class
