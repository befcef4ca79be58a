Imports System.Diagnostics
Imports System.Reflection
Imports System.Text

' The windows share one display and one modem each: no two tests at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the modem stand-in on a pseudo-terminal, points GSMSMS_PORTS at it, opens the demo's
''' main window as the program does (its default instance), and answers the demo's message boxes
''' and file dialog while keeping what the boxes said.
''' </summary>
Public Class DemoSession
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "gsmsms-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Port As String = Path.Combine(Folder, "modem")
    Public ReadOnly Main As frmMain
    ''' <summary>The text of each message box, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>How the next message boxes are answered; OK when empty.</summary>
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>The file that the next file dialog picks; Nothing cancels it.</summary>
    Public FileToOpen As String
    Private ReadOnly mProcesses As New List(Of Process)
    Private ReadOnly mModemLog As New StringBuilder
    Private WithEvents mTimer As New Timer With {.Interval = 50}

    ''' <param name="strPin">A SIM PIN for the stand-in's data, which makes its SIM start locked.</param>
    ''' <param name="blnSilentPort">Lists a port where nothing answers before the stand-in's.</param>
    Public Sub New(Optional ByVal strPin As String = "", Optional ByVal blnSilentPort As Boolean = False)
        Dim strBin As String = AppDomain.CurrentDomain.BaseDirectory
        Dim strData As String = Path.Combine(Folder, "modem.dat")
        Directory.CreateDirectory(Folder)
        File.WriteAllText(strData, File.ReadAllText(Path.Combine(strBin, "modem.dat")).Replace("pin=" & vbLf, "pin=" & strPin & vbLf))
        Start("PTY,link=" & Port & ",raw,echo=0 EXEC:""mono " & Path.Combine(strBin, "modem.exe") & " " & strData & """", Port)
        Dim strPorts As String = Port
        If blnSilentPort Then
            Start("PTY,link=" & Path.Combine(Folder, "silent") & ",raw,echo=0 EXEC:""sleep 600""", Path.Combine(Folder, "silent"))
            strPorts = Path.Combine(Folder, "silent") & "," & Port
        End If
        Environment.SetEnvironmentVariable("GSMSMS_PORTS", strPorts)

        WindowsFormsSynchronizationContext.AutoInstall = False
        Main = ELVILIN.net_2005_Demo.My.MyProject.Forms.frmMain
        Main.Show()
        Application.DoEvents()
        mTimer.Start()
    End Sub

    Private Sub Start(ByVal strArguments As String, ByVal strLink As String)
        Dim objInfo As New ProcessStartInfo("socat", strArguments) With {.UseShellExecute = False, .RedirectStandardError = True}
        Dim objProcess As Process = Process.Start(objInfo)
        AddHandler objProcess.ErrorDataReceived, Sub(sender, e)
                                                     SyncLock mModemLog
                                                         mModemLog.AppendLine(e.Data)
                                                     End SyncLock
                                                 End Sub
        objProcess.BeginErrorReadLine()
        mProcesses.Add(objProcess)
        For intTry As Integer = 1 To 100
            If File.Exists(strLink) Then Exit Sub
            Threading.Thread.Sleep(50)
        Next
    End Sub

    ''' <summary>
    ''' What the stand-in printed: each command it received, and each PDU.
    ''' </summary>
    Public Function ModemLog() As String
        SyncLock mModemLog
            Return mModemLog.ToString
        End SyncLock
    End Function

    ''' <summary>
    ''' Waits up to five seconds for the stand-in to print the text, and returns its log.
    ''' </summary>
    Public Function WaitForModem(ByVal strText As String) As String
        For intTry As Integer = 1 To 100
            If ModemLog().Contains(strText) Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Return ModemLog()
    End Function

    ''' <summary>
    ''' Clicks the button as a user would, and returns the message boxes that it showed.
    ''' </summary>
    Public Function Click(ByVal btnButton As Button) As List(Of String)
        Dim intBefore As Integer = Messages.Count
        btnButton.PerformClick()
        Application.DoEvents()
        Return Messages.GetRange(intBefore, Messages.Count - intBefore)
    End Function

    ''' <summary>
    ''' Types the key into the box.
    ''' </summary>
    Public Shared Sub Press(ByVal txtBox As TextBox, ByVal chrKey As Char)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(txtBox, New Object() {New KeyPressEventArgs(chrKey)})
    End Sub

    ''' <summary>
    ''' Types the keys (in the notation of SendKeys: "~" for Enter, "^z" for Ctrl+Z) into the box
    ''' through its own key handling, as the keyboard does. SendKeys itself types only into the
    ''' active window, and with no window manager there is none.
    ''' </summary>
    Public Shared Sub TypeKeys(ByVal txtBox As TextBox, ByVal strKeys As String)
        Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Static
        GetType(SendKeys).GetMethod("Parse", Hidden).Invoke(Nothing, New Object() {strKeys})
        GetType(SendKeys).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("SendInput", Hidden).Invoke(Nothing, New Object() {txtBox.Handle, GetType(SendKeys).GetField("keys", Hidden).GetValue(Nothing)})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The open window of the type, or Nothing.
    ''' </summary>
    Public Shared Function Window(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Select Case frmOpen.GetType().Name
                Case "MessageBoxForm"
                    Messages.Add(CStr(frmOpen.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frmOpen)))
                    frmOpen.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
                Case "DialogForm"
                    Main.OpenFileDialog1.FileName = If(FileToOpen, "")
                    frmOpen.DialogResult = If(FileToOpen Is Nothing, DialogResult.Cancel, DialogResult.OK)
            End Select
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mTimer.Stop()
        ' The other windows first, as they give control back to the main window when they close.
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            frmOpen.Close()
        Next
        frmMain.objSMS.CloseCOMPort()
        Application.DoEvents()
        For Each objProcess As Process In mProcesses
            ' socat passes the signal on to the program it started.
            If Not objProcess.HasExited Then Process.Start("kill", "-TERM " & objProcess.Id).WaitForExit()
            objProcess.WaitForExit()
        Next
        Directory.Delete(Folder, True)
    End Sub
End Class
