' Stands in for the PACNET library, the device maker's own, which no registry serves: only the
' members that Form1 calls, doing the real serial work on the port's device file.

' The codes that GetLastError gives; Form1 shows the name and the code in hex.
Public Enum ErrCode As UInteger
    NoError = 0
    OpenPortFailed = 1
    PortNotOpen = 2
    ReplyTimeout = 3
    CommandRefused = 4
End Enum

Public Class ErrHandling
    Friend Shared LastError As ErrCode

    Public Shared Function GetLastError() As UInteger
        Return LastError
    End Function
End Class

Public Class UART
    Friend Shared Ports As New Dictionary(Of IntPtr, FileStream)
    Private Shared NextHandle As Integer = 1

    ' sPort is "<port>,<baud>"; gives the port's handle, or -1 when it cannot be opened.
    Public Shared Function Open(sPort As String) As IntPtr
        Dim sParts() As String = sPort.Split(","c)
        Dim iBaud As Integer
        If sParts.Length = 2 AndAlso Integer.TryParse(sParts(1), iBaud) Then
            ' Raw line; "min 0 time 3" ends a read that gets no byte within 0.3 s.
            Dim stty As Process = Process.Start(New ProcessStartInfo("stty", "-F " + sParts(0) + " " + iBaud.ToString() + " raw -echo min 0 time 3") With {.UseShellExecute = False})
            stty.WaitForExit()
            If stty.ExitCode = 0 Then
                Dim hPort As New IntPtr(NextHandle)
                NextHandle += 1
                ' Unbuffered: a buffered FileStream under Mono sends back, with the next write, what it read.
                Ports(hPort) = New FileStream(sParts(0), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
                ErrHandling.LastError = ErrCode.NoError
                Return hPort
            End If
        End If
        ErrHandling.LastError = ErrCode.OpenPortFailed
        Return New IntPtr(-1)
    End Function

    Public Shared Sub Close(hPort As IntPtr)
        Ports(hPort).Dispose()
        Ports.Remove(hPort)
    End Sub
End Class

Public Class PAC_IO
    ' Slot numbers from here on stand for remote modules; the rest is the module's address.
    Private Const RemoteBase As Integer = &H1000

    Public Shared Function PAC_REMOTE_IO(iAddress As Integer) As Integer
        Return RemoteBase + iAddress
    End Function

    ' Sends "#AA(N)(data)" CR and reads the reply: ">" when the module took the value, "?AA" when
    ' it refused the command, nothing when no module has that address.
    Public Shared Function WriteAO(hPort As IntPtr, iSlot As Integer, iChannel As Integer, iTotalChannel As Integer, fValue As Single) As Boolean
        Dim port As FileStream = Nothing
        If Not UART.Ports.TryGetValue(hPort, port) Then
            ErrHandling.LastError = ErrCode.PortNotOpen
            Return False
        End If
        Dim sCommand As String = "#" + (iSlot - RemoteBase).ToString("X2")
        If iTotalChannel > 1 Then sCommand += iChannel.ToString()
        sCommand += fValue.ToString("+00.000;-00.000", CultureInfo.InvariantCulture) + vbCr
        Dim bCommand() As Byte = Text.Encoding.ASCII.GetBytes(sCommand)
        port.Write(bCommand, 0, bCommand.Length)
        port.Flush()

        Dim sReply As String = ""
        Dim iByte As Integer = port.ReadByte()
        ' -1: no byte came within the read timeout.
        While iByte <> -1 AndAlso iByte <> 13
            sReply += ChrW(iByte)
            iByte = port.ReadByte()
        End While
        If iByte = -1 Then
            ErrHandling.LastError = ErrCode.ReplyTimeout
        ElseIf sReply = ">" Then
            ErrHandling.LastError = ErrCode.NoError
        Else
            ErrHandling.LastError = ErrCode.CommandRefused
        End If
        Return ErrHandling.LastError = ErrCode.NoError
    End Function
End Class
