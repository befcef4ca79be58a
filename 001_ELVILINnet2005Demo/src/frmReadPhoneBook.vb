''' <summary>
''' Lets the user choose a phone book store on the device shared through frmMain.objSMS, read it,
''' and list its entries in lvPhonebook, either once on a button click or repeatedly on a timer.
''' Both read paths run the same steps in order: set PhoneBookMemory, check ErrorNo, call
''' ReadPhoneBook, check ErrorNo again, then use PhoneBookCount and the per-entry name and phone.
''' During each read the form disables itself and shows a wait cursor, so no second read can start
''' from this form. Closing the form re-enables frmMain.
''' </summary>
Public Class frmReadPhoneBook
    Private Sub frmReadPhoneBook_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this form is what gives input back to the main window.
        frmMain.Enabled = True
    End Sub

    Private Sub frmReadPhoneBook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order of these items is the index order that both Select Case blocks map to store
        ' codes, so any added or reordered item must be matched there. Setting SelectedIndex to 0
        ' means a store is always chosen.
        With cboPBMemory
            .Items.Add("SIM Memory")
            .Items.Add("Phone Memory Contacts")
            .Items.Add("Dialled Calls")
            .Items.Add("Received Calls")
            .Items.Add("Missed Calls")
            .SelectedIndex = 0
        End With
    End Sub

    Private Sub tmrReadPB_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrReadPB.Tick
        ' The timer is stopped while the read runs so ticks cannot queue up behind a slow device
        ' call. It is restarted on both exits, including the error exit, so polling continues
        ' after a failed store change.
        tmrReadPB.Enabled = False
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Select Case cboPBMemory.SelectedIndex
            Case 0
                frmMain.objSMS.PhoneBookMemory = "SM"
            Case 1
                frmMain.objSMS.PhoneBookMemory = "ME"
            Case 2
                frmMain.objSMS.PhoneBookMemory = "DC"
            Case 3
                frmMain.objSMS.PhoneBookMemory = "RC"
            Case 4
                frmMain.objSMS.PhoneBookMemory = "MC"
        End Select
        ' A rejected store change is caught here, before ReadPhoneBook runs against it.
        If frmMain.objSMS.ErrorNo <> 0 Then
            MessageBox.Show(frmMain.objSMS.ErrorDescription, "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Enabled = True
            tmrReadPB.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        frmMain.objSMS.ReadPhoneBook()
        If frmMain.objSMS.ErrorNo = 0 Then
            If frmMain.objSMS.PhoneBookCount > 0 Then
                DisplayPhoneBook()
            Else
                ' On a timed read, an empty store only clears the list and shows no message box.
                ' The button path reports it with a box instead.
                lvPhonebook.Items.Clear()
            End If
        Else
            MessageBox.Show(frmMain.objSMS.ErrorDescription)
        End If
        Me.Enabled = True
        tmrReadPB.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnReadPhonebook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadPhonebook.Click
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Select Case cboPBMemory.SelectedIndex
            Case 0
                frmMain.objSMS.PhoneBookMemory = "SM"
            Case 1
                frmMain.objSMS.PhoneBookMemory = "ME"
            Case 2
                frmMain.objSMS.PhoneBookMemory = "DC"
            Case 3
                frmMain.objSMS.PhoneBookMemory = "RC"
            Case 4
                frmMain.objSMS.PhoneBookMemory = "MC"
        End Select
        If frmMain.objSMS.ErrorNo <> 0 Then
            MessageBox.Show(frmMain.objSMS.ErrorDescription, "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        frmMain.objSMS.ReadPhoneBook()
        If frmMain.objSMS.ErrorNo <> 0 Then
            MessageBox.Show(frmMain.objSMS.ErrorDescription, "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Enabled = True
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If frmMain.objSMS.PhoneBookCount > 0 Then
            DisplayPhoneBook()
        Else
            MessageBox.Show("No Entries found in Phonebook.", "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Me.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub DisplayPhoneBook()
        Dim lngCount As Integer
        lvPhonebook.Items.Clear()

        ' objSMS numbers its entries from 1, while list rows start at 0, so entry 1 is written to
        ' row 0. Each row's text is the entry number, with the name and phone as subitems.
        For lngCount = 1 To frmMain.objSMS.PhoneBookCount
            With lvPhonebook
                .Items.Add(lngCount.ToString())
                ' Rows are added in order after Clear, so row lngCount - 1 is always the row just
                ' added.
                .Items(lngCount - 1).SubItems.Add(frmMain.objSMS.PhoneBookName(lngCount))
                .Items(lngCount - 1).SubItems.Add(frmMain.objSMS.PhoneBookPhone(lngCount))
            End With
        Next
    End Sub

    Private Sub chkPBTimer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPBTimer.CheckedChanged
        If chkPBTimer.Checked = True Then
            Dim intSeconds As Integer
            ' The box holds seconds and Interval takes milliseconds, so "5" gives 5000. Text that is
            ' not a whole number of seconds the timer can take is reported and the box is unticked.
            If Not Integer.TryParse(txtInterval.Text, intSeconds) OrElse intSeconds < 1 OrElse intSeconds > Integer.MaxValue \ 1000 Then
                MessageBox.Show("Please enter the interval in whole seconds.", "LC SMS VB.net DEMO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Unticking raises CheckedChanged again, which takes the Else branch and leaves
                ' the timer stopped.
                chkPBTimer.Checked = False
                Exit Sub
            End If
            ' The upper bound checked above keeps this product within Integer range.
            tmrReadPB.Interval = intSeconds * 1000
            tmrReadPB.Enabled = True
        Else
            tmrReadPB.Enabled = False
        End If
    End Sub
End Class
