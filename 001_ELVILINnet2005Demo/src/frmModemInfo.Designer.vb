<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModemInfo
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
        Me.lblBatteryLevel = New System.Windows.Forms.Label
        Me.txtBatteryLevel = New System.Windows.Forms.TextBox
        Me.lblIMEI = New System.Windows.Forms.Label
        Me.txtIMEI = New System.Windows.Forms.TextBox
        Me.lblIMSI = New System.Windows.Forms.Label
        Me.txtIMSI = New System.Windows.Forms.TextBox
        Me.lblManufacturer = New System.Windows.Forms.Label
        Me.txtManufacturer = New System.Windows.Forms.TextBox
        Me.lblModel = New System.Windows.Forms.Label
        Me.txtModel = New System.Windows.Forms.TextBox
        Me.lblFirmware = New System.Windows.Forms.Label
        Me.txtFirmware = New System.Windows.Forms.TextBox
        Me.lblSignalStrength = New System.Windows.Forms.Label
        Me.txtSignalStrength = New System.Windows.Forms.TextBox
        Me.lblNetworkInfo = New System.Windows.Forms.Label
        Me.txtNetworkInfo = New System.Windows.Forms.TextBox
        Me.lblSMSSupported = New System.Windows.Forms.Label
        Me.txtSMSSupported = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblBatteryLevel
        '
        Me.lblBatteryLevel.AutoSize = True
        Me.lblBatteryLevel.Location = New System.Drawing.Point(12, 18)
        Me.lblBatteryLevel.Name = "lblBatteryLevel"
        Me.lblBatteryLevel.TabIndex = 0
        Me.lblBatteryLevel.Text = "Battery Level:"
        '
        'txtBatteryLevel
        '
        Me.txtBatteryLevel.Location = New System.Drawing.Point(110, 15)
        Me.txtBatteryLevel.Name = "txtBatteryLevel"
        Me.txtBatteryLevel.ReadOnly = True
        Me.txtBatteryLevel.Size = New System.Drawing.Size(200, 20)
        Me.txtBatteryLevel.TabIndex = 1
        '
        'lblIMEI
        '
        Me.lblIMEI.AutoSize = True
        Me.lblIMEI.Location = New System.Drawing.Point(12, 44)
        Me.lblIMEI.Name = "lblIMEI"
        Me.lblIMEI.TabIndex = 2
        Me.lblIMEI.Text = "IMEI:"
        '
        'txtIMEI
        '
        Me.txtIMEI.Location = New System.Drawing.Point(110, 41)
        Me.txtIMEI.Name = "txtIMEI"
        Me.txtIMEI.ReadOnly = True
        Me.txtIMEI.Size = New System.Drawing.Size(200, 20)
        Me.txtIMEI.TabIndex = 3
        '
        'lblIMSI
        '
        Me.lblIMSI.AutoSize = True
        Me.lblIMSI.Location = New System.Drawing.Point(12, 70)
        Me.lblIMSI.Name = "lblIMSI"
        Me.lblIMSI.TabIndex = 4
        Me.lblIMSI.Text = "IMSI:"
        '
        'txtIMSI
        '
        Me.txtIMSI.Location = New System.Drawing.Point(110, 67)
        Me.txtIMSI.Name = "txtIMSI"
        Me.txtIMSI.ReadOnly = True
        Me.txtIMSI.Size = New System.Drawing.Size(200, 20)
        Me.txtIMSI.TabIndex = 5
        '
        'lblManufacturer
        '
        Me.lblManufacturer.AutoSize = True
        Me.lblManufacturer.Location = New System.Drawing.Point(12, 96)
        Me.lblManufacturer.Name = "lblManufacturer"
        Me.lblManufacturer.TabIndex = 6
        Me.lblManufacturer.Text = "Manufacturer:"
        '
        'txtManufacturer
        '
        Me.txtManufacturer.Location = New System.Drawing.Point(110, 93)
        Me.txtManufacturer.Name = "txtManufacturer"
        Me.txtManufacturer.ReadOnly = True
        Me.txtManufacturer.Size = New System.Drawing.Size(200, 20)
        Me.txtManufacturer.TabIndex = 7
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(12, 122)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.TabIndex = 8
        Me.lblModel.Text = "Model:"
        '
        'txtModel
        '
        Me.txtModel.Location = New System.Drawing.Point(110, 119)
        Me.txtModel.Name = "txtModel"
        Me.txtModel.ReadOnly = True
        Me.txtModel.Size = New System.Drawing.Size(200, 20)
        Me.txtModel.TabIndex = 9
        '
        'lblFirmware
        '
        Me.lblFirmware.AutoSize = True
        Me.lblFirmware.Location = New System.Drawing.Point(12, 148)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.TabIndex = 10
        Me.lblFirmware.Text = "Firmware:"
        '
        'txtFirmware
        '
        Me.txtFirmware.Location = New System.Drawing.Point(110, 145)
        Me.txtFirmware.Name = "txtFirmware"
        Me.txtFirmware.ReadOnly = True
        Me.txtFirmware.Size = New System.Drawing.Size(200, 20)
        Me.txtFirmware.TabIndex = 11
        '
        'lblSignalStrength
        '
        Me.lblSignalStrength.AutoSize = True
        Me.lblSignalStrength.Location = New System.Drawing.Point(12, 174)
        Me.lblSignalStrength.Name = "lblSignalStrength"
        Me.lblSignalStrength.TabIndex = 12
        Me.lblSignalStrength.Text = "Signal Strength:"
        '
        'txtSignalStrength
        '
        Me.txtSignalStrength.Location = New System.Drawing.Point(110, 171)
        Me.txtSignalStrength.Name = "txtSignalStrength"
        Me.txtSignalStrength.ReadOnly = True
        Me.txtSignalStrength.Size = New System.Drawing.Size(200, 20)
        Me.txtSignalStrength.TabIndex = 13
        '
        'lblNetworkInfo
        '
        Me.lblNetworkInfo.AutoSize = True
        Me.lblNetworkInfo.Location = New System.Drawing.Point(12, 200)
        Me.lblNetworkInfo.Name = "lblNetworkInfo"
        Me.lblNetworkInfo.TabIndex = 14
        Me.lblNetworkInfo.Text = "Network:"
        '
        'txtNetworkInfo
        '
        Me.txtNetworkInfo.Location = New System.Drawing.Point(110, 197)
        Me.txtNetworkInfo.Name = "txtNetworkInfo"
        Me.txtNetworkInfo.ReadOnly = True
        Me.txtNetworkInfo.Size = New System.Drawing.Size(200, 20)
        Me.txtNetworkInfo.TabIndex = 15
        '
        'lblSMSSupported
        '
        Me.lblSMSSupported.AutoSize = True
        Me.lblSMSSupported.Location = New System.Drawing.Point(12, 226)
        Me.lblSMSSupported.Name = "lblSMSSupported"
        Me.lblSMSSupported.TabIndex = 16
        Me.lblSMSSupported.Text = "SMS Supported:"
        '
        'txtSMSSupported
        '
        Me.txtSMSSupported.Location = New System.Drawing.Point(110, 223)
        Me.txtSMSSupported.Name = "txtSMSSupported"
        Me.txtSMSSupported.ReadOnly = True
        Me.txtSMSSupported.Size = New System.Drawing.Size(200, 20)
        Me.txtSMSSupported.TabIndex = 17
        '
        'btnClose
        '
        Me.btnClose.Enabled = False
        Me.btnClose.Location = New System.Drawing.Point(235, 253)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 18
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmModemInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 288)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblBatteryLevel)
        Me.Controls.Add(Me.txtBatteryLevel)
        Me.Controls.Add(Me.lblIMEI)
        Me.Controls.Add(Me.txtIMEI)
        Me.Controls.Add(Me.lblIMSI)
        Me.Controls.Add(Me.txtIMSI)
        Me.Controls.Add(Me.lblManufacturer)
        Me.Controls.Add(Me.txtManufacturer)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.lblFirmware)
        Me.Controls.Add(Me.txtFirmware)
        Me.Controls.Add(Me.lblSignalStrength)
        Me.Controls.Add(Me.txtSignalStrength)
        Me.Controls.Add(Me.lblNetworkInfo)
        Me.Controls.Add(Me.txtNetworkInfo)
        Me.Controls.Add(Me.lblSMSSupported)
        Me.Controls.Add(Me.txtSMSSupported)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmModemInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modem Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblBatteryLevel As System.Windows.Forms.Label
    Friend WithEvents txtBatteryLevel As System.Windows.Forms.TextBox
    Friend WithEvents lblIMEI As System.Windows.Forms.Label
    Friend WithEvents txtIMEI As System.Windows.Forms.TextBox
    Friend WithEvents lblIMSI As System.Windows.Forms.Label
    Friend WithEvents txtIMSI As System.Windows.Forms.TextBox
    Friend WithEvents lblManufacturer As System.Windows.Forms.Label
    Friend WithEvents txtManufacturer As System.Windows.Forms.TextBox
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents lblFirmware As System.Windows.Forms.Label
    Friend WithEvents txtFirmware As System.Windows.Forms.TextBox
    Friend WithEvents lblSignalStrength As System.Windows.Forms.Label
    Friend WithEvents txtSignalStrength As System.Windows.Forms.TextBox
    Friend WithEvents lblNetworkInfo As System.Windows.Forms.Label
    Friend WithEvents txtNetworkInfo As System.Windows.Forms.TextBox
    Friend WithEvents lblSMSSupported As System.Windows.Forms.Label
    Friend WithEvents txtSMSSupported As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
