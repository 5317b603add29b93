<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TimerMonit = New System.Windows.Forms.Timer(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.PnlMonitoring = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.BttOhm = New System.Windows.Forms.Button
        Me.BttMV = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lbFirmware = New System.Windows.Forms.Label
        Me.lbDevFirmwareVersion = New System.Windows.Forms.Label
        Me.lbSn = New System.Windows.Forms.Label
        Me.lbSerialNumber = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtCJTemp = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.lbUnit6 = New System.Windows.Forms.Label
        Me.txtPrimaryValue = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtCurrent = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNewCurrent = New System.Windows.Forms.TextBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.ApplyCurrent = New System.Windows.Forms.Button
        Me.txtCurrentActual = New System.Windows.Forms.TextBox
        Me.RdBtt20mA = New System.Windows.Forms.RadioButton
        Me.RdBtt4mA = New System.Windows.Forms.RadioButton
        Me.Label27 = New System.Windows.Forms.Label
        Me.PnlTrimCurrent = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbWires = New System.Windows.Forms.ComboBox
        Me.pnlPicture = New System.Windows.Forms.Panel
        Me.PictITT11 = New System.Windows.Forms.PictureBox
        Me.TimerCurrent = New System.Windows.Forms.Timer(Me.components)
        Me.BttWriteInputSensor = New System.Windows.Forms.Button
        Me.PnlDataSheet = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lbUnit5 = New System.Windows.Forms.Label
        Me.txtMinSpan = New System.Windows.Forms.TextBox
        Me.lbUnit4 = New System.Windows.Forms.Label
        Me.txtUpperSnsRange = New System.Windows.Forms.TextBox
        Me.lbUnit3 = New System.Windows.Forms.Label
        Me.txtLowerSnsRange = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.BttWriteDamping = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDamping = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.RdBttUpscale = New System.Windows.Forms.RadioButton
        Me.RdBttDownscale = New System.Windows.Forms.RadioButton
        Me.BttWriteMeasuringRange = New System.Windows.Forms.Button
        Me.lbUnit2 = New System.Windows.Forms.Label
        Me.txtUpperValue = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbUnit1 = New System.Windows.Forms.Label
        Me.txtLowerValue = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmbSensor = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.PictMain = New System.Windows.Forms.Panel
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TreeView = New System.Windows.Forms.TreeView
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmbSerialPort = New System.Windows.Forms.ComboBox
        Me.BttEnableComm = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.lbStatusComm = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PnlMonitoring.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.PnlTrimCurrent.SuspendLayout()
        Me.pnlPicture.SuspendLayout()
        CType(Me.PictITT11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDataSheet.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimerMonit
        '
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Current:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(18, 18)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(127, 24)
        Me.Label28.TabIndex = 15
        Me.Label28.Text = "Trim Current"
        '
        'PnlMonitoring
        '
        Me.PnlMonitoring.Controls.Add(Me.GroupBox2)
        Me.PnlMonitoring.Controls.Add(Me.GroupBox4)
        Me.PnlMonitoring.Controls.Add(Me.Label15)
        Me.PnlMonitoring.Controls.Add(Me.txtCJTemp)
        Me.PnlMonitoring.Controls.Add(Me.Label16)
        Me.PnlMonitoring.Controls.Add(Me.lbUnit6)
        Me.PnlMonitoring.Controls.Add(Me.txtPrimaryValue)
        Me.PnlMonitoring.Controls.Add(Me.Label14)
        Me.PnlMonitoring.Controls.Add(Me.Label11)
        Me.PnlMonitoring.Controls.Add(Me.txtCurrent)
        Me.PnlMonitoring.Controls.Add(Me.Label10)
        Me.PnlMonitoring.Controls.Add(Me.Label1)
        Me.PnlMonitoring.Location = New System.Drawing.Point(311, 120)
        Me.PnlMonitoring.Name = "PnlMonitoring"
        Me.PnlMonitoring.Size = New System.Drawing.Size(607, 526)
        Me.PnlMonitoring.TabIndex = 108
        Me.PnlMonitoring.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BttOhm)
        Me.GroupBox2.Controls.Add(Me.BttMV)
        Me.GroupBox2.Location = New System.Drawing.Point(27, 277)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(277, 91)
        Me.GroupBox2.TabIndex = 82
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Trim Factory"
        Me.GroupBox2.Visible = False
        '
        'BttOhm
        '
        Me.BttOhm.Location = New System.Drawing.Point(24, 56)
        Me.BttOhm.Name = "BttOhm"
        Me.BttOhm.Size = New System.Drawing.Size(106, 24)
        Me.BttOhm.TabIndex = 81
        Me.BttOhm.Text = "Ohm"
        Me.BttOhm.UseVisualStyleBackColor = True
        '
        'BttMV
        '
        Me.BttMV.Location = New System.Drawing.Point(24, 26)
        Me.BttMV.Name = "BttMV"
        Me.BttMV.Size = New System.Drawing.Size(106, 24)
        Me.BttMV.TabIndex = 80
        Me.BttMV.Text = "mV"
        Me.BttMV.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lbFirmware)
        Me.GroupBox4.Controls.Add(Me.lbDevFirmwareVersion)
        Me.GroupBox4.Controls.Add(Me.lbSn)
        Me.GroupBox4.Controls.Add(Me.lbSerialNumber)
        Me.GroupBox4.Location = New System.Drawing.Point(27, 172)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(277, 92)
        Me.GroupBox4.TabIndex = 79
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Device Information"
        '
        'lbFirmware
        '
        Me.lbFirmware.AutoSize = True
        Me.lbFirmware.Location = New System.Drawing.Point(156, 59)
        Me.lbFirmware.Name = "lbFirmware"
        Me.lbFirmware.Size = New System.Drawing.Size(0, 13)
        Me.lbFirmware.TabIndex = 66
        '
        'lbDevFirmwareVersion
        '
        Me.lbDevFirmwareVersion.AutoSize = True
        Me.lbDevFirmwareVersion.Location = New System.Drawing.Point(30, 59)
        Me.lbDevFirmwareVersion.Name = "lbDevFirmwareVersion"
        Me.lbDevFirmwareVersion.Size = New System.Drawing.Size(127, 13)
        Me.lbDevFirmwareVersion.TabIndex = 64
        Me.lbDevFirmwareVersion.Text = "Device Firmware Version:"
        '
        'lbSn
        '
        Me.lbSn.AutoSize = True
        Me.lbSn.Location = New System.Drawing.Point(156, 33)
        Me.lbSn.Name = "lbSn"
        Me.lbSn.Size = New System.Drawing.Size(0, 13)
        Me.lbSn.TabIndex = 63
        '
        'lbSerialNumber
        '
        Me.lbSerialNumber.AutoSize = True
        Me.lbSerialNumber.Location = New System.Drawing.Point(30, 33)
        Me.lbSerialNumber.Name = "lbSerialNumber"
        Me.lbSerialNumber.Size = New System.Drawing.Size(76, 13)
        Me.lbSerialNumber.TabIndex = 56
        Me.lbSerialNumber.Text = "Serial Number:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(243, 123)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(18, 13)
        Me.Label15.TabIndex = 78
        Me.Label15.Text = "ºC"
        '
        'txtCJTemp
        '
        Me.txtCJTemp.Enabled = False
        Me.txtCJTemp.Location = New System.Drawing.Point(107, 120)
        Me.txtCJTemp.Name = "txtCJTemp"
        Me.txtCJTemp.Size = New System.Drawing.Size(130, 20)
        Me.txtCJTemp.TabIndex = 77
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(23, 123)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 13)
        Me.Label16.TabIndex = 76
        Me.Label16.Text = "CJ Temp"
        '
        'lbUnit6
        '
        Me.lbUnit6.AutoSize = True
        Me.lbUnit6.Location = New System.Drawing.Point(243, 97)
        Me.lbUnit6.Name = "lbUnit6"
        Me.lbUnit6.Size = New System.Drawing.Size(18, 13)
        Me.lbUnit6.TabIndex = 75
        Me.lbUnit6.Text = "ºC"
        '
        'txtPrimaryValue
        '
        Me.txtPrimaryValue.Enabled = False
        Me.txtPrimaryValue.Location = New System.Drawing.Point(107, 94)
        Me.txtPrimaryValue.Name = "txtPrimaryValue"
        Me.txtPrimaryValue.Size = New System.Drawing.Size(130, 20)
        Me.txtPrimaryValue.TabIndex = 74
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(23, 97)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 13)
        Me.Label14.TabIndex = 73
        Me.Label14.Text = "Primary Value"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(243, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 13)
        Me.Label11.TabIndex = 72
        Me.Label11.Text = "mA"
        '
        'txtCurrent
        '
        Me.txtCurrent.Enabled = False
        Me.txtCurrent.Location = New System.Drawing.Point(107, 68)
        Me.txtCurrent.Name = "txtCurrent"
        Me.txtCurrent.Size = New System.Drawing.Size(130, 20)
        Me.txtCurrent.TabIndex = 71
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(23, 71)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "Current"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(18, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 24)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Monitoring"
        '
        'txtNewCurrent
        '
        Me.txtNewCurrent.Location = New System.Drawing.Point(104, 115)
        Me.txtNewCurrent.Name = "txtNewCurrent"
        Me.txtNewCurrent.Size = New System.Drawing.Size(116, 20)
        Me.txtNewCurrent.TabIndex = 59
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtNewCurrent)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Controls.Add(Me.ApplyCurrent)
        Me.GroupBox9.Controls.Add(Me.txtCurrentActual)
        Me.GroupBox9.Controls.Add(Me.RdBtt20mA)
        Me.GroupBox9.Controls.Add(Me.RdBtt4mA)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Location = New System.Drawing.Point(43, 84)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(449, 180)
        Me.GroupBox9.TabIndex = 54
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Corrente"
        '
        'ApplyCurrent
        '
        Me.ApplyCurrent.Location = New System.Drawing.Point(331, 139)
        Me.ApplyCurrent.Name = "ApplyCurrent"
        Me.ApplyCurrent.Size = New System.Drawing.Size(95, 28)
        Me.ApplyCurrent.TabIndex = 48
        Me.ApplyCurrent.Text = "Aplicar"
        Me.ApplyCurrent.UseVisualStyleBackColor = True
        '
        'txtCurrentActual
        '
        Me.txtCurrentActual.Enabled = False
        Me.txtCurrentActual.Location = New System.Drawing.Point(104, 82)
        Me.txtCurrentActual.Name = "txtCurrentActual"
        Me.txtCurrentActual.Size = New System.Drawing.Size(116, 20)
        Me.txtCurrentActual.TabIndex = 57
        '
        'RdBtt20mA
        '
        Me.RdBtt20mA.AutoSize = True
        Me.RdBtt20mA.Location = New System.Drawing.Point(256, 33)
        Me.RdBtt20mA.Name = "RdBtt20mA"
        Me.RdBtt20mA.Size = New System.Drawing.Size(55, 17)
        Me.RdBtt20mA.TabIndex = 55
        Me.RdBtt20mA.Text = "20 mA"
        Me.RdBtt20mA.UseVisualStyleBackColor = True
        '
        'RdBtt4mA
        '
        Me.RdBtt4mA.AutoSize = True
        Me.RdBtt4mA.Location = New System.Drawing.Point(157, 32)
        Me.RdBtt4mA.Name = "RdBtt4mA"
        Me.RdBtt4mA.Size = New System.Drawing.Size(49, 17)
        Me.RdBtt4mA.TabIndex = 54
        Me.RdBtt4mA.Text = "4 mA"
        Me.RdBtt4mA.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(21, 85)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(77, 13)
        Me.Label27.TabIndex = 56
        Me.Label27.Text = "Actual Current:"
        '
        'PnlTrimCurrent
        '
        Me.PnlTrimCurrent.Controls.Add(Me.GroupBox9)
        Me.PnlTrimCurrent.Controls.Add(Me.Label28)
        Me.PnlTrimCurrent.Location = New System.Drawing.Point(311, 120)
        Me.PnlTrimCurrent.Name = "PnlTrimCurrent"
        Me.PnlTrimCurrent.Size = New System.Drawing.Size(621, 512)
        Me.PnlTrimCurrent.TabIndex = 100
        Me.PnlTrimCurrent.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(22, -28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 24)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "DataSheet"
        '
        'cmbWires
        '
        Me.cmbWires.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWires.FormattingEnabled = True
        Me.cmbWires.Location = New System.Drawing.Point(109, 57)
        Me.cmbWires.Name = "cmbWires"
        Me.cmbWires.Size = New System.Drawing.Size(120, 21)
        Me.cmbWires.TabIndex = 61
        '
        'pnlPicture
        '
        Me.pnlPicture.BackColor = System.Drawing.Color.White
        Me.pnlPicture.Controls.Add(Me.PictITT11)
        Me.pnlPicture.Location = New System.Drawing.Point(311, 120)
        Me.pnlPicture.Name = "pnlPicture"
        Me.pnlPicture.Size = New System.Drawing.Size(624, 529)
        Me.pnlPicture.TabIndex = 101
        '
        'PictITT11
        '
        Me.PictITT11.Image = My.Resources.Resources.ITT11
        Me.PictITT11.Location = New System.Drawing.Point(153, 98)
        Me.PictITT11.Name = "PictITT11"
        Me.PictITT11.Size = New System.Drawing.Size(275, 303)
        Me.PictITT11.TabIndex = 0
        Me.PictITT11.TabStop = False
        '
        'TimerCurrent
        '
        '
        'BttWriteInputSensor
        '
        Me.BttWriteInputSensor.Location = New System.Drawing.Point(424, 28)
        Me.BttWriteInputSensor.Name = "BttWriteInputSensor"
        Me.BttWriteInputSensor.Size = New System.Drawing.Size(78, 26)
        Me.BttWriteInputSensor.TabIndex = 93
        Me.BttWriteInputSensor.Text = "Write"
        Me.BttWriteInputSensor.UseVisualStyleBackColor = True
        '
        'PnlDataSheet
        '
        Me.PnlDataSheet.Controls.Add(Me.GroupBox3)
        Me.PnlDataSheet.Controls.Add(Me.Label2)
        Me.PnlDataSheet.Controls.Add(Me.GroupBox1)
        Me.PnlDataSheet.Controls.Add(Me.GroupBox7)
        Me.PnlDataSheet.Controls.Add(Me.GroupBox6)
        Me.PnlDataSheet.Controls.Add(Me.Label12)
        Me.PnlDataSheet.Location = New System.Drawing.Point(311, 120)
        Me.PnlDataSheet.Name = "PnlDataSheet"
        Me.PnlDataSheet.Size = New System.Drawing.Size(649, 529)
        Me.PnlDataSheet.TabIndex = 69
        Me.PnlDataSheet.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lbUnit5)
        Me.GroupBox3.Controls.Add(Me.txtMinSpan)
        Me.GroupBox3.Controls.Add(Me.lbUnit4)
        Me.GroupBox3.Controls.Add(Me.txtUpperSnsRange)
        Me.GroupBox3.Controls.Add(Me.lbUnit3)
        Me.GroupBox3.Controls.Add(Me.txtLowerSnsRange)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 168)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(524, 115)
        Me.GroupBox3.TabIndex = 72
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Sensor Range"
        '
        'lbUnit5
        '
        Me.lbUnit5.AutoSize = True
        Me.lbUnit5.Location = New System.Drawing.Point(230, 80)
        Me.lbUnit5.Name = "lbUnit5"
        Me.lbUnit5.Size = New System.Drawing.Size(18, 13)
        Me.lbUnit5.TabIndex = 73
        Me.lbUnit5.Text = "ºC"
        '
        'txtMinSpan
        '
        Me.txtMinSpan.Enabled = False
        Me.txtMinSpan.Location = New System.Drawing.Point(109, 80)
        Me.txtMinSpan.Name = "txtMinSpan"
        Me.txtMinSpan.Size = New System.Drawing.Size(120, 20)
        Me.txtMinSpan.TabIndex = 72
        '
        'lbUnit4
        '
        Me.lbUnit4.AutoSize = True
        Me.lbUnit4.Location = New System.Drawing.Point(230, 54)
        Me.lbUnit4.Name = "lbUnit4"
        Me.lbUnit4.Size = New System.Drawing.Size(18, 13)
        Me.lbUnit4.TabIndex = 70
        Me.lbUnit4.Text = "ºC"
        '
        'txtUpperSnsRange
        '
        Me.txtUpperSnsRange.Enabled = False
        Me.txtUpperSnsRange.Location = New System.Drawing.Point(109, 54)
        Me.txtUpperSnsRange.Name = "txtUpperSnsRange"
        Me.txtUpperSnsRange.Size = New System.Drawing.Size(120, 20)
        Me.txtUpperSnsRange.TabIndex = 69
        '
        'lbUnit3
        '
        Me.lbUnit3.AutoSize = True
        Me.lbUnit3.Location = New System.Drawing.Point(230, 29)
        Me.lbUnit3.Name = "lbUnit3"
        Me.lbUnit3.Size = New System.Drawing.Size(18, 13)
        Me.lbUnit3.TabIndex = 67
        Me.lbUnit3.Text = "ºC"
        '
        'txtLowerSnsRange
        '
        Me.txtLowerSnsRange.Enabled = False
        Me.txtLowerSnsRange.Location = New System.Drawing.Point(109, 29)
        Me.txtLowerSnsRange.Name = "txtLowerSnsRange"
        Me.txtLowerSnsRange.Size = New System.Drawing.Size(120, 20)
        Me.txtLowerSnsRange.TabIndex = 66
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(30, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Upper Value"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(30, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 13)
        Me.Label13.TabIndex = 56
        Me.Label13.Text = "Lower Value"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(30, 80)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 13)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "Min Span"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(18, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 24)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "Configuration"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.BttWriteDamping)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtDamping)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 440)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(524, 60)
        Me.GroupBox1.TabIndex = 56
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Damping"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(28, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "Damping"
        '
        'BttWriteDamping
        '
        Me.BttWriteDamping.Location = New System.Drawing.Point(424, 21)
        Me.BttWriteDamping.Name = "BttWriteDamping"
        Me.BttWriteDamping.Size = New System.Drawing.Size(78, 26)
        Me.BttWriteDamping.TabIndex = 95
        Me.BttWriteDamping.Text = "Write"
        Me.BttWriteDamping.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(230, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 13)
        Me.Label9.TabIndex = 62
        Me.Label9.Text = "Sec"
        '
        'txtDamping
        '
        Me.txtDamping.Location = New System.Drawing.Point(104, 28)
        Me.txtDamping.Name = "txtDamping"
        Me.txtDamping.Size = New System.Drawing.Size(120, 20)
        Me.txtDamping.TabIndex = 57
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RdBttUpscale)
        Me.GroupBox7.Controls.Add(Me.RdBttDownscale)
        Me.GroupBox7.Controls.Add(Me.BttWriteMeasuringRange)
        Me.GroupBox7.Controls.Add(Me.lbUnit2)
        Me.GroupBox7.Controls.Add(Me.txtUpperValue)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.lbUnit1)
        Me.GroupBox7.Controls.Add(Me.txtLowerValue)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Location = New System.Drawing.Point(13, 295)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(524, 133)
        Me.GroupBox7.TabIndex = 55
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Measuring Range"
        '
        'RdBttUpscale
        '
        Me.RdBttUpscale.AutoSize = True
        Me.RdBttUpscale.Location = New System.Drawing.Point(138, 94)
        Me.RdBttUpscale.Name = "RdBttUpscale"
        Me.RdBttUpscale.Size = New System.Drawing.Size(64, 17)
        Me.RdBttUpscale.TabIndex = 96
        Me.RdBttUpscale.Text = "Upscale"
        Me.RdBttUpscale.UseVisualStyleBackColor = True
        '
        'RdBttDownscale
        '
        Me.RdBttDownscale.AutoSize = True
        Me.RdBttDownscale.Checked = True
        Me.RdBttDownscale.Location = New System.Drawing.Point(31, 94)
        Me.RdBttDownscale.Name = "RdBttDownscale"
        Me.RdBttDownscale.Size = New System.Drawing.Size(78, 17)
        Me.RdBttDownscale.TabIndex = 95
        Me.RdBttDownscale.TabStop = True
        Me.RdBttDownscale.Text = "Downscale"
        Me.RdBttDownscale.UseVisualStyleBackColor = True
        '
        'BttWriteMeasuringRange
        '
        Me.BttWriteMeasuringRange.Location = New System.Drawing.Point(424, 24)
        Me.BttWriteMeasuringRange.Name = "BttWriteMeasuringRange"
        Me.BttWriteMeasuringRange.Size = New System.Drawing.Size(78, 26)
        Me.BttWriteMeasuringRange.TabIndex = 94
        Me.BttWriteMeasuringRange.Text = "Write"
        Me.BttWriteMeasuringRange.UseVisualStyleBackColor = True
        '
        'lbUnit2
        '
        Me.lbUnit2.AutoSize = True
        Me.lbUnit2.Location = New System.Drawing.Point(230, 60)
        Me.lbUnit2.Name = "lbUnit2"
        Me.lbUnit2.Size = New System.Drawing.Size(18, 13)
        Me.lbUnit2.TabIndex = 61
        Me.lbUnit2.Text = "ºC"
        '
        'txtUpperValue
        '
        Me.txtUpperValue.Location = New System.Drawing.Point(104, 57)
        Me.txtUpperValue.Name = "txtUpperValue"
        Me.txtUpperValue.Size = New System.Drawing.Size(120, 20)
        Me.txtUpperValue.TabIndex = 60
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = "Upper Value"
        '
        'lbUnit1
        '
        Me.lbUnit1.AutoSize = True
        Me.lbUnit1.Location = New System.Drawing.Point(230, 31)
        Me.lbUnit1.Name = "lbUnit1"
        Me.lbUnit1.Size = New System.Drawing.Size(18, 13)
        Me.lbUnit1.TabIndex = 58
        Me.lbUnit1.Text = "ºC"
        '
        'txtLowerValue
        '
        Me.txtLowerValue.Location = New System.Drawing.Point(104, 28)
        Me.txtLowerValue.Name = "txtLowerValue"
        Me.txtLowerValue.Size = New System.Drawing.Size(120, 20)
        Me.txtLowerValue.TabIndex = 57
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(30, 32)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 13)
        Me.Label18.TabIndex = 56
        Me.Label18.Text = "Lower Value"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.BttWriteInputSensor)
        Me.GroupBox6.Controls.Add(Me.cmbWires)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.cmbSensor)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Location = New System.Drawing.Point(13, 61)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(524, 96)
        Me.GroupBox6.TabIndex = 54
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Input Sensor"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(30, 57)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 13)
        Me.Label21.TabIndex = 60
        Me.Label21.Text = "Wires"
        '
        'cmbSensor
        '
        Me.cmbSensor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSensor.FormattingEnabled = True
        Me.cmbSensor.Location = New System.Drawing.Point(109, 30)
        Me.cmbSensor.Name = "cmbSensor"
        Me.cmbSensor.Size = New System.Drawing.Size(120, 21)
        Me.cmbSensor.TabIndex = 59
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(30, 30)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(40, 13)
        Me.Label19.TabIndex = 57
        Me.Label19.Text = "Sensor"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(358, 34)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(346, 31)
        Me.Label17.TabIndex = 103
        Me.Label17.Text = "ITT11 Tool - Version 1.00"
        '
        'PictMain
        '
        Me.PictMain.Location = New System.Drawing.Point(311, 120)
        Me.PictMain.Name = "PictMain"
        Me.PictMain.Size = New System.Drawing.Size(627, 523)
        Me.PictMain.TabIndex = 107
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "archos_unmount.ico")
        Me.ImageList1.Images.SetKeyName(1, "configure.ico")
        Me.ImageList1.Images.SetKeyName(2, "exec.ico")
        Me.ImageList1.Images.SetKeyName(3, "folder2_crystal1.ico")
        Me.ImageList1.Images.SetKeyName(4, "forward1.ico")
        Me.ImageList1.Images.SetKeyName(5, "forward3.ico")
        Me.ImageList1.Images.SetKeyName(6, "kpresenter1.ico")
        Me.ImageList1.Images.SetKeyName(7, "kde3.ico")
        Me.ImageList1.Images.SetKeyName(8, "kcmpci.ico")
        Me.ImageList1.Images.SetKeyName(9, "konsole4.ico")
        Me.ImageList1.Images.SetKeyName(10, "konqueror8.ico")
        Me.ImageList1.Images.SetKeyName(11, "kmail1.ico")
        Me.ImageList1.Images.SetKeyName(12, "lime3.ico")
        Me.ImageList1.Images.SetKeyName(13, "linneighborhood2.ico")
        Me.ImageList1.Images.SetKeyName(14, "linneighborhood1.ico")
        Me.ImageList1.Images.SetKeyName(15, "micro3.ico")
        Me.ImageList1.Images.SetKeyName(16, "openterm.ico")
        Me.ImageList1.Images.SetKeyName(17, "openoffice.ico")
        '
        'TreeView
        '
        Me.TreeView.ImageIndex = 10
        Me.TreeView.ImageList = Me.ImageList1
        Me.TreeView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TreeView.Location = New System.Drawing.Point(13, 15)
        Me.TreeView.Name = "TreeView"
        Me.TreeView.Scrollable = False
        Me.TreeView.SelectedImageIndex = 10
        Me.TreeView.Size = New System.Drawing.Size(248, 495)
        Me.TreeView.TabIndex = 15
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 743)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(919, 22)
        Me.StatusStrip.TabIndex = 105
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.TreeView)
        Me.Panel2.Location = New System.Drawing.Point(12, 120)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(280, 529)
        Me.Panel2.TabIndex = 106
        '
        'cmbSerialPort
        '
        Me.cmbSerialPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSerialPort.FormattingEnabled = True
        Me.cmbSerialPort.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35"})
        Me.cmbSerialPort.Location = New System.Drawing.Point(74, 698)
        Me.cmbSerialPort.Name = "cmbSerialPort"
        Me.cmbSerialPort.Size = New System.Drawing.Size(88, 21)
        Me.cmbSerialPort.TabIndex = 146
        '
        'BttEnableComm
        '
        Me.BttEnableComm.Location = New System.Drawing.Point(168, 695)
        Me.BttEnableComm.Name = "BttEnableComm"
        Me.BttEnableComm.Size = New System.Drawing.Size(134, 28)
        Me.BttEnableComm.TabIndex = 144
        Me.BttEnableComm.Text = "Find Device..."
        Me.BttEnableComm.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 703)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 145
        Me.Label7.Text = "Serial Port"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.lbStatusComm)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(354, 683)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(411, 45)
        Me.GroupBox5.TabIndex = 186
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Status Comm"
        '
        'lbStatusComm
        '
        Me.lbStatusComm.AutoSize = True
        Me.lbStatusComm.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStatusComm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbStatusComm.Location = New System.Drawing.Point(142, 15)
        Me.lbStatusComm.Name = "lbStatusComm"
        Me.lbStatusComm.Size = New System.Drawing.Size(124, 20)
        Me.lbStatusComm.TabIndex = 149
        Me.lbStatusComm.Text = "Disconnected"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.PictureBox2.Location = New System.Drawing.Point(-13, 658)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(951, 10)
        Me.PictureBox2.TabIndex = 109
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.PictureBox3.Location = New System.Drawing.Point(0, 98)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(951, 10)
        Me.PictureBox3.TabIndex = 104
        Me.PictureBox3.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox5.Image = My.Resources.Resources.Logo1
        Me.PictureBox5.Location = New System.Drawing.Point(12, 8)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(149, 81)
        Me.PictureBox5.TabIndex = 102
        Me.PictureBox5.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(919, 765)
        Me.Controls.Add(Me.PnlTrimCurrent)
        Me.Controls.Add(Me.PnlDataSheet)
        Me.Controls.Add(Me.pnlPicture)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.cmbSerialPort)
        Me.Controls.Add(Me.BttEnableComm)
        Me.Controls.Add(Me.PnlMonitoring)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.PictMain)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.PictureBox5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ITT11 Tool"
        Me.PnlMonitoring.ResumeLayout(False)
        Me.PnlMonitoring.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.PnlTrimCurrent.ResumeLayout(False)
        Me.PnlTrimCurrent.PerformLayout()
        Me.pnlPicture.ResumeLayout(False)
        CType(Me.PictITT11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDataSheet.ResumeLayout(False)
        Me.PnlDataSheet.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TimerMonit As System.Windows.Forms.Timer
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents PnlMonitoring As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BttOhm As System.Windows.Forms.Button
    Friend WithEvents BttMV As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lbFirmware As System.Windows.Forms.Label
    Friend WithEvents lbDevFirmwareVersion As System.Windows.Forms.Label
    Friend WithEvents lbSn As System.Windows.Forms.Label
    Friend WithEvents lbSerialNumber As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtCJTemp As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lbUnit6 As System.Windows.Forms.Label
    Friend WithEvents txtPrimaryValue As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCurrent As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNewCurrent As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents ApplyCurrent As System.Windows.Forms.Button
    Friend WithEvents txtCurrentActual As System.Windows.Forms.TextBox
    Friend WithEvents RdBtt20mA As System.Windows.Forms.RadioButton
    Friend WithEvents RdBtt4mA As System.Windows.Forms.RadioButton
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents PnlTrimCurrent As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbWires As System.Windows.Forms.ComboBox
    Friend WithEvents pnlPicture As System.Windows.Forms.Panel
    Friend WithEvents PictITT11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TimerCurrent As System.Windows.Forms.Timer
    Friend WithEvents BttWriteInputSensor As System.Windows.Forms.Button
    Friend WithEvents PnlDataSheet As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lbUnit5 As System.Windows.Forms.Label
    Friend WithEvents txtMinSpan As System.Windows.Forms.TextBox
    Friend WithEvents lbUnit4 As System.Windows.Forms.Label
    Friend WithEvents txtUpperSnsRange As System.Windows.Forms.TextBox
    Friend WithEvents lbUnit3 As System.Windows.Forms.Label
    Friend WithEvents txtLowerSnsRange As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BttWriteDamping As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDamping As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents RdBttUpscale As System.Windows.Forms.RadioButton
    Friend WithEvents RdBttDownscale As System.Windows.Forms.RadioButton
    Friend WithEvents BttWriteMeasuringRange As System.Windows.Forms.Button
    Friend WithEvents lbUnit2 As System.Windows.Forms.Label
    Friend WithEvents txtUpperValue As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbUnit1 As System.Windows.Forms.Label
    Friend WithEvents txtLowerValue As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmbSensor As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PictMain As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TreeView As System.Windows.Forms.TreeView
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbSerialPort As System.Windows.Forms.ComboBox
    Friend WithEvents BttEnableComm As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lbStatusComm As System.Windows.Forms.Label

End Class
