using System;
using System.Windows.Forms;

namespace LC_SMS_CS_2005_Demo
{
    public class frmMain : System.Windows.Forms.Form
    {
        public static lcgsmSMS.GSMSMS objSMS;

        internal System.Windows.Forms.Button btnApplySettings;
        internal System.Windows.Forms.Button btnRefreshSettings;
        public System.Windows.Forms.TextBox txtTimeout;
        public System.Windows.Forms.TextBox txtSMSRetry;
        public System.Windows.Forms.TextBox txtSMSDelay;
        public System.Windows.Forms.ComboBox cboValidity;
        internal System.Windows.Forms.RadioButton rbNormal;
        public System.Windows.Forms.TextBox txtMsgLength;
        internal System.Windows.Forms.GroupBox gbMessageSettings;
        public System.Windows.Forms.TextBox txtValidityPeriod;
        public System.Windows.Forms.Label lblEncoding;
        public System.Windows.Forms.ComboBox cboCharacter;
        public System.Windows.Forms.Label lblValidity;
        internal System.Windows.Forms.CheckBox chkConcatenate;
        internal System.Windows.Forms.CheckBox chkDeliveryReport;
        internal System.Windows.Forms.CheckBox chkAlert;
        internal System.Windows.Forms.TextBox txtPhoneNo;
        internal System.Windows.Forms.Label lblPhoneNo;
        public System.Windows.Forms.TextBox txtMessage;
        public System.Windows.Forms.TextBox txtSMSC;
        internal System.Windows.Forms.OpenFileDialog OpenFileDialog1;
        internal System.Windows.Forms.Button btnReadSMS;
        internal System.Windows.Forms.Button btnModemInformation;
        public System.Windows.Forms.TextBox txtTerminal;
        internal System.Windows.Forms.Label lblterminal;
        public System.Windows.Forms.TextBox txtPin;
        public System.Windows.Forms.Label lblIntervalRange;
        public System.Windows.Forms.Label lblTimeoutRange;
        public System.Windows.Forms.Label lblTimeout;
        public System.Windows.Forms.Label lblSMSRetry;
        public System.Windows.Forms.Label lblSMSInterval;
        public System.Windows.Forms.Label lblSMSC;
        public System.Windows.Forms.GroupBox gbMiscSetting;
        public System.Windows.Forms.Label lblPIN;
        internal System.Windows.Forms.Label lblBaudRate;
        internal System.Windows.Forms.Label lblPort;
        internal System.Windows.Forms.ComboBox cboFlowControl;
        internal System.Windows.Forms.ComboBox cboStopBits;
        internal System.Windows.Forms.ComboBox cboParity;
        internal System.Windows.Forms.GroupBox gbMsgDetail;
        internal System.Windows.Forms.GroupBox gbWapPushPara;
        internal System.Windows.Forms.TextBox txtWapPushUrl;
        internal System.Windows.Forms.Label lblWapPushUrl;
        internal System.Windows.Forms.CheckBox chkExpiryTime;
        public System.Windows.Forms.ComboBox cboExpiryTime;
        public System.Windows.Forms.TextBox txtExpiryTime;
        public System.Windows.Forms.Label lblAction;
        public System.Windows.Forms.ComboBox cboAction;
        internal System.Windows.Forms.CheckBox chkCreatedOn;
        internal System.Windows.Forms.RadioButton rbWapPush;
        internal System.Windows.Forms.Button btnSendMsg;
        internal System.Windows.Forms.Button btnOpenUnicodeFile;
        internal System.Windows.Forms.RadioButton rbUnicode;
        internal System.Windows.Forms.ComboBox cboDataBits;
        internal System.Windows.Forms.ComboBox cboBaudRate;
        internal System.Windows.Forms.ComboBox cboPort;
        internal System.Windows.Forms.Button btnClose;
        internal System.Windows.Forms.Button btnOpen;
        internal System.Windows.Forms.Label lblFlowControl;
        internal System.Windows.Forms.GroupBox gbCOMSettings;
        internal System.Windows.Forms.Label lblStopBits;
        internal System.Windows.Forms.Label lblParity;
        internal System.Windows.Forms.Label lblDatabits;
        internal System.Windows.Forms.Button btnUSSD;
        public System.Windows.Forms.TextBox txtUSSD;
        public System.Windows.Forms.Label lblUSSD;
        internal System.Windows.Forms.CheckBox chkLog;
        internal System.Windows.Forms.Button btnEndCall;
        internal System.Windows.Forms.Button btnDialCall;
        internal System.Windows.Forms.Button btnAutoDetectModem;
        internal System.Windows.Forms.Button btnReadPhonebook;

        //NOTE: The following procedure is required by the Windows Form Designer
        //It can be modified using the Windows Form Designer.  
        //Do not modify it using the code editor.
        private System.ComponentModel.IContainer components = null;

        #region "Windows Form Designer generated code "

        /// <summary>
        /// Default Constructor
        /// </summary>
        public frmMain()
        {
            //This call is required by the Windows Form Designer.
            InitializeComponent();
        }

        /// <summary>
        /// Called when the form is loaded
        /// </summary>
        /// <param name="sender">Sender object</param>
        /// <param name="e">Event object</param>
        private void frmMain_Load(object sender, System.EventArgs e)
        {
            objSMS = new lcgsmSMS.GSMSMS();

            cboPort.Items.Add("Select Port");
            //Get the available serial ports in your computer and fill the combo box
            string strCOMPorts = objSMS.GetAvailableCOMPorts();
            string[] strCOMNames = strCOMPorts.Split(',');
            for (int i = 0; i <= strCOMNames.Length - 1; i++)
            {
                cboPort.Items.Add(strCOMNames[i]);
            }

            //Select the appropriate comm. port.
            string currentPort = objSMS.COMPort;
            for (int i = 0; i <= cboPort.Items.Count - 1; i++)
            {
                if (cboPort.Items[i].ToString() == currentPort)
                {
                    cboPort.SelectedIndex = i;
                    break;
                }
            }
            if (cboPort.SelectedIndex == -1)
                cboPort.SelectedIndex = 0;

            cboBaudRate.Items.Add("110");
            cboBaudRate.Items.Add("300");
            cboBaudRate.Items.Add("1200");
            cboBaudRate.Items.Add("2400");
            cboBaudRate.Items.Add("4800");
            cboBaudRate.Items.Add("9600");
            cboBaudRate.Items.Add("19200");
            cboBaudRate.Items.Add("38400");
            cboBaudRate.Items.Add("57600");
            cboBaudRate.Items.Add("115200");
            cboBaudRate.Items.Add("230400");
            cboBaudRate.Items.Add("460800");
            cboBaudRate.Items.Add("921600");

            //Select the appropriate baud rate
            string currentBaudRate = objSMS.BaudRate.ToString();
            for (int i = 0; i <= cboBaudRate.Items.Count - 1; i++)
            {
                if (cboBaudRate.Items[i].ToString() == currentBaudRate)
                {
                    cboBaudRate.SelectedIndex = i;
                    break;
                }
            }

            cboDataBits.Items.Add("5");
            cboDataBits.Items.Add("6");
            cboDataBits.Items.Add("7");
            cboDataBits.Items.Add("8");

            //Select the appropriate data bit
            string currentDataBit = objSMS.DataBits.ToString();
            for (int i = 0; i <= cboDataBits.Items.Count - 1; i++)
            {
                if (cboDataBits.Items[i].ToString() == currentDataBit)
                {
                    cboDataBits.SelectedIndex = i;
                    break;
                }
            }

            cboParity.Items.Add("None");
            cboParity.Items.Add("Odd");
            cboParity.Items.Add("Even");
            cboParity.Items.Add("Mark");
            cboParity.Items.Add("Space");

            string currentParity = objSMS.Parity;
            for (int i = 0; i <= cboParity.Items.Count - 1; i++)
            {
                if (cboParity.Items[i].ToString().Substring(0, 1) == currentParity)
                {
                    cboParity.SelectedIndex = i;
                    break;
                }
            }

            cboStopBits.Items.Add("1");
            cboStopBits.Items.Add("1.5");
            cboStopBits.Items.Add("2");

            string currentStopBit = objSMS.StopBits;
            for (int i = 0; i <= cboStopBits.Items.Count - 1; i++)
            {
                if (cboStopBits.Items[i].ToString() == currentStopBit)
                {
                    cboStopBits.SelectedIndex = i;
                    break;
                }
            }

            cboFlowControl.Items.Add("None");
            cboFlowControl.Items.Add("Hardware");
            cboFlowControl.Items.Add("Xon / Xoff");
            cboFlowControl.SelectedIndex = objSMS.FlowControl;

            if (objSMS.Concatenate == true)
            {
                chkConcatenate.Checked = true;
            }
            else
            {
                chkConcatenate.Checked = false;
            }

            cboCharacter.Items.Add("7-bit GSM Alphabet");
            cboCharacter.Items.Add("8-bit ANSI");
            cboCharacter.Items.Add("16-bit Unicode(UCS2)");

            switch (objSMS.CharEncoding)
            {
                case 7: 
                    cboCharacter.SelectedIndex = 0;
                    break;
                case 8: 
                    cboCharacter.SelectedIndex = 1;
                    break;
                case 16: 
                    cboCharacter.SelectedIndex = 2;
                    break;
            }

            //Enter default validity period, default sms validity period is 1 day
            txtValidityPeriod.Text = "1";
            cboValidity.Items.Add("Min");
            cboValidity.Items.Add("Hour");
            cboValidity.Items.Add("Day");
            cboValidity.Items.Add("Week");
            cboValidity.SelectedIndex = 2;

            txtSMSDelay.Text = objSMS.SMSInterval.ToString();
            txtSMSRetry.Text = objSMS.SMSRetry.ToString();
            txtTimeout.Text = objSMS.Timeout.ToString();
            chkLog.Checked = objSMS.Log;

            cboAction.Items.Add("signal-low");
            cboAction.Items.Add("signal-medium");
            cboAction.Items.Add("signal-high");
            cboAction.SelectedIndex = objSMS.WapPushAction;

            txtExpiryTime.Text = "1";
            cboExpiryTime.Items.Add("Hour");
            cboExpiryTime.Items.Add("Day");
            cboExpiryTime.Items.Add("Week");
            cboExpiryTime.Items.Add("Month");
            cboExpiryTime.SelectedIndex = 0;

            txtWapPushUrl.Text = "http://www.smsvendor.example";

            //Hide the unicode file browser button becuse normal text messages is 
            //selected by default
            btnOpenUnicodeFile.Visible = false;
            rbNormal.Checked = true;

            Text = Text + " - Dll Version " + objSMS.Version;
        }
        /// <summary>
        /// Handles the Click event of the btnOpen control. Opens the GSM Modem
        /// COM Port based on the parameters set by the user
        /// </summary>
        /// <param name="sender">GSM Modem object</param>
        /// <param name="e">Event object</param>
        private void btnOpen_Click(System.Object sender, System.EventArgs e)
        {
            //Open the specified COM port for sending messages
            if (objSMS.OpenCOMPort() == true)
            {
                System.Windows.Forms.MessageBox.Show("Successfully opened the specified COM port.", "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
            }
            else
            {
                System.Windows.Forms.MessageBox.Show("Error: " + objSMS.ErrorDescription, "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
            }
        }

        /// <summary>
        /// Handles the Click event of the btnClose control. Closes the GSM modem COM Port
        /// </summary>
        /// <param name="sender">GSM Modem object</param>
        /// <param name="e">Event object</param>
        private void btnClose_Click(System.Object sender, System.EventArgs e)
        {
            //Close the specified COM Port
            if (objSMS.CloseCOMPort() == true)
            {
                System.Windows.Forms.MessageBox.Show("Successfully closed the specified COM port.", "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
            }
            else
            {
                System.Windows.Forms.MessageBox.Show("Error occured while closing the specified COM port.", "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
            }
        }

        /// <summary>
        /// Handles the SelectedIndexChanged event of the cboPort control. Sets the COM 
        /// Port Number based on the user selection
        /// </summary>
        /// <param name="sender">GSM Modem object</param>
        /// <param name="e">Event object</param>
        private void cboPort_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            objSMS.COMPort = cboPort.Text;
        }

        /// <summary>
        /// Handles the SelectedIndexChanged event of the cboBaudRate control. Sets the 
        /// BaudRate for serial communication
        /// </summary>
        /// <param name="sender">GSM Communication object</param>
        /// <param name="e">Event object</param>
        private void cboBaudRate_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            objSMS.BaudRate = Convert.ToInt32(cboBaudRate.Text);
        }

        /// <summary>
        /// Handles the SelectedIndexChanged event of the cboDataBits control. Sets the 
        /// Number of data bits for serial communication with the GSM Modem
        /// </summary>
        /// <param name="sender">GSM Modem object</param>
        /// <param name="e">Event object</param>
        private void cboDataBits_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            objSMS.DataBits = Convert.ToInt16(cboDataBits.Text);
        }

        /// <summary>
        /// Handles the SelectedIndexChanged event of the cboParity control. Sets the
        /// parity to be set for serail communication with the GSM Modem
        /// </summary>
        /// <param name="sender">GSM Modem object</param>
        /// <param name="e">Event object</param>
        private void cboParity_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            objSMS.Parity = cboParity.Text.Substring(0, 1);
        }

