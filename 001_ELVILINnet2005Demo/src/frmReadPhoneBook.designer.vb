<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReadPhoneBook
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
        Me.cboPBMemory = New System.Windows.Forms.ComboBox
        Me.btnReadPhonebook = New System.Windows.Forms.Button
        Me.lblseconds = New System.Windows.Forms.Label
        Me.txtInterval = New System.Windows.Forms.TextBox
        Me.chkPBTimer = New System.Windows.Forms.CheckBox
        Me.lblPBMemory = New System.Windows.Forms.Label
        Me.lvPhonebook = New System.Windows.Forms.ListView
        Me.clIndex = New System.Windows.Forms.ColumnHeader
        Me.clName = New System.Windows.Forms.ColumnHeader
        Me.clPhone = New System.Windows.Forms.ColumnHeader
        Me.lblTrial = New System.Windows.Forms.Label
        Me.tmrReadPB = New System.Windows.Forms.Timer(Me.components)
        Me.grpInbox.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpInbox
        '
        Me.grpInbox.Controls.Add(Me.cboPBMemory)
        Me.grpInbox.Controls.Add(Me.btnReadPhonebook)
        Me.grpInbox.Controls.Add(Me.lblseconds)
        Me.grpInbox.Controls.Add(Me.txtInterval)
        Me.grpInbox.Controls.Add(Me.chkPBTimer)
        Me.grpInbox.Controls.Add(Me.lblPBMemory)
        Me.grpInbox.Controls.Add(Me.lvPhonebook)
        Me.grpInbox.Location = New System.Drawing.Point(11, 8)
        Me.grpInbox.Name = "grpInbox"
        Me.grpInbox.Size = New System.Drawing.Size(455, 334)
        Me.grpInbox.TabIndex = 2
        Me.grpInbox.TabStop = False
        Me.grpInbox.Text = "Phone Book"
        '
        'cboPBMemory
        '
        Me.cboPBMemory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPBMemory.FormattingEnabled = True
        Me.cboPBMemory.Location = New System.Drawing.Point(123, 243)
        Me.cboPBMemory.Name = "cboPBMemory"
        Me.cboPBMemory.Size = New System.Drawing.Size(121, 21)
        Me.cboPBMemory.TabIndex = 1
        '
        'btnReadPhonebook
        '
        Me.btnReadPhonebook.Location = New System.Drawing.Point(363, 295)
        Me.btnReadPhonebook.Name = "btnReadPhonebook"
        Me.btnReadPhonebook.Size = New System.Drawing.Size(75, 23)
        Me.btnReadPhonebook.TabIndex = 5
        Me.btnReadPhonebook.Text = "Read"
        Me.btnReadPhonebook.UseVisualStyleBackColor = True
        '
        'lblseconds
        '
        Me.lblseconds.AutoSize = True
        Me.lblseconds.Location = New System.Drawing.Point(161, 278)
        Me.lblseconds.Name = "lblseconds"
        Me.lblseconds.Size = New System.Drawing.Size(47, 13)
        Me.lblseconds.TabIndex = 7
        Me.lblseconds.Text = "seconds"
        '
        'txtInterval
        '
        Me.txtInterval.Location = New System.Drawing.Point(131, 275)
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(24, 20)
        Me.txtInterval.TabIndex = 4
        Me.txtInterval.Text = "5"
        '
        'chkPBTimer
        '
        Me.chkPBTimer.AutoSize = True
        Me.chkPBTimer.Location = New System.Drawing.Point(15, 275)
        Me.chkPBTimer.Name = "chkPBTimer"
        Me.chkPBTimer.Size = New System.Drawing.Size(110, 17)
        Me.chkPBTimer.TabIndex = 3
        Me.chkPBTimer.Text = "Read Inbox every"
        Me.chkPBTimer.UseVisualStyleBackColor = True
        '
        'lblPBMemory
        '
        Me.lblPBMemory.AutoSize = True
        Me.lblPBMemory.Location = New System.Drawing.Point(12, 246)
        Me.lblPBMemory.Name = "lblPBMemory"
        Me.lblPBMemory.Size = New System.Drawing.Size(105, 13)
        Me.lblPBMemory.TabIndex = 2
        Me.lblPBMemory.Text = "Phonebook Memory:"
        '
        'lvPhonebook
        '
        Me.lvPhonebook.AllowColumnReorder = True
        Me.lvPhonebook.CheckBoxes = True
        Me.lvPhonebook.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clIndex, Me.clName, Me.clPhone})
        Me.lvPhonebook.FullRowSelect = True
        Me.lvPhonebook.GridLines = True
        Me.lvPhonebook.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvPhonebook.Location = New System.Drawing.Point(15, 19)
        Me.lvPhonebook.MultiSelect = False
        Me.lvPhonebook.Name = "lvPhonebook"
        Me.lvPhonebook.ShowItemToolTips = True
        Me.lvPhonebook.Size = New System.Drawing.Size(423, 212)
        Me.lvPhonebook.TabIndex = 0
        Me.lvPhonebook.UseCompatibleStateImageBehavior = False
        Me.lvPhonebook.View = System.Windows.Forms.View.Details
        '
        'clIndex
        '
        Me.clIndex.Text = "Index"
        '
        'clName
        '
        Me.clName.Text = "Name"
        Me.clName.Width = 230
        '
        'clPhone
        '
        Me.clPhone.Text = "Phone"
        Me.clPhone.Width = 130
        '
        'lblTrial
        '
        Me.lblTrial.Location = New System.Drawing.Point(11, 348)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(454, 30)
        Me.lblTrial.TabIndex = 3
        Me.lblTrial.Text = "Note: The Trial version of Drarotro GSM SMS allows reading the text of only the " & _
            "first ten contacts/callers from phonebook memory and allows reading of first 4 ch" & _
            "aracters of phone no."
        '
        'tmrReadPB
        '
        Me.tmrReadPB.Interval = 1000
        '
        'frmReadPhoneBook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(478, 383)
        Me.Controls.Add(Me.lblTrial)
        Me.Controls.Add(Me.grpInbox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReadPhoneBook"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Read Phone Book"
        Me.grpInbox.ResumeLayout(False)
        Me.grpInbox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpInbox As System.Windows.Forms.GroupBox
    Friend WithEvents cboPBMemory As System.Windows.Forms.ComboBox
    Friend WithEvents btnReadPhonebook As System.Windows.Forms.Button
    Friend WithEvents lblseconds As System.Windows.Forms.Label
    Friend WithEvents txtInterval As System.Windows.Forms.TextBox
    Friend WithEvents chkPBTimer As System.Windows.Forms.CheckBox
    Friend WithEvents lblPBMemory As System.Windows.Forms.Label
    Friend WithEvents lvPhonebook As System.Windows.Forms.ListView
    Friend WithEvents clIndex As System.Windows.Forms.ColumnHeader
    Friend WithEvents clName As System.Windows.Forms.ColumnHeader
    Friend WithEvents clPhone As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblTrial As System.Windows.Forms.Label
    Friend WithEvents tmrReadPB As System.Windows.Forms.Timer
End Class
