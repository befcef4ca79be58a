''' <summary>
''' The Read SMS and Read Phonebook windows, opened from the main window. The inbox is filled by
''' sending messages to the stand-in's own number.
''' </summary>
Public Class ReadWindowsTests

    ''' <summary>
    ''' Messages go to the modem's own number so they land in its inbox; Single also checks that the
    ''' send showed exactly one box.
    ''' </summary>
    Private Shared Sub SendToSelf(ByVal objSession As DemoSession, ByVal strText As String)
        objSession.Main.txtPhoneNo.Text = "+15550100"
        objSession.Main.txtMessage.Text = strText
        Assert.StartsWith("Message sent successfully.", objSession.Click(objSession.Main.btnSendMsg).Single)
    End Sub

    Private Shared Function OpenReadSMS(ByVal objSession As DemoSession) As frmReadSMS
        objSession.Click(objSession.Main.btnReadSMS)
        Return DemoSession.Window(Of frmReadSMS)()
    End Function

    Private Shared Function Rows(ByVal lvList As ListView) As String()
        ' Each row becomes its subitem texts joined by "|", so a whole row compares as one string
        ' and an empty column shows as "||".
        Return lvList.Items.Cast(Of ListViewItem).Select(Function(objItem) String.Join("|", objItem.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(objSub) objSub.Text))).ToArray
    End Function

    ''' <summary>
    ''' Lets the window work for up to five seconds, until the list has rows.
    ''' </summary>
    Private Shared Sub WaitForRows(ByVal lvList As ListView)
        Dim dteEnd As Date = Date.Now.AddSeconds(5)
        ' DoEvents lets the window's timer tick while waiting; the loop ends on the first row or
        ' after five seconds without failing, leaving the failure to the caller's assertion.
        While lvList.Items.Count = 0 And Date.Now < dteEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    <Fact>
    Public Sub ReadsTheSimMessagesWithinTheTrialLimits()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            ' Eleven messages are one more than the ten whose text is read.
            For intMessage As Integer = 1 To 11
                SendToSelf(objSession, "Message " & intMessage)
            Next
            Dim frmRead As frmReadSMS = OpenReadSMS(objSession)
            Assert.False(objSession.Main.Enabled)
            ' A successful read shows no message box.
            Assert.Empty(objSession.Click(frmRead.btnReadSMS))
            Dim arrRows() As String = Rows(frmRead.lvInbox)
            Assert.Equal(11, arrRows.Length)
            ' The time column is matched by pattern because it depends on when the message
            ' arrived; the last column is empty for a message that was not split.
            Assert.Matches("^1\|Message 1\|\+155\|\d\d/\d\d/\d\d,\d\d:\d\d:\d\d[+-]\d\d\|\+15550199\|$", arrRows(0))
            ' The trial edition reads the text of the first ten messages only.
            Assert.StartsWith("10|Message 10|", arrRows(9))
            ' The eleventh row keeps its index and sender but has no text.
            Assert.StartsWith("11||+155|", arrRows(10))
            frmRead.Close()
            Assert.True(objSession.Main.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ReadsAConcatenatedMessageMergedOrInParts()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            objSession.Main.chkConcatenate.Checked = True
            ' 153 characters plus the 8 of "the end." make 161, too long for one message, so with
            ' Concatenate set the text goes out as two parts: 153 and 8.
            SendToSelf(objSession, New String("x"c, 153) & "the end.")
            SendToSelf(objSession, "single")
            Dim frmRead As frmReadSMS = OpenReadSMS(objSession)
            frmRead.chkInboxConcatenate.Checked = False
            objSession.Click(frmRead.btnReadSMS)
            ' With merging off each part is its own row, and the part column says "1 of 2" or "2
            ' of 2"; the unsplit message has an empty part column.
            Assert.Equal({"1|" & New String("x"c, 153) & "|+155|1 of 2", "2|the end.|+155|2 of 2", "3|single|+155|"}, Rows(frmRead.lvInbox).Select(Function(strRow) Columns(strRow)).ToArray)
            frmRead.chkInboxConcatenate.Checked = True
            objSession.Click(frmRead.btnReadSMS)
            ' With merging on, both parts join into one row that lists both part numbers, and the
            ' first column counts rows, so the later message becomes 2.
            Assert.Equal({"1|" & New String("x"c, 153) & "the end.|+155|1,2 of 2", "2|single|+155|"}, Rows(frmRead.lvInbox).Select(Function(strRow) Columns(strRow)).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' Index, message, phone and part of a row.
    ''' </summary>
    Private Shared Function Columns(ByVal strRow As String) As String
        Dim arrColumns() As String = strRow.Split("|"c)
        ' Columns 3 and 4 are dropped, so the arrival time does not enter the comparison.
        Return String.Join("|", {arrColumns(0), arrColumns(1), arrColumns(2), arrColumns(5)})
    End Function

    <Fact>
    Public Sub PhoneMemoryIsReadOnItsOwn()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            SendToSelf(objSession, "in the SIM")
            Dim frmRead As frmReadSMS = OpenReadSMS(objSession)
            ' Index 1 selects the phone memory, which is empty because every message sent here was
            ' stored on the SIM.
            frmRead.cboMsgMemory.SelectedIndex = 1
            Assert.Equal({"No Messages found."}, objSession.Click(frmRead.btnReadSMS))
            ' The log shows that the storage was switched with AT+CPMS before the read.
            Assert.Contains("AT+CPMS=""ME""", objSession.WaitForModem("AT+CPMS=""ME"""))
        End Using
    End Sub

    <Fact>
    Public Sub DeletesTheCheckedMessagesThenClearsTheMemory()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            For Each strText As String In {"one", "two", "three"}
                SendToSelf(objSession, strText)
            Next
            Dim frmRead As frmReadSMS = OpenReadSMS(objSession)
            objSession.Click(frmRead.btnReadSMS)
            frmRead.lvInbox.Items(0).Checked = True
            frmRead.lvInbox.Items(2).Checked = True
            Assert.Equal({"Deletion of message(s) from Inbox memory completed."}, objSession.Click(frmRead.btnDeleteSMS))
            ' The checked rows are deleted by their indexes in list order, and only the unchecked
            ' row stays in the list.
            Assert.Contains("AT+CMGD=1" & vbLf & "AT+CMGD=3" & vbLf, objSession.WaitForModem("AT+CMGD=3"))
            Assert.Equal({"two"}, frmRead.lvInbox.Items.Cast(Of ListViewItem).Select(Function(objItem) objItem.SubItems(1).Text))

            ' Clear empties both the memory and the list, so the next read finds nothing.
            Assert.Equal({"Successfully deleted all messages from Inbox memory."}, objSession.Click(frmRead.btnClear))
            Assert.Empty(frmRead.lvInbox.Items)
            Assert.Equal({"No Messages found."}, objSession.Click(frmRead.btnReadSMS))
        End Using
    End Sub

    <Fact>
    Public Sub TimedReadingFillsTheList()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            SendToSelf(objSession, "timed")
            Dim frmRead As frmReadSMS = OpenReadSMS(objSession)
            frmRead.txtInterval.Text = ""
            frmRead.chkInboxTimer.Checked = True
            ' Setting Checked runs the handler at once; its box is answered by the session's
            ' timer, so the text is read from Messages rather than from Click.
            Assert.Equal("Please enter the interval in whole seconds.", objSession.Messages.Last)
            ' The refused interval unticks the box, so no timer runs.
            Assert.False(frmRead.chkInboxTimer.Checked)
            frmRead.txtInterval.Text = "1"
            frmRead.chkInboxTimer.Checked = True
            ' The one-second interval is accepted; WaitForRows pumps events so the timer can fire,
            ' and unticking afterwards stops it before the check.
            WaitForRows(frmRead.lvInbox)
            frmRead.chkInboxTimer.Checked = False
            Assert.Equal("timed", frmRead.lvInbox.Items(0).SubItems(1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadingWhileThePortIsClosedShowsTheError()
        Using objSession As New DemoSession
            Dim frmRead As frmReadSMS = OpenReadSMS(objSession)
            ' The read window reports the closed port itself, with the library's text.
            Assert.Equal({"The COM port is not open."}, objSession.Click(frmRead.btnReadSMS))
        End Using
    End Sub

    <Fact>
    Public Sub ReadsTheSimPhonebookAndTheDialledCalls()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            objSession.Main.txtPhoneNo.Text = "5550123"
            ' The number dialled here is what the dialled-calls memory shows later.
            objSession.Click(objSession.Main.btnDialCall)
            objSession.Click(objSession.Main.btnReadPhonebook)
            Dim frmBook As frmReadPhoneBook = DemoSession.Window(Of frmReadPhoneBook)()
            Assert.False(objSession.Main.Enabled)
            objSession.Click(frmBook.btnReadPhonebook)
            Assert.Equal({"1|Alice|+155", "2|Bob|+155"}, Rows(frmBook.lvPhonebook))
            ' Index 2 selects the dialled-calls memory; its single entry has no name.
            frmBook.cboPBMemory.SelectedIndex = 2
            objSession.Click(frmBook.btnReadPhonebook)
            Assert.Equal({"1||5550"}, Rows(frmBook.lvPhonebook))
            frmBook.Close()
            Assert.True(objSession.Main.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TimedPhonebookReadingFillsTheList()
        Using objSession As New DemoSession
            objSession.Click(objSession.Main.btnOpen)
            objSession.Click(objSession.Main.btnReadPhonebook)
            Dim frmBook As frmReadPhoneBook = DemoSession.Window(Of frmReadPhoneBook)()
            frmBook.cboPBMemory.SelectedIndex = 1
            frmBook.txtInterval.Text = "0"
            frmBook.chkPBTimer.Checked = True
            Assert.Equal("Please enter the interval in whole seconds.", objSession.Messages.Last)
            ' A zero interval is refused just like an empty one.
            Assert.False(frmBook.chkPBTimer.Checked)
            frmBook.txtInterval.Text = "1"
            frmBook.chkPBTimer.Checked = True
            WaitForRows(frmBook.lvPhonebook)
            frmBook.chkPBTimer.Checked = False
            Assert.Equal({"1|Carol|+155"}, Rows(frmBook.lvPhonebook))
        End Using
    End Sub

    <Fact>
    Public Sub PhonebookMemoryTheModemRefusesShowsTheError()
        Using objSession As New DemoSession("1234")
            objSession.Click(objSession.Main.btnOpen)
            objSession.Click(objSession.Main.btnReadPhonebook)
            Dim frmBook As frmReadPhoneBook = DemoSession.Window(Of frmReadPhoneBook)()
            ' With the SIM locked, selecting the SIM phonebook fails; the error names the command,
            ' and the list stays empty.
            Assert.Equal({"The modem answered +CME ERROR: 11 to AT+CPBS=""SM""."}, objSession.Click(frmBook.btnReadPhonebook))
            Assert.Empty(frmBook.lvPhonebook.Items)
        End Using
    End Sub
End Class