        /// <summary>
        /// Handles the SelectedIndexChanged event of the cboStopBit control. Sets the 
        /// stop bits to be used for communication with the GSM modem
        /// </summary>
        /// <param name="sender">GSM Modem object</param>
        /// <param name="e">Event object</param>
        private void cboStopBits_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            objSMS.StopBits = cboStopBits.Text;
        }

        /// <summary>
        /// Handles the SelectedIndexChanged event of the cboFlowControl control. Sets the 
        /// type of flow control to be used for serial communication with the GSM modem
        /// </summary>
        /// <param name="sender">GSM modem object</param>
        /// <param name="e">Event object</param>
        private void cboFlowControl_SelectedIndexChanged(System.Object sender, System.EventArgs e)
        {
            objSMS.FlowControl = Convert.ToInt16(cboFlowControl.SelectedIndex);
        }

        /// <summary>
        /// Handles the Click event of the btnRefreshSettings control. Gets the misellaenous 
        /// settings to display in the GUI
        /// </summary>
        /// <param name="sender">GSM Modem object</param>
        /// <param name="e">Event object</param>
        private void btnRefreshSettings_Click(System.Object sender, System.EventArgs e)
        {
            txtSMSDelay.Text = objSMS.SMSInterval.ToString();
            txtSMSRetry.Text = objSMS.SMSRetry.ToString();
            txtTimeout.Text = objSMS.Timeout.ToString();
            txtSMSC.Text = objSMS.SMSC;

            //Display error information if any error occurs
            if (objSMS.ErrorNo != 0)
            {
                System.Windows.Forms.MessageBox.Show(objSMS.ErrorDescription, "LC SMS CS DEMO");
            }
        }

