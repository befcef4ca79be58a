<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReadSMS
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
        Me.components = New System.ComponentModel.Container
        Me.grpInbox = New System.Windows.Forms.GroupBox
        Me.cboMsgMemory = New System.Windows.Forms.ComboBox
        Me.btnDeleteSMS = New System.Windows.Forms.Button
        Me.btnReadSMS = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.lblseconds = New System.Windows.Forms.Label
        Me.txtInterval = New System.Windows.Forms.TextBox
        Me.chkInboxTimer = New System.Windows.Forms.CheckBox
        Me.chkInboxConcatenate = New System.Windows.Forms.CheckBox
        Me.lblMessageMemory = New System.Windows.Forms.Label
        Me.lvInbox = New System.Windows.Forms.ListView
        Me.clIndex = New System.Windows.Forms.ColumnHeader
        Me.clMessage = New System.Windows.Forms.ColumnHeader
        Me.clSendersNo = New System.Windows.Forms.ColumnHeader
        Me.clTime = New System.Windows.Forms.ColumnHeader
        Me.clSMSC = New System.Windows.Forms.ColumnHeader
        Me.clPart = New System.Windows.Forms.ColumnHeader
        Me.tmrReadInbox = New System.Windows.Forms.Timer(Me.components)
        Me.lblTrial = New System.Windows.Forms.Label
        Me.grpInbox.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpInbox
        '
        Me.grpInbox.Controls.Add(Me.cboMsgMemory)
        Me.grpInbox.Controls.Add(Me.btnDeleteSMS)
        Me.grpInbox.Controls.Add(Me.btnReadSMS)
        Me.grpInbox.Controls.Add(Me.btnClear)
        Me.grpInbox.Controls.Add(Me.lblseconds)
        Me.grpInbox.Controls.Add(Me.txtInterval)
        Me.grpInbox.Controls.Add(Me.chkInboxTimer)
        Me.grpInbox.Controls.Add(Me.chkInboxConcatenate)
        Me.grpInbox.Controls.Add(Me.lblMessageMemory)
        Me.grpInbox.Controls.Add(Me.lvInbox)
        Me.grpInbox.Location = New System.Drawing.Point(12, 12)
        Me.grpInbox.Name = "grpInbox"
        Me.grpInbox.Size = New System.Drawing.Size(454, 334)
        Me.grpInbox.TabIndex = 1
        Me.grpInbox.TabStop = False
        Me.grpInbox.Text = "Message Inbox"
        '
        'cboMsgMemory
        '
        Me.cboMsgMemory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMsgMemory.FormattingEnabled = True
        Me.cboMsgMemory.Location = New System.Drawing.Point(111, 208)
        Me.cboMsgMemory.Name = "cboMsgMemory"
        Me.cboMsgMemory.Size = New System.Drawing.Size(121, 21)
        Me.cboMsgMemory.TabIndex = 1
        '
        'btnDeleteSMS
        '
        Me.btnDeleteSMS.Location = New System.Drawing.Point(279, 295)
        Me.btnDeleteSMS.Name = "btnDeleteSMS"
        Me.btnDeleteSMS.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteSMS.TabIndex = 6
        Me.btnDeleteSMS.Text = "Delete"
        Me.btnDeleteSMS.UseVisualStyleBackColor = True
        '
        'btnReadSMS
        '
        Me.btnReadSMS.Location = New System.Drawing.Point(198, 295)
        Me.btnReadSMS.Name = "btnReadSMS"
        Me.btnReadSMS.Size = New System.Drawing.Size(75, 23)
        Me.btnReadSMS.TabIndex = 5
        Me.btnReadSMS.Text = "Read"
        Me.btnReadSMS.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(360, 295)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'lblseconds
        '
        Me.lblseconds.AutoSize = True
        Me.lblseconds.Location = New System.Drawing.Point(161, 266)
        Me.lblseconds.Name = "lblseconds"
        Me.lblseconds.Size = New System.Drawing.Size(47, 13)
        Me.lblseconds.TabIndex = 7
        Me.lblseconds.Text = "seconds"
        '
        'txtInterval
        '
        Me.txtInterval.Location = New System.Drawing.Point(131, 263)
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(24, 20)
        Me.txtInterval.TabIndex = 4
        Me.txtInterval.Text = "5"
        '
        'chkInboxTimer
        '
        Me.chkInboxTimer.AutoSize = True
        Me.chkInboxTimer.Location = New System.Drawing.Point(15, 263)
        Me.chkInboxTimer.Name = "chkInboxTimer"
        Me.chkInboxTimer.Size = New System.Drawing.Size(110, 17)
        Me.chkInboxTimer.TabIndex = 3
        Me.chkInboxTimer.Text = "Read Inbox every"
        Me.chkInboxTimer.UseVisualStyleBackColor = True
        '
        'chkInboxConcatenate
        '
        Me.chkInboxConcatenate.AutoSize = True
        Me.chkInboxConcatenate.Location = New System.Drawing.Point(15, 240)
        Me.chkInboxConcatenate.Name = "chkInboxConcatenate"
        Me.chkInboxConcatenate.Size = New System.Drawing.Size(177, 17)
        Me.chkInboxConcatenate.TabIndex = 2
        Me.chkInboxConcatenate.Text = "Merge Concatenated Messages"
        Me.chkInboxConcatenate.UseVisualStyleBackColor = True
        '
        'lblMessageMemory
        '
        Me.lblMessageMemory.AutoSize = True
        Me.lblMessageMemory.Location = New System.Drawing.Point(12, 211)
        Me.lblMessageMemory.Name = "lblMessageMemory"
        Me.lblMessageMemory.Size = New System.Drawing.Size(93, 13)
        Me.lblMessageMemory.TabIndex = 2
        Me.lblMessageMemory.Text = "Message Memory:"
        '
        'lvInbox
        '
        Me.lvInbox.AllowColumnReorder = True
        Me.lvInbox.CheckBoxes = True
        Me.lvInbox.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clIndex, Me.clMessage, Me.clSendersNo, Me.clTime, Me.clSMSC, Me.clPart})
        Me.lvInbox.FullRowSelect = True
        Me.lvInbox.GridLines = True
        Me.lvInbox.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvInbox.Location = New System.Drawing.Point(15, 19)
        Me.lvInbox.MultiSelect = False
        Me.lvInbox.Name = "lvInbox"
        Me.lvInbox.ShowItemToolTips = True
        Me.lvInbox.Size = New System.Drawing.Size(420, 178)
        Me.lvInbox.TabIndex = 0
        Me.lvInbox.UseCompatibleStateImageBehavior = False
        Me.lvInbox.View = System.Windows.Forms.View.Details
        '
        'clIndex
        '
        Me.clIndex.Text = "Index"
        '
        'clMessage
        '
        Me.clMessage.Text = "Message"
        Me.clMessage.Width = 230
        '
        'clSendersNo
        '
        Me.clSendersNo.Text = "Sender's Phone"
        Me.clSendersNo.Width = 130
        '
        'clTime
        '
        Me.clTime.DisplayIndex = 4
        Me.clTime.Text = "Time"
        Me.clTime.Width = 120
        '
        'clSMSC
        '
        Me.clSMSC.DisplayIndex = 3
        Me.clSMSC.Text = "SMSC"
        Me.clSMSC.Width = 120
        '
        'clPart
        '
        Me.clPart.Text = "Part Info"
        Me.clPart.Width = 120
        '
        'tmrReadInbox
        '
        Me.tmrReadInbox.Interval = 1000
        '
        'lblTrial
        '
        Me.lblTrial.Location = New System.Drawing.Point(12, 349)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(457, 29)
        Me.lblTrial.TabIndex = 2
        Me.lblTrial.Text = "Note: The Trial version of Logiccode GSM SMS allows reading the text of only the " & _
            "first ten SMS from Inbox memory and allows reading of first 4 characters of SMS " & _
            "sender's phone no."
        '
        'frmReadSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(478, 383)
        Me.Controls.Add(Me.lblTrial)
        Me.Controls.Add(Me.grpInbox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReadSMS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Read SMS"
        Me.grpInbox.ResumeLayout(False)
        Me.grpInbox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpInbox As System.Windows.Forms.GroupBox
    Friend WithEvents lvInbox As System.Windows.Forms.ListView
    Friend WithEvents clIndex As System.Windows.Forms.ColumnHeader
    Friend WithEvents clMessage As System.Windows.Forms.ColumnHeader
    Friend WithEvents clSendersNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents clTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents clSMSC As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkInboxConcatenate As System.Windows.Forms.CheckBox
    Friend WithEvents lblMessageMemory As System.Windows.Forms.Label
    Friend WithEvents btnDeleteSMS As System.Windows.Forms.Button
    Friend WithEvents btnReadSMS As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents lblseconds As System.Windows.Forms.Label
    Friend WithEvents txtInterval As System.Windows.Forms.TextBox
    Friend WithEvents chkInboxTimer As System.Windows.Forms.CheckBox
    Friend WithEvents tmrReadInbox As System.Windows.Forms.Timer
    Friend WithEvents cboMsgMemory As System.Windows.Forms.ComboBox
    Friend WithEvents lblTrial As System.Windows.Forms.Label
    Friend WithEvents clPart As System.Windows.Forms.ColumnHeader
End Class
