Imports PACNET

Public Class Form1

    '--------------------Define all variables here-----------------------'
    Private hPort As IntPtr
    '---------------------End define variables-------------------'

    Shared Sub Main()
        Application.Run(My.Forms.Form1)
    End Sub

    '--------------------Initialization-----------------------------------------'
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim sPortNames() As String = System.IO.Ports.SerialPort.GetPortNames()
        ' Sorted so the list and the default selection follow port-name order rather than the
        ' order GetPortNames returns.
        Array.Sort(sPortNames)

        For Each sPortName As String In sPortNames
            cmbComPort.Items.Add(sPortName)
        Next
        ' With no ports the list stays empty; setting SelectedIndex to 0 on an empty list would
        ' throw.
        If cmbComPort.Items.Count > 0 Then
            cmbComPort.SelectedIndex = 0
        End If
    End Sub
    '-------------------------End Initialization----------------------'
    '----------------------------------Open Com port----------------------'
    Private Sub btnOpenCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenCom.Click
        'Open UART
        hPort = UART.Open(cmbComPort.Text + "," + txtBaudRate.Text)
        'Check Open UART
        If Not hPort = -1 Then
            'Open UART OK
            btnCloseCom.Enabled = True
            ' Open stays disabled while the port is open, so a second open cannot overwrite hPort.
            btnOpenCom.Enabled = False
        Else
            'Open UART fail
            Dim ErrCode As UInteger = ErrHandling.GetLastError()
            ' The enum name comes from the ErrCode cast; an undefined value prints as its number,
            ' and the hex form follows.
            MessageBox.Show(CType(ErrCode, ErrCode).ToString + vbLf + "Error Code: " + "0x" + ErrCode.ToString("X"))
        End If
    End Sub
    '---------------------------End open com port------------------'
    '--------------------------Close com port----------------------'
    Private Sub btnCloseCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseCom.Click
        'Close UART
        UART.Close(hPort)
        btnCloseCom.Enabled = False
        btnOpenCom.Enabled = True
    End Sub
    '------------------------------------End close com port----------------'
    '--------------------------Close com port when the form closes----------------------'
    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Close UART if it is still open
        If btnCloseCom.Enabled Then
            UART.Close(hPort)
        End If
    End Sub
    '------------------------------------End close com port when the form closes----------------'
    '--------------------Write data to module-----------------------'
    Private Sub btnWriteData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteData.Click
        ' Write channel and total channel come from separate boxes; non-numeric text throws in
        ' Convert before the driver is called.
        Dim bRet As Boolean = PAC_IO.WriteAO(hPort, PAC_IO.PAC_REMOTE_IO(Convert.ToInt32(txtAddress.Text)), Convert.ToInt32(txtWriteChannel.Text), Convert.ToInt32(txtChannel.Text), Convert.ToSingle(txtWriteData.Text))

        If bRet = False Then
            Dim ErrCode As UInteger = ErrHandling.GetLastError()
            MessageBox.Show(CType(ErrCode, ErrCode).ToString + vbLf + "Error Code: " + "0x" + ErrCode.ToString("X"))
        End If
    End Sub
    '-----------------------------------End write data to I7000-----------------------'
End Class
