<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.label8 = New System.Windows.Forms.Label()
        Me.txtWriteData = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.label10 = New System.Windows.Forms.Label()
        Me.label6 = New System.Windows.Forms.Label()
        Me.btnCloseCom = New System.Windows.Forms.Button()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.btnOpenCom = New System.Windows.Forms.Button()
        Me.txtChannel = New System.Windows.Forms.TextBox()
        Me.txtBaudRate = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.cmbComPort = New System.Windows.Forms.ComboBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.btnWriteData = New System.Windows.Forms.Button()
        Me.label9 = New System.Windows.Forms.Label()
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.txtWriteChannel = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.panel1.SuspendLayout()
        Me.panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'label8
        '
        Me.label8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label8.Location = New System.Drawing.Point(98, 3)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(235, 64)
        Me.label8.Text = "Select com port and input address, baud rate and total channel  to open com port"
        '
        'txtWriteData
        '
        Me.txtWriteData.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtWriteData.Location = New System.Drawing.Point(152, 128)
        Me.txtWriteData.Name = "txtWriteData"
        Me.txtWriteData.Size = New System.Drawing.Size(120, 29)
        Me.txtWriteData.TabIndex = 16
        '
        'label7
        '
        Me.label7.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label7.Location = New System.Drawing.Point(7, 8)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(73, 33)
        Me.label7.Text = "Step 1:"
        '
        'label10
        '
        Me.label10.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label10.Location = New System.Drawing.Point(11, 7)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(68, 28)
        Me.label10.Text = "Step 2:"
        '
        'label6
        '
        Me.label6.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label6.Location = New System.Drawing.Point(11, 128)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(108, 29)
        Me.label6.Text = "Write data"
        '
        'btnCloseCom
        '
        Me.btnCloseCom.Enabled = False
        Me.btnCloseCom.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.btnCloseCom.Location = New System.Drawing.Point(206, 271)
        Me.btnCloseCom.Name = "btnCloseCom"
        Me.btnCloseCom.Size = New System.Drawing.Size(111, 46)
        Me.btnCloseCom.TabIndex = 15
        Me.btnCloseCom.Text = "Close Com"
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.panel1.Controls.Add(Me.label8)
        Me.panel1.Controls.Add(Me.label7)
        Me.panel1.Controls.Add(Me.btnCloseCom)
        Me.panel1.Controls.Add(Me.btnOpenCom)
        Me.panel1.Controls.Add(Me.txtChannel)
        Me.panel1.Controls.Add(Me.txtBaudRate)
        Me.panel1.Controls.Add(Me.txtAddress)
        Me.panel1.Controls.Add(Me.label4)
        Me.panel1.Controls.Add(Me.label3)
        Me.panel1.Controls.Add(Me.label2)
        Me.panel1.Controls.Add(Me.cmbComPort)
        Me.panel1.Controls.Add(Me.label1)
        Me.panel1.Location = New System.Drawing.Point(16, 16)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(336, 333)
        '
        'btnOpenCom
        '
        Me.btnOpenCom.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.btnOpenCom.Location = New System.Drawing.Point(7, 271)
        Me.btnOpenCom.Name = "btnOpenCom"
        Me.btnOpenCom.Size = New System.Drawing.Size(111, 46)
        Me.btnOpenCom.TabIndex = 14
        Me.btnOpenCom.Text = "Open Com"
        '
        'txtChannel
        '
        Me.txtChannel.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtChannel.Location = New System.Drawing.Point(201, 225)
        Me.txtChannel.Name = "txtChannel"
        Me.txtChannel.Size = New System.Drawing.Size(120, 29)
        Me.txtChannel.TabIndex = 12
        Me.txtChannel.Text = "1"
        '
        'txtBaudRate
        '
        Me.txtBaudRate.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtBaudRate.Location = New System.Drawing.Point(201, 175)
        Me.txtBaudRate.Name = "txtBaudRate"
        Me.txtBaudRate.Size = New System.Drawing.Size(120, 29)
        Me.txtBaudRate.TabIndex = 11
        Me.txtBaudRate.Text = "115200"
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtAddress.Location = New System.Drawing.Point(201, 129)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(120, 29)
        Me.txtAddress.TabIndex = 10
        Me.txtAddress.Text = "01"
        '
        'label4
        '
        Me.label4.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label4.Location = New System.Drawing.Point(7, 225)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(127, 29)
        Me.label4.Text = "Total channel"
        '
        'label3
        '
        Me.label3.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label3.Location = New System.Drawing.Point(7, 175)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(100, 29)
        Me.label3.Text = "Baud rate"
        '
        'label2
        '
        Me.label2.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label2.Location = New System.Drawing.Point(7, 129)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(100, 29)
        Me.label2.Text = "Address"
        '
        'cmbComPort
        '
        Me.cmbComPort.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cmbComPort.Location = New System.Drawing.Point(201, 80)
        Me.cmbComPort.Name = "cmbComPort"
        Me.cmbComPort.Size = New System.Drawing.Size(120, 29)
        Me.cmbComPort.TabIndex = 1
        '
        'label1
        '
        Me.label1.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label1.Location = New System.Drawing.Point(7, 80)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(100, 29)
        Me.label1.Text = "Com port"
        '
        'btnWriteData
        '
        Me.btnWriteData.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.btnWriteData.Location = New System.Drawing.Point(11, 187)
        Me.btnWriteData.Name = "btnWriteData"
        Me.btnWriteData.Size = New System.Drawing.Size(111, 46)
        Me.btnWriteData.TabIndex = 19
        Me.btnWriteData.Text = "Write data"
        '
        'label9
        '
        Me.label9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label9.Location = New System.Drawing.Point(85, 7)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(202, 61)
        Me.label9.Text = "input your write channel and press button to read data"
        '
        'panel2
        '
        Me.panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.panel2.Controls.Add(Me.label9)
        Me.panel2.Controls.Add(Me.label10)
        Me.panel2.Controls.Add(Me.btnWriteData)
        Me.panel2.Controls.Add(Me.label6)
        Me.panel2.Controls.Add(Me.txtWriteData)
        Me.panel2.Controls.Add(Me.txtWriteChannel)
        Me.panel2.Controls.Add(Me.label5)
        Me.panel2.Location = New System.Drawing.Point(367, 16)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(336, 333)
        '
        'txtWriteChannel
        '
        Me.txtWriteChannel.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtWriteChannel.Location = New System.Drawing.Point(152, 79)
        Me.txtWriteChannel.Name = "txtWriteChannel"
        Me.txtWriteChannel.Size = New System.Drawing.Size(120, 29)
        Me.txtWriteChannel.TabIndex = 13
        Me.txtWriteChannel.Text = "1"
        '
        'label5
        '
        Me.label5.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label5.Location = New System.Drawing.Point(11, 79)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(180, 29)
        Me.label5.Text = "Write channel"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(721, 369)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.panel2)
        Me.Name = "Form1"
        Me.Text = "7k_ao"
        Me.panel1.ResumeLayout(False)
        Me.panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents txtWriteData As System.Windows.Forms.TextBox
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents btnCloseCom As System.Windows.Forms.Button
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents btnOpenCom As System.Windows.Forms.Button
    Private WithEvents txtChannel As System.Windows.Forms.TextBox
    Private WithEvents txtBaudRate As System.Windows.Forms.TextBox
    Private WithEvents txtAddress As System.Windows.Forms.TextBox
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents cmbComPort As System.Windows.Forms.ComboBox
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents btnWriteData As System.Windows.Forms.Button
    Private WithEvents label9 As System.Windows.Forms.Label
    Private WithEvents panel2 As System.Windows.Forms.Panel
    Private WithEvents txtWriteChannel As System.Windows.Forms.TextBox
    Private WithEvents label5 As System.Windows.Forms.Label
End Class