        /// <summary>
        /// Handles the Click event of the btnApplySettings control. Applies the miscelaneous 
        /// settings based on the user selections
        /// </summary>
        /// <param name="sender">GSM Modem object</param>
        /// <param name="e">Event object</param>
        private void btnApplySettings_Click(System.Object sender, System.EventArgs e)
        {
            short sDelay, sRetry, sTimeout;
            //The three numbers are checked first, so a box that holds no number is reported and nothing is applied
            if (!(short.TryParse(txtSMSDelay.Text, out sDelay) && short.TryParse(txtSMSRetry.Text, out sRetry) && short.TryParse(txtTimeout.Text, out sTimeout)))
            {
                System.Windows.Forms.MessageBox.Show("Please enter a number in Timeout, SMS Interval and SMS Retry.", "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
                return;
            }
            //Set the PIN of the SIM Card. If the SIM is already unlocked, setting PIN is not required
            objSMS.PIN = txtPin.Text;
            //Set the SMSC number based on the SIM Card used
            objSMS.SMSC = txtSMSC.Text;
            //Set the time delay between the two consecutive messages to sent
            objSMS.SMSInterval = sDelay;
            objSMS.SMSRetry = sRetry;
            objSMS.Timeout = sTimeout;
        }

        /// <summary>
        /// Handles the Click event of the btnSendMsg control. Sends the message to the specified phone 
        /// number
        /// </summary>
        /// <param name="sender">GSM Modem object</param>
        /// <param name="e">Event object</param>
        private void btnSendMsg_Click(System.Object sender, System.EventArgs e)
        {
            string smsRefNo;

            //If you check the concatenate check box, you can send long messages more than 
            //160 characters. At the destination end it will be treated as multiple messages
            if (chkConcatenate.Checked == true)
            {
                //To send single message of more than 160 characters, set the concatenate message 
                objSMS.Concatenate = true;
            }
            else
            {
                objSMS.Concatenate = false;
            }
            
            switch (cboCharacter.SelectedIndex)
            {
                case 0: 
                    //TAKE CARE - if you are sending unicode text messages you MUST use this property
                    objSMS.CharEncoding = 7;
                    break;
                case 1:
                    objSMS.CharEncoding = 8;
                    break;
                case 2:
                    objSMS.CharEncoding = 16;
                    break;
            }

            //Sets the message validity period
            objSMS.ValidityPeriod = txtValidityPeriod.Text + cboValidity.Text.Substring(0, 1);

            //Check if it is WAP Push message
            if (rbWapPush.Checked == true)
            {
                //TAKE CARE - You can only send single message up to 140 characters
                objSMS.WapPushCreatedOn = chkCreatedOn.Checked;

                //Specify the action that should be done after receiving the message. Support only
                //ASCII characters, fails to send when there are non-ASCII characters
                objSMS.WapPushAction = Convert.ToInt16(cboAction.SelectedIndex);

                //Check if expiry check box is checked
                if (chkExpiryTime.Checked == true)
                {
                    //Specify the expiry time
                    objSMS.WapPushExpiryTime = txtExpiryTime.Text + cboExpiryTime.Text.Substring(0, 1);
                }

                //Encode the msg before sending
                objSMS.WapPushEncode(txtPhoneNo.Text, txtMessage.Text, txtWapPushUrl.Text, chkDeliveryReport.Checked);

                //Check if the message is valid before sending
                if (objSMS.WapPushCheckLength() == false)
                {
                    System.Windows.Forms.MessageBox.Show("Can not send the message since Wap Push message exceeds permissible length.", "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                    return;
                }
                smsRefNo = objSMS.WapPushSend();
            }
            else
            {
                //Send the message and check the message reference number
                smsRefNo = objSMS.SendMessage(txtMessage.Text, txtPhoneNo.Text, chkDeliveryReport.Checked, chkAlert.Checked);
            }

            if (objSMS.ErrorNo == 0)
            {
                System.Windows.Forms.MessageBox.Show("Message sent successfully." + "\r\nMessage Reference Number: " + smsRefNo, "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
            }
            else
            {
                System.Windows.Forms.MessageBox.Show(objSMS.ErrorDescription, "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
            }
        }

        /// <summary>
        /// Handles the Click event of the btnOpenUnicodeFile control. Opens the unicode text file and 
        /// displays the contents in the text message box
        /// </summary>
        /// <param name="sender">GSM Modem object</param>
        /// <param name="e">Event object</param>
        private void btnOpenUnicodeFile_Click(System.Object sender, System.EventArgs e)
        {
            //Set the initial directory to the demo directory
            // Prepare extra test folder path by removing two sub folder from app path and adding test folder name.
            OpenFileDialog1.InitialDirectory = Application.StartupPath.Replace("Visual CS 2005\\bin", "Visual basic 6 Unicode\\") + "SampleUnicodeTextFiles";
            OpenFileDialog1.DefaultExt = ".txt";
            OpenFileDialog1.Filter = "Text Files (*.txt) | *.txt";
            OpenFileDialog1.FilterIndex = 1;
            OpenFileDialog1.FileName = "";
            OpenFileDialog1.ShowDialog();

            string fileName;
            string allText = "";
            byte[] bytes;
            bool isUnicodeFile = false;
            System.IO.BinaryReader br;
            System.Text.UnicodeEncoding unicode;

            //Check if user has selected any file
            if (OpenFileDialog1.FileName == "")
            {
                txtMessage.Text = "";
            }
            else
            {
                fileName = OpenFileDialog1.FileName;

                //Read all bytes from the text file
                br = new System.IO.BinaryReader(System.IO.File.OpenRead(fileName));
                bytes = br.ReadBytes(Convert.ToInt32(br.BaseStream.Length));
                br.Close();

                //Check if the first two bytes are valid unicode character marks
                if (bytes.Length > 2)
                {
                    if (bytes[0] == 255 & bytes[1] == 254)
                    {
                        isUnicodeFile = true;
                    }
                }

                //Check if message is unicode text
                if (isUnicodeFile == true)
                {
                    unicode = new System.Text.UnicodeEncoding();
                    //Convert the unicode bytes to unicode characters and then read all text
                    //TAKE CARE - The unicode file must be in Little endian format
                    allText = unicode.GetString(bytes).Substring(1);
                }
                else
                {
                    System.Windows.Forms.MessageBox.Show("Invalid unicode text file format!", "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning);
                    allText = "";
                }
            }
            txtMessage.Text = allText;
        }

        /// <summary>
        /// Handles the TextChanged event of the txtMessage control. Gets the charcters length as 
        /// soon as the text is changed
        /// </summary>
        /// <param name="sender">GSM modem object</param>
        /// <param name="e">Event object</param>
        private void txtMessage_TextChanged(System.Object sender, System.EventArgs e)
        {
            txtMsgLength.Text = Convert.ToString(txtMessage.Text.Length);
        }

        /// <summary>
        /// Handles the CheckedChanged event of the rbNormal control. Configures the controls to send
        /// normal messages
        /// </summary>
        /// <param name="sender">GSM modem object</param>
        /// <param name="e">Event object</param>
        private void rbNormal_CheckedChanged(System.Object sender, System.EventArgs e)
        {	        
	        btnOpenUnicodeFile.Visible = false;
	        cboCharacter.SelectedIndex = 0;
	
	        gbWapPushPara.Enabled = false;
	        lblEncoding.Enabled = true;
	        cboCharacter.Enabled = true;
            chkAlert.Enabled = true;
            chkConcatenate.Enabled = true;		
        }

        /// <summary>
        /// Handles the CheckedChanged event of rbUnicode control. Configures the controls to send 
        /// Unicode messages
        /// </summary>
        /// <param name="sender">GSM modem object</param>
        /// <param name="e">Event object</param>
        private void rbUnicode_CheckedChanged(System.Object sender, System.EventArgs e)
        {	        
	        btnOpenUnicodeFile.Visible = true;
	        cboCharacter.SelectedIndex = 2;
	
	        gbWapPushPara.Enabled = false;
	        lblEncoding.Enabled = true;
	        cboCharacter.Enabled = true;
            chkAlert.Enabled = true;
            chkConcatenate.Enabled = true;	
        }

        /// <summary>
        /// Handles the CheckedChanged event of rbwapPush control. Configures the controls to send 
        /// Wap Push message
        /// </summary>
        /// <param name="sender">GSM modem object</param>
        /// <param name="e">Event object</param>
        private void rbWapPush_CheckedChanged(System.Object sender, System.EventArgs e)
        {	        
	        btnOpenUnicodeFile.Visible = false;
	        cboCharacter.SelectedIndex = 0;
	
	        gbWapPushPara.Enabled = true;
	        lblEncoding.Enabled = false;
	        cboCharacter.Enabled = false;
            chkAlert.Enabled = false;
            chkConcatenate.Enabled = false;	
        }

        /// <summary>
        /// Handles the Click event of the btnModemInformation control. Displays the modem 
        /// information
        /// </summary>
        /// <param name="sender">GSM modem object</param>
        /// <param name="e">Event object</param>
        private void btnModemInformation_Click(System.Object sender, System.EventArgs e)
        {
            //Disable current form till the other form is closed
            this.Enabled = false;

            //Initialise frmModemInfo
            frmModemInfo objFrmModemInfo = new frmModemInfo();

            //Set frmModemInfo's reference to the current form
            objFrmModemInfo.frmMain = this;
            //Show frmModemInfo
            objFrmModemInfo.Show();

            //Change the text of the form to inform the user that it is reading modem information
            objFrmModemInfo.Text = "Please wait...";

            //Display the modem information
            objFrmModemInfo.txtBatteryLevel.Text = objSMS.BatteryIndicator.ToString();
            objFrmModemInfo.txtIMEI.Text = objSMS.IMEI;
            objFrmModemInfo.txtIMSI.Text = objSMS.IMSI;
            objFrmModemInfo.txtManufacturer.Text = objSMS.Manufacturer;
            objFrmModemInfo.txtModel.Text = objSMS.Model;
            objFrmModemInfo.txtFirmware.Text = objSMS.Firmware;
            objFrmModemInfo.txtSignalStrength.Text = objSMS.SignalStrength.ToString();
            objFrmModemInfo.txtNetworkInfo.Text = objSMS.NetworkInfo;
            objFrmModemInfo.txtSMSSupported.Text = objSMS.SMSSupported.ToString();

            objFrmModemInfo.Text = "Modem Information";
            objFrmModemInfo.btnClose.Enabled = true;
        }

        /// <summary>
        /// Handles the Click event of the btnReadSMS for reading the SMS messages
        /// </summary>
        /// <param name="sender">GSM modem object</param>
        /// <param name="e">Event object</param>
        private void btnReadSMS_Click(System.Object sender, System.EventArgs e)
        {
            frmReadSMS objFrmReadSms = new frmReadSMS();
            objFrmReadSms.ShowDialog();
        }

        /// <summary>
        /// Handles the KeyDown event of the txtTerminal control. Under Mono the box's own Ctrl+Z
        /// (undo) runs on key down and would take back the typed line before KeyPress sends it.
        /// </summary>
        /// <param name="sender">The terminal box</param>
        /// <param name="e">Event object</param>
        private void txtTerminal_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.Control && e.KeyCode == System.Windows.Forms.Keys.Z)
            {
                e.Handled = true;
            }
        }

        /// <summary>
        /// Handles the KeyPress event of the txtTerminal control. Sends the AT Commands to and 
        /// displays the reply from the modem
        /// </summary>
        /// <param name="sender">GSM modem object</param>
        /// <param name="e">Event object</param>
        private void txtTerminal_KeyPress(System.Object sender, System.Windows.Forms.KeyPressEventArgs e)
        {
            //Disable the txtterminal, so that the messages cannot be typed while the 
            //command is sent and the modem reply is read
            txtTerminal.Enabled = false;

            string atMsg;
            string replyMsg;

            //if user presses enter or ctrl+Z the AT command will be issued to the modem
            if (e.KeyChar == '\r' || e.KeyChar == '\x1A')
            {
                //To get only the AT Command to send to the modem, Get the last line
                //entered in the sample terminal before pressing enter. In the example 
                //here, just detach the last line, if typed multiple lines.
                string[] strAllLines = txtTerminal.Text.Split('\n');

                //Store the last line for discrimination TAKE CARE that the entire line 
                //typed is the AT Command. But the modem allows the entire line to be 
                //terminated with carriage return only
                atMsg = strAllLines[strAllLines.Length - 1] + e.KeyChar;

                replyMsg = objSMS.SendCommand(atMsg);

                //If the command is sent to the modem successfully, the reply will be displayed
                if (objSMS.ErrorNo == 0)
                {
                    if (replyMsg.Length != 0)
                    {
                        txtTerminal.Text = txtTerminal.Text + "\r\n" + replyMsg;
                    }
                }
                else
                {
                    System.Windows.Forms.MessageBox.Show(objSMS.ErrorDescription, "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
                }
            }

            txtTerminal.Enabled = true;
            txtTerminal.Focus();
            txtTerminal.SelectionStart = txtTerminal.Text.Length;
        }

        private void btnUSSD_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            System.Windows.Forms.MessageBox.Show(objSMS.USSD(txtUSSD.Text, 0, 0), "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
        }

        private void chkLog_CheckedChanged(System.Object sender, System.EventArgs e)
        {
            objSMS.Log = chkLog.Checked;
        }

        private void btnDialCall_Click(object sender, EventArgs e)
        {
            if (objSMS.DialCall(txtPhoneNo.Text))
            {
                System.Windows.Forms.MessageBox.Show("Call dialled successfully.", "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
            }
            else
            {
                System.Windows.Forms.MessageBox.Show("Error: " + objSMS.ErrorDescription, "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
            }
        }

        private void btnEndCall_Click(object sender, EventArgs e)
        {
            if (objSMS.EndCall())
            {
                System.Windows.Forms.MessageBox.Show("Call ended successfully.", "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
            }
            else
            {
                System.Windows.Forms.MessageBox.Show("Error: " + objSMS.ErrorDescription, "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
            }
        }

        private void btnAutoDetectModem_Click(object sender, EventArgs e)
        {
            string modemNo = "";
            int i = 0;
            int scanCntr = 0;
            bool found = false;

            //Get the available serial ports in your computer and fill the combo box
            string strCOMPorts = objSMS.GetAvailableCOMPorts();
            string[] strCOMNames = strCOMPorts.Split(',');
            btnAutoDetectModem.Text = "Scanned " + scanCntr + " out of " + strCOMNames.Length + " ports";
            for (i = 0; i <= strCOMNames.Length - 1; i++)
            {
                this.Text = "Detecting modem on  " + strCOMNames[i];
                System.Windows.Forms.Application.DoEvents();

                //Search for valid port
                modemNo = objSMS.DetectModem(strCOMNames[i], 500);
                // DetectModem without timeout is generally not adivisalbe because this would mean looking over all ports one by one

                //Found a valid port
                if (!(String.IsNullOrEmpty(modemNo)))
                {
                    found = true;
                    if (System.Windows.Forms.MessageBox.Show("Modem found at " + modemNo + ". Is this the modem you intend to use?  Click No to continue searching for another modem.", "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) == DialogResult.Yes)
                    {
                        cboPort.SelectedItem = strCOMNames[i];
                        break;
                    }
                }

                scanCntr += 1;
                btnAutoDetectModem.Text = "Scanned " + scanCntr + " out of " + strCOMNames.Length + " ports";
            }

            if (found == false)
            {
                System.Windows.Forms.MessageBox.Show("No Modem found. Try setting the port manually.", "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
            }

            this.Text = "LC SMS C# 2005 Demo - Dll Version " + objSMS.Version;
            btnAutoDetectModem.Text = "Auto Detect Modem";
        }

        private void btnReadPhonebook_Click(object sender, EventArgs e)
        {
            frmReadPhoneBook objFrmReadPhoneBook = new frmReadPhoneBook();
            objFrmReadPhoneBook.ShowDialog();
        }

        private void txtTerminal_TextChanged(object sender, EventArgs e)
        {

        }

        #endregion

        /// <summary>
        /// Dispose the trrayed items
        /// </summary>
        /// <param name="disposing">True to release both managed and unmanaged resources; false 
        /// to release only unmanaged</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Initialises the controls and components of the form and sets default properties
        /// </summary>
        private void InitializeComponent()
        {
            this.btnApplySettings = new System.Windows.Forms.Button();
            this.btnRefreshSettings = new System.Windows.Forms.Button();
            this.txtTimeout = new System.Windows.Forms.TextBox();
            this.txtSMSRetry = new System.Windows.Forms.TextBox();
            this.txtSMSDelay = new System.Windows.Forms.TextBox();
            this.cboValidity = new System.Windows.Forms.ComboBox();
            this.rbNormal = new System.Windows.Forms.RadioButton();
            this.txtMsgLength = new System.Windows.Forms.TextBox();
            this.gbMessageSettings = new System.Windows.Forms.GroupBox();
            this.txtValidityPeriod = new System.Windows.Forms.TextBox();
            this.lblEncoding = new System.Windows.Forms.Label();
            this.cboCharacter = new System.Windows.Forms.ComboBox();
            this.lblValidity = new System.Windows.Forms.Label();
            this.chkConcatenate = new System.Windows.Forms.CheckBox();
            this.chkDeliveryReport = new System.Windows.Forms.CheckBox();
            this.chkAlert = new System.Windows.Forms.CheckBox();
            this.txtPhoneNo = new System.Windows.Forms.TextBox();
            this.lblPhoneNo = new System.Windows.Forms.Label();
            this.txtMessage = new System.Windows.Forms.TextBox();
            this.txtSMSC = new System.Windows.Forms.TextBox();
            this.OpenFileDialog1 = new System.Windows.Forms.OpenFileDialog();
            this.btnReadSMS = new System.Windows.Forms.Button();
            this.btnModemInformation = new System.Windows.Forms.Button();
            this.txtTerminal = new System.Windows.Forms.TextBox();
            this.lblterminal = new System.Windows.Forms.Label();
            this.txtPin = new System.Windows.Forms.TextBox();
            this.lblIntervalRange = new System.Windows.Forms.Label();
            this.lblTimeoutRange = new System.Windows.Forms.Label();
            this.lblTimeout = new System.Windows.Forms.Label();
            this.lblSMSRetry = new System.Windows.Forms.Label();
            this.lblSMSInterval = new System.Windows.Forms.Label();
            this.lblSMSC = new System.Windows.Forms.Label();
            this.gbMiscSetting = new System.Windows.Forms.GroupBox();
            this.chkLog = new System.Windows.Forms.CheckBox();
            this.lblPIN = new System.Windows.Forms.Label();
            this.lblBaudRate = new System.Windows.Forms.Label();
            this.lblPort = new System.Windows.Forms.Label();
            this.cboFlowControl = new System.Windows.Forms.ComboBox();
            this.cboStopBits = new System.Windows.Forms.ComboBox();
            this.cboParity = new System.Windows.Forms.ComboBox();
            this.gbMsgDetail = new System.Windows.Forms.GroupBox();
            this.btnEndCall = new System.Windows.Forms.Button();
            this.btnDialCall = new System.Windows.Forms.Button();
            this.gbWapPushPara = new System.Windows.Forms.GroupBox();
            this.txtWapPushUrl = new System.Windows.Forms.TextBox();
            this.lblWapPushUrl = new System.Windows.Forms.Label();
            this.chkExpiryTime = new System.Windows.Forms.CheckBox();
            this.cboExpiryTime = new System.Windows.Forms.ComboBox();
            this.txtExpiryTime = new System.Windows.Forms.TextBox();
            this.lblAction = new System.Windows.Forms.Label();
            this.cboAction = new System.Windows.Forms.ComboBox();
            this.chkCreatedOn = new System.Windows.Forms.CheckBox();
            this.rbWapPush = new System.Windows.Forms.RadioButton();
            this.btnSendMsg = new System.Windows.Forms.Button();
            this.btnOpenUnicodeFile = new System.Windows.Forms.Button();
            this.rbUnicode = new System.Windows.Forms.RadioButton();
            this.cboDataBits = new System.Windows.Forms.ComboBox();
            this.cboBaudRate = new System.Windows.Forms.ComboBox();
            this.cboPort = new System.Windows.Forms.ComboBox();
            this.btnClose = new System.Windows.Forms.Button();
            this.btnOpen = new System.Windows.Forms.Button();
            this.lblFlowControl = new System.Windows.Forms.Label();
            this.gbCOMSettings = new System.Windows.Forms.GroupBox();
            this.lblStopBits = new System.Windows.Forms.Label();
            this.lblParity = new System.Windows.Forms.Label();
            this.lblDatabits = new System.Windows.Forms.Label();
            this.btnUSSD = new System.Windows.Forms.Button();
            this.txtUSSD = new System.Windows.Forms.TextBox();
            this.lblUSSD = new System.Windows.Forms.Label();
            this.btnAutoDetectModem = new System.Windows.Forms.Button();
            this.btnReadPhonebook = new System.Windows.Forms.Button();
            this.gbMessageSettings.SuspendLayout();
            this.gbMiscSetting.SuspendLayout();
            this.gbMsgDetail.SuspendLayout();
            this.gbWapPushPara.SuspendLayout();
            this.gbCOMSettings.SuspendLayout();
            this.SuspendLayout();
            // 
            // btnApplySettings
            // 
            this.btnApplySettings.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.btnApplySettings.Location = new System.Drawing.Point(119, 159);
            this.btnApplySettings.Name = "btnApplySettings";
            this.btnApplySettings.Size = new System.Drawing.Size(94, 23);
            this.btnApplySettings.TabIndex = 29;
            this.btnApplySettings.Text = "Apply Settings";
            this.btnApplySettings.UseVisualStyleBackColor = true;
            this.btnApplySettings.Click += new System.EventHandler(this.btnApplySettings_Click);
            // 
            // btnRefreshSettings
            // 
            this.btnRefreshSettings.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.btnRefreshSettings.Location = new System.Drawing.Point(15, 159);
            this.btnRefreshSettings.Name = "btnRefreshSettings";
            this.btnRefreshSettings.Size = new System.Drawing.Size(94, 23);
            this.btnRefreshSettings.TabIndex = 28;
            this.btnRefreshSettings.Text = "Get Settings";
            this.btnRefreshSettings.UseVisualStyleBackColor = true;
            this.btnRefreshSettings.Click += new System.EventHandler(this.btnRefreshSettings_Click);
            // 
            // txtTimeout
            // 
            this.txtTimeout.AcceptsReturn = true;
            this.txtTimeout.BackColor = System.Drawing.SystemColors.Window;
            this.txtTimeout.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtTimeout.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.txtTimeout.ForeColor = System.Drawing.SystemColors.WindowText;
            this.txtTimeout.Location = new System.Drawing.Point(87, 72);
            this.txtTimeout.MaxLength = 0;
            this.txtTimeout.Name = "txtTimeout";
            this.txtTimeout.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtTimeout.Size = new System.Drawing.Size(41, 20);
            this.txtTimeout.TabIndex = 21;
            // 
            // txtSMSRetry
            // 
            this.txtSMSRetry.AcceptsReturn = true;
            this.txtSMSRetry.BackColor = System.Drawing.SystemColors.Window;
            this.txtSMSRetry.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtSMSRetry.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.txtSMSRetry.ForeColor = System.Drawing.SystemColors.WindowText;
            this.txtSMSRetry.Location = new System.Drawing.Point(87, 124);
            this.txtSMSRetry.MaxLength = 0;
            this.txtSMSRetry.Name = "txtSMSRetry";
            this.txtSMSRetry.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtSMSRetry.Size = new System.Drawing.Size(41, 20);
            this.txtSMSRetry.TabIndex = 27;
            // 
            // txtSMSDelay
            // 
            this.txtSMSDelay.AcceptsReturn = true;
            this.txtSMSDelay.BackColor = System.Drawing.SystemColors.Window;
            this.txtSMSDelay.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtSMSDelay.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.txtSMSDelay.ForeColor = System.Drawing.SystemColors.WindowText;
            this.txtSMSDelay.Location = new System.Drawing.Point(87, 98);
            this.txtSMSDelay.MaxLength = 0;
            this.txtSMSDelay.Name = "txtSMSDelay";
            this.txtSMSDelay.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtSMSDelay.Size = new System.Drawing.Size(41, 20);
            this.txtSMSDelay.TabIndex = 24;
            // 
            // cboValidity
            // 
            this.cboValidity.BackColor = System.Drawing.SystemColors.Window;
            this.cboValidity.Cursor = System.Windows.Forms.Cursors.Default;
            this.cboValidity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboValidity.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.cboValidity.ForeColor = System.Drawing.SystemColors.WindowText;
            this.cboValidity.Location = new System.Drawing.Point(122, 123);
            this.cboValidity.Name = "cboValidity";
            this.cboValidity.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.cboValidity.Size = new System.Drawing.Size(85, 21);
            this.cboValidity.TabIndex = 46;
            // 
            // rbNormal
            // 
            this.rbNormal.AutoSize = true;
            this.rbNormal.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.rbNormal.Location = new System.Drawing.Point(12, 19);
            this.rbNormal.Name = "rbNormal";
            this.rbNormal.Size = new System.Drawing.Size(103, 17);
            this.rbNormal.TabIndex = 35;
            this.rbNormal.TabStop = true;
            this.rbNormal.Text = "7/8 Bit Message";
            this.rbNormal.UseVisualStyleBackColor = true;
            this.rbNormal.CheckedChanged += new System.EventHandler(this.rbNormal_CheckedChanged);
            // 
            // txtMsgLength
            // 
            this.txtMsgLength.AcceptsReturn = true;
            this.txtMsgLength.BackColor = System.Drawing.SystemColors.Window;
            this.txtMsgLength.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtMsgLength.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.txtMsgLength.ForeColor = System.Drawing.SystemColors.WindowText;
            this.txtMsgLength.Location = new System.Drawing.Point(493, 145);
            this.txtMsgLength.MaxLength = 0;
            this.txtMsgLength.Name = "txtMsgLength";
            this.txtMsgLength.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtMsgLength.Size = new System.Drawing.Size(45, 20);
            this.txtMsgLength.TabIndex = 61;
            // 
            // gbMessageSettings
            // 
            this.gbMessageSettings.Controls.Add(this.cboValidity);
            this.gbMessageSettings.Controls.Add(this.txtValidityPeriod);
            this.gbMessageSettings.Controls.Add(this.lblEncoding);
            this.gbMessageSettings.Controls.Add(this.cboCharacter);
            this.gbMessageSettings.Controls.Add(this.lblValidity);
            this.gbMessageSettings.Controls.Add(this.chkConcatenate);
            this.gbMessageSettings.Controls.Add(this.chkDeliveryReport);
            this.gbMessageSettings.Controls.Add(this.chkAlert);
            this.gbMessageSettings.Location = new System.Drawing.Point(11, 49);
            this.gbMessageSettings.Name = "gbMessageSettings";
            this.gbMessageSettings.Size = new System.Drawing.Size(218, 155);
            this.gbMessageSettings.TabIndex = 38;
            this.gbMessageSettings.TabStop = false;
            this.gbMessageSettings.Text = "Message Settings";
            // 
            // txtValidityPeriod
            // 
            this.txtValidityPeriod.AcceptsReturn = true;
            this.txtValidityPeriod.BackColor = System.Drawing.SystemColors.Window;
            this.txtValidityPeriod.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtValidityPeriod.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.txtValidityPeriod.ForeColor = System.Drawing.SystemColors.WindowText;
            this.txtValidityPeriod.Location = new System.Drawing.Point(91, 124);
            this.txtValidityPeriod.MaxLength = 0;
            this.txtValidityPeriod.Name = "txtValidityPeriod";
            this.txtValidityPeriod.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtValidityPeriod.Size = new System.Drawing.Size(32, 20);
            this.txtValidityPeriod.TabIndex = 45;
            // 
            // lblEncoding
            // 
            this.lblEncoding.AutoSize = true;
            this.lblEncoding.BackColor = System.Drawing.SystemColors.Control;
            this.lblEncoding.Cursor = System.Windows.Forms.Cursors.Default;
            this.lblEncoding.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.lblEncoding.ForeColor = System.Drawing.SystemColors.ControlText;
            this.lblEncoding.Location = new System.Drawing.Point(6, 98);
            this.lblEncoding.Name = "lblEncoding";
            this.lblEncoding.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.lblEncoding.Size = new System.Drawing.Size(82, 13);
            this.lblEncoding.TabIndex = 42;
            this.lblEncoding.Text = "Encoding Type:";
            // 
            // cboCharacter
            // 
            this.cboCharacter.BackColor = System.Drawing.SystemColors.Window;
            this.cboCharacter.Cursor = System.Windows.Forms.Cursors.Default;
            this.cboCharacter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboCharacter.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.cboCharacter.ForeColor = System.Drawing.SystemColors.WindowText;
            this.cboCharacter.Location = new System.Drawing.Point(90, 96);
            this.cboCharacter.Name = "cboCharacter";
            this.cboCharacter.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.cboCharacter.Size = new System.Drawing.Size(117, 21);
            this.cboCharacter.TabIndex = 43;
            // 
            // lblValidity
            // 
            this.lblValidity.BackColor = System.Drawing.SystemColors.Control;
            this.lblValidity.Cursor = System.Windows.Forms.Cursors.Default;
            this.lblValidity.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.lblValidity.ForeColor = System.Drawing.SystemColors.ControlText;
            this.lblValidity.Location = new System.Drawing.Point(44, 124);
            this.lblValidity.Name = "lblValidity";
            this.lblValidity.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.lblValidity.Size = new System.Drawing.Size(53, 17);
            this.lblValidity.TabIndex = 44;
            this.lblValidity.Text = "Validity:";
            // 
            // chkConcatenate
            // 
            this.chkConcatenate.AutoSize = true;
            this.chkConcatenate.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.chkConcatenate.Location = new System.Drawing.Point(15, 65);
            this.chkConcatenate.Name = "chkConcatenate";
            this.chkConcatenate.Size = new System.Drawing.Size(160, 17);
            this.chkConcatenate.TabIndex = 41;
            this.chkConcatenate.Text = "Concatenate Long Message";
            this.chkConcatenate.UseVisualStyleBackColor = true;
            // 
            // chkDeliveryReport
            // 
            this.chkDeliveryReport.AutoSize = true;
            this.chkDeliveryReport.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.chkDeliveryReport.Location = new System.Drawing.Point(15, 42);
            this.chkDeliveryReport.Name = "chkDeliveryReport";
            this.chkDeliveryReport.Size = new System.Drawing.Size(99, 17);
            this.chkDeliveryReport.TabIndex = 40;
            this.chkDeliveryReport.Text = "Delivery Report";
            this.chkDeliveryReport.UseVisualStyleBackColor = true;
            // 
            // chkAlert
            // 
            this.chkAlert.AutoSize = true;
            this.chkAlert.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.chkAlert.Location = new System.Drawing.Point(15, 19);
            this.chkAlert.Name = "chkAlert";
            this.chkAlert.Size = new System.Drawing.Size(93, 17);
            this.chkAlert.TabIndex = 39;
            this.chkAlert.Text = "Alert Message";
            this.chkAlert.UseVisualStyleBackColor = true;
            // 
            // txtPhoneNo
            // 
            this.txtPhoneNo.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.txtPhoneNo.Location = new System.Drawing.Point(539, 20);
            this.txtPhoneNo.Name = "txtPhoneNo";
            this.txtPhoneNo.Size = new System.Drawing.Size(154, 20);
            this.txtPhoneNo.TabIndex = 57;
            // 
            // lblPhoneNo
            // 
            this.lblPhoneNo.AutoSize = true;
            this.lblPhoneNo.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.lblPhoneNo.Location = new System.Drawing.Point(481, 23);
            this.lblPhoneNo.Name = "lblPhoneNo";
            this.lblPhoneNo.Size = new System.Drawing.Size(58, 13);
            this.lblPhoneNo.TabIndex = 56;
            this.lblPhoneNo.Text = "Phone No:";
            // 
            // txtMessage
            // 
            this.txtMessage.AcceptsReturn = true;
            this.txtMessage.BackColor = System.Drawing.SystemColors.Window;
            this.txtMessage.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtMessage.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.txtMessage.ForeColor = System.Drawing.SystemColors.WindowText;
            this.txtMessage.Location = new System.Drawing.Point(489, 46);
            this.txtMessage.MaxLength = 0;
            this.txtMessage.Multiline = true;
            this.txtMessage.Name = "txtMessage";
            this.txtMessage.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.txtMessage.Size = new System.Drawing.Size(207, 89);
            this.txtMessage.TabIndex = 58;
            this.txtMessage.Text = "Enter your Message here...\r\n";
            this.txtMessage.TextChanged += new System.EventHandler(this.txtMessage_TextChanged);
            // 
            // txtSMSC
            // 
            this.txtSMSC.AcceptsReturn = true;
            this.txtSMSC.BackColor = System.Drawing.SystemColors.Window;
            this.txtSMSC.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtSMSC.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.txtSMSC.ForeColor = System.Drawing.SystemColors.WindowText;
            this.txtSMSC.Location = new System.Drawing.Point(87, 47);
            this.txtSMSC.MaxLength = 0;
            this.txtSMSC.Name = "txtSMSC";
            this.txtSMSC.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtSMSC.Size = new System.Drawing.Size(126, 20);
            this.txtSMSC.TabIndex = 19;
            // 
            // OpenFileDialog1
            // 
            this.OpenFileDialog1.FileName = "ofdUnicode";
            // 
            // btnReadSMS
            // 
            this.btnReadSMS.Location = new System.Drawing.Point(497, 124);
            this.btnReadSMS.Name = "btnReadSMS";
            this.btnReadSMS.Size = new System.Drawing.Size(107, 21);
            this.btnReadSMS.TabIndex = 39;
            this.btnReadSMS.Text = "Read SMS";
            this.btnReadSMS.UseVisualStyleBackColor = true;
            this.btnReadSMS.Click += new System.EventHandler(this.btnReadSMS_Click);
            // 
            // btnModemInformation
            // 
            this.btnModemInformation.Location = new System.Drawing.Point(497, 173);
            this.btnModemInformation.Name = "btnModemInformation";
            this.btnModemInformation.Size = new System.Drawing.Size(223, 21);
            this.btnModemInformation.TabIndex = 40;
            this.btnModemInformation.Text = "Get Modem Information";
            this.btnModemInformation.UseVisualStyleBackColor = true;
            this.btnModemInformation.Click += new System.EventHandler(this.btnModemInformation_Click);
            // 
            // txtTerminal
            // 
            this.txtTerminal.AcceptsReturn = true;
            this.txtTerminal.BackColor = System.Drawing.SystemColors.Window;
            this.txtTerminal.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtTerminal.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.txtTerminal.ForeColor = System.Drawing.SystemColors.WindowText;
            this.txtTerminal.Location = new System.Drawing.Point(496, 31);
            this.txtTerminal.MaxLength = 0;
            this.txtTerminal.Multiline = true;
            this.txtTerminal.Name = "txtTerminal";
            this.txtTerminal.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtTerminal.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.txtTerminal.Size = new System.Drawing.Size(225, 83);
            this.txtTerminal.TabIndex = 38;
            this.txtTerminal.TextChanged += new System.EventHandler(this.txtTerminal_TextChanged);
            this.txtTerminal.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtTerminal_KeyPress);
            this.txtTerminal.KeyDown += new System.Windows.Forms.KeyEventHandler(this.txtTerminal_KeyDown);
            // 
            // lblterminal
            // 
            this.lblterminal.AutoSize = true;
            this.lblterminal.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold);
            this.lblterminal.Location = new System.Drawing.Point(492, 12);
            this.lblterminal.Name = "lblterminal";
            this.lblterminal.Size = new System.Drawing.Size(104, 13);
            this.lblterminal.TabIndex = 37;
            this.lblterminal.Text = "Sample Terminal:";
            // 
            // txtPin
            // 
            this.txtPin.AcceptsReturn = true;
            this.txtPin.BackColor = System.Drawing.SystemColors.Window;
            this.txtPin.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtPin.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.txtPin.ForeColor = System.Drawing.SystemColors.WindowText;
            this.txtPin.Location = new System.Drawing.Point(87, 20);
            this.txtPin.MaxLength = 0;
            this.txtPin.Name = "txtPin";
            this.txtPin.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtPin.Size = new System.Drawing.Size(65, 20);
            this.txtPin.TabIndex = 17;
            // 
            // lblIntervalRange
            // 
            this.lblIntervalRange.BackColor = System.Drawing.SystemColors.Control;
            this.lblIntervalRange.Cursor = System.Windows.Forms.Cursors.Default;
            this.lblIntervalRange.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.lblIntervalRange.ForeColor = System.Drawing.SystemColors.ControlText;
            this.lblIntervalRange.Location = new System.Drawing.Point(133, 99);
            this.lblIntervalRange.Name = "lblIntervalRange";
            this.lblIntervalRange.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.lblIntervalRange.Size = new System.Drawing.Size(64, 17);
            this.lblIntervalRange.TabIndex = 25;
            this.lblIntervalRange.Text = "(0 - 60 sec)";
            // 
            // lblTimeoutRange
            // 
            this.lblTimeoutRange.BackColor = System.Drawing.SystemColors.Control;
            this.lblTimeoutRange.Cursor = System.Windows.Forms.Cursors.Default;
            this.lblTimeoutRange.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.lblTimeoutRange.ForeColor = System.Drawing.SystemColors.ControlText;
            this.lblTimeoutRange.Location = new System.Drawing.Point(132, 72);
            this.lblTimeoutRange.Name = "lblTimeoutRange";
            this.lblTimeoutRange.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.lblTimeoutRange.Size = new System.Drawing.Size(57, 17);
            this.lblTimeoutRange.TabIndex = 22;
            this.lblTimeoutRange.Text = "(1- 60 sec)";
            // 
            // lblTimeout
            // 
            this.lblTimeout.BackColor = System.Drawing.SystemColors.Control;
            this.lblTimeout.Cursor = System.Windows.Forms.Cursors.Default;
            this.lblTimeout.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.lblTimeout.ForeColor = System.Drawing.SystemColors.ControlText;
            this.lblTimeout.Location = new System.Drawing.Point(15, 74);
            this.lblTimeout.Name = "lblTimeout";
            this.lblTimeout.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.lblTimeout.Size = new System.Drawing.Size(65, 17);
            this.lblTimeout.TabIndex = 20;
            this.lblTimeout.Text = "Timeout:";
            this.lblTimeout.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // lblSMSRetry
            // 
            this.lblSMSRetry.BackColor = System.Drawing.SystemColors.Control;
            this.lblSMSRetry.Cursor = System.Windows.Forms.Cursors.Default;
            this.lblSMSRetry.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.lblSMSRetry.ForeColor = System.Drawing.SystemColors.ControlText;
            this.lblSMSRetry.Location = new System.Drawing.Point(15, 126);
            this.lblSMSRetry.Name = "lblSMSRetry";
            this.lblSMSRetry.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.lblSMSRetry.Size = new System.Drawing.Size(65, 17);
            this.lblSMSRetry.TabIndex = 26;
            this.lblSMSRetry.Text = "SMS Retry:";
            this.lblSMSRetry.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // lblSMSInterval
            // 
            this.lblSMSInterval.BackColor = System.Drawing.SystemColors.Control;
            this.lblSMSInterval.Cursor = System.Windows.Forms.Cursors.Default;
            this.lblSMSInterval.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.lblSMSInterval.ForeColor = System.Drawing.SystemColors.ControlText;
            this.lblSMSInterval.Location = new System.Drawing.Point(6, 101);
            this.lblSMSInterval.Name = "lblSMSInterval";
            this.lblSMSInterval.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.lblSMSInterval.Size = new System.Drawing.Size(75, 17);
            this.lblSMSInterval.TabIndex = 23;
            this.lblSMSInterval.Text = "SMS Interval:";
            this.lblSMSInterval.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // lblSMSC
            // 
            this.lblSMSC.BackColor = System.Drawing.SystemColors.Control;
            this.lblSMSC.Cursor = System.Windows.Forms.Cursors.Default;
            this.lblSMSC.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.lblSMSC.ForeColor = System.Drawing.SystemColors.ControlText;
            this.lblSMSC.Location = new System.Drawing.Point(31, 49);
            this.lblSMSC.Name = "lblSMSC";
            this.lblSMSC.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.lblSMSC.Size = new System.Drawing.Size(49, 17);
            this.lblSMSC.TabIndex = 18;
            this.lblSMSC.Text = "SMSC:";
            this.lblSMSC.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // gbMiscSetting
            // 
            this.gbMiscSetting.BackColor = System.Drawing.SystemColors.Control;
            this.gbMiscSetting.Controls.Add(this.chkLog);
            this.gbMiscSetting.Controls.Add(this.btnApplySettings);
            this.gbMiscSetting.Controls.Add(this.btnRefreshSettings);
            this.gbMiscSetting.Controls.Add(this.txtTimeout);
            this.gbMiscSetting.Controls.Add(this.txtSMSRetry);
            this.gbMiscSetting.Controls.Add(this.txtSMSDelay);
            this.gbMiscSetting.Controls.Add(this.txtSMSC);
            this.gbMiscSetting.Controls.Add(this.txtPin);
            this.gbMiscSetting.Controls.Add(this.lblIntervalRange);
            this.gbMiscSetting.Controls.Add(this.lblTimeoutRange);
            this.gbMiscSetting.Controls.Add(this.lblTimeout);
            this.gbMiscSetting.Controls.Add(this.lblSMSRetry);
            this.gbMiscSetting.Controls.Add(this.lblSMSInterval);
            this.gbMiscSetting.Controls.Add(this.lblSMSC);
            this.gbMiscSetting.Controls.Add(this.lblPIN);
            this.gbMiscSetting.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold);
            this.gbMiscSetting.ForeColor = System.Drawing.SystemColors.ControlText;
            this.gbMiscSetting.Location = new System.Drawing.Point(257, 12);
            this.gbMiscSetting.Name = "gbMiscSetting";
            this.gbMiscSetting.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.gbMiscSetting.Size = new System.Drawing.Size(229, 216);
            this.gbMiscSetting.TabIndex = 36;
            this.gbMiscSetting.TabStop = false;
            this.gbMiscSetting.Text = "Miscellaneous Settings";
            // 
            // chkLog
            // 
            this.chkLog.AutoSize = true;
            this.chkLog.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.chkLog.Location = new System.Drawing.Point(20, 190);
            this.chkLog.Name = "chkLog";
            this.chkLog.Size = new System.Drawing.Size(91, 17);
            this.chkLog.TabIndex = 40;
            this.chkLog.Text = "Generate Log";
            this.chkLog.UseVisualStyleBackColor = true;
            this.chkLog.CheckedChanged += new System.EventHandler(this.chkLog_CheckedChanged);
            // 
            // lblPIN
            // 
            this.lblPIN.BackColor = System.Drawing.SystemColors.Control;
            this.lblPIN.Cursor = System.Windows.Forms.Cursors.Default;
            this.lblPIN.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.lblPIN.ForeColor = System.Drawing.SystemColors.ControlText;
            this.lblPIN.Location = new System.Drawing.Point(30, 21);
            this.lblPIN.Name = "lblPIN";
            this.lblPIN.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.lblPIN.Size = new System.Drawing.Size(49, 17);
            this.lblPIN.TabIndex = 16;
            this.lblPIN.Text = "PIN:";
            this.lblPIN.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // lblBaudRate
            // 
            this.lblBaudRate.AutoSize = true;
            this.lblBaudRate.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.lblBaudRate.Location = new System.Drawing.Point(16, 49);
            this.lblBaudRate.Name = "lblBaudRate";
            this.lblBaudRate.Size = new System.Drawing.Size(61, 13);
            this.lblBaudRate.TabIndex = 3;
            this.lblBaudRate.Text = "Baud Rate:";
            // 
            // lblPort
            // 
            this.lblPort.AutoSize = true;
            this.lblPort.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.lblPort.Location = new System.Drawing.Point(48, 22);
            this.lblPort.Name = "lblPort";
            this.lblPort.Size = new System.Drawing.Size(29, 13);
            this.lblPort.TabIndex = 1;
            this.lblPort.Text = "Port:";
            // 
            // cboFlowControl
            // 
            this.cboFlowControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboFlowControl.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.cboFlowControl.FormattingEnabled = true;
            this.cboFlowControl.Location = new System.Drawing.Point(83, 154);
            this.cboFlowControl.Name = "cboFlowControl";
            this.cboFlowControl.Size = new System.Drawing.Size(129, 21);
            this.cboFlowControl.TabIndex = 12;
            this.cboFlowControl.SelectedIndexChanged += new System.EventHandler(this.cboFlowControl_SelectedIndexChanged);
            // 
            // cboStopBits
            // 
            this.cboStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboStopBits.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.cboStopBits.FormattingEnabled = true;
            this.cboStopBits.Location = new System.Drawing.Point(83, 127);
            this.cboStopBits.Name = "cboStopBits";
            this.cboStopBits.Size = new System.Drawing.Size(129, 21);
            this.cboStopBits.TabIndex = 10;
            this.cboStopBits.SelectedIndexChanged += new System.EventHandler(this.cboStopBits_SelectedIndexChanged);
            // 
            // cboParity
            // 
            this.cboParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboParity.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.cboParity.FormattingEnabled = true;
            this.cboParity.Location = new System.Drawing.Point(83, 100);
            this.cboParity.Name = "cboParity";
            this.cboParity.Size = new System.Drawing.Size(129, 21);
            this.cboParity.TabIndex = 8;
            this.cboParity.SelectedIndexChanged += new System.EventHandler(this.cboParity_SelectedIndexChanged);
            // 
            // gbMsgDetail
            // 
            this.gbMsgDetail.Controls.Add(this.btnEndCall);
            this.gbMsgDetail.Controls.Add(this.btnDialCall);
            this.gbMsgDetail.Controls.Add(this.gbWapPushPara);
            this.gbMsgDetail.Controls.Add(this.rbWapPush);
            this.gbMsgDetail.Controls.Add(this.btnSendMsg);
            this.gbMsgDetail.Controls.Add(this.btnOpenUnicodeFile);
            this.gbMsgDetail.Controls.Add(this.rbUnicode);
            this.gbMsgDetail.Controls.Add(this.rbNormal);
            this.gbMsgDetail.Controls.Add(this.txtMsgLength);
            this.gbMsgDetail.Controls.Add(this.gbMessageSettings);
            this.gbMsgDetail.Controls.Add(this.txtPhoneNo);
            this.gbMsgDetail.Controls.Add(this.lblPhoneNo);
            this.gbMsgDetail.Controls.Add(this.txtMessage);
            this.gbMsgDetail.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold);
            this.gbMsgDetail.Location = new System.Drawing.Point(12, 235);
            this.gbMsgDetail.Name = "gbMsgDetail";
            this.gbMsgDetail.Size = new System.Drawing.Size(709, 217);
            this.gbMsgDetail.TabIndex = 42;
            this.gbMsgDetail.TabStop = false;
            this.gbMsgDetail.Text = "Message Details";
            // 
            // btnEndCall
            // 
            this.btnEndCall.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.btnEndCall.Location = new System.Drawing.Point(604, 180);
            this.btnEndCall.Name = "btnEndCall";
            this.btnEndCall.Size = new System.Drawing.Size(93, 23);
            this.btnEndCall.TabIndex = 64;
            this.btnEndCall.Text = "End Call";
            this.btnEndCall.UseVisualStyleBackColor = true;
            this.btnEndCall.Click += new System.EventHandler(this.btnEndCall_Click);
            // 
            // btnDialCall
            // 
            this.btnDialCall.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.btnDialCall.Location = new System.Drawing.Point(493, 180);
            this.btnDialCall.Name = "btnDialCall";
            this.btnDialCall.Size = new System.Drawing.Size(93, 23);
            this.btnDialCall.TabIndex = 63;
            this.btnDialCall.Text = "Dial Call";
            this.btnDialCall.UseVisualStyleBackColor = true;
            this.btnDialCall.Click += new System.EventHandler(this.btnDialCall_Click);
            // 
            // gbWapPushPara
            // 
            this.gbWapPushPara.Controls.Add(this.txtWapPushUrl);
            this.gbWapPushPara.Controls.Add(this.lblWapPushUrl);
            this.gbWapPushPara.Controls.Add(this.chkExpiryTime);
            this.gbWapPushPara.Controls.Add(this.cboExpiryTime);
            this.gbWapPushPara.Controls.Add(this.txtExpiryTime);
            this.gbWapPushPara.Controls.Add(this.lblAction);
            this.gbWapPushPara.Controls.Add(this.cboAction);
            this.gbWapPushPara.Controls.Add(this.chkCreatedOn);
            this.gbWapPushPara.Location = new System.Drawing.Point(245, 49);
            this.gbWapPushPara.Name = "gbWapPushPara";
            this.gbWapPushPara.Size = new System.Drawing.Size(229, 155);
            this.gbWapPushPara.TabIndex = 47;
            this.gbWapPushPara.TabStop = false;
            this.gbWapPushPara.Text = "WAP Push Parameters";
            // 
            // txtWapPushUrl
            // 
            this.txtWapPushUrl.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.txtWapPushUrl.Location = new System.Drawing.Point(61, 20);
            this.txtWapPushUrl.Name = "txtWapPushUrl";
            this.txtWapPushUrl.Size = new System.Drawing.Size(151, 20);
            this.txtWapPushUrl.TabIndex = 49;
            // 
            // lblWapPushUrl
            // 
            this.lblWapPushUrl.AutoSize = true;
            this.lblWapPushUrl.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.lblWapPushUrl.Location = new System.Drawing.Point(11, 23);
            this.lblWapPushUrl.Name = "lblWapPushUrl";
            this.lblWapPushUrl.Size = new System.Drawing.Size(32, 13);
            this.lblWapPushUrl.TabIndex = 48;
            this.lblWapPushUrl.Text = "URL:";
            // 
            // chkExpiryTime
            // 
            this.chkExpiryTime.AutoSize = true;
            this.chkExpiryTime.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.chkExpiryTime.Location = new System.Drawing.Point(14, 123);
            this.chkExpiryTime.Name = "chkExpiryTime";
            this.chkExpiryTime.Size = new System.Drawing.Size(57, 17);
            this.chkExpiryTime.TabIndex = 53;
            this.chkExpiryTime.Text = "Expiry:";
            this.chkExpiryTime.UseVisualStyleBackColor = true;
            // 
            // cboExpiryTime
            // 
            this.cboExpiryTime.BackColor = System.Drawing.SystemColors.Window;
            this.cboExpiryTime.Cursor = System.Windows.Forms.Cursors.Default;
            this.cboExpiryTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboExpiryTime.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.cboExpiryTime.ForeColor = System.Drawing.SystemColors.WindowText;
            this.cboExpiryTime.Location = new System.Drawing.Point(115, 120);
            this.cboExpiryTime.Name = "cboExpiryTime";
            this.cboExpiryTime.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.cboExpiryTime.Size = new System.Drawing.Size(97, 21);
            this.cboExpiryTime.TabIndex = 55;
            // 
            // txtExpiryTime
            // 
            this.txtExpiryTime.AcceptsReturn = true;
            this.txtExpiryTime.BackColor = System.Drawing.SystemColors.Window;
            this.txtExpiryTime.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtExpiryTime.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.txtExpiryTime.ForeColor = System.Drawing.SystemColors.WindowText;
            this.txtExpiryTime.Location = new System.Drawing.Point(81, 121);
            this.txtExpiryTime.MaxLength = 0;
            this.txtExpiryTime.Name = "txtExpiryTime";
            this.txtExpiryTime.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtExpiryTime.Size = new System.Drawing.Size(34, 20);
            this.txtExpiryTime.TabIndex = 54;
            // 
            // lblAction
            // 
            this.lblAction.AutoSize = true;
            this.lblAction.BackColor = System.Drawing.SystemColors.Control;
            this.lblAction.Cursor = System.Windows.Forms.Cursors.Default;
            this.lblAction.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.lblAction.ForeColor = System.Drawing.SystemColors.ControlText;
            this.lblAction.Location = new System.Drawing.Point(11, 49);
            this.lblAction.Name = "lblAction";
            this.lblAction.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.lblAction.Size = new System.Drawing.Size(40, 13);
            this.lblAction.TabIndex = 50;
            this.lblAction.Text = "Action:";
            // 
            // cboAction
            // 
            this.cboAction.BackColor = System.Drawing.SystemColors.Window;
            this.cboAction.Cursor = System.Windows.Forms.Cursors.Default;
            this.cboAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboAction.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.cboAction.ForeColor = System.Drawing.SystemColors.WindowText;
            this.cboAction.Location = new System.Drawing.Point(61, 46);
            this.cboAction.Name = "cboAction";
            this.cboAction.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.cboAction.Size = new System.Drawing.Size(153, 21);
            this.cboAction.TabIndex = 51;
            // 
            // chkCreatedOn
            // 
            this.chkCreatedOn.AutoSize = true;
            this.chkCreatedOn.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.chkCreatedOn.Location = new System.Drawing.Point(14, 97);
            this.chkCreatedOn.Name = "chkCreatedOn";
            this.chkCreatedOn.Size = new System.Drawing.Size(63, 17);
            this.chkCreatedOn.TabIndex = 52;
            this.chkCreatedOn.Text = "Created";
            this.chkCreatedOn.UseVisualStyleBackColor = true;
            // 
            // rbWapPush
            // 
            this.rbWapPush.AutoSize = true;
            this.rbWapPush.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.rbWapPush.Location = new System.Drawing.Point(245, 21);
            this.rbWapPush.Name = "rbWapPush";
            this.rbWapPush.Size = new System.Drawing.Size(121, 17);
            this.rbWapPush.TabIndex = 37;
            this.rbWapPush.TabStop = true;
            this.rbWapPush.Text = "Wap Push Message";
            this.rbWapPush.UseVisualStyleBackColor = true;
            this.rbWapPush.CheckedChanged += new System.EventHandler(this.rbWapPush_CheckedChanged);
            // 
            // btnSendMsg
            // 
            this.btnSendMsg.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.btnSendMsg.Location = new System.Drawing.Point(621, 143);
            this.btnSendMsg.Name = "btnSendMsg";
            this.btnSendMsg.Size = new System.Drawing.Size(75, 23);
            this.btnSendMsg.TabIndex = 62;
            this.btnSendMsg.Text = "Send SMS";
            this.btnSendMsg.UseVisualStyleBackColor = true;
            this.btnSendMsg.Click += new System.EventHandler(this.btnSendMsg_Click);
            // 
            // btnOpenUnicodeFile
            // 
            this.btnOpenUnicodeFile.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.btnOpenUnicodeFile.Location = new System.Drawing.Point(547, 143);
            this.btnOpenUnicodeFile.Name = "btnOpenUnicodeFile";
            this.btnOpenUnicodeFile.Size = new System.Drawing.Size(63, 23);
            this.btnOpenUnicodeFile.TabIndex = 60;
            this.btnOpenUnicodeFile.Text = "Browse";
            this.btnOpenUnicodeFile.UseVisualStyleBackColor = true;
            this.btnOpenUnicodeFile.Click += new System.EventHandler(this.btnOpenUnicodeFile_Click);
            // 
            // rbUnicode
            // 
            this.rbUnicode.AutoSize = true;
            this.rbUnicode.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.rbUnicode.Location = new System.Drawing.Point(120, 20);
            this.rbUnicode.Name = "rbUnicode";
            this.rbUnicode.Size = new System.Drawing.Size(111, 17);
            this.rbUnicode.TabIndex = 59;
            this.rbUnicode.TabStop = true;
            this.rbUnicode.Text = "Unicode Message";
            this.rbUnicode.UseVisualStyleBackColor = true;
            this.rbUnicode.CheckedChanged += new System.EventHandler(this.rbUnicode_CheckedChanged);
            // 
            // cboDataBits
            // 
            this.cboDataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboDataBits.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.cboDataBits.FormattingEnabled = true;
            this.cboDataBits.Location = new System.Drawing.Point(83, 73);
            this.cboDataBits.Name = "cboDataBits";
            this.cboDataBits.Size = new System.Drawing.Size(129, 21);
            this.cboDataBits.TabIndex = 6;
            this.cboDataBits.SelectedIndexChanged += new System.EventHandler(this.cboDataBits_SelectedIndexChanged);
            // 
            // cboBaudRate
            // 
            this.cboBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboBaudRate.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.cboBaudRate.FormattingEnabled = true;
            this.cboBaudRate.Location = new System.Drawing.Point(83, 46);
            this.cboBaudRate.Name = "cboBaudRate";
            this.cboBaudRate.Size = new System.Drawing.Size(129, 21);
            this.cboBaudRate.TabIndex = 4;
            this.cboBaudRate.SelectedIndexChanged += new System.EventHandler(this.cboBaudRate_SelectedIndexChanged);
            // 
            // cboPort
            // 
            this.cboPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cboPort.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.cboPort.FormattingEnabled = true;
            this.cboPort.Location = new System.Drawing.Point(83, 19);
            this.cboPort.Name = "cboPort";
            this.cboPort.Size = new System.Drawing.Size(129, 21);
            this.cboPort.TabIndex = 2;
            this.cboPort.SelectedIndexChanged += new System.EventHandler(this.cboPort_SelectedIndexChanged);
            // 
            // btnClose
            // 
            this.btnClose.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.btnClose.Location = new System.Drawing.Point(155, 181);
            this.btnClose.Name = "btnClose";
            this.btnClose.Size = new System.Drawing.Size(57, 23);
            this.btnClose.TabIndex = 14;
            this.btnClose.Text = "Close";
            this.btnClose.UseVisualStyleBackColor = true;
            this.btnClose.Click += new System.EventHandler(this.btnClose_Click);
            // 
            // btnOpen
            // 
            this.btnOpen.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.btnOpen.Location = new System.Drawing.Point(83, 181);
            this.btnOpen.Name = "btnOpen";
            this.btnOpen.Size = new System.Drawing.Size(57, 23);
            this.btnOpen.TabIndex = 13;
            this.btnOpen.Text = "Open";
            this.btnOpen.UseVisualStyleBackColor = true;
            this.btnOpen.Click += new System.EventHandler(this.btnOpen_Click);
            // 
            // lblFlowControl
            // 
            this.lblFlowControl.AutoSize = true;
            this.lblFlowControl.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.lblFlowControl.Location = new System.Drawing.Point(9, 157);
            this.lblFlowControl.Name = "lblFlowControl";
            this.lblFlowControl.Size = new System.Drawing.Size(68, 13);
            this.lblFlowControl.TabIndex = 11;
            this.lblFlowControl.Text = "Flow Control:";
            // 
            // gbCOMSettings
            // 
            this.gbCOMSettings.Controls.Add(this.btnOpen);
            this.gbCOMSettings.Controls.Add(this.btnClose);
            this.gbCOMSettings.Controls.Add(this.lblFlowControl);
            this.gbCOMSettings.Controls.Add(this.lblStopBits);
            this.gbCOMSettings.Controls.Add(this.lblParity);
            this.gbCOMSettings.Controls.Add(this.lblDatabits);
            this.gbCOMSettings.Controls.Add(this.lblBaudRate);
            this.gbCOMSettings.Controls.Add(this.lblPort);
            this.gbCOMSettings.Controls.Add(this.cboFlowControl);
            this.gbCOMSettings.Controls.Add(this.cboStopBits);
            this.gbCOMSettings.Controls.Add(this.cboParity);
            this.gbCOMSettings.Controls.Add(this.cboDataBits);
            this.gbCOMSettings.Controls.Add(this.cboBaudRate);
            this.gbCOMSettings.Controls.Add(this.cboPort);
            this.gbCOMSettings.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold);
            this.gbCOMSettings.Location = new System.Drawing.Point(12, 12);
            this.gbCOMSettings.Name = "gbCOMSettings";
            this.gbCOMSettings.Size = new System.Drawing.Size(228, 217);
            this.gbCOMSettings.TabIndex = 35;
            this.gbCOMSettings.TabStop = false;
            this.gbCOMSettings.Text = "Serial Port Settings";
            // 
            // lblStopBits
            // 
            this.lblStopBits.AutoSize = true;
            this.lblStopBits.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.lblStopBits.Location = new System.Drawing.Point(25, 132);
            this.lblStopBits.Name = "lblStopBits";
            this.lblStopBits.Size = new System.Drawing.Size(52, 13);
            this.lblStopBits.TabIndex = 9;
            this.lblStopBits.Text = "Stop Bits:";
            // 
            // lblParity
            // 
            this.lblParity.AutoSize = true;
            this.lblParity.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.lblParity.Location = new System.Drawing.Point(41, 103);
            this.lblParity.Name = "lblParity";
            this.lblParity.Size = new System.Drawing.Size(36, 13);
            this.lblParity.TabIndex = 7;
            this.lblParity.Text = "Parity:";
            // 
            // lblDatabits
            // 
            this.lblDatabits.AutoSize = true;
            this.lblDatabits.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.lblDatabits.Location = new System.Drawing.Point(24, 76);
            this.lblDatabits.Name = "lblDatabits";
            this.lblDatabits.Size = new System.Drawing.Size(53, 13);
            this.lblDatabits.TabIndex = 5;
            this.lblDatabits.Text = "Data Bits:";
            // 
            // btnUSSD
            // 
            this.btnUSSD.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.btnUSSD.Location = new System.Drawing.Point(634, 203);
            this.btnUSSD.Name = "btnUSSD";
            this.btnUSSD.Size = new System.Drawing.Size(86, 25);
            this.btnUSSD.TabIndex = 31;
            this.btnUSSD.Text = "Dial USSD";
            this.btnUSSD.UseVisualStyleBackColor = true;
            this.btnUSSD.Click += new System.EventHandler(this.btnUSSD_Click);
            // 
            // txtUSSD
            // 
            this.txtUSSD.AcceptsReturn = true;
            this.txtUSSD.BackColor = System.Drawing.SystemColors.Window;
            this.txtUSSD.Cursor = System.Windows.Forms.Cursors.IBeam;
            this.txtUSSD.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.txtUSSD.ForeColor = System.Drawing.SystemColors.WindowText;
            this.txtUSSD.Location = new System.Drawing.Point(542, 206);
            this.txtUSSD.MaxLength = 0;
            this.txtUSSD.Name = "txtUSSD";
            this.txtUSSD.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.txtUSSD.Size = new System.Drawing.Size(84, 20);
            this.txtUSSD.TabIndex = 30;
            // 
            // lblUSSD
            // 
            this.lblUSSD.AutoSize = true;
            this.lblUSSD.BackColor = System.Drawing.SystemColors.Control;
            this.lblUSSD.Cursor = System.Windows.Forms.Cursors.Default;
            this.lblUSSD.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular);
            this.lblUSSD.ForeColor = System.Drawing.SystemColors.ControlText;
            this.lblUSSD.Location = new System.Drawing.Point(499, 208);
            this.lblUSSD.Name = "lblUSSD";
            this.lblUSSD.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.lblUSSD.Size = new System.Drawing.Size(40, 13);
            this.lblUSSD.TabIndex = 43;
            this.lblUSSD.Text = "USSD:";
            this.lblUSSD.TextAlign = System.Drawing.ContentAlignment.TopRight;
            // 
            // btnAutoDetectModem
            // 
            this.btnAutoDetectModem.Location = new System.Drawing.Point(497, 149);
            this.btnAutoDetectModem.Name = "btnAutoDetectModem";
            this.btnAutoDetectModem.Size = new System.Drawing.Size(223, 21);
            this.btnAutoDetectModem.TabIndex = 44;
            this.btnAutoDetectModem.Text = "Auto Detect Modem";
            this.btnAutoDetectModem.UseVisualStyleBackColor = true;
            this.btnAutoDetectModem.Click += new System.EventHandler(this.btnAutoDetectModem_Click);
            // 
            // btnReadPhonebook
            // 
            this.btnReadPhonebook.Location = new System.Drawing.Point(613, 124);
            this.btnReadPhonebook.Name = "btnReadPhonebook";
            this.btnReadPhonebook.Size = new System.Drawing.Size(107, 21);
            this.btnReadPhonebook.TabIndex = 45;
            this.btnReadPhonebook.Text = "Read Phonebook";
            this.btnReadPhonebook.UseVisualStyleBackColor = true;
            this.btnReadPhonebook.Click += new System.EventHandler(this.btnReadPhonebook_Click);
            // 
            // frmMain
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(732, 465);
            this.Controls.Add(this.btnReadPhonebook);
            this.Controls.Add(this.btnAutoDetectModem);
            this.Controls.Add(this.btnUSSD);
            this.Controls.Add(this.txtUSSD);
            this.Controls.Add(this.lblUSSD);
            this.Controls.Add(this.btnReadSMS);
            this.Controls.Add(this.btnModemInformation);
            this.Controls.Add(this.txtTerminal);
            this.Controls.Add(this.lblterminal);
            this.Controls.Add(this.gbMiscSetting);
            this.Controls.Add(this.gbMsgDetail);
            this.Controls.Add(this.gbCOMSettings);
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.Name = "frmMain";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "LC SMS C# 2005 Demo";
            this.Load += new System.EventHandler(this.frmMain_Load);
            this.gbMessageSettings.ResumeLayout(false);
            this.gbMessageSettings.PerformLayout();
            this.gbMiscSetting.ResumeLayout(false);
            this.gbMiscSetting.PerformLayout();
            this.gbMsgDetail.ResumeLayout(false);
            this.gbMsgDetail.PerformLayout();
            this.gbWapPushPara.ResumeLayout(false);
            this.gbWapPushPara.PerformLayout();
            this.gbCOMSettings.ResumeLayout(false);
            this.gbCOMSettings.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }
    }
}
