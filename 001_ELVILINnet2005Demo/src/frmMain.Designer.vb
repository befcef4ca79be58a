<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbCOMSettings = New System.Windows.Forms.GroupBox
        Me.btnOpen = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblFlowControl = New System.Windows.Forms.Label
        Me.lblStopBits = New System.Windows.Forms.Label
        Me.lblParity = New System.Windows.Forms.Label
        Me.lblDatabits = New System.Windows.Forms.Label
        Me.lblBaudRate = New System.Windows.Forms.Label
        Me.lblPort = New System.Windows.Forms.Label
        Me.cboFlowControl = New System.Windows.Forms.ComboBox
        Me.cboStopBits = New System.Windows.Forms.ComboBox
        Me.cboParity = New System.Windows.Forms.ComboBox
        Me.cboDataBits = New System.Windows.Forms.ComboBox
        Me.cboBaudRate = New System.Windows.Forms.ComboBox
        Me.cboPort = New System.Windows.Forms.ComboBox
        Me.gbMsgDetail = New System.Windows.Forms.GroupBox
        Me.btnEndCall = New System.Windows.Forms.Button
        Me.btnDialCall = New System.Windows.Forms.Button
        Me.gbWapPushPara = New System.Windows.Forms.GroupBox
        Me.txtWapPushUrl = New System.Windows.Forms.TextBox
        Me.lblWapPushUrl = New System.Windows.Forms.Label
        Me.chkExpiryTime = New System.Windows.Forms.CheckBox
        Me.cboExpiryTime = New System.Windows.Forms.ComboBox
        Me.txtExpiryTime = New System.Windows.Forms.TextBox
        Me.lblAction = New System.Windows.Forms.Label
        Me.cboAction = New System.Windows.Forms.ComboBox
        Me.chkCreatedOn = New System.Windows.Forms.CheckBox
        Me.rbWapPush = New System.Windows.Forms.RadioButton
        Me.btnSendMsg = New System.Windows.Forms.Button
        Me.btnOpenUnicodeFile = New System.Windows.Forms.Button
        Me.rbUnicode = New System.Windows.Forms.RadioButton
        Me.rbNormal = New System.Windows.Forms.RadioButton
        Me.txtMsgLength = New System.Windows.Forms.TextBox
        Me.gbMessageSettings = New System.Windows.Forms.GroupBox
        Me.cboValidity = New System.Windows.Forms.ComboBox
        Me.txtValidityPeriod = New System.Windows.Forms.TextBox
        Me.lblEncoding = New System.Windows.Forms.Label
        Me.cboCharacter = New System.Windows.Forms.ComboBox
        Me.lblValidity = New System.Windows.Forms.Label
        Me.chkConcatenate = New System.Windows.Forms.CheckBox
        Me.chkDeliveryReport = New System.Windows.Forms.CheckBox
        Me.chkAlert = New System.Windows.Forms.CheckBox
        Me.txtPhoneNo = New System.Windows.Forms.TextBox
        Me.lblPhoneNo = New System.Windows.Forms.Label
        Me.txtMessage = New System.Windows.Forms.TextBox
        Me.lblterminal = New System.Windows.Forms.Label
        Me.gbMiscSetting = New System.Windows.Forms.GroupBox
        Me.chkLog = New System.Windows.Forms.CheckBox
        Me.btnApplySettings = New System.Windows.Forms.Button
        Me.btnRefreshSettings = New System.Windows.Forms.Button
        Me.txtTimeout = New System.Windows.Forms.TextBox
        Me.txtSMSRetry = New System.Windows.Forms.TextBox
        Me.txtSMSDelay = New System.Windows.Forms.TextBox
        Me.txtSMSC = New System.Windows.Forms.TextBox
        Me.txtPin = New System.Windows.Forms.TextBox
        Me.lblIntervalRange = New System.Windows.Forms.Label
        Me.lblTimeoutRange = New System.Windows.Forms.Label
        Me.lblTimeout = New System.Windows.Forms.Label
        Me.lblSMSRetry = New System.Windows.Forms.Label
        Me.lblSMSInterval = New System.Windows.Forms.Label
        Me.lblSMSC = New System.Windows.Forms.Label
        Me.lblPIN = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.txtTerminal = New System.Windows.Forms.TextBox
        Me.btnModemInformation = New System.Windows.Forms.Button
        Me.btnReadSMS = New System.Windows.Forms.Button
        Me.txtUSSD = New System.Windows.Forms.TextBox
        Me.lblUSSD = New System.Windows.Forms.Label
        Me.btnUSSD = New System.Windows.Forms.Button
        Me.btnAutoDetectModem = New System.Windows.Forms.Button
        Me.btnReadPhonebook = New System.Windows.Forms.Button
        Me.gbCOMSettings.SuspendLayout()
        Me.gbMsgDetail.SuspendLayout()
        Me.gbWapPushPara.SuspendLayout()
        Me.gbMessageSettings.SuspendLayout()
        Me.gbMiscSetting.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbCOMSettings
        '
        Me.gbCOMSettings.Controls.Add(Me.btnOpen)
        Me.gbCOMSettings.Controls.Add(Me.btnClose)
        Me.gbCOMSettings.Controls.Add(Me.lblFlowControl)
        Me.gbCOMSettings.Controls.Add(Me.lblStopBits)
        Me.gbCOMSettings.Controls.Add(Me.lblParity)
        Me.gbCOMSettings.Controls.Add(Me.lblDatabits)
        Me.gbCOMSettings.Controls.Add(Me.lblBaudRate)
        Me.gbCOMSettings.Controls.Add(Me.lblPort)
        Me.gbCOMSettings.Controls.Add(Me.cboFlowControl)
        Me.gbCOMSettings.Controls.Add(Me.cboStopBits)
        Me.gbCOMSettings.Controls.Add(Me.cboParity)
        Me.gbCOMSettings.Controls.Add(Me.cboDataBits)
        Me.gbCOMSettings.Controls.Add(Me.cboBaudRate)
        Me.gbCOMSettings.Controls.Add(Me.cboPort)
        Me.gbCOMSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCOMSettings.Location = New System.Drawing.Point(12, 12)
        Me.gbCOMSettings.Name = "gbCOMSettings"
        Me.gbCOMSettings.Size = New System.Drawing.Size(228, 217)
        Me.gbCOMSettings.TabIndex = 0
        Me.gbCOMSettings.TabStop = False
        Me.gbCOMSettings.Text = "Serial Port Settings"
        '
        'btnOpen
        '
        Me.btnOpen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.Location = New System.Drawing.Point(83, 181)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(57, 23)
        Me.btnOpen.TabIndex = 13
        Me.btnOpen.Text = "Open"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(155, 181)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(57, 23)
        Me.btnClose.TabIndex = 14
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblFlowControl
        '
        Me.lblFlowControl.AutoSize = True
        Me.lblFlowControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlowControl.Location = New System.Drawing.Point(9, 157)
        Me.lblFlowControl.Name = "lblFlowControl"
        Me.lblFlowControl.Size = New System.Drawing.Size(68, 13)
        Me.lblFlowControl.TabIndex = 11
        Me.lblFlowControl.Text = "Flow Control:"
        '
        'lblStopBits
        '
        Me.lblStopBits.AutoSize = True
        Me.lblStopBits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopBits.Location = New System.Drawing.Point(25, 132)
        Me.lblStopBits.Name = "lblStopBits"
        Me.lblStopBits.Size = New System.Drawing.Size(52, 13)
        Me.lblStopBits.TabIndex = 9
        Me.lblStopBits.Text = "Stop Bits:"
        '
        'lblParity
        '
        Me.lblParity.AutoSize = True
        Me.lblParity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParity.Location = New System.Drawing.Point(41, 103)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(36, 13)
        Me.lblParity.TabIndex = 7
        Me.lblParity.Text = "Parity:"
        '
        'lblDatabits
        '
        Me.lblDatabits.AutoSize = True
        Me.lblDatabits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatabits.Location = New System.Drawing.Point(24, 76)
        Me.lblDatabits.Name = "lblDatabits"
        Me.lblDatabits.Size = New System.Drawing.Size(53, 13)
        Me.lblDatabits.TabIndex = 5
        Me.lblDatabits.Text = "Data Bits:"
        '
        'lblBaudRate
        '
        Me.lblBaudRate.AutoSize = True
        Me.lblBaudRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaudRate.Location = New System.Drawing.Point(16, 49)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(61, 13)
        Me.lblBaudRate.TabIndex = 3
        Me.lblBaudRate.Text = "Baud Rate:"
        '
        'lblPort
        '
        Me.lblPort.AutoSize = True
        Me.lblPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort.Location = New System.Drawing.Point(48, 22)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(29, 13)
        Me.lblPort.TabIndex = 1
        Me.lblPort.Text = "Port:"
        '
        'cboFlowControl
        '
        Me.cboFlowControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFlowControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFlowControl.FormattingEnabled = True
        Me.cboFlowControl.Location = New System.Drawing.Point(83, 154)
        Me.cboFlowControl.Name = "cboFlowControl"
        Me.cboFlowControl.Size = New System.Drawing.Size(129, 21)
        Me.cboFlowControl.TabIndex = 12
        '
        'cboStopBits
        '
        Me.cboStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStopBits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStopBits.FormattingEnabled = True
        Me.cboStopBits.Location = New System.Drawing.Point(83, 127)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(129, 21)
        Me.cboStopBits.TabIndex = 10
        '
        'cboParity
        '
        Me.cboParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParity.FormattingEnabled = True
        Me.cboParity.Location = New System.Drawing.Point(83, 100)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(129, 21)
        Me.cboParity.TabIndex = 8
        '
        'cboDataBits
        '
        Me.cboDataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDataBits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDataBits.FormattingEnabled = True
        Me.cboDataBits.Location = New System.Drawing.Point(83, 73)
        Me.cboDataBits.Name = "cboDataBits"
        Me.cboDataBits.Size = New System.Drawing.Size(129, 21)
        Me.cboDataBits.TabIndex = 6
        '
        'cboBaudRate
        '
        Me.cboBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBaudRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBaudRate.FormattingEnabled = True
        Me.cboBaudRate.Location = New System.Drawing.Point(83, 46)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(129, 21)
        Me.cboBaudRate.TabIndex = 4
        '
        'cboPort
        '
        Me.cboPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPort.FormattingEnabled = True
        Me.cboPort.Location = New System.Drawing.Point(83, 19)
        Me.cboPort.Name = "cboPort"
        Me.cboPort.Size = New System.Drawing.Size(129, 21)
        Me.cboPort.TabIndex = 2
        '
        'gbMsgDetail
        '
        Me.gbMsgDetail.Controls.Add(Me.btnEndCall)
        Me.gbMsgDetail.Controls.Add(Me.btnDialCall)
        Me.gbMsgDetail.Controls.Add(Me.gbWapPushPara)
        Me.gbMsgDetail.Controls.Add(Me.rbWapPush)
        Me.gbMsgDetail.Controls.Add(Me.btnSendMsg)
        Me.gbMsgDetail.Controls.Add(Me.btnOpenUnicodeFile)
        Me.gbMsgDetail.Controls.Add(Me.rbUnicode)
        Me.gbMsgDetail.Controls.Add(Me.rbNormal)
        Me.gbMsgDetail.Controls.Add(Me.txtMsgLength)
        Me.gbMsgDetail.Controls.Add(Me.gbMessageSettings)
        Me.gbMsgDetail.Controls.Add(Me.txtPhoneNo)
        Me.gbMsgDetail.Controls.Add(Me.lblPhoneNo)
        Me.gbMsgDetail.Controls.Add(Me.txtMessage)
        Me.gbMsgDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMsgDetail.Location = New System.Drawing.Point(12, 235)
        Me.gbMsgDetail.Name = "gbMsgDetail"
        Me.gbMsgDetail.Size = New System.Drawing.Size(709, 217)
        Me.gbMsgDetail.TabIndex = 34
        Me.gbMsgDetail.TabStop = False
        Me.gbMsgDetail.Text = "Message Details"
        '
        'btnEndCall
        '
        Me.btnEndCall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEndCall.Location = New System.Drawing.Point(605, 180)
        Me.btnEndCall.Name = "btnEndCall"
        Me.btnEndCall.Size = New System.Drawing.Size(93, 23)
        Me.btnEndCall.TabIndex = 64
        Me.btnEndCall.Text = "End Call"
        Me.btnEndCall.UseVisualStyleBackColor = True
        '
        'btnDialCall
        '
        Me.btnDialCall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDialCall.Location = New System.Drawing.Point(494, 180)
        Me.btnDialCall.Name = "btnDialCall"
        Me.btnDialCall.Size = New System.Drawing.Size(93, 23)
        Me.btnDialCall.TabIndex = 63
        Me.btnDialCall.Text = "Dial Call"
        Me.btnDialCall.UseVisualStyleBackColor = True
        '
        'gbWapPushPara
        '
        Me.gbWapPushPara.Controls.Add(Me.txtWapPushUrl)
        Me.gbWapPushPara.Controls.Add(Me.lblWapPushUrl)
        Me.gbWapPushPara.Controls.Add(Me.chkExpiryTime)
        Me.gbWapPushPara.Controls.Add(Me.cboExpiryTime)
        Me.gbWapPushPara.Controls.Add(Me.txtExpiryTime)
        Me.gbWapPushPara.Controls.Add(Me.lblAction)
        Me.gbWapPushPara.Controls.Add(Me.cboAction)
        Me.gbWapPushPara.Controls.Add(Me.chkCreatedOn)
        Me.gbWapPushPara.Location = New System.Drawing.Point(245, 49)
        Me.gbWapPushPara.Name = "gbWapPushPara"
        Me.gbWapPushPara.Size = New System.Drawing.Size(229, 155)
        Me.gbWapPushPara.TabIndex = 47
        Me.gbWapPushPara.TabStop = False
        Me.gbWapPushPara.Text = "WAP Push Parameters"
        '
        'txtWapPushUrl
        '
        Me.txtWapPushUrl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWapPushUrl.Location = New System.Drawing.Point(61, 20)
        Me.txtWapPushUrl.Name = "txtWapPushUrl"
        Me.txtWapPushUrl.Size = New System.Drawing.Size(151, 20)
        Me.txtWapPushUrl.TabIndex = 49
        '
        'lblWapPushUrl
        '
        Me.lblWapPushUrl.AutoSize = True
        Me.lblWapPushUrl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWapPushUrl.Location = New System.Drawing.Point(11, 23)
        Me.lblWapPushUrl.Name = "lblWapPushUrl"
        Me.lblWapPushUrl.Size = New System.Drawing.Size(32, 13)
        Me.lblWapPushUrl.TabIndex = 48
        Me.lblWapPushUrl.Text = "URL:"
        '
        'chkExpiryTime
        '
        Me.chkExpiryTime.AutoSize = True
        Me.chkExpiryTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExpiryTime.Location = New System.Drawing.Point(14, 123)
        Me.chkExpiryTime.Name = "chkExpiryTime"
        Me.chkExpiryTime.Size = New System.Drawing.Size(57, 17)
        Me.chkExpiryTime.TabIndex = 53
        Me.chkExpiryTime.Text = "Expiry:"
        Me.chkExpiryTime.UseVisualStyleBackColor = True
        '
        'cboExpiryTime
        '
        Me.cboExpiryTime.BackColor = System.Drawing.SystemColors.Window
        Me.cboExpiryTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboExpiryTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExpiryTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboExpiryTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboExpiryTime.Location = New System.Drawing.Point(115, 120)
        Me.cboExpiryTime.Name = "cboExpiryTime"
        Me.cboExpiryTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboExpiryTime.Size = New System.Drawing.Size(97, 21)
        Me.cboExpiryTime.TabIndex = 55
        '
        'txtExpiryTime
        '
        Me.txtExpiryTime.AcceptsReturn = True
        Me.txtExpiryTime.BackColor = System.Drawing.SystemColors.Window
        Me.txtExpiryTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExpiryTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtExpiryTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExpiryTime.Location = New System.Drawing.Point(81, 121)
        Me.txtExpiryTime.MaxLength = 0
        Me.txtExpiryTime.Name = "txtExpiryTime"
        Me.txtExpiryTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExpiryTime.Size = New System.Drawing.Size(34, 20)
        Me.txtExpiryTime.TabIndex = 54
        '
        'lblAction
        '
        Me.lblAction.AutoSize = True
        Me.lblAction.BackColor = System.Drawing.SystemColors.Control
        Me.lblAction.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblAction.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAction.Location = New System.Drawing.Point(11, 49)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAction.Size = New System.Drawing.Size(40, 13)
        Me.lblAction.TabIndex = 50
        Me.lblAction.Text = "Action:"
        '
        'cboAction
        '
        Me.cboAction.BackColor = System.Drawing.SystemColors.Window
        Me.cboAction.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboAction.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAction.Location = New System.Drawing.Point(61, 46)
        Me.cboAction.Name = "cboAction"
        Me.cboAction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAction.Size = New System.Drawing.Size(153, 21)
        Me.cboAction.TabIndex = 51
        '
        'chkCreatedOn
        '
        Me.chkCreatedOn.AutoSize = True
        Me.chkCreatedOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCreatedOn.Location = New System.Drawing.Point(14, 97)
        Me.chkCreatedOn.Name = "chkCreatedOn"
        Me.chkCreatedOn.Size = New System.Drawing.Size(63, 17)
        Me.chkCreatedOn.TabIndex = 52
        Me.chkCreatedOn.Text = "Created"
        Me.chkCreatedOn.UseVisualStyleBackColor = True
        '
        'rbWapPush
        '
        Me.rbWapPush.AutoSize = True
        Me.rbWapPush.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbWapPush.Location = New System.Drawing.Point(245, 21)
        Me.rbWapPush.Name = "rbWapPush"
        Me.rbWapPush.Size = New System.Drawing.Size(121, 17)
        Me.rbWapPush.TabIndex = 37
        Me.rbWapPush.TabStop = True
        Me.rbWapPush.Text = "Wap Push Message"
        Me.rbWapPush.UseVisualStyleBackColor = True
        '
        'btnSendMsg
        '
        Me.btnSendMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendMsg.Location = New System.Drawing.Point(621, 144)
        Me.btnSendMsg.Name = "btnSendMsg"
        Me.btnSendMsg.Size = New System.Drawing.Size(75, 23)
        Me.btnSendMsg.TabIndex = 62
        Me.btnSendMsg.Text = "Send SMS"
        Me.btnSendMsg.UseVisualStyleBackColor = True
        '
        'btnOpenUnicodeFile
        '
        Me.btnOpenUnicodeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenUnicodeFile.Location = New System.Drawing.Point(546, 144)
        Me.btnOpenUnicodeFile.Name = "btnOpenUnicodeFile"
        Me.btnOpenUnicodeFile.Size = New System.Drawing.Size(65, 23)
        Me.btnOpenUnicodeFile.TabIndex = 60
        Me.btnOpenUnicodeFile.Text = "Browse"
        Me.btnOpenUnicodeFile.UseVisualStyleBackColor = True
        '
        'rbUnicode
        '
        Me.rbUnicode.AutoSize = True
        Me.rbUnicode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbUnicode.Location = New System.Drawing.Point(120, 20)
        Me.rbUnicode.Name = "rbUnicode"
        Me.rbUnicode.Size = New System.Drawing.Size(111, 17)
        Me.rbUnicode.TabIndex = 59
        Me.rbUnicode.TabStop = True
        Me.rbUnicode.Text = "Unicode Message"
        Me.rbUnicode.UseVisualStyleBackColor = True
        '
        'rbNormal
        '
        Me.rbNormal.AutoSize = True
        Me.rbNormal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbNormal.Location = New System.Drawing.Point(12, 19)
        Me.rbNormal.Name = "rbNormal"
        Me.rbNormal.Size = New System.Drawing.Size(103, 17)
        Me.rbNormal.TabIndex = 35
        Me.rbNormal.TabStop = True
        Me.rbNormal.Text = "7/8 Bit Message"
        Me.rbNormal.UseVisualStyleBackColor = True
        '
        'txtMsgLength
        '
        Me.txtMsgLength.AcceptsReturn = True
        Me.txtMsgLength.BackColor = System.Drawing.SystemColors.Window
        Me.txtMsgLength.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMsgLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtMsgLength.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsgLength.Location = New System.Drawing.Point(493, 146)
        Me.txtMsgLength.MaxLength = 0
        Me.txtMsgLength.Name = "txtMsgLength"
        Me.txtMsgLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMsgLength.Size = New System.Drawing.Size(45, 20)
        Me.txtMsgLength.TabIndex = 61
        '
        'gbMessageSettings
        '
        Me.gbMessageSettings.Controls.Add(Me.cboValidity)
        Me.gbMessageSettings.Controls.Add(Me.txtValidityPeriod)
        Me.gbMessageSettings.Controls.Add(Me.lblEncoding)
        Me.gbMessageSettings.Controls.Add(Me.cboCharacter)
        Me.gbMessageSettings.Controls.Add(Me.lblValidity)
        Me.gbMessageSettings.Controls.Add(Me.chkConcatenate)
        Me.gbMessageSettings.Controls.Add(Me.chkDeliveryReport)
        Me.gbMessageSettings.Controls.Add(Me.chkAlert)
        Me.gbMessageSettings.Location = New System.Drawing.Point(11, 49)
        Me.gbMessageSettings.Name = "gbMessageSettings"
        Me.gbMessageSettings.Size = New System.Drawing.Size(218, 155)
        Me.gbMessageSettings.TabIndex = 38
        Me.gbMessageSettings.TabStop = False
        Me.gbMessageSettings.Text = "Message Settings"
        '
        'cboValidity
        '
        Me.cboValidity.BackColor = System.Drawing.SystemColors.Window
        Me.cboValidity.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboValidity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboValidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboValidity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboValidity.Location = New System.Drawing.Point(122, 123)
        Me.cboValidity.Name = "cboValidity"
        Me.cboValidity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboValidity.Size = New System.Drawing.Size(85, 21)
        Me.cboValidity.TabIndex = 46
        '
        'txtValidityPeriod
        '
        Me.txtValidityPeriod.AcceptsReturn = True
        Me.txtValidityPeriod.BackColor = System.Drawing.SystemColors.Window
        Me.txtValidityPeriod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValidityPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtValidityPeriod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtValidityPeriod.Location = New System.Drawing.Point(91, 124)
        Me.txtValidityPeriod.MaxLength = 0
        Me.txtValidityPeriod.Name = "txtValidityPeriod"
        Me.txtValidityPeriod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtValidityPeriod.Size = New System.Drawing.Size(32, 20)
        Me.txtValidityPeriod.TabIndex = 45
        '
        'lblEncoding
        '
        Me.lblEncoding.AutoSize = True
        Me.lblEncoding.BackColor = System.Drawing.SystemColors.Control
        Me.lblEncoding.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEncoding.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblEncoding.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEncoding.Location = New System.Drawing.Point(6, 98)
        Me.lblEncoding.Name = "lblEncoding"
        Me.lblEncoding.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEncoding.Size = New System.Drawing.Size(82, 13)
        Me.lblEncoding.TabIndex = 42
        Me.lblEncoding.Text = "Encoding Type:"
        '
        'cboCharacter
        '
        Me.cboCharacter.BackColor = System.Drawing.SystemColors.Window
        Me.cboCharacter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCharacter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCharacter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cboCharacter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCharacter.Location = New System.Drawing.Point(90, 96)
        Me.cboCharacter.Name = "cboCharacter"
        Me.cboCharacter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCharacter.Size = New System.Drawing.Size(117, 21)
        Me.cboCharacter.TabIndex = 43
        '
        'lblValidity
        '
        Me.lblValidity.BackColor = System.Drawing.SystemColors.Control
        Me.lblValidity.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblValidity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblValidity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblValidity.Location = New System.Drawing.Point(44, 124)
        Me.lblValidity.Name = "lblValidity"
        Me.lblValidity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblValidity.Size = New System.Drawing.Size(53, 17)
        Me.lblValidity.TabIndex = 44
        Me.lblValidity.Text = "Validity:"
        '
        'chkConcatenate
        '
        Me.chkConcatenate.AutoSize = True
        Me.chkConcatenate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConcatenate.Location = New System.Drawing.Point(15, 65)
        Me.chkConcatenate.Name = "chkConcatenate"
        Me.chkConcatenate.Size = New System.Drawing.Size(160, 17)
        Me.chkConcatenate.TabIndex = 41
        Me.chkConcatenate.Text = "Concatenate Long Message"
        Me.chkConcatenate.UseVisualStyleBackColor = True
        '
        'chkDeliveryReport
        '
        Me.chkDeliveryReport.AutoSize = True
        Me.chkDeliveryReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDeliveryReport.Location = New System.Drawing.Point(15, 42)
        Me.chkDeliveryReport.Name = "chkDeliveryReport"
        Me.chkDeliveryReport.Size = New System.Drawing.Size(99, 17)
        Me.chkDeliveryReport.TabIndex = 40
        Me.chkDeliveryReport.Text = "Delivery Report"
        Me.chkDeliveryReport.UseVisualStyleBackColor = True
        '
        'chkAlert
        '
        Me.chkAlert.AutoSize = True
        Me.chkAlert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlert.Location = New System.Drawing.Point(15, 19)
        Me.chkAlert.Name = "chkAlert"
        Me.chkAlert.Size = New System.Drawing.Size(93, 17)
        Me.chkAlert.TabIndex = 39
        Me.chkAlert.Text = "Alert Message"
        Me.chkAlert.UseVisualStyleBackColor = True
        '
        'txtPhoneNo
        '
        Me.txtPhoneNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhoneNo.Location = New System.Drawing.Point(539, 20)
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.txtPhoneNo.Size = New System.Drawing.Size(156, 20)
        Me.txtPhoneNo.TabIndex = 57
        '
        'lblPhoneNo
        '
        Me.lblPhoneNo.AutoSize = True
        Me.lblPhoneNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhoneNo.Location = New System.Drawing.Point(481, 23)
        Me.lblPhoneNo.Name = "lblPhoneNo"
        Me.lblPhoneNo.Size = New System.Drawing.Size(58, 13)
        Me.lblPhoneNo.TabIndex = 56
        Me.lblPhoneNo.Text = "Phone No:"
        '
        'txtMessage
        '
        Me.txtMessage.AcceptsReturn = True
        Me.txtMessage.BackColor = System.Drawing.SystemColors.Window
        Me.txtMessage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtMessage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMessage.Location = New System.Drawing.Point(489, 46)
        Me.txtMessage.MaxLength = 0
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(207, 89)
        Me.txtMessage.TabIndex = 58
        Me.txtMessage.Text = "Enter your Message here..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblterminal
        '
        Me.lblterminal.AutoSize = True
        Me.lblterminal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblterminal.Location = New System.Drawing.Point(492, 12)
        Me.lblterminal.Name = "lblterminal"
        Me.lblterminal.Size = New System.Drawing.Size(104, 13)
        Me.lblterminal.TabIndex = 30
        Me.lblterminal.Text = "Sample Terminal:"
        '
        'gbMiscSetting
        '
        Me.gbMiscSetting.BackColor = System.Drawing.SystemColors.Control
        Me.gbMiscSetting.Controls.Add(Me.chkLog)
        Me.gbMiscSetting.Controls.Add(Me.btnApplySettings)
        Me.gbMiscSetting.Controls.Add(Me.btnRefreshSettings)
        Me.gbMiscSetting.Controls.Add(Me.txtTimeout)
        Me.gbMiscSetting.Controls.Add(Me.txtSMSRetry)
        Me.gbMiscSetting.Controls.Add(Me.txtSMSDelay)
        Me.gbMiscSetting.Controls.Add(Me.txtSMSC)
        Me.gbMiscSetting.Controls.Add(Me.txtPin)
        Me.gbMiscSetting.Controls.Add(Me.lblIntervalRange)
        Me.gbMiscSetting.Controls.Add(Me.lblTimeoutRange)
        Me.gbMiscSetting.Controls.Add(Me.lblTimeout)
        Me.gbMiscSetting.Controls.Add(Me.lblSMSRetry)
        Me.gbMiscSetting.Controls.Add(Me.lblSMSInterval)
        Me.gbMiscSetting.Controls.Add(Me.lblSMSC)
        Me.gbMiscSetting.Controls.Add(Me.lblPIN)
        Me.gbMiscSetting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.gbMiscSetting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbMiscSetting.Location = New System.Drawing.Point(257, 12)
        Me.gbMiscSetting.Name = "gbMiscSetting"
        Me.gbMiscSetting.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.gbMiscSetting.Size = New System.Drawing.Size(229, 217)
        Me.gbMiscSetting.TabIndex = 15
        Me.gbMiscSetting.TabStop = False
        Me.gbMiscSetting.Text = "Miscellaneous Settings"
        '
        'chkLog
        '
        Me.chkLog.AutoSize = True
        Me.chkLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLog.Location = New System.Drawing.Point(22, 193)
        Me.chkLog.Name = "chkLog"
        Me.chkLog.Size = New System.Drawing.Size(91, 17)
        Me.chkLog.TabIndex = 30
        Me.chkLog.Text = "Generate Log"
        Me.chkLog.UseVisualStyleBackColor = True
        '
        'btnApplySettings
        '
        Me.btnApplySettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnApplySettings.Location = New System.Drawing.Point(120, 158)
        Me.btnApplySettings.Name = "btnApplySettings"
        Me.btnApplySettings.Size = New System.Drawing.Size(94, 23)
        Me.btnApplySettings.TabIndex = 29
        Me.btnApplySettings.Text = "Apply Settings"
        Me.btnApplySettings.UseVisualStyleBackColor = True
        '
        'btnRefreshSettings
        '
        Me.btnRefreshSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnRefreshSettings.Location = New System.Drawing.Point(19, 157)
        Me.btnRefreshSettings.Name = "btnRefreshSettings"
        Me.btnRefreshSettings.Size = New System.Drawing.Size(94, 23)
        Me.btnRefreshSettings.TabIndex = 28
        Me.btnRefreshSettings.Text = "Get Settings"
        Me.btnRefreshSettings.UseVisualStyleBackColor = True
        '
        'txtTimeout
        '
        Me.txtTimeout.AcceptsReturn = True
        Me.txtTimeout.BackColor = System.Drawing.SystemColors.Window
        Me.txtTimeout.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtTimeout.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTimeout.Location = New System.Drawing.Point(87, 73)
        Me.txtTimeout.MaxLength = 0
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTimeout.Size = New System.Drawing.Size(41, 20)
        Me.txtTimeout.TabIndex = 21
        '
        'txtSMSRetry
        '
        Me.txtSMSRetry.AcceptsReturn = True
        Me.txtSMSRetry.BackColor = System.Drawing.SystemColors.Window
        Me.txtSMSRetry.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSMSRetry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtSMSRetry.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSMSRetry.Location = New System.Drawing.Point(87, 125)
        Me.txtSMSRetry.MaxLength = 0
        Me.txtSMSRetry.Name = "txtSMSRetry"
        Me.txtSMSRetry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSMSRetry.Size = New System.Drawing.Size(41, 20)
        Me.txtSMSRetry.TabIndex = 27
        '
        'txtSMSDelay
        '
        Me.txtSMSDelay.AcceptsReturn = True
        Me.txtSMSDelay.BackColor = System.Drawing.SystemColors.Window
        Me.txtSMSDelay.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSMSDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtSMSDelay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSMSDelay.Location = New System.Drawing.Point(87, 99)
        Me.txtSMSDelay.MaxLength = 0
        Me.txtSMSDelay.Name = "txtSMSDelay"
        Me.txtSMSDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSMSDelay.Size = New System.Drawing.Size(41, 20)
        Me.txtSMSDelay.TabIndex = 24
        '
        'txtSMSC
        '
        Me.txtSMSC.AcceptsReturn = True
        Me.txtSMSC.BackColor = System.Drawing.SystemColors.Window
        Me.txtSMSC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSMSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtSMSC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSMSC.Location = New System.Drawing.Point(87, 48)
        Me.txtSMSC.MaxLength = 0
        Me.txtSMSC.Name = "txtSMSC"
        Me.txtSMSC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSMSC.Size = New System.Drawing.Size(126, 20)
        Me.txtSMSC.TabIndex = 19
        '
        'txtPin
        '
        Me.txtPin.AcceptsReturn = True
        Me.txtPin.BackColor = System.Drawing.SystemColors.Window
        Me.txtPin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtPin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPin.Location = New System.Drawing.Point(87, 21)
        Me.txtPin.MaxLength = 0
        Me.txtPin.Name = "txtPin"
        Me.txtPin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPin.Size = New System.Drawing.Size(65, 20)
        Me.txtPin.TabIndex = 17
        '
        'lblIntervalRange
        '
        Me.lblIntervalRange.BackColor = System.Drawing.SystemColors.Control
        Me.lblIntervalRange.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIntervalRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblIntervalRange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIntervalRange.Location = New System.Drawing.Point(133, 100)
        Me.lblIntervalRange.Name = "lblIntervalRange"
        Me.lblIntervalRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIntervalRange.Size = New System.Drawing.Size(64, 17)
        Me.lblIntervalRange.TabIndex = 25
        Me.lblIntervalRange.Text = "(0 - 60 sec)"
        '
        'lblTimeoutRange
        '
        Me.lblTimeoutRange.BackColor = System.Drawing.SystemColors.Control
        Me.lblTimeoutRange.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTimeoutRange.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblTimeoutRange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTimeoutRange.Location = New System.Drawing.Point(132, 73)
        Me.lblTimeoutRange.Name = "lblTimeoutRange"
        Me.lblTimeoutRange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTimeoutRange.Size = New System.Drawing.Size(57, 17)
        Me.lblTimeoutRange.TabIndex = 22
        Me.lblTimeoutRange.Text = "(1- 60 sec)"
        '
        'lblTimeout
        '
        Me.lblTimeout.BackColor = System.Drawing.SystemColors.Control
        Me.lblTimeout.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblTimeout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTimeout.Location = New System.Drawing.Point(15, 75)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTimeout.Size = New System.Drawing.Size(65, 17)
        Me.lblTimeout.TabIndex = 20
        Me.lblTimeout.Text = "Timeout:"
        Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSMSRetry
        '
        Me.lblSMSRetry.BackColor = System.Drawing.SystemColors.Control
        Me.lblSMSRetry.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSMSRetry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSMSRetry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSMSRetry.Location = New System.Drawing.Point(15, 127)
        Me.lblSMSRetry.Name = "lblSMSRetry"
        Me.lblSMSRetry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSMSRetry.Size = New System.Drawing.Size(65, 17)
        Me.lblSMSRetry.TabIndex = 26
        Me.lblSMSRetry.Text = "SMS Retry:"
        Me.lblSMSRetry.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSMSInterval
        '
        Me.lblSMSInterval.BackColor = System.Drawing.SystemColors.Control
        Me.lblSMSInterval.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSMSInterval.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSMSInterval.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSMSInterval.Location = New System.Drawing.Point(6, 102)
        Me.lblSMSInterval.Name = "lblSMSInterval"
        Me.lblSMSInterval.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSMSInterval.Size = New System.Drawing.Size(75, 17)
        Me.lblSMSInterval.TabIndex = 23
        Me.lblSMSInterval.Text = "SMS Interval:"
        Me.lblSMSInterval.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSMSC
        '
        Me.lblSMSC.BackColor = System.Drawing.SystemColors.Control
        Me.lblSMSC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSMSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblSMSC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSMSC.Location = New System.Drawing.Point(31, 50)
        Me.lblSMSC.Name = "lblSMSC"
        Me.lblSMSC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSMSC.Size = New System.Drawing.Size(49, 17)
        Me.lblSMSC.TabIndex = 18
        Me.lblSMSC.Text = "SMSC:"
        Me.lblSMSC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPIN
        '
        Me.lblPIN.BackColor = System.Drawing.SystemColors.Control
        Me.lblPIN.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPIN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPIN.Location = New System.Drawing.Point(30, 22)
        Me.lblPIN.Name = "lblPIN"
        Me.lblPIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPIN.Size = New System.Drawing.Size(49, 17)
        Me.lblPIN.TabIndex = 16
        Me.lblPIN.Text = "PIN:"
        Me.lblPIN.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "ofdUnicode"
        '
        'txtTerminal
        '
        Me.txtTerminal.AcceptsReturn = True
        Me.txtTerminal.BackColor = System.Drawing.SystemColors.Window
        Me.txtTerminal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTerminal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtTerminal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTerminal.Location = New System.Drawing.Point(496, 31)
        Me.txtTerminal.MaxLength = 0
        Me.txtTerminal.Multiline = True
        Me.txtTerminal.Name = "txtTerminal"
        Me.txtTerminal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTerminal.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTerminal.Size = New System.Drawing.Size(225, 88)
        Me.txtTerminal.TabIndex = 30
        '
        'btnModemInformation
        '
        Me.btnModemInformation.Location = New System.Drawing.Point(497, 176)
        Me.btnModemInformation.Name = "btnModemInformation"
        Me.btnModemInformation.Size = New System.Drawing.Size(223, 21)
        Me.btnModemInformation.TabIndex = 32
        Me.btnModemInformation.Text = "Get Modem Information"
        Me.btnModemInformation.UseVisualStyleBackColor = True
        '
        'btnReadSMS
        '
        Me.btnReadSMS.Location = New System.Drawing.Point(497, 127)
        Me.btnReadSMS.Name = "btnReadSMS"
        Me.btnReadSMS.Size = New System.Drawing.Size(107, 21)
        Me.btnReadSMS.TabIndex = 31
        Me.btnReadSMS.Text = "Read SMS"
        Me.btnReadSMS.UseVisualStyleBackColor = True
        '
        'txtUSSD
        '
        Me.txtUSSD.AcceptsReturn = True
        Me.txtUSSD.BackColor = System.Drawing.SystemColors.Window
        Me.txtUSSD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUSSD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtUSSD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUSSD.Location = New System.Drawing.Point(543, 207)
        Me.txtUSSD.MaxLength = 0
        Me.txtUSSD.Name = "txtUSSD"
        Me.txtUSSD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUSSD.Size = New System.Drawing.Size(77, 20)
        Me.txtUSSD.TabIndex = 30
        '
        'lblUSSD
        '
        Me.lblUSSD.AutoSize = True
        Me.lblUSSD.BackColor = System.Drawing.SystemColors.Control
        Me.lblUSSD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUSSD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblUSSD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUSSD.Location = New System.Drawing.Point(498, 210)
        Me.lblUSSD.Name = "lblUSSD"
        Me.lblUSSD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUSSD.Size = New System.Drawing.Size(40, 13)
        Me.lblUSSD.TabIndex = 35
        Me.lblUSSD.Text = "USSD:"
        Me.lblUSSD.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnUSSD
        '
        Me.btnUSSD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnUSSD.Location = New System.Drawing.Point(626, 205)
        Me.btnUSSD.Name = "btnUSSD"
        Me.btnUSSD.Size = New System.Drawing.Size(94, 24)
        Me.btnUSSD.TabIndex = 31
        Me.btnUSSD.Text = "Dial USSD"
        Me.btnUSSD.UseVisualStyleBackColor = True
        '
        'btnAutoDetectModem
        '
        Me.btnAutoDetectModem.Location = New System.Drawing.Point(497, 152)
        Me.btnAutoDetectModem.Name = "btnAutoDetectModem"
        Me.btnAutoDetectModem.Size = New System.Drawing.Size(223, 21)
        Me.btnAutoDetectModem.TabIndex = 36
        Me.btnAutoDetectModem.Text = "Auto Detect Modem"
        Me.btnAutoDetectModem.UseVisualStyleBackColor = True
        '
        'btnReadPhonebook
        '
        Me.btnReadPhonebook.Location = New System.Drawing.Point(614, 127)
        Me.btnReadPhonebook.Name = "btnReadPhonebook"
        Me.btnReadPhonebook.Size = New System.Drawing.Size(107, 21)
        Me.btnReadPhonebook.TabIndex = 37
        Me.btnReadPhonebook.Text = "Read Phonebook"
        Me.btnReadPhonebook.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 465)
        Me.Controls.Add(Me.btnReadPhonebook)
        Me.Controls.Add(Me.btnAutoDetectModem)
        Me.Controls.Add(Me.btnUSSD)
        Me.Controls.Add(Me.txtUSSD)
        Me.Controls.Add(Me.lblUSSD)
        Me.Controls.Add(Me.btnReadSMS)
        Me.Controls.Add(Me.btnModemInformation)
        Me.Controls.Add(Me.txtTerminal)
        Me.Controls.Add(Me.gbMiscSetting)
        Me.Controls.Add(Me.lblterminal)
        Me.Controls.Add(Me.gbMsgDetail)
        Me.Controls.Add(Me.gbCOMSettings)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LC SMS VB.net 2005 Demo"
        Me.gbCOMSettings.ResumeLayout(False)
        Me.gbCOMSettings.PerformLayout()
        Me.gbMsgDetail.ResumeLayout(False)
        Me.gbMsgDetail.PerformLayout()
        Me.gbWapPushPara.ResumeLayout(False)
        Me.gbWapPushPara.PerformLayout()
        Me.gbMessageSettings.ResumeLayout(False)
        Me.gbMessageSettings.PerformLayout()
        Me.gbMiscSetting.ResumeLayout(False)
        Me.gbMiscSetting.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbCOMSettings As System.Windows.Forms.GroupBox
    Friend WithEvents cboPort As System.Windows.Forms.ComboBox
    Friend WithEvents gbMsgDetail As System.Windows.Forms.GroupBox
    Friend WithEvents cboFlowControl As System.Windows.Forms.ComboBox
    Friend WithEvents cboStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents cboParity As System.Windows.Forms.ComboBox
    Friend WithEvents cboDataBits As System.Windows.Forms.ComboBox
    Friend WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblFlowControl As System.Windows.Forms.Label
    Friend WithEvents lblStopBits As System.Windows.Forms.Label
    Friend WithEvents lblParity As System.Windows.Forms.Label
    Friend WithEvents lblDatabits As System.Windows.Forms.Label
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents lblterminal As System.Windows.Forms.Label
    Friend WithEvents txtPhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents lblPhoneNo As System.Windows.Forms.Label
    Friend WithEvents gbMessageSettings As System.Windows.Forms.GroupBox
    Friend WithEvents chkConcatenate As System.Windows.Forms.CheckBox
    Friend WithEvents chkDeliveryReport As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlert As System.Windows.Forms.CheckBox
    Public WithEvents gbMiscSetting As System.Windows.Forms.GroupBox
    Public WithEvents txtTimeout As System.Windows.Forms.TextBox
    Public WithEvents txtSMSRetry As System.Windows.Forms.TextBox
    Public WithEvents txtSMSDelay As System.Windows.Forms.TextBox
    Public WithEvents txtSMSC As System.Windows.Forms.TextBox
    Public WithEvents txtPin As System.Windows.Forms.TextBox
    Public WithEvents lblIntervalRange As System.Windows.Forms.Label
    Public WithEvents lblTimeoutRange As System.Windows.Forms.Label
    Public WithEvents lblTimeout As System.Windows.Forms.Label
    Public WithEvents lblSMSRetry As System.Windows.Forms.Label
    Public WithEvents lblSMSInterval As System.Windows.Forms.Label
    Public WithEvents lblSMSC As System.Windows.Forms.Label
    Public WithEvents lblPIN As System.Windows.Forms.Label
    Public WithEvents txtMsgLength As System.Windows.Forms.TextBox
    Public WithEvents txtMessage As System.Windows.Forms.TextBox
    Public WithEvents cboValidity As System.Windows.Forms.ComboBox
    Public WithEvents txtValidityPeriod As System.Windows.Forms.TextBox
    Public WithEvents lblEncoding As System.Windows.Forms.Label
    Public WithEvents cboCharacter As System.Windows.Forms.ComboBox
    Public WithEvents lblValidity As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents txtTerminal As System.Windows.Forms.TextBox
    Friend WithEvents rbUnicode As System.Windows.Forms.RadioButton
    Friend WithEvents rbNormal As System.Windows.Forms.RadioButton
    Friend WithEvents btnModemInformation As System.Windows.Forms.Button
    Friend WithEvents btnSendMsg As System.Windows.Forms.Button
    Friend WithEvents btnOpenUnicodeFile As System.Windows.Forms.Button
    Friend WithEvents btnApplySettings As System.Windows.Forms.Button
    Friend WithEvents btnRefreshSettings As System.Windows.Forms.Button
    Friend WithEvents btnReadSMS As System.Windows.Forms.Button
    Friend WithEvents rbWapPush As System.Windows.Forms.RadioButton
    Friend WithEvents gbWapPushPara As System.Windows.Forms.GroupBox
    Friend WithEvents txtWapPushUrl As System.Windows.Forms.TextBox
    Friend WithEvents lblWapPushUrl As System.Windows.Forms.Label
    Friend WithEvents chkExpiryTime As System.Windows.Forms.CheckBox
    Public WithEvents cboExpiryTime As System.Windows.Forms.ComboBox
    Public WithEvents txtExpiryTime As System.Windows.Forms.TextBox
    Public WithEvents lblAction As System.Windows.Forms.Label
    Public WithEvents cboAction As System.Windows.Forms.ComboBox
    Friend WithEvents chkCreatedOn As System.Windows.Forms.CheckBox
    Public WithEvents txtUSSD As System.Windows.Forms.TextBox
    Public WithEvents lblUSSD As System.Windows.Forms.Label
    Friend WithEvents btnUSSD As System.Windows.Forms.Button
    Friend WithEvents chkLog As System.Windows.Forms.CheckBox
    Friend WithEvents btnAutoDetectModem As System.Windows.Forms.Button
    Friend WithEvents btnEndCall As System.Windows.Forms.Button
    Friend WithEvents btnDialCall As System.Windows.Forms.Button
    Friend WithEvents btnReadPhonebook As System.Windows.Forms.Button
End Class
