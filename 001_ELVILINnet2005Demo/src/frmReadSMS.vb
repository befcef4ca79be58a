''' <summary>
''' Reads, lists and deletes inbox messages through the shared frmMain.objSMS object, either on
''' demand or on a repeating timer. Each operation disables the form, calls objSMS, and checks
''' objSMS.ErrorNo before it uses any result. Before every read, the memory chosen in the combo box
''' is written to InboxMemory as "SM" or "ME". DisplayMessages rebuilds the list from the object's
''' 1-based inbox properties, and mblnTimerEnabled lets the button handlers pause and resume the
''' timer around their work.
''' </summary>
Public Class frmReadSMS
    ''' <summary>
    ''' Holds the user's timer choice apart from tmrReadInbox.Enabled, because handlers switch the
    ''' timer off for a while and need to know whether to turn it back on.
    ''' </summary>
    Private mblnTimerEnabled As Boolean

    Private Sub frmReadSMS_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Makes the main form usable again once this form closes.
        frmMain.Enabled = True
    End Sub

    Private Sub frmReadSMS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mblnTimerEnabled = False
        ' Starts from the object's current setting, which is written back to InboxConcatenate
        ' before each read.
        chkInboxConcatenate.Checked = frmMain.objSMS.InboxConcatenate
        With cboMsgMemory
            .Items.Add("SIM Memory")
            .Items.Add("Phone Memory")
            ' The Select Case blocks in the read handlers map index 0 to "SM" and index 1 to "ME",
            ' so this item order must match them.
            .SelectedIndex = 0
        End With
    End Sub

    Private Sub chkInboxTimer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInboxTimer.CheckedChanged
        If chkInboxTimer.Checked Then
            Dim intSeconds As Integer
            ' Converts seconds to milliseconds, so the default "5" gives 5000. Text that is not a
            ' whole number of seconds the timer can take is reported and the box is unticked.
            If Not Integer.TryParse(txtInterval.Text, intSeconds) OrElse intSeconds < 1 OrElse intSeconds > Integer.MaxValue \ 1000 Then
                MessageBox.Show("Please enter the interval in whole seconds.", "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                chkInboxTimer.Checked = False
                Exit Sub
            End If
            ' The upper bound checked above, Integer.MaxValue \ 1000 = 2147483 seconds, keeps this
            ' product from overflowing.
            tmrReadInbox.Interval = intSeconds * 1000
            tmrReadInbox.Enabled = True
            mblnTimerEnabled = True
        Else
            tmrReadInbox.Enabled = False
            mblnTimerEnabled = False
        End If
    End Sub

    Private Sub tmrReadInbox_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrReadInbox.Tick
        ' The timer stays off while the modem is read, so ticks cannot stack up. It is turned back
        ' on when the read, or setting the memory, has ended.
        tmrReadInbox.Enabled = False
        Me.Enabled = False
        Cursor = Cursors.WaitCursor

        ' If no entry is selected, neither case matches and InboxMemory keeps its last value.
        Select Case cboMsgMemory.SelectedIndex
            Case 0
                frmMain.objSMS.InboxMemory = "SM"
            Case 1
                frmMain.objSMS.InboxMemory = "ME"
        End Select

        ' When setting the memory fails, the read is skipped but the timer is restarted, so the
        ' next tick tries again.
        If frmMain.objSMS.ErrorNo <> 0 Then
            MessageBox.Show(frmMain.objSMS.ErrorDescription, "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Enabled = True
            tmrReadInbox.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        Else
            frmMain.objSMS.InboxConcatenate = chkInboxConcatenate.Checked
            ' Uses the same argument as the manual read and the reread after deletion.
            frmMain.objSMS.ReadInbox(4)

            If frmMain.objSMS.ErrorNo = 0 Then
                If frmMain.objSMS.InboxCount > 0 Then
                    DisplayMessages()
                Else
                    ' An empty inbox clears the old rows without a message box, unlike the manual
                    ' read.
                    lvInbox.Items.Clear()
                End If
            Else
                ' After a failed read the list keeps its previous rows, and the timer is still
                ' restarted below.
                MessageBox.Show(frmMain.objSMS.ErrorDescription)
            End If

            Me.Enabled = True
            tmrReadInbox.Enabled = True
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Me.Enabled = False
        ' The timer is paused only if the user had ticked it, so a stopped timer is not started by
        ' this handler.
        If mblnTimerEnabled Then tmrReadInbox.Enabled = False
        frmMain.objSMS.InboxClear()

        If frmMain.objSMS.ErrorNo = 0 Then
            MessageBox.Show("Successfully deleted all messages from Inbox memory.", "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            lvInbox.Items.Clear()
        Else
            MessageBox.Show(frmMain.objSMS.ErrorDescription, "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Me.Enabled = True
        If mblnTimerEnabled Then tmrReadInbox.Enabled = True
    End Sub

    Private Sub btnDeleteSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteSMS.Click
        Dim intCount As Integer

        Me.Enabled = False
        If mblnTimerEnabled Then tmrReadInbox.Enabled = False

        ' List row intCount - 1 is passed as message number intCount, the same 1-based numbering
        ' DisplayMessages uses when it fills the rows.
        For intCount = 1 To lvInbox.Items.Count
            If lvInbox.Items(intCount - 1).Checked Then
                frmMain.objSMS.InboxDelete(intCount)

                If frmMain.objSMS.ErrorNo <> 0 Then
                    MessageBox.Show("Message " & CStr(intCount) & " could not be deleted." & vbCrLf & _
                        "Reason: " & frmMain.objSMS.ErrorDescription, "LC SMS VB.net DEMO", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Next

        MessageBox.Show("Deletion of message(s) from Inbox memory completed.", "LC SMS VB.net DEMO", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The inbox is read again, so the list shows what is left in the memory.
        frmMain.objSMS.ReadInbox(4)
        ' The list is rebuilt even if some deletions reported errors.
        DisplayMessages()

        If mblnTimerEnabled Then tmrReadInbox.Enabled = True
        Me.Enabled = True
    End Sub

    Private Sub btnReadSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadSMS.Click
        Me.Enabled = False
        Cursor = Cursors.WaitCursor

        Select Case cboMsgMemory.SelectedIndex
            Case 0
                frmMain.objSMS.InboxMemory = "SM"
            Case 1
                frmMain.objSMS.InboxMemory = "ME"
        End Select

        ' Unlike the timer path, errors here leave no timer to restart, so only the form and
        ' cursor are restored.
        If frmMain.objSMS.ErrorNo <> 0 Then
            MessageBox.Show(frmMain.objSMS.ErrorDescription, "LC SMS VB.net DEMO", _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Enabled = True
            Cursor = Cursors.Default
            Exit Sub
        Else
            frmMain.objSMS.InboxConcatenate = chkInboxConcatenate.Checked
            frmMain.objSMS.ReadInbox(4)

            If frmMain.objSMS.ErrorNo <> 0 Then
                MessageBox.Show(frmMain.objSMS.ErrorDescription, "LC SMS VB.net DEMO", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Enabled = True
                Cursor = Cursors.Default
                Exit Sub
            End If

            ' A successful read with zero messages leaves the current rows in place and only
            ' reports that none were found.
            If frmMain.objSMS.InboxCount > 0 Then
                DisplayMessages()
            Else
                MessageBox.Show("No Messages found.", "LC SMS VB.net DEMO", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Me.Enabled = True
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Clears and refills the list, with one row per inbox message in the column order number,
    ''' text, phone, time, SMSC, part. Rows are added in order, so Items(intCount - 1) is always the
    ''' row just added; for example, message 1 fills row 0.
    ''' </summary>
    Private Sub DisplayMessages()
        Dim intCount As Integer
        lvInbox.Items.Clear()
        For intCount = 1 To frmMain.objSMS.InboxCount
            With lvInbox
                .Items.Add(intCount.ToString)
                .Items(intCount - 1).SubItems.Add(frmMain.objSMS.InboxMessage(intCount))
                .Items(intCount - 1).SubItems.Add(frmMain.objSMS.InboxPhone(intCount))
                .Items(intCount - 1).SubItems.Add(frmMain.objSMS.InboxTime(intCount))
                .Items(intCount - 1).SubItems.Add(frmMain.objSMS.InboxSMSC(intCount))
                .Items(intCount - 1).SubItems.Add(frmMain.objSMS.InboxPart(intCount))
            End With
        Next
    End Sub

End Class
