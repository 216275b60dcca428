' A plain stand-in for the I-7000 analog output module, the device at the far end of the serial
' line. It makes a virtual null-modem cable with socat, one end linked as /dev/ttyACM0 and the
' other its own, and answers the module's write command on it.
' Arguments: its address (default 1) and its number of channels (default 1).
Module I7000
    Private iAddress As Integer = 1
    Private fChannels(0) As Single

    Sub Main(args() As String)
        If args.Length > 0 Then iAddress = Integer.Parse(args(0))
        If args.Length > 1 Then ReDim fChannels(Integer.Parse(args(1)) - 1)
        ' socat ends, and removes the link, when this program's end of the cable closes.
        Dim cable As Process = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=/dev/ttyACM0 STDIO") With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        While Not File.Exists("/dev/ttyACM0") AndAlso Not cable.HasExited
            Threading.Thread.Sleep(50)
        End While
        Console.WriteLine("module at address {0:X2} with {1} channel(s) on /dev/ttyACM0", iAddress, fChannels.Length)

        Dim sCommand As String = ""
        Dim iByte As Integer = cable.StandardOutput.BaseStream.ReadByte()
        While iByte <> -1
            If iByte <> 13 Then
                sCommand += ChrW(iByte)
            Else
                Dim sReply As String = Answer(sCommand)
                If sReply IsNot Nothing Then
                    cable.StandardInput.Write(sReply + vbCr)
                    cable.StandardInput.Flush()
                End If
                sCommand = ""
            End If
            iByte = cable.StandardOutput.BaseStream.ReadByte()
        End While
    End Sub

    ' "#AA(data)", or "#AAN(data)" with more than one channel: ">" when the channel took the value,
    ' "?AA" for a channel it lacks or a command it cannot read, Nothing for another address.
    Function Answer(sCommand As String) As String
        Dim sRefused As String = "?" + iAddress.ToString("X2")
        Dim iTo, iChannel As Integer
        If sCommand.Length < 3 OrElse sCommand(0) <> "#"c OrElse Not Integer.TryParse(sCommand.Substring(1, 2), NumberStyles.AllowHexSpecifier, CultureInfo.InvariantCulture, iTo) Then Return sRefused
        If iTo <> iAddress Then Return Nothing
        Dim sData As String = sCommand.Substring(3)
        If fChannels.Length > 1 Then
            If sData.Length = 0 OrElse Not Integer.TryParse(sData.Substring(0, 1), iChannel) Then Return sRefused
            sData = sData.Substring(1)
        End If
        Dim fValue As Single
        If iChannel >= fChannels.Length OrElse Not Single.TryParse(sData, NumberStyles.Float, CultureInfo.InvariantCulture, fValue) Then Return sRefused
        fChannels(iChannel) = fValue
        Console.WriteLine("address {0:X2} channel {1} value {2}", iAddress, iChannel, fValue.ToString(CultureInfo.InvariantCulture))
        Return ">"
    End Function
End Module
