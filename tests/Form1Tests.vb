' Jobs 1 to 4 of Form1, driven as a user drives it: the form shown, its controls found by name,
' text typed into the boxes and buttons clicked, against the module stand-in on /dev/ttyACM0.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Form1Tests
    Implements IDisposable

    Private form As I7k_ao.Form1
    Private standIn As Process

    ' Starts the module stand-in at address 1 with that many channels, then the form.
    Private Sub StartForm(iChannels As Integer)
        standIn = Process.Start(New ProcessStartInfo("mono", "I7000.exe 1 " & iChannels) With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        standIn.StandardOutput.ReadLine()
        form = New I7k_ao.Form1()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        standIn.Kill()
        standIn.WaitForExit()
        Threading.SpinWait.SpinUntil(Function() Not File.Exists("/dev/ttyACM0"), 5000)
    End Sub

    Private Function Find(Of T As Control)(sName As String) As T
        Return CType(form.Controls.Find(sName, True)(0), T)
    End Function

    Private Sub TypeText(sBox As String, sText As String)
        Find(Of TextBox)(sBox).Text = sText
    End Sub

    ' Clicks the button and gives the text of the message box that it shows (Nothing when none),
    ' closing the box so that the test goes on.
    Private Function Click(sButton As String) As String
        Dim sMessage As String = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                    sMessage = MessageText(box)
                    box.Close()
                Next
            End Sub
        timer.Start()
        Find(Of Button)(sButton).PerformClick()
        timer.Dispose()
        Return sMessage
    End Function

    ' Mono's message box keeps its text in a field of its own.
    Private Shared Function MessageText(box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box))
    End Function

    Private Function Report() As String
        Dim line As Task(Of String) = standIn.StandardOutput.ReadLineAsync()
        Return If(line.Wait(2000), line.Result, Nothing)
    End Function

    <Fact>
    Public Sub StartListsThePortsSortedWithTheFirstSelected()
        StartForm(1)
        Dim sPorts() As String = IO.Ports.SerialPort.GetPortNames()
        Array.Sort(sPorts)
        Dim ports As ComboBox = Find(Of ComboBox)("cmbComPort")
        Assert.Equal(sPorts, ports.Items.Cast(Of String)())
        Assert.Equal(If(sPorts.Length > 0, 0, -1), ports.SelectedIndex)
    End Sub

    <Fact>
    Public Sub OpenComOpensTheModulesPort()
        StartForm(1)
        Assert.Equal("/dev/ttyACM0", Find(Of ComboBox)("cmbComPort").Text)
        Assert.Null(Click("btnOpenCom"))
        Assert.True(Find(Of Button)("btnCloseCom").Enabled)
        Assert.False(Find(Of Button)("btnOpenCom").Enabled)
        Click("btnCloseCom")
    End Sub

    <Fact>
    Public Sub CloseComClosesThePort()
        StartForm(1)
        Click("btnOpenCom")
        Click("btnCloseCom")
        Assert.False(Find(Of Button)("btnCloseCom").Enabled)
        Assert.True(Find(Of Button)("btnOpenCom").Enabled)
        ' Closing the form with the port open closes the port too: no file of this process is left on it.
        Click("btnOpenCom")
        form.Close()
        Dim holders As Process = Process.Start(New ProcessStartInfo("find", "-L /proc/" & Process.GetCurrentProcess().Id & "/fd -samefile /dev/ttyACM0") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.Equal("", holders.StandardOutput.ReadToEnd())
    End Sub

    <Theory>
    <InlineData(1, "1", "5.5", "address 01 channel 0 value 5.5")>
    <InlineData(4, "2", "-2.5", "address 01 channel 2 value -2.5")>
    Public Sub WriteDataSetsTheModulesChannel(iChannels As Integer, sWriteChannel As String, sData As String, sReport As String)
        StartForm(iChannels)
        TypeText("txtChannel", iChannels.ToString())
        TypeText("txtWriteChannel", sWriteChannel)
        TypeText("txtWriteData", sData)
        Click("btnOpenCom")
        Assert.Null(Click("btnWriteData"))
        Assert.Equal(sReport, Report())
        Click("btnCloseCom")
    End Sub

    <Fact>
    Public Sub OpenComWithABaudRateThePortRefusesShowsTheErrorAndKeepsTheButtons()
        StartForm(1)
        TypeText("txtBaudRate", "12345")
        Assert.Equal("OpenPortFailed" & vbLf & "Error Code: 0x1", Click("btnOpenCom"))
        Assert.True(Find(Of Button)("btnOpenCom").Enabled)
        Assert.False(Find(Of Button)("btnCloseCom").Enabled)
    End Sub

    <Fact>
    Public Sub WriteDataThatFailsShowsTheErrorCode()
        StartForm(4)
        TypeText("txtChannel", "4")
        TypeText("txtWriteData", "1")
        Click("btnOpenCom")
        TypeText("txtWriteChannel", "7")
        Assert.Equal("CommandRefused" & vbLf & "Error Code: 0x4", Click("btnWriteData"))
        TypeText("txtWriteChannel", "1")
        TypeText("txtAddress", "02")
        Assert.Equal("ReplyTimeout" & vbLf & "Error Code: 0x3", Click("btnWriteData"))
        Click("btnCloseCom")
        Assert.Equal("PortNotOpen" & vbLf & "Error Code: 0x2", Click("btnWriteData"))
    End Sub
End Class
