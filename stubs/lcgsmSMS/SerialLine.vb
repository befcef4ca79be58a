' Part of the replacement of the outside GSM SMS library (see README.md).
' Mono's SerialPort cannot open a pseudo-terminal, so the port's device file is opened directly
' and the line is set with the system's stty: raw, with reads that time out after 0.1 second.

''' <summary>
''' One open serial line: the device file, set to the given speed, data bits, parity, stop bits
''' and flow control.
''' </summary>
Friend Class SerialLine
    Private ReadOnly mStream As FileStream
    Private Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

    Public Sub New(ByVal strPort As String, ByVal intBaudRate As Integer, ByVal shtDataBits As Short, ByVal strParity As String, ByVal strStopBits As String, ByVal shtFlowControl As Short)
        Dim strSettings As String

        mStream = New FileStream(strPort, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 8)

        strSettings = "raw -echo " & intBaudRate & " cs" & shtDataBits
        Select Case strParity
            Case "O" : strSettings &= " parenb parodd -cmspar"
            Case "E" : strSettings &= " parenb -parodd -cmspar"
            Case "M" : strSettings &= " parenb parodd cmspar"
            Case "S" : strSettings &= " parenb -parodd cmspar"
            Case Else : strSettings &= " -parenb"
        End Select
        ' The line knows one or two stop bits only; 1.5 is sent as two.
        strSettings &= If(strStopBits = "1", " -cstopb", " cstopb")
        Select Case shtFlowControl
            Case 1 : strSettings &= " crtscts -ixon -ixoff"
            Case 2 : strSettings &= " -crtscts ixon ixoff"
            Case Else : strSettings &= " -crtscts -ixon -ixoff"
        End Select

        ' A pseudo-terminal refuses some of these flags: stty still applies the others and only
        ' says so, which is not an error here.
        Dim objInfo As New Diagnostics.ProcessStartInfo("stty", "-F " & strPort & " " & strSettings & " min 0 time 1")
        objInfo.UseShellExecute = False
        objInfo.RedirectStandardError = True
        Using objStty As Diagnostics.Process = Diagnostics.Process.Start(objInfo)
            objStty.StandardError.ReadToEnd()
            objStty.WaitForExit()
        End Using
    End Sub

    Public Sub Write(ByVal strText As String)
        Dim arrBytes() As Byte = Latin1.GetBytes(strText)
        mStream.Write(arrBytes, 0, arrBytes.Length)
        mStream.Flush()
    End Sub

    ''' <summary>
    ''' What has arrived, or "" when nothing came within 0.1 second.
    ''' </summary>
    Public Function Read() As String
        Dim arrBuffer(1023) As Byte
        Dim intCount As Integer = mStream.Read(arrBuffer, 0, arrBuffer.Length)
        Return Latin1.GetString(arrBuffer, 0, intCount)
    End Function

    Public Sub Close()
        mStream.Dispose()
    End Sub
End Class
