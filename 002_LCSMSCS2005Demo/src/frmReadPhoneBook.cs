/*
 * Reads one phone book memory through the shared frmMain.objSMS object and lists its entries,
 * either on a button click or on each timer tick. Both paths map the selected combo index to a
 * memory code, set PhoneBookMemory, check ErrorNo, call ReadPhoneBook, check ErrorNo again and
 * then fill the list through DisplayPhoneBook. The check box only switches the timer and sets its
 * interval. While a read runs the form is disabled with a wait cursor, and each outcome handled
 * below turns both back.
 */
using System;
using System.Windows.Forms;

namespace LC_SMS_CS_2005_Demo
{
    public partial class frmReadPhoneBook
        : Form
    {
        internal System.Windows.Forms.GroupBox grpInbox;
        internal System.Windows.Forms.ComboBox cboPBMemory;
        internal System.Windows.Forms.Button btnReadPhonebook;
        internal System.Windows.Forms.Label lblseconds;
        internal System.Windows.Forms.TextBox txtInterval;
        internal System.Windows.Forms.CheckBox chkPBTimer;
        internal System.Windows.Forms.Label lblPBMemory;
        internal System.Windows.Forms.ListView lvPhonebook;
        internal System.Windows.Forms.ColumnHeader clIndex;
        internal System.Windows.Forms.ColumnHeader clName;
        internal System.Windows.Forms.ColumnHeader clPhone;
        private Label lbTrial;
        /// <summary>
        /// This timer starts switched off with a 1000 ms interval; chkPBTimer_CheckedChanged
        /// replaces the interval before switching it on.
        /// </summary>
        internal System.Windows.Forms.Timer tmrReadPB;

        public frmReadPhoneBook()
        {
            InitializeComponent();
        }
        private void frmReadPhoneBook_Load(object sender, System.EventArgs e)
        {
            // The order of these items is the index order the two switch statements map to memory
            // codes, so inserting an item here shifts every code after it.
            cboPBMemory.Items.Add("SIM Memory");
            cboPBMemory.Items.Add("Phone Memory Contacts");
            cboPBMemory.Items.Add("Dialled Calls");
            cboPBMemory.Items.Add("Received Calls");
            cboPBMemory.Items.Add("Missed Calls");
            // With no selection the index would be -1, no switch case would run and
            // PhoneBookMemory would keep whatever value it held before.
            cboPBMemory.SelectedIndex = 0;
        }

        private void btnReadPhonebook_Click(object sender, System.EventArgs e)
        {
            // Disabling the form blocks a second click until this read ends; each branch below
            // turns it back on.
            this.Enabled = false;
            this.Cursor = Cursors.WaitCursor;
            switch (cboPBMemory.SelectedIndex)
            {
                case 0:
                    frmMain.objSMS.PhoneBookMemory = "SM";
                    break;
                case 1:
                    frmMain.objSMS.PhoneBookMemory = "ME";
                    break;
                case 2:
                    frmMain.objSMS.PhoneBookMemory = "DC";
                    break;
                case 3:
                    frmMain.objSMS.PhoneBookMemory = "RC";
                    break;
                case 4:
                    frmMain.objSMS.PhoneBookMemory = "MC";
                    break;
            }

            // ErrorNo is checked straight after setting the memory, so a memory that cannot be
            // selected shows its description and the read is skipped.
            if (frmMain.objSMS.ErrorNo != 0)
            {
                MessageBox.Show(
                    frmMain.objSMS.ErrorDescription, "LC SMS CS DEMO", 
                    MessageBoxButtons.OK, MessageBoxIcon.Information);
                this.Enabled = true;
                this.Cursor = Cursors.Default;
            }
            else
            {

                frmMain.objSMS.ReadPhoneBook();
                if (frmMain.objSMS.ErrorNo != 0)
                {
                    MessageBox.Show(
                        frmMain.objSMS.ErrorDescription, "LC SMS CS DEMO", 
                        MessageBoxButtons.OK, MessageBoxIcon.Information);
                    this.Enabled = true;
                    this.Cursor = Cursors.Default;
                }
                else
                {

                    // A zero count only shows a notice and leaves the earlier rows in the list,
                    // unlike the timer path, which clears them.
                    if (frmMain.objSMS.PhoneBookCount > 0)
                        DisplayPhoneBook();
                    else
                    {
                        MessageBox.Show(
                            "No Messages found.", "LC SMS CS DEMO", 
                            MessageBoxButtons.OK, MessageBoxIcon.Information);
                    }

                    this.Enabled = true;
                    this.Cursor = Cursors.Default;
                }
            }
        }
        private void tmrReadPB_Tick(object sender, System.EventArgs e)
        {
            // Stopping the timer first keeps another tick from starting while this read and any
            // message box are still open. It is switched back on when the read, or setting the
            // memory, has ended.
            tmrReadPB.Enabled = false;
            this.Enabled = false;
            this.Cursor = Cursors.WaitCursor;
            switch (cboPBMemory.SelectedIndex)
            {
                case 0:
                    frmMain.objSMS.PhoneBookMemory = "SM";
                    break;
                case 1:
                    frmMain.objSMS.PhoneBookMemory = "ME";
                    break;
                case 2:
                    frmMain.objSMS.PhoneBookMemory = "DC";
                    break;
                case 3:
                    frmMain.objSMS.PhoneBookMemory = "RC";
                    break;
                case 4:
                    frmMain.objSMS.PhoneBookMemory = "MC";
                    break;
            }

            if (frmMain.objSMS.ErrorNo != 0)
            {
                MessageBox.Show(
                    frmMain.objSMS.ErrorDescription, "LC SMS CS DEMO", 
                    MessageBoxButtons.OK, MessageBoxIcon.Information);
                this.Enabled = true;
                tmrReadPB.Enabled = true;
                this.Cursor = Cursors.Default;
            }
            else
            {

                frmMain.objSMS.ReadPhoneBook();
                // On success with no entries the list is cleared so rows from an earlier read are
                // not left on screen.
                if (frmMain.objSMS.ErrorNo == 0)
                {
                    if (frmMain.objSMS.PhoneBookCount > 0)
                        DisplayPhoneBook();
                    else
                        lvPhonebook.Items.Clear();
                }
                else
                {
                    // The message box is modal, so the timer stays off until it is closed and
                    // resumes only after that.
                    MessageBox.Show(frmMain.objSMS.ErrorDescription);
                }

                this.Enabled = true;
                tmrReadPB.Enabled = true;
                this.Cursor = Cursors.Default;
            }
        }
        /// <summary>
        /// Rows are cleared first and then appended in order, so the 1-based entry i lands at
        /// 0-based row i - 1; with a count of 3, rows 0, 1 and 2 show indexes "1", "2" and "3" plus
        /// each entry's name and phone.
        /// </summary>
        private void DisplayPhoneBook()
        {
            lvPhonebook.Items.Clear();
            for (int iIndex = 1; iIndex <= frmMain.objSMS.PhoneBookCount; iIndex++)
            {
                lvPhonebook.Items.Add(iIndex.ToString());
                lvPhonebook.Items[iIndex - 1].SubItems.Add(frmMain.objSMS.get_PhoneBookName(iIndex));
                lvPhonebook.Items[iIndex - 1].SubItems.Add(frmMain.objSMS.get_PhoneBookPhone(iIndex));
            }
        }

        private void chkPBTimer_CheckedChanged(object sender, System.EventArgs e)
        {
            if (chkPBTimer.Checked == true)
            {
                int iSeconds;
                // The text box holds seconds and Timer.Interval takes milliseconds, so "5" becomes
                // 5000. Text that is not a whole number of seconds the timer can take is reported
                // and the box is unticked.
                if (!int.TryParse(txtInterval.Text, out iSeconds) || iSeconds < 1 || iSeconds > int.MaxValue / 1000)
                {
                    MessageBox.Show("Please enter the interval in whole seconds.", "LC SMS CS DEMO",
                        MessageBoxButtons.OK, MessageBoxIcon.Information);
                    // Unticking raises CheckedChanged again, which takes the else branch and
                    // switches the timer off.
                    chkPBTimer.Checked = false;
                    return;
                }
                // The upper bound keeps this product within int: 2147483 seconds gives 2147483000
                // ms, below int.MaxValue of 2147483647.
                tmrReadPB.Interval = iSeconds * 1000;
                // The first tick comes one full interval after this, not at once.
                tmrReadPB.Enabled = true;
            }
            else
            {
                tmrReadPB.Enabled = false;
            }
        }
    }
}
