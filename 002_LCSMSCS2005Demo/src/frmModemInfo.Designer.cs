namespace LC_SMS_CS_2005_Demo
{
    partial class frmModemInfo
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.lblBatteryLevel = new System.Windows.Forms.Label();
            this.txtBatteryLevel = new System.Windows.Forms.TextBox();
            this.lblIMEI = new System.Windows.Forms.Label();
            this.txtIMEI = new System.Windows.Forms.TextBox();
            this.lblIMSI = new System.Windows.Forms.Label();
            this.txtIMSI = new System.Windows.Forms.TextBox();
            this.lblManufacturer = new System.Windows.Forms.Label();
            this.txtManufacturer = new System.Windows.Forms.TextBox();
            this.lblModel = new System.Windows.Forms.Label();
            this.txtModel = new System.Windows.Forms.TextBox();
            this.lblFirmware = new System.Windows.Forms.Label();
            this.txtFirmware = new System.Windows.Forms.TextBox();
            this.lblSignalStrength = new System.Windows.Forms.Label();
            this.txtSignalStrength = new System.Windows.Forms.TextBox();
            this.lblNetworkInfo = new System.Windows.Forms.Label();
            this.txtNetworkInfo = new System.Windows.Forms.TextBox();
            this.lblSMSSupported = new System.Windows.Forms.Label();
            this.txtSMSSupported = new System.Windows.Forms.TextBox();
            this.btnClose = new System.Windows.Forms.Button();
            this.SuspendLayout();
            // 
            // lblBatteryLevel
            // 
            this.lblBatteryLevel.AutoSize = true;
            this.lblBatteryLevel.Location = new System.Drawing.Point(12, 18);
            this.lblBatteryLevel.Name = "lblBatteryLevel";
            this.lblBatteryLevel.TabIndex = 0;
            this.lblBatteryLevel.Text = "Battery Level:";
            // 
            // txtBatteryLevel
            // 
            this.txtBatteryLevel.Location = new System.Drawing.Point(110, 15);
            this.txtBatteryLevel.Name = "txtBatteryLevel";
            this.txtBatteryLevel.ReadOnly = true;
            this.txtBatteryLevel.Size = new System.Drawing.Size(200, 20);
            this.txtBatteryLevel.TabIndex = 1;
            // 
            // lblIMEI
            // 
            this.lblIMEI.AutoSize = true;
            this.lblIMEI.Location = new System.Drawing.Point(12, 44);
            this.lblIMEI.Name = "lblIMEI";
            this.lblIMEI.TabIndex = 2;
            this.lblIMEI.Text = "IMEI:";
            // 
            // txtIMEI
            // 
            this.txtIMEI.Location = new System.Drawing.Point(110, 41);
            this.txtIMEI.Name = "txtIMEI";
            this.txtIMEI.ReadOnly = true;
            this.txtIMEI.Size = new System.Drawing.Size(200, 20);
            this.txtIMEI.TabIndex = 3;
            // 
            // lblIMSI
            // 
            this.lblIMSI.AutoSize = true;
            this.lblIMSI.Location = new System.Drawing.Point(12, 70);
            this.lblIMSI.Name = "lblIMSI";
            this.lblIMSI.TabIndex = 4;
            this.lblIMSI.Text = "IMSI:";
            // 
            // txtIMSI
            // 
            this.txtIMSI.Location = new System.Drawing.Point(110, 67);
            this.txtIMSI.Name = "txtIMSI";
            this.txtIMSI.ReadOnly = true;
            this.txtIMSI.Size = new System.Drawing.Size(200, 20);
            this.txtIMSI.TabIndex = 5;
            // 
            // lblManufacturer
            // 
            this.lblManufacturer.AutoSize = true;
            this.lblManufacturer.Location = new System.Drawing.Point(12, 96);
            this.lblManufacturer.Name = "lblManufacturer";
            this.lblManufacturer.TabIndex = 6;
            this.lblManufacturer.Text = "Manufacturer:";
            // 
            // txtManufacturer
            // 
            this.txtManufacturer.Location = new System.Drawing.Point(110, 93);
            this.txtManufacturer.Name = "txtManufacturer";
            this.txtManufacturer.ReadOnly = true;
            this.txtManufacturer.Size = new System.Drawing.Size(200, 20);
            this.txtManufacturer.TabIndex = 7;
            // 
            // lblModel
            // 
            this.lblModel.AutoSize = true;
            this.lblModel.Location = new System.Drawing.Point(12, 122);
            this.lblModel.Name = "lblModel";
            this.lblModel.TabIndex = 8;
            this.lblModel.Text = "Model:";
            // 
            // txtModel
            // 
            this.txtModel.Location = new System.Drawing.Point(110, 119);
            this.txtModel.Name = "txtModel";
            this.txtModel.ReadOnly = true;
            this.txtModel.Size = new System.Drawing.Size(200, 20);
            this.txtModel.TabIndex = 9;
            // 
            // lblFirmware
            // 
            this.lblFirmware.AutoSize = true;
            this.lblFirmware.Location = new System.Drawing.Point(12, 148);
            this.lblFirmware.Name = "lblFirmware";
            this.lblFirmware.TabIndex = 10;
            this.lblFirmware.Text = "Firmware:";
            // 
            // txtFirmware
            // 
            this.txtFirmware.Location = new System.Drawing.Point(110, 145);
            this.txtFirmware.Name = "txtFirmware";
            this.txtFirmware.ReadOnly = true;
            this.txtFirmware.Size = new System.Drawing.Size(200, 20);
            this.txtFirmware.TabIndex = 11;
            // 
            // lblSignalStrength
            // 
            this.lblSignalStrength.AutoSize = true;
            this.lblSignalStrength.Location = new System.Drawing.Point(12, 174);
            this.lblSignalStrength.Name = "lblSignalStrength";
            this.lblSignalStrength.TabIndex = 12;
            this.lblSignalStrength.Text = "Signal Strength:";
            // 
            // txtSignalStrength
            // 
            this.txtSignalStrength.Location = new System.Drawing.Point(110, 171);
            this.txtSignalStrength.Name = "txtSignalStrength";
            this.txtSignalStrength.ReadOnly = true;
            this.txtSignalStrength.Size = new System.Drawing.Size(200, 20);
            this.txtSignalStrength.TabIndex = 13;
            // 
            // lblNetworkInfo
            // 
            this.lblNetworkInfo.AutoSize = true;
            this.lblNetworkInfo.Location = new System.Drawing.Point(12, 200);
            this.lblNetworkInfo.Name = "lblNetworkInfo";
            this.lblNetworkInfo.TabIndex = 14;
            this.lblNetworkInfo.Text = "Network:";
            // 
            // txtNetworkInfo
            // 
            this.txtNetworkInfo.Location = new System.Drawing.Point(110, 197);
            this.txtNetworkInfo.Name = "txtNetworkInfo";
            this.txtNetworkInfo.ReadOnly = true;
            this.txtNetworkInfo.Size = new System.Drawing.Size(200, 20);
            this.txtNetworkInfo.TabIndex = 15;
            // 
            // lblSMSSupported
            // 
            this.lblSMSSupported.AutoSize = true;
            this.lblSMSSupported.Location = new System.Drawing.Point(12, 226);
            this.lblSMSSupported.Name = "lblSMSSupported";
            this.lblSMSSupported.TabIndex = 16;
            this.lblSMSSupported.Text = "SMS Supported:";
            // 
            // txtSMSSupported
            // 
            this.txtSMSSupported.Location = new System.Drawing.Point(110, 223);
            this.txtSMSSupported.Name = "txtSMSSupported";
            this.txtSMSSupported.ReadOnly = true;
            this.txtSMSSupported.Size = new System.Drawing.Size(200, 20);
            this.txtSMSSupported.TabIndex = 17;
            // 
            // btnClose
            // 
            this.btnClose.Enabled = false;
            this.btnClose.Location = new System.Drawing.Point(235, 253);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(75, 23);
            this.btnClose.TabIndex = 18;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // frmModemInfo
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(324, 288);
            this.ControlBox = false;
            this.Controls.Add(this.lblBatteryLevel);
            this.Controls.Add(this.txtBatteryLevel);
            this.Controls.Add(this.lblIMEI);
            this.Controls.Add(this.txtIMEI);
            this.Controls.Add(this.lblIMSI);
            this.Controls.Add(this.txtIMSI);
            this.Controls.Add(this.lblManufacturer);
            this.Controls.Add(this.txtManufacturer);
            this.Controls.Add(this.lblModel);
            this.Controls.Add(this.txtModel);
            this.Controls.Add(this.lblFirmware);
            this.Controls.Add(this.txtFirmware);
            this.Controls.Add(this.lblSignalStrength);
            this.Controls.Add(this.txtSignalStrength);
            this.Controls.Add(this.lblNetworkInfo);
            this.Controls.Add(this.txtNetworkInfo);
            this.Controls.Add(this.lblSMSSupported);
            this.Controls.Add(this.txtSMSSupported);
            this.Controls.Add(this.btnClose);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmModemInfo";
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "Modem Information";
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.frmModemInfo_FormClosed);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        internal System.Windows.Forms.Label lblBatteryLevel;
        internal System.Windows.Forms.TextBox txtBatteryLevel;
        internal System.Windows.Forms.Label lblIMEI;
        internal System.Windows.Forms.TextBox txtIMEI;
        internal System.Windows.Forms.Label lblIMSI;
        internal System.Windows.Forms.TextBox txtIMSI;
        internal System.Windows.Forms.Label lblManufacturer;
        internal System.Windows.Forms.TextBox txtManufacturer;
        internal System.Windows.Forms.Label lblModel;
        internal System.Windows.Forms.TextBox txtModel;
        internal System.Windows.Forms.Label lblFirmware;
        internal System.Windows.Forms.TextBox txtFirmware;
        internal System.Windows.Forms.Label lblSignalStrength;
        internal System.Windows.Forms.TextBox txtSignalStrength;
        internal System.Windows.Forms.Label lblNetworkInfo;
        internal System.Windows.Forms.TextBox txtNetworkInfo;
        internal System.Windows.Forms.Label lblSMSSupported;
        internal System.Windows.Forms.TextBox txtSMSSupported;
        internal System.Windows.Forms.Button btnClose;
    }
}
