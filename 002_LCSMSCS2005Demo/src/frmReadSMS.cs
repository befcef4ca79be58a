/*
 * Lists SMS messages from SIM or phone memory in a checkbox list view, and lets the user delete
 * the ticked ones, clear the whole inbox, or poll the inbox on a timer. Reading, deleting and
 * error reporting all go through the shared frmMain.objSMS object, whose ErrorNo is checked after
 * its calls, with ErrorDescription shown when it is nonzero. DisplayMessages rebuilds the list
 * from InboxCount and the 1-based get_Inbox accessors after a read. mblnTimerEnabled records
 * whether polling is on, so the delete and clear handlers can pause the timer and resume it only
 * if polling was active.
 */
namespace LC_SMS_CS_2005_Demo
{
	public partial class frmReadSMS : System.Windows.Forms.Form
	{
		#region Variables

		/// <summary>
		/// Mirrors the polling checkbox. Delete and clear turn off the Timer's own Enabled while
		/// they run, so they rely on this flag to decide whether to restart it.
		/// </summary>
		bool mblnTimerEnabled;

		#endregion

		#region Dispose

		public frmReadSMS()
		{
			InitializeComponent();
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null) {
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		#endregion

		#region Methods

		private void frmReadSMS_Load(System.Object sender, System.EventArgs e)
		{
			mblnTimerEnabled = false;
			// The checkbox starts from the shared object's setting, and each read writes the
			// checkbox value back before calling ReadInbox.
			chkInboxConcatenate.Checked = frmMain.objSMS.InboxConcatenate;
			cboMsgMemory.Items.Add("SIM Memory");
			cboMsgMemory.Items.Add("Phone Memory");
			// Index 0 is SIM memory, which the Read button maps to "SM"; index 1 maps to "ME".
			cboMsgMemory.SelectedIndex = 0;
		}

		private void btnReadSMS_Click( System.Object sender,  System.EventArgs e)
		{
			// The form is disabled and shows the wait cursor while the read blocks, and every
			// return path below restores both.
			this.Enabled = false;
			this.Cursor = System.Windows.Forms.Cursors.WaitCursor;

			switch (cboMsgMemory.SelectedIndex)
			{
				case 0:
					frmMain.objSMS.InboxMemory = "SM";
					break;
				case 1:
					frmMain.objSMS.InboxMemory = "ME";
					break;
			}

			// Setting InboxMemory can itself leave an error, so ErrorNo is checked before reading.
			if (frmMain.objSMS.ErrorNo != 0) {
				System.Windows.Forms.MessageBox.Show(frmMain.objSMS.ErrorDescription, "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
				this.Enabled = true;
				this.Cursor = System.Windows.Forms.Cursors.Default;
				return;
			}

			frmMain.objSMS.InboxConcatenate = chkInboxConcatenate.Checked;

			frmMain.objSMS.ReadInbox(4);
			if (frmMain.objSMS.ErrorNo != 0) {
				System.Windows.Forms.MessageBox.Show(frmMain.objSMS.ErrorDescription, "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
				this.Enabled = true;
				this.Cursor = System.Windows.Forms.Cursors.Default;
				return;
			}

			if (frmMain.objSMS.InboxCount > 0) {
				DisplayMessages();
			} else {
				System.Windows.Forms.MessageBox.Show("No Messages found.", "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
			}

			this.Enabled = true;
			this.Cursor = System.Windows.Forms.Cursors.Default;
		}

		private void btnDeleteSMS_Click(System.Object sender, System.EventArgs e)
		{
			this.Enabled = false;
			int i;

			if (mblnTimerEnabled) {
				tmrReadInbox.Enabled = false;
			}

			// Row i-1 of the view is passed as index i to InboxDelete, matching the 1-based
			// numbering DisplayMessages gives the items. A failed deletion is reported, and the
			// loop goes on to the next ticked row.
			for (i = 1; i <= lvInbox.Items.Count; i++) {
				if (lvInbox.Items[i - 1].Checked) {
					frmMain.objSMS.InboxDelete(i);
					if (frmMain.objSMS.ErrorNo != 0) {
						System.Windows.Forms.MessageBox.Show("Message " + i + " could not be deleted.\r\nReason: " + frmMain.objSMS.ErrorDescription, "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
					}
				}
			}

			System.Windows.Forms.MessageBox.Show("Deletion of message(s) from Inbox memory completed.", "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
			// The inbox is read again, so the list shows what is left in the memory.
			frmMain.objSMS.ReadInbox(4);
			DisplayMessages();
			if (mblnTimerEnabled) {
				tmrReadInbox.Enabled = true;
			}
			this.Enabled = true;
		}

		private void btnClear_Click(System.Object sender, System.EventArgs e)
		{
			this.Enabled = false;

			if (mblnTimerEnabled) {
				tmrReadInbox.Enabled = false;
			}

			// On failure the list is left unchanged, so it still shows what was read last.
			frmMain.objSMS.InboxClear();
			
			if (frmMain.objSMS.ErrorNo == 0) {
				System.Windows.Forms.MessageBox.Show("Successfully deleted all messages from Inbox memory.", "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
				lvInbox.Items.Clear();
			} else {
				System.Windows.Forms.MessageBox.Show(frmMain.objSMS.ErrorDescription, "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
			}

			this.Enabled = true;

			if (mblnTimerEnabled) {
				tmrReadInbox.Enabled = true;
			}
		}

		private void DisplayMessages()
		{
			int i;

			lvInbox.Items.Clear();

			// The item text is the 1-based index, and the subitems follow the column order
			// Message, Sender's Phone, Time, SMSC, Part Info. With InboxCount 3, rows "1", "2" and
			// "3" are filled from the accessors with indexes 1 to 3.
			for (i = 1; i <= frmMain.objSMS.InboxCount; i++) {
				lvInbox.Items.Add(i.ToString());
				lvInbox.Items[i - 1].SubItems.Add(frmMain.objSMS.get_InboxMessage(i));
				lvInbox.Items[i - 1].SubItems.Add(frmMain.objSMS.get_InboxPhone(i));
				lvInbox.Items[i - 1].SubItems.Add(frmMain.objSMS.get_InboxTime(i));
				lvInbox.Items[i - 1].SubItems.Add(frmMain.objSMS.get_InboxSMSC(i));
				lvInbox.Items[i - 1].SubItems.Add(frmMain.objSMS.get_InboxPart(i));
			}
		}

		#endregion

		#region Timer Events

		/// <summary>
		/// The timer is stopped while the read runs, so a slow ReadInbox or an open error box
		/// cannot let ticks pile up, and the next interval starts when the read ends. An empty
		/// inbox just clears the list instead of showing the Read button's no-messages box.
		/// </summary>
		private void tmrReadInbox_Tick(System.Object sender, System.EventArgs e)
		{
			//synchronous timer

			tmrReadInbox.Enabled = false;
			this.Enabled = false;
			this.Cursor = System.Windows.Forms.Cursors.WaitCursor;

			frmMain.objSMS.InboxConcatenate = chkInboxConcatenate.Checked;
			frmMain.objSMS.ReadInbox(4);
			if (frmMain.objSMS.ErrorNo == 0) {
				if (frmMain.objSMS.InboxCount > 0) {
					DisplayMessages();
				} else {
					lvInbox.Items.Clear();
				}
			} else {
				System.Windows.Forms.MessageBox.Show(frmMain.objSMS.ErrorDescription);
			}

			this.Enabled = true;
			tmrReadInbox.Enabled = true;
			this.Cursor = System.Windows.Forms.Cursors.Default;
		}

		private void chkInboxTimer_CheckedChanged(System.Object sender, System.EventArgs e)
		{
			if (chkInboxTimer.Checked) {
				int iSeconds;
				// The textbox holds seconds, so the default "5" gives 5000 ms. Text that is not a
				// whole number of seconds the Timer can take is reported and the box is unticked.
				if (!int.TryParse(txtInterval.Text, out iSeconds) || iSeconds < 1 || iSeconds > int.MaxValue / 1000) {
					System.Windows.Forms.MessageBox.Show("Please enter the interval in whole seconds.", "LC SMS CS DEMO", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information);
					chkInboxTimer.Checked = false;
					return;
				}
				// The upper bound of int.MaxValue / 1000, which is 2147483 seconds, keeps this
				// product inside int range.
				tmrReadInbox.Interval = iSeconds * 1000;
				tmrReadInbox.Enabled = true;
				mblnTimerEnabled = true;
			} else {
				// Unticking the box, including the untick after invalid input, runs this branch
				// and turns polling off.
				tmrReadInbox.Enabled = false;
				mblnTimerEnabled = false;
			}
		}

		#endregion
	}
}
