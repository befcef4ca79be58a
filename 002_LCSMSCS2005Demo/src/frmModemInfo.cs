using System;
using System.Windows.Forms;

namespace LC_SMS_CS_2005_Demo
{
    public partial class frmModemInfo : Form
    {
        /// <summary>
        /// The main window, which btnModemInformation_Click disabled and sets here.
        /// </summary>
        public frmMain frmMain;

        public frmModemInfo()
        {
            InitializeComponent();
        }

        private void btnClose_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        private void frmModemInfo_FormClosed(object sender, FormClosedEventArgs e)
        {
            // Returns control to the main window.
            frmMain.Enabled = true;
        }
    }
}
