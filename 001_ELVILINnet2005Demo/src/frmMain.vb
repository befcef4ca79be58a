' A Windows Forms screen that drives one shared GSMSMS object. On load it fills the serial-port,
' encoding, validity and WAP push pickers and selects the entries that match the object's current
' values. Each picker's change handler then writes the choice straight back to that object.
' Buttons open or close the port, send a normal or WAP push message, run USSD, dial or end calls,
' and open further forms. After most calls the form reads ErrorNo and ErrorDescription from the
' same object, so those must be read right after the call they report on.
Imports lcgsmSMS
Imports System.Text
Imports System.IO
Public Class frmMain
    ''' <summary>
    ''' The field is Public Shared, so code outside this form reaches the same instance through
    ''' frmMain.objSMS. It is Nothing until frmMain_Load runs, and every handler here uses it
    ''' without a check.
    ''' </summary>
    Public Shared objSMS As GSMSMS
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lngBaudRate As Int32
        Dim strBaudRate As String
        Dim strData As String
        Dim intPort As Integer
        Dim strComPort As String
        Dim strParity As String
        Dim intDataBits As Int16
        Dim strStopBits As String
        Dim lngCharacterEncoding As Long
        Dim arrExisting() As String
        Dim intCounter As Integer

        ' The object must exist before any combo box gets a selection, because setting
        ' SelectedIndex below fires the change handlers, which write to objSMS. The load-time
        ' selections are therefore also written back to the object.
        objSMS = New GSMSMS
        ' The placeholder takes index 0, so the detected ports start at index 1. Index 0 is the
        ' fallback when the current port is not in the list.
        cboPort.Items.Add("Select Port")
        strData = objSMS.GetAvailableCOMPorts
        ' The port list is treated as comma-separated. An empty string still splits into one empty
        ' element, which adds one blank item.
        arrExisting = strData.Split(",")

        For intPort = 0 To arrExisting.Length - 1
            cboPort.Items.Add(arrExisting(intPort))
        Next
      
        strComPort = objSMS.COMPort

        ' Auto Detect Current Combo Port
        For intPort = 0 To cboPort.Items.Count - 1
            ' This is an exact text match against objSMS.COMPort, and the first match wins.
            If cboPort.Items.Item(intPort).ToString = strComPort Then
                cboPort.SelectedIndex = intPort
                Exit For
            End If
        Next
        ' Selecting index 0 fires cboPort_SelectedIndexChanged, which sets COMPort to the text
        ' "Select Port".
        If cboPort.SelectedIndex = -1 Then cboPort.SelectedIndex = 0


        ' Baud Rate Settings
        With cboBaudRate
            .Items.Add("110")
            .Items.Add("300")
            .Items.Add("1200")
            .Items.Add("2400")
            .Items.Add("4800")
            .Items.Add("9600")
            .Items.Add("19200")
            .Items.Add("38400")
            .Items.Add("57600")
            .Items.Add("115200")
            .Items.Add("230400")
            .Items.Add("460800")
            .Items.Add("921600")
        End With

        ' Auto Detect Current BaudRate in ComboBox
        lngBaudRate = objSMS.BaudRate
        ' The items are strings, so the rate is compared as text. A rate not in the list leaves no
        ' selection, and then the change handler does not run.
        strBaudRate = lngBaudRate.ToString
        For intCounter = 0 To cboBaudRate.Items.Count - 1
            If cboBaudRate.Items.Item(intCounter).ToString = strBaudRate Then
                cboBaudRate.SelectedIndex = intCounter
                Exit For
            End If
        Next

        With cboDataBits
            .Items.Add("5")
            .Items.Add("6")
            .Items.Add("7")
            .Items.Add("8")
        End With

        intDataBits = objSMS.DataBits
        strData = intDataBits.ToString

        ' Auto Detect Current DataBits in ComboBox
        For intCounter = 0 To cboDataBits.Items.Count - 1
            If cboDataBits.Items.Item(intCounter).ToString = strData Then
                cboDataBits.SelectedIndex = intCounter
                Exit For
            End If
        Next

        With cboParity
            .Items.Add("None")
            .Items.Add("Odd")
            .Items.Add("Even")
            .Items.Add("Mark")
            .Items.Add("Space")
        End With

        strParity = objSMS.Parity

        ' Auto Detect Current Parity in ComboBox
        For intCounter = 0 To cboParity.Items.Count - 1
            ' Parity is matched on the first letter of each item against the object's value. For
            ' example, "E" selects "Even". cboParity_SelectedIndexChanged writes back the same
            ' one-letter form.
            If Mid(cboParity.Items.Item(intCounter).ToString, 1, 1) = strParity Then
                cboParity.SelectedIndex = intCounter
                Exit For
            End If
        Next

        With cboStopBits
            .Items.Add("1")
            .Items.Add("1.5")
            .Items.Add("2")
        End With

        strStopBits = objSMS.StopBits

        ' Auto Detect Current StopBits
        For intCounter = 0 To cboStopBits.Items.Count - 1
            ' Stop bits are matched on their text form, so "1.5" matches only if the object
            ' returns exactly that text.
            If cboStopBits.Items.Item(intCounter).ToString = strStopBits Then
                cboStopBits.SelectedIndex = intCounter
                Exit For
            End If
        Next

        With cboFlowControl
            .Items.Add("None")
            .Items.Add("Hardware")
            .Items.Add("Xon / Xoff")
        End With

        ' The item index itself is the FlowControl value, both here and in
        ' cboFlowControl_SelectedIndexChanged. Reordering the three items would change the value
        ' sent to the object.
        cboFlowControl.SelectedIndex = objSMS.FlowControl

        If objSMS.Concatenate = True Then
            chkConcatenate.Checked = True
        Else
            chkConcatenate.Checked = False
        End If

        With cboCharacter
            .Items.Add("7-bit GSM Alphabet")
            .Items.Add("8-bit ANSI")
            .Items.Add("16-bit Unicode(UCS2)")
        End With

        lngCharacterEncoding = objSMS.CharEncoding
        ' The bit width maps to an item: 7 to 0, 8 to 1 and 16 to 2. Any other value leaves no
        ' selection. btnSendMsg_Click holds the reverse mapping, so both must change together.
        Select Case lngCharacterEncoding
            Case 7
                cboCharacter.SelectedIndex = 0
            Case 8
                cboCharacter.SelectedIndex = 1
            Case 16
                cboCharacter.SelectedIndex = 2
        End Select

        txtValidityPeriod.Text = "1"
        With cboValidity
            .Items.Add("Min")
            .Items.Add("Hour")
            .Items.Add("Day")
            .Items.Add("Week")
        End With

        ' This defaults to one Day: "1" plus the first letter of "Day" gives "1D" when a message
        ' is sent.
        cboValidity.SelectedIndex = 2

        txtSMSDelay.Text = objSMS.SMSInterval.ToString
        txtSMSRetry.Text = objSMS.SMSRetry.ToString
        txtTimeout.Text = objSMS.Timeout.ToString
        chkLog.Checked = objSMS.Log

        ' WapPush Parameters
        With cboAction
            .Items.Add("signal-low")
            .Items.Add("signal-medium")
            .Items.Add("signal-high")
        End With

        ' As with flow control, the item index is the WapPushAction value, and btnSendMsg_Click
        ' writes the index back.
        cboAction.SelectedIndex = objSMS.WapPushAction

        txtExpiryTime.Text = "1"

        With cboExpiryTime
            .Items.Add("Hour")
            .Items.Add("Day")
            .Items.Add("Week")
            .Items.Add("Month")
        End With

        ' Hour is the default unit. With "1" it forms "1H", but only when chkExpiryTime is checked
        ' at send time.
        cboExpiryTime.SelectedIndex = 0


        txtWapPushUrl.Text = "http://www.wappush.example"

        btnOpenUnicodeFile.Visible = False
        ' When this changes the button's state, rbNormal_CheckedChanged runs. It selects the 7-bit
        ' item and disables the WAP push group, replacing the encoding chosen from CharEncoding
        ' above.
        rbNormal.Checked = True

        'Display Dll Version in the form title
        Me.Text &= " - Dll Version " & objSMS.Version
    End Sub

    ''' <summary>
    ''' This handler and the other two radio handlers each set the same group of controls. Between
    ''' them they define what each message mode allows.
    ''' </summary>
    Private Sub rbNormal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNormal.CheckedChanged
        btnOpenUnicodeFile.Visible = False
        ' This changes only the combo box. objSMS.CharEncoding is written from the selection when
        ' a message is sent.
        cboCharacter.SelectedIndex = 0
        gbWapPushPara.Enabled = False
        lblEncoding.Enabled = True
        cboCharacter.Enabled = True
        chkConcatenate.Enabled = True
        chkAlert.Enabled = True
    End Sub

    Private Sub rbUnicode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUnicode.CheckedChanged
        btnOpenUnicodeFile.Visible = True
        ' Unicode mode selects the 16-bit item and shows the button that loads message text from a
        ' file.
        cboCharacter.SelectedIndex = 2
        gbWapPushPara.Enabled = False
        lblEncoding.Enabled = True
        cboCharacter.Enabled = True
        chkConcatenate.Enabled = True
        chkAlert.Enabled = True
    End Sub

    Private Sub cboPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPort.SelectedIndexChanged
        ' Each serial-setting handler stores the picked value on objSMS as soon as it is chosen,
        ' before OpenCOMPort is clicked.
        objSMS.COMPort = cboPort.Text
    End Sub

    Private Sub cboBaudRate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBaudRate.SelectedIndexChanged
        ' BaudRate receives the item text and relies on Visual Basic's implicit conversion, as
        ' does DataBits below.
        objSMS.BaudRate = cboBaudRate.Text
    End Sub

    Private Sub cboDataBits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDataBits.SelectedIndexChanged
        objSMS.DataBits = cboDataBits.Text
    End Sub


    Private Sub cboParity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboParity.SelectedIndexChanged
        ' Only the first letter is stored. For example, "Space" becomes "S", which matches how the
        ' load code looks the value up.
        objSMS.Parity = Mid(cboParity.Text, 1, 1)
    End Sub

    Private Sub cboStopBits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStopBits.SelectedIndexChanged
        objSMS.StopBits = cboStopBits.Text
    End Sub


    Private Sub cboFlowControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFlowControl.SelectedIndexChanged
        ' The index is written, not the text.
        objSMS.FlowControl = cboFlowControl.SelectedIndex
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        ' OpenCOMPort returns a Boolean. On False, the reason comes from ErrorDescription.
        If objSMS.OpenCOMPort = True Then
            MessageBox.Show("Successfully opened the specified COM port.", "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Error: " & objSMS.ErrorDescription, "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If objSMS.CloseCOMPort = True Then
            MessageBox.Show("Successfully closed the specified COM port.", "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Error occured while closing the specified COM port.", "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub txtTerminal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTerminal.KeyDown
        ' Under Mono the box's own Ctrl+Z (undo) runs on key down and would take back the typed line
        ' before KeyPress sends it.
        If e.Control And e.KeyCode = Keys.Z Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The text box works as a command line. On Enter (13) or Ctrl+Z (26), the current line is sent
    ''' with that character appended. The box is disabled while the call runs, then re-enabled and
    ''' refocused with the caret at the end.
    ''' </summary>
    Private Sub txtTerminal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTerminal.KeyPress
        Dim arr() As String
        Dim strSetText As String
        Dim strTextLine As String
        txtTerminal.Enabled = False
        If e.KeyChar = ChrW(13) Or e.KeyChar = ChrW(26) Then
            ' The last element after splitting on vbLf is the current line. For example, "ATI" &
            ' vbCrLf & "OK" & vbCrLf & "AT+CSQ" yields "AT+CSQ".
            arr = Split(txtTerminal.Text, vbLf)
            strSetText = arr(UBound(arr))

            ' Send Command
            strTextLine = objSMS.SendCommand(strSetText & e.KeyChar)

            ' Only ErrorNo decides success. An empty reply appends nothing to the box.
            If objSMS.ErrorNo = 0 Then
                If Len(strTextLine) Then
                    txtTerminal.Text = txtTerminal.Text & vbCrLf & strTextLine
                End If
            Else
                MessageBox.Show(objSMS.ErrorDescription, "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        txtTerminal.Enabled = True
        txtTerminal.Focus()
        txtTerminal.SelectionStart = Len(txtTerminal.Text)
    End Sub

    Private Sub btnModemInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModemInformation.Click
        ' This form stays disabled while the info window is open. The window is shown first with a
        ' wait title, each field is then filled by its own query on objSMS, and its close button
        ' is enabled only after the last query.
        Me.Enabled = False
        With New frmModemInfo
            .Show()
            .Text = "Please wait..."
            .txtBatteryLevel.Text = objSMS.BatteryIndicator.ToString
            .txtIMEI.Text = objSMS.IMEI
            .txtIMSI.Text = objSMS.IMSI
            .txtManufacturer.Text = objSMS.Manufacturer
            .txtModel.Text = objSMS.Model
            .txtFirmware.Text = objSMS.Firmware
            .txtSignalStrength.Text = objSMS.SignalStrength.ToString
            .txtNetworkInfo.Text = objSMS.NetworkInfo
            .txtSMSSupported.Text = objSMS.SMSSupported.ToString
            .Text = "Modem Information"
            .btnClose.Enabled = True
        End With
    End Sub

    Private Sub btnOpenUnicodeFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenUnicodeFile.Click
        Dim blnBinary As Boolean
        Dim strFileName As String
        Dim arrbytUnicode() As Byte
        Dim strUnicodeText As String
        Dim binReader As BinaryReader
        Dim unienc As System.Text.UnicodeEncoding

        'Browse for unicode text file
        With OpenFileDialog1
            ' The start folder is built by text replacement on the application folder. If the path
            ' lacks the searched text, Replace leaves it unchanged and "SampleUnicodeTextFiles" is
            ' appended directly to it.
            .InitialDirectory = Replace(My.Application.Info.DirectoryPath, "Visual Basic.net 2005\bin", "Visual basic 6 Unicode\") & "SampleUnicodeTextFiles"
            .DefaultExt = ".txt"
            .Filter = "Text Files (*.txt) | *.txt"
            .FilterIndex = 1
            ' FileName is cleared and the ShowDialog result is not read, so a cancelled dialog is
            ' detected below. Visual Basic's = treats an empty string and Nothing as equal.
            .FileName = Nothing

            .ShowDialog()
        End With

        strUnicodeText = ""
        If OpenFileDialog1.FileName = Nothing Then
            txtMessage.Text = ""
        Else
            strFileName = OpenFileDialog1.FileName


            ' Read unicode text file
            binReader = New BinaryReader(File.OpenRead(strFileName))
            arrbytUnicode = binReader.ReadBytes(binReader.BaseStream.Length)
            binReader.Close()

            If arrbytUnicode.Length > 2 Then
                ' 255 then 254 is the little-endian UTF-16 byte order mark, which matches
                ' UnicodeEncoding's default byte order. Files of two bytes or fewer, or without
                ' this mark, are rejected.
                If arrbytUnicode(0) = 255 And arrbytUnicode(1) = 254 Then blnBinary = True
            End If
            If blnBinary = True Then
                ' Remove FEFF (Unicode start bytes)
                unienc = New UnicodeEncoding
                ' GetString decodes the mark into a leading U+FEFF character, and Substring(1)
                ' drops it. For example, bytes FF FE 41 00 give "A".
                strUnicodeText = unienc.GetString(arrbytUnicode).Substring(1)
            Else
                MessageBox.Show("Invalid unicode text file format!", "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                strUnicodeText = ""
            End If
        End If
        txtMessage.Text = strUnicodeText
    End Sub

    ''' <summary>
    ''' Concatenation, encoding and validity are pushed to objSMS just before sending, so changes
    ''' made in these controls take effect only here. One of two send paths follows, and both share
    ''' the error check at the end.
    ''' </summary>
    Private Sub btnSendMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendMsg.Click
        Dim strReference As String

        ' Concatenation Settings
        If chkConcatenate.Checked = True Then
            objSMS.Concatenate = True
        Else
            objSMS.Concatenate = False
        End If

        ' Character Encoding Settings
        Select Case cboCharacter.SelectedIndex
            Case 0
                ' This is the reverse of the load mapping: item 0 is 7, item 1 is 8 and item 2 is
                ' 16.
                objSMS.CharEncoding = 7
            Case 1
                objSMS.CharEncoding = 8
            Case 2
                objSMS.CharEncoding = 16
        End Select

        ' Validity Period Settings
        objSMS.ValidityPeriod = txtValidityPeriod.Text & Mid(cboValidity.Text, 1, 1)

        If rbWapPush.Checked Then  ' Wap Push Message

            'WAP Push Parameters Settings
            objSMS.WapPushCreatedOn = chkCreatedOn.Checked
            objSMS.WapPushAction = cboAction.SelectedIndex

            If chkExpiryTime.Checked Then
                ' When the box is unchecked, WapPushExpiryTime is not set here and keeps its last
                ' value. For example, "1" and "Month" give "1M".
                objSMS.WapPushExpiryTime = txtExpiryTime.Text & Mid(cboExpiryTime.Text, 1, 1)
            End If

            ' WapPushCheckLength and WapPushSend take no message arguments, so this encode call
            ' must come before them.
            objSMS.WapPushEncode(txtPhoneNo.Text, txtMessage.Text, txtWapPushUrl.Text, chkDeliveryReport.Checked)

            If objSMS.WapPushCheckLength <> True Then
                MessageBox.Show("Can not send the message since Wap Push message exceeds permissible length.", "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            strReference = objSMS.WapPushSend()

        Else ' Normal Message

            strReference = objSMS.SendMessage(txtMessage.Text, txtPhoneNo.Text, chkDeliveryReport.Checked, chkAlert.Checked)

        End If

        ' Success is judged by ErrorNo, not by the returned reference.
        If objSMS.ErrorNo = 0 Then
            MessageBox.Show("Message sent successfully." & vbCrLf & "Message Reference Number: " & strReference, "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(objSMS.ErrorDescription, "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnReadSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadSMS.Click
        Me.Enabled = False
        With New frmReadSMS
            .Show()
        End With
    End Sub

    Private Sub btnRefreshSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshSettings.Click
        txtSMSDelay.Text = objSMS.SMSInterval.ToString
        txtSMSRetry.Text = objSMS.SMSRetry.ToString
        txtTimeout.Text = objSMS.Timeout.ToString
        ' SMSC is filled only here, not at load, so the box is empty until a refresh.
        txtSMSC.Text = objSMS.SMSC

        If objSMS.ErrorNo <> 0 Then MessageBox.Show(objSMS.ErrorDescription, "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Sub btnApplySettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplySettings.Click
        Dim shtDelay, shtRetry, shtTimeout As Short
        ' The three numbers are checked first, so a box that holds no number is reported and
        ' nothing is applied.
        If Not (Short.TryParse(txtSMSDelay.Text, shtDelay) AndAlso Short.TryParse(txtSMSRetry.Text, shtRetry) AndAlso Short.TryParse(txtTimeout.Text, shtTimeout)) Then
            MessageBox.Show("Please enter a number in Timeout, SMS Interval and SMS Retry.", "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' PIN and SMSC are stored as typed. The three numbers are stored only after all of them
        ' parse as Short, so "70000" is refused because it exceeds 32767.
        objSMS.PIN = txtPin.Text
        objSMS.SMSC = txtSMSC.Text
        objSMS.SMSInterval = shtDelay
        objSMS.SMSRetry = shtRetry
        objSMS.Timeout = shtTimeout
    End Sub


    Private Sub txtMessage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMessage.TextChanged
        ' This counts characters, not bytes or message parts.
        txtMsgLength.Text = Len(txtMessage.Text).ToString
    End Sub
    Private Sub rbWapPush_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbWapPush.CheckedChanged
        btnOpenUnicodeFile.Visible = False
        cboCharacter.SelectedIndex = 0
        gbWapPushPara.Enabled = True
        ' WAP push forces the 7-bit item and locks encoding, concatenation and alert. Alert is
        ' read only by SendMessage.
        lblEncoding.Enabled = False
        cboCharacter.Enabled = False
        chkConcatenate.Enabled = False
        chkAlert.Enabled = False
    End Sub

    Private Sub btnUSSD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUSSD.Click
        ' The trimmed code is passed with two zero arguments. The returned string is shown as is,
        ' without an ErrorNo check.
        MessageBox.Show(objSMS.USSD(Trim(txtUSSD.Text), 0, 0), "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub chkLog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLog.CheckedChanged
        objSMS.Log = chkLog.Checked

    End Sub

    Private Sub btnAutoDetectModem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoDetectModem.Click
        ' The count of scanned ports shown in the button caption starts at 0, so the first caption
        ' reads "Scanned 0 out of N ports".
        Dim i As Long
        Dim strResult As String = ""
        Dim blnDetected As Boolean
        Dim lngCounter As Long
        Dim arrExisting() As String

        blnDetected = False

        ' Get Possible Available ports
        arrExisting = objSMS.GetAvailableCOMPorts.Split(",")

        btnAutoDetectModem.Text = "Scanned " & i & " out of " & arrExisting.Length & " ports"

        For lngCounter = 0 To arrExisting.Length - 1
            Me.Text = "Detecting modem on  " & arrExisting(lngCounter)

            ' DoEvents lets the title and caption repaint before DetectModem blocks. It also
            ' processes any other pending input.
            Application.DoEvents()
            ' Each port is probed with the second argument 500. A non-empty result means a modem
            ' answered.
            strResult = objSMS.DetectModem(arrExisting(lngCounter), 500)

            If strResult <> "" Then
                blnDetected = True
                ' Answering No keeps scanning. blnDetected stays True, so the "No Modem" message
                ' is skipped even if no port was chosen.
                If MessageBox.Show("Modem found at " & strResult & ". Is this the modem you intend to use?" & vbCrLf & "Click No to continue searching for another modem.", "LC SMS VB.net DEMO", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' Setting SelectedItem fires cboPort_SelectedIndexChanged, which stores the
                    ' port on objSMS. It matches only if the name is among the items added at
                    ' load.
                    cboPort.SelectedItem = arrExisting(lngCounter)
                    Exit For
                End If
            End If

            i += 1
            btnAutoDetectModem.Text = "Scanned " & i & " out of " & arrExisting.Length & " ports"
        Next

        If blnDetected = False Then MessageBox.Show("No Modem found. Try setting the port manually.", "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' The title is rebuilt from fixed text rather than restored from the load-time title.
        Me.Text = "LC SMS VB.net 2005 Demo - Dll Version " & objSMS.Version
        btnAutoDetectModem.Text = "Auto Detect Modem"
    End Sub

    Private Sub btnDialCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDialCall.Click
        ' DialCall returns a Boolean. On False, the reason comes from ErrorDescription.
        If objSMS.DialCall(txtPhoneNo.Text) = True Then
            MessageBox.Show("Call dialled successfully.", "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Error: " & objSMS.ErrorDescription, "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnEndCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndCall.Click

        ' EndCall reports the same way as DialCall.
        If objSMS.EndCall = True Then
            MessageBox.Show("Call ended successfully.", "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Error: " & objSMS.ErrorDescription, "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnReadPhonebook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadPhonebook.Click
        ' This follows the same pattern as the modem and SMS windows: this form is disabled and
        ' the new form is shown non-modally.
        Me.Enabled = False
        With New frmReadPhoneBook
            .Show()
        End With
    End Sub
End Class
