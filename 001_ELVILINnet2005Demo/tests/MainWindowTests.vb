Imports System.Diagnostics

''' <summary>
''' The main window: start, serial port settings, open and close, auto detect, the sample
''' terminal and the log.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub StartsWithTheStandInPortAndTheLibrarySettings()
        Using objSession As New DemoSession
            With objSession.Main
                ' The list holds the "Select Port" entry and then the ports from GSMSMS_PORTS,
                ' which DemoSession set to the single pseudo-terminal; that port is preselected.
                Assert.Equal(New Object() {"Select Port", objSession.Port}, .cboPort.Items.Cast(Of Object).ToArray)
                Assert.Equal(objSession.Port, .cboPort.Text)
                Assert.Equal("9600", .cboBaudRate.Text)
                Assert.Equal("8", .cboDataBits.Text)
                Assert.Equal("None", .cboParity.Text)
                Assert.Equal("1", .cboStopBits.Text)
                Assert.Equal("None", .cboFlowControl.Text)
                Assert.Equal("10", .txtTimeout.Text)
                ' The title carries the library's version as read at run time.
                Assert.Equal("LC SMS VB.net 2005 Demo - Dll Version " & frmMain.objSMS.Version, .Text)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub ChosenSettingsReachTheLibraryAndTheLine()
        Using objSession As New DemoSession
            With objSession.Main
                .cboBaudRate.Text = "19200"
                .cboDataBits.Text = "7"
                .cboParity.Text = "Even"
                .cboStopBits.Text = "2"
                .cboFlowControl.Text = "Xon / Xoff"
                ' Changing the combo boxes reaches the library at once, before any port is open:
                ' data bits and flow control as Short, parity as its letter, and stop bits as a
                ' string.
                Assert.Equal(New Object() {19200, 7S, "E", "2", 2S}, New Object() {frmMain.objSMS.BaudRate, frmMain.objSMS.DataBits, frmMain.objSMS.Parity, frmMain.objSMS.StopBits, frmMain.objSMS.FlowControl})

                Assert.Equal({"Successfully opened the specified COM port."}, objSession.Click(.btnOpen))
                ' stty reads the line settings from outside the program, so the check sees what
                ' the operating system was told rather than what the library reports.
                Dim objStty As Process = Process.Start(New ProcessStartInfo("stty", "-F " & objSession.Port & " -a") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim strLine As String = objStty.StandardOutput.ReadToEnd()
                ' A pseudo-terminal keeps eight data bits and no parity whatever it is told.
                For Each strSetting As String In {"speed 19200 baud", " cstopb ", " ixon ", " ixoff ", "min = 0", "time = 1"}
                    ' Semicolons and line feeds become spaces so flags can be matched with a space
                    ' on each side; this keeps " cstopb " from matching the negated "-cstopb".
                    Assert.Contains(strSetting, strLine.Replace(";", " ").Replace(vbLf, " "))
                Next
            End With
        End Using
    End Sub

    <Fact>
    Public Sub OpensThenClosesThePort()
        Using objSession As New DemoSession
            Assert.Equal({"Successfully opened the specified COM port."}, objSession.Click(objSession.Main.btnOpen))
            ' Opening the port sends a bare AT to the modem.
            Assert.Contains("AT" & vbLf, objSession.WaitForModem("AT"))
            Assert.Equal({"Successfully closed the specified COM port."}, objSession.Click(objSession.Main.btnClose))
            ' A second close on a port that is already closed reports an error instead of
            ' succeeding.
            Assert.Equal({"Error occured while closing the specified COM port."}, objSession.Click(objSession.Main.btnClose))
        End Using
    End Sub

    <Fact>
    Public Sub OpenWithSelectPortChosenShowsTheError()
        Using objSession As New DemoSession
            objSession.Main.cboPort.SelectedIndex = 0
            Dim colMessages As List(Of String) = objSession.Click(objSession.Main.btnOpen)
            ' Index 0 is the "Select Port" entry itself; Single also proves that only one message
            ' box appeared.
            Assert.StartsWith("Error: Can not open Select Port", colMessages.Single)
        End Using
    End Sub

    <Fact>
    Public Sub AutoDetectFindsTheStandInAmongTwoPortsOneSilent()
        Using objSession As New DemoSession(blnSilentPort:=True)
            ' The one message box that auto detect shows is answered Yes; with an empty queue the
            ' session's timer would answer OK.
            objSession.Answers.Enqueue(DialogResult.Yes)
            ' The port where nothing answers is listed first, so the combo starts on it rather
            ' than on the modem's port.
            Assert.NotEqual(objSession.Port, objSession.Main.cboPort.Text)
            Dim colMessages As List(Of String) = objSession.Click(objSession.Main.btnAutoDetectModem)
            Assert.StartsWith("Modem found at " & objSession.Port & ". ", colMessages.Single)
            Assert.Equal(objSession.Port, objSession.Main.cboPort.Text)
            Assert.Equal(objSession.Port, frmMain.objSMS.COMPort)
            ' After the search the button's caption is back to its idle text.
            Assert.Equal("Auto Detect Modem", objSession.Main.btnAutoDetectModem.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TerminalCommandGetsTheModemReplyAppended()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            ' An earlier reply, then the line feed alone that Enter inserts under Mono, then the command.
            objSession.Main.txtTerminal.Text = "AT" & vbCrLf & "AT" & vbCrLf & "OK" & vbLf & "AT+CGMI"
            ' Press calls OnKeyPress directly with the carriage return that Enter produces.
            DemoSession.Press(objSession.Main.txtTerminal, ChrW(13))
            ' Only the last line is sent; the modem echoes it.
            Assert.Equal("AT" & vbCrLf & "AT" & vbCrLf & "OK" & vbLf & "AT+CGMI" & vbCrLf & "AT+CGMI" & vbCrLf & "Stand-in Modems" & vbCrLf & "OK", objSession.Main.txtTerminal.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TerminalCtrlZSendsTheMessageTypedAfterThePrompt()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            objSession.Main.txtTerminal.Text = "AT+CMGS=13"
            objSession.Main.txtTerminal.Focus()
            ' In SendKeys notation "~" is Enter, so the command line is sent and the typed text
            ' lands on the new line after the prompt.
            DemoSession.TypeKeys(objSession.Main.txtTerminal, "~0011000891515510000000AA01C1")
            ' Ctrl+Z, pressed after the typing as a user does, is also the box's own undo.
            DemoSession.TypeKeys(objSession.Main.txtTerminal, "^z")
            ' Expected: the command and its echo, then the typed line after a bare line feed, its
            ' echo, and the modem's +CMGS reply and OK.
            Assert.Equal("AT+CMGS=13" & vbCrLf & "AT+CMGS=13" & vbLf & "0011000891515510000000AA01C1" & vbCrLf & "0011000891515510000000AA01C1" & vbCrLf & "+CMGS: 1" & vbCrLf & "OK", objSession.Main.txtTerminal.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TerminalOnAClosedPortShowsTheError()
        Using objSession As New DemoSession
            objSession.Main.txtTerminal.Text = "AT"
            DemoSession.Press(objSession.Main.txtTerminal, ChrW(13))
            ' Messages is checked whole because Press does not go through Click.
            Assert.Equal({"The COM port is not open."}, objSession.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub GenerateLogWritesTheDialogueToTheLogFile()
        Using objSession As New DemoSession
            Dim strLogFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "lcgsmSMS.log")
            ' The log file sits next to the test binaries and is deleted first, so only this run's
            ' lines are counted.
            File.Delete(strLogFile)
            objSession.Main.chkLog.Checked = True
            objSession.Click(objSession.Main.btnOpen)
            objSession.Main.chkLog.Checked = False
            objSession.Click(objSession.Main.btnClose)
            objSession.Click(objSession.Main.btnOpen)
            Dim strLog As String = File.ReadAllText(strLogFile)
            ' Logging is off again before the close and the second open, so exactly one sent "AT"
            ' line must appear, the one from the first open.
            Assert.Single(strLog.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries), Function(strLine) strLine.EndsWith(" > AT<CR>"))
            ' Replies are logged with control characters written out as <CR> and <LF>.
            Assert.Contains("< AT<CR><CR><LF>OK<CR><LF>", strLog)
        End Using
    End Sub
End Class
