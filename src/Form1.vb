''' <summary>
''' Main window of a tool that configures and reads a device over a serial port: the user picks a
''' COM port and connects, then picks a tree node, which shows one panel and reads that panel's
''' values. Reads go through ReadCmd, and their values are taken from the shared reply string
''' sDataHartCmd at fixed character offsets; each block clears that string after use. Writes go
''' through WriteCmd, and most are followed by a pause and a fresh read. Two timers poll live values
''' for the Monitoring and Trim Current panels, and only the timer of the shown panel runs.
''' bConnected gates the reads started from the tree, and bFlagCurrent tracks a forced output
''' current for which a 0 is sent on leaving the panel or disposing the form.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Built here but attached to the form only at the end of Form1_Load; its three items all route
    ''' to mnuAbrir_Click.
    ''' </summary>
    Private mMenu As New MainMenu                   'Menu
    ''' <summary>
    ''' Set True by either current radio button handler; while it is True, a tree change or
    ''' disposing the form first sends a current of 0 and then clears it.
    ''' </summary>
    Private bFlagCurrent As Boolean = False         'Flag para ligar Hart current
    ''' <summary>
    ''' Set only in BttEnableComm_Click, from bOpenPort; TreeView_AfterSelect reads from the device
    ''' only while it is True.
    ''' </summary>
    Public bConnected As Boolean                    'Verificar se o Device está conectado para a caixa de mensagem de carregamento da Aplicação
    ''' <summary>
    ''' Starts False in Form1_Load and becomes True at the end of every TreeView_AfterSelect, so the
    ''' offline message is skipped for the first selection and shown on later ones.
    ''' </summary>
    Public bLoadApp As Boolean                      'Verificar se a Aplicação está sendo carregada para a caixa de mensagem de carregamento da Aplicação

    Private Sub Form1_BindingContextChanged(ByVal sender As System.Object, _
ByVal e As System.EventArgs) Handles Me.BindingContextChanged

    End Sub

    Private Sub Form1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The 0 is sent only if the port is still open and a fixed current was requested, so
        ' closing without touching the radio buttons sends nothing.
        If bOpenPort And bFlagCurrent Then
            WriteCmd(5, 0, Float_Ieee(0))
            bFlagCurrent = False
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error in the loading steps jumps to the empty TrataErro label, so later steps such
        ' as the menu or the tree are skipped without a message.
        On Error GoTo TrataErro
        'Leitura das portas COM disponíveis para a seleção da porta

        Dim str As String
        ' The list is cleared only when at least one port is found, so with no ports any items set
        ' in the designer remain.
        If My.Computer.Ports.SerialPortNames.Count > 0 Then
            cmbSerialPort.Items.Clear()
        End If
        For Each str In My.Computer.Ports.SerialPortNames
            cmbSerialPort.Items.Add(str)
        Next


        bLoadApp = False            'A Aplicação não está sendo carrega
        bConnected = False          'Device is offline

        'Carrega os cbo com os valores disponíveis
        '---------------------------------------------------------------------
        cmbSensor.Items.Clear()
        ' ReadParametersConfiguration puts GetSensor's result into cmbSensor.Text, and
        ' BttWriteInputSensor_Click passes cmbSensor.Text to SetSensor, so an item here is only
        ' written when SetSensor returns a non-empty code for its exact text.
        cmbSensor.Items.Add("Ohm_400")
        cmbSensor.Items.Add("Pt100_IEC_385")
        cmbSensor.Items.Add("Pt100_JIS_3916")
        cmbSensor.Items.Add("Ni_120_ED7")
        cmbSensor.Items.Add("mV_100")
        cmbSensor.Items.Add("Tc_W5_ASTM")
        cmbSensor.Items.Add("Tc_W3_ASTM")
        cmbSensor.Items.Add("Tc_E_IEC")
        cmbSensor.Items.Add("Tc_J_IEC")
        cmbSensor.Items.Add("Tc_K_IEC")
        cmbSensor.Items.Add("Tc_N_IEC")
        cmbSensor.Items.Add("Tc_R_IEC")
        cmbSensor.Items.Add("Tc_S_IEC")
        cmbSensor.Items.Add("Tc_T_IEC")
        cmbSensor.Items.Add("Tc_L_DIN")
        cmbSensor.Items.Add("Tc_U_DIN")

        ' Same round trip as the sensor list, through GetWires and SetWires.
        cmbWires.Items.Clear()
        cmbWires.Items.Add("Two Wires")
        cmbWires.Items.Add("Three Wires")
        cmbWires.Items.Add("Four Wires")

        'Menu
        mMenu.MenuItems.Add("&Com Config", AddressOf mnuAbrir_Click)
        ' mnuAbrir_Click tells the items apart by Text, so each caption here, ampersand included,
        ' must match a Case there exactly.
        mMenu.MenuItems.Add("&About", AddressOf mnuAbrir_Click)
        mMenu.MenuItems.Add("Sair", AddressOf mnuAbrir_Click)
        ' Assigning Menu after all items are added shows the full menu bar at once.
        Me.Menu = mMenu

        '---------------------------------------------------------------------

        'Criando a TreeView
        CriarTreeView()

        Exit Sub
TrataErro:

    End Sub
    ' Cria a TreeView e inserindo os itens
    Public Sub CriarTreeView()
        ' Clearing first means a repeat call rebuilds the tree rather than adding a second copy of
        ' the nodes.
        TreeView.Nodes.Clear()
        TreeView.Nodes.Add("ITT11").ImageIndex = 15
        ' TreeView_AfterSelect matches these texts as substrings of the node's FullPath, so
        ' renaming a node requires changing its IndexOf test too.
        TreeView.Nodes(0).Nodes.Add("Configuration").ImageIndex = 10
        TreeView.Nodes(0).Nodes.Add("Trim Current").ImageIndex = 10
        TreeView.Nodes(0).Nodes.Add("Monitoring").ImageIndex = 10
    End Sub

    Private Sub mnuAbrir_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Errors, such as a sender that is not a MenuItem, jump to the empty TrataErro label and
        ' are ignored.
        On Error GoTo TrataErro

        Dim MenuItemSelecionado As String

        ' verificando qual elemento do menu foi clicado
        MenuItemSelecionado = CType(sender, MenuItem).Text

        Select Case MenuItemSelecionado
            Case "&About"
                Exit Sub

            Case "&Com Config"
                ' Show is modeless, so the main form stays usable while the port form is open.
                frmConf.Show()

            Case "Sair"
                ' Closing the main form disposes it, which runs Form1_Disposed and may send a
                ' current of 0 first.
                Me.Close()

        End Select
        Exit Sub
TrataErro:

    End Sub

    ''' <summary>
    ''' Refreshes the Configuration panel with four reads in a fixed order: sensor and wires, sensor
    ''' limits with min span and unit, measuring range with scale direction, then damping. Each
    ''' reply is parsed only when sDataHartCmd is non-empty and is then cleared, so the next block
    ''' cannot parse a stale reply. The 500 ms sleeps space the requests, and DoEvents lets the
    ''' window repaint while the UI thread blocks. Every write button calls this afterwards to show
    ''' what the device now holds.
    ''' </summary>
    Private Sub ReadParametersConfiguration()
        'Leitura do Sensor, Fio, Limite Inferior e Superior do sensor, Min Span, 
        'Medição Limite Inferior e Superior
        '---------------------------------------------------------------------
        'Sensor, Fio
        ReadCmd(1, 9, 2)
        ToolStripStatusLabel1.Text = "Reading Data..."
        Application.DoEvents()
        If sDataHartCmd <> "" Then
            ' The sensor code is read from characters 7-8 and the wires code from 10-11, so these
            ' two codes sit three characters apart.
            cmbSensor.Text = GetSensor(Mid(sDataHartCmd, 7, 2))             'Sensor
            cmbWires.Text = GetWires(Mid(sDataHartCmd, 10, 2))              'Fio
            sDataHartCmd = ""
        End If
        '--------------------------------------------------
        'Min Span, Limites de Valores Inferiores e Superiores

        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        ReadCmd(1, 8, 13)
        ToolStripStatusLabel1.Text = "Reading Data..."
        If sDataHartCmd <> "" Then
            ' Floats arrive as 11-character fields that start 12 apart (characters 7-17, 19-29 and
            ' 31-41), with the unit code at 43-44; each is converted by Ieee_Float and shown with
            ' three decimals, so 12.5 appears as 12.500 in the current culture's format.
            txtLowerSnsRange.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 7, 11))), 3)            'Sensor Lower Value
            txtUpperSnsRange.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 19, 11))), 3)           'Sensor Upper Value
            txtMinSpan.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 31, 11))), 3)                 'Sensor Min Span
            lbUnit1.Text = GetUnit(Mid(sDataHartCmd, 43, 2))
            ' The single unit read here is copied to all six unit labels, and lbUnit1 is later
            ' sent back as the unit in the measuring range write.
            lbUnit2.Text = lbUnit1.Text
            lbUnit3.Text = lbUnit1.Text
            lbUnit4.Text = lbUnit1.Text
            lbUnit5.Text = lbUnit1.Text
            lbUnit6.Text = lbUnit1.Text
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        '-----------------------------------------------
        'Medição Limite Inferior e Superior
        ReadCmd(1, 6, 10)
        ToolStripStatusLabel1.Text = "Reading Data..."
        If sDataHartCmd <> "" Then
            txtLowerValue.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 7, 11))), 3)       'Lower Value
            txtUpperValue.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 19, 11))), 3)      'Upper Value
            ' The flag sits at characters 34-35, after the two floats; "00" selects upscale and
            ' any other value downscale, matching the "00" and "01" written by
            ' BttWriteMeasuringRange_Click.
            If (Mid(sDataHartCmd, 34, 2) = "00") Then                                        'Upscale ou Downscale
                RdBttUpscale.Checked = True
            Else
                RdBttDownscale.Checked = True
            End If
            sDataHartCmd = ""
        End If
        '----------------------------------------
        'Leitura Damping
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        ReadCmd(1, 4, 4)
        ToolStripStatusLabel1.Text = "Reading Data..."
        If sDataHartCmd <> "" Then
            ' Damping is the only float in its reply, at characters 7-17.
            txtDamping.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 7, 11))), 3)
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)
        ToolStripStatusLabel1.Text = ""

    End Sub

    ''' <summary>
    ''' Fills the Monitoring panel once when it is opened: first the live values, then the serial
    ''' number, then the firmware, with 500 ms pauses between them. TimerMonit_Tick then repeats
    ''' only the first of these reads.
    ''' </summary>
    Private Sub ReadMonitoring()
        Application.DoEvents()
        '----------------------------------------
        'Monitoring
        'PrimaryValue, CJTemp, and Current
        ReadCmd(1, 3, 12)
        ToolStripStatusLabel1.Text = "Reading Data..."
        If sDataHartCmd <> "" Then
            ' Three floats at characters 7, 19 and 31, each 11 long; the Trim Current branch and
            ' both timers take the current from the third field of this same reply.
            txtPrimaryValue.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 7, 11))), 3)             'Primary Value
            txtCJTemp.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 19, 11))), 3)                  'CJTemp
            txtCurrent.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 31, 11))), 3)                 'Current
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        ReadCmd(1, 11, 3)
        ToolStripStatusLabel1.Text = "Reading Data..."
        If sDataHartCmd <> "" Then
            ' Uses the same 11-character field at position 7, but converts it with StringTo32Bits
            ' instead of as a float.
            lbSn.Text = StringTo32Bits(Mid(sDataHartCmd, 7, 11))                                    'Serial Number
            sDataHartCmd = ""
        End If
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        ReadCmd(1, 13, 1)
        ToolStripStatusLabel1.Text = "Reading Data..."
        If sDataHartCmd <> "" Then
            ' Firmware is built from two single characters, so a reply with 3 at position 7 and 1
            ' at position 8 shows as 3.1.
            lbFirmware.Text = Mid(sDataHartCmd, 7, 1) & "." & Mid(sDataHartCmd, 8, 1)
            sDataHartCmd = ""
        End If
        ToolStripStatusLabel1.Text = ""
        '------------------------------------------------------------------------
    End Sub


    Private Sub BttSerialPort_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)
        'Chamando o Form de configuração da porta COM
        frmConf.Show()

    End Sub

    ''' <summary>
    ''' Runs every 3000 ms while the Monitoring panel is shown (the interval is set in
    ''' TreeView_AfterSelect) and repeats only the live-value read of ReadMonitoring.
    ''' </summary>
    Private Sub TimerMonit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMonit.Tick
        ToolStripStatusLabel1.Text = ""
        '----------------------------------------
        'Monitoring
        'PrimaryValue, CJTemp, and Current
        Application.DoEvents()
        ReadCmd(1, 3, 12)
        ToolStripStatusLabel1.Text = "Reading Data..."
        If sDataHartCmd <> "" Then
            txtPrimaryValue.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 7, 11))), 3)             'Primary Value
            txtCJTemp.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 19, 11))), 3)                  'CJTemp
            txtCurrent.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 31, 11))), 3)                 'Current
            sDataHartCmd = ""
        End If
    End Sub

    Private Sub BttInitDataSheet_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)

    End Sub

    ' Altera o painel principal do form dependendo da opção escolhida na TreeView
    Private Sub TreeView_AfterSelect(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView.AfterSelect

        Dim TesteString As String

        ToolStripStatusLabel1.Text = ""
        ' Both polling timers stop before anything else, so no tick reads the device while the
        ' panel changes; the chosen branch below re-enables only its own timer.
        TimerMonit.Enabled = False
        TimerCurrent.Enabled = False

        '-------------------------------------------------------
        'Checa se há conexão com a Device Hart
        '-------------------------------------------------------
        If bConnected = True Then

            'Desliga HartCurrent caso esteja ligado
            If bFlagCurrent Then
                ' Unchecking fires the CheckedChanged handlers, which send nothing once both
                ' buttons are clear but set bFlagCurrent again; the explicit 0 and the reset must
                ' therefore come after these two lines.
                RdBtt4mA.Checked = False
                RdBtt20mA.Checked = False
                WriteCmd(5, 0, Float_Ieee(0))
                bFlagCurrent = False
            End If

            ' FullPath joins node texts, e.g. ITT11\Configuration, so the root's text is in every
            ' path; the ITT11 test therefore comes last, or every child would take the root
            ' branch.
            TesteString = e.Node.FullPath
            If TesteString.IndexOf("Configuration") >= 0 Then

                PnlDataSheet.Visible = True
                PnlMonitoring.Visible = False
                PnlTrimCurrent.Visible = False
                pnlPicture.Visible = False

                ReadParametersConfiguration()

            ElseIf TesteString.IndexOf("Trim Current") >= 0 Then

                PnlDataSheet.Visible = False
                PnlMonitoring.Visible = False
                PnlTrimCurrent.Visible = True
                pnlPicture.Visible = False

                'Lendo os valores correntes do Device
                Application.DoEvents()
                ' Only the current, the third float of this reply at characters 31-41, is shown
                ' here; TimerCurrent_Tick then refreshes it every 2000 ms.
                ReadCmd(1, 3, 12)
                ToolStripStatusLabel1.Text = "Reading Data..."
                If sDataHartCmd <> "" Then
                    txtCurrentActual.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 31, 11))), 3)                 'Current
                    sDataHartCmd = ""
                End If

                'Habilitando o Timer da corrente
                TimerCurrent.Interval = 2000
                TimerCurrent.Enabled = True

            ElseIf TesteString.IndexOf("Monitoring") >= 0 Then

                PnlDataSheet.Visible = False
                PnlMonitoring.Visible = True
                PnlTrimCurrent.Visible = False
                pnlPicture.Visible = False

                'Leitura dos valores correntes
                ReadMonitoring()

                'Habilitando o Timer do Monitoring
                TimerMonit.Interval = 3000
                ' The timer starts only after ReadMonitoring has returned, and that method alone
                ' sleeps 1000 ms in total.
                TimerMonit.Enabled = True

            ElseIf TesteString.IndexOf("ITT11") >= 0 Then
                ' Selecting the root hides the three data panels and leaves pnlPicture as it was.
                PnlDataSheet.Visible = False
                PnlMonitoring.Visible = False
                PnlTrimCurrent.Visible = False

            End If
        Else
            If bLoadApp = True Then
                ' ShowDialog is modal, so the user must dismiss the message before the tree
                ' responds again.
                frmMessage3.lbMess.Text = "Device is offline!"
                frmMessage3.Text = "OffLine"
                frmMessage3.ShowDialog()
            End If
        End If

        bLoadApp = True 'A Aplicação deve ser carregar inteiramente


    End Sub

    ''' <summary>
    ''' Sends the selected sensor and wiring as one write, then rereads the configuration so the
    ''' panel shows what the device now holds. An empty code from SetSensor skips both the write and
    ''' the reread; the wires code is appended as returned, whatever its value.
    ''' </summary>
    Private Sub BttWriteInputSensor_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles BttWriteInputSensor.Click
        Dim Sensor, Wires As String

        'Initializing
        Application.DoEvents()
        Sensor = SetSensor(cmbSensor.Text)
        Wires = SetWires(cmbWires.Text)

        If Sensor <> "" Then            'Válido
            'Escrevendo o Sensor, Fio
            WriteCmd(3, 10, Sensor & Wires)
            'Lendo os Parâmetros de Configuração
            System.Threading.Thread.Sleep(500)
            ReadParametersConfiguration()
        End If

    End Sub

    Private Sub cmbWires_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbWires.SelectedIndexChanged

    End Sub

    Private Sub PnlDataSheet_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PnlDataSheet.Paint

    End Sub

    ''' <summary>
    ''' The payload joins, as strings, the lower float, the upper float, the unit code of lbUnit1
    ''' and a two-character scale flag, which is "00" for upscale and "01" for downscale. If either
    ''' field is not numeric, nothing is sent and no message appears.
    ''' </summary>
    Private Sub BttWriteMeasuringRange_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles BttWriteMeasuringRange.Click

        'Verificando campos
        Application.DoEvents()

        ' Both fields must be numbers. CSng parses with the current culture, so the decimal
        ' separator must match the Windows settings.
        If IsNumeric(txtLowerValue.Text) And IsNumeric(txtUpperValue.Text) Then
            If (RdBttUpscale.Checked) Then      'Upscale

                WriteCmd(11, 7, Float_Ieee(CSng(txtLowerValue.Text)) + Float_Ieee(CSng(txtUpperValue.Text)) + SetUnit(lbUnit1.Text) + "00")
            Else    'Downscale
                WriteCmd(11, 7, Float_Ieee(CSng(txtLowerValue.Text)) + Float_Ieee(CSng(txtUpperValue.Text)) + SetUnit(lbUnit1.Text) + "01")
            End If
            System.Threading.Thread.Sleep(500)
            'Lendo os Parâmetros de Configuração
            ReadParametersConfiguration()
        End If


    End Sub

    ''' <summary>
    ''' Non-numeric damping text is ignored without a message; otherwise the value is written as one
    ''' float and the configuration is read again.
    ''' </summary>
    Private Sub BttWriteDamping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttWriteDamping.Click
        Application.DoEvents()

        'Verificando campo
        If IsNumeric(txtDamping.Text) Then
            'Escrevendo dado no Device
            WriteCmd(5, 5, Float_Ieee(CSng(txtDamping.Text)))
            System.Threading.Thread.Sleep(500)
            'Lendo os Parâmetros de Configuração
            ReadParametersConfiguration()
        End If

    End Sub

    ''' <summary>
    ''' Writes the value typed in txtNewCurrent, with the second WriteCmd argument 1 when 4 mA is
    ''' selected and 2 when 20 mA is selected. A non-numeric entry does nothing, and the success
    ''' message follows a 500 ms pause without any reply being read.
    ''' </summary>
    Private Sub ApplyCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyCurrent.Click
        If RdBtt4mA.Checked = False And RdBtt20mA.Checked = False Then
            MsgBox("Please, select the current!", MsgBoxStyle.Information, "Trim Current")
        Else
            If IsNumeric(txtNewCurrent.Text) Then

                If RdBtt4mA.Checked Then
                    WriteCmd(5, 1, Float_Ieee(CSng(txtNewCurrent.Text)))
                    System.Threading.Thread.Sleep(500)
                    MsgBox("Trim Accomplished!", MsgBoxStyle.Information, "Trim Current")

                ElseIf RdBtt20mA.Checked Then
                    WriteCmd(5, 2, Float_Ieee(CSng(txtNewCurrent.Text)))
                    System.Threading.Thread.Sleep(500)
                    MsgBox("Trim Accomplished!", MsgBoxStyle.Information, "Trim Current")

                End If

            End If
        End If


    End Sub

    ''' <summary>
    ''' Both CheckedChanged handlers send 4 when RdBtt4mA is checked, 20 when RdBtt20mA is checked
    ''' and nothing when both are unchecked. Each one sets bFlagCurrent, so a 0 is sent later on a
    ''' tree change or on dispose.
    ''' </summary>
    Private Sub RdBtt4mA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdBtt4mA.CheckedChanged
        'Lista Current
        If RdBtt4mA.Checked Then
            ' The decision uses both buttons' states rather than the sender, so an unchecking
            ' event never sends the value of the button being cleared.
            WriteCmd(5, 0, Float_Ieee(4))
        ElseIf RdBtt20mA.Checked Then
            WriteCmd(5, 0, Float_Ieee(20))
        End If
        bFlagCurrent = True
    End Sub

    Private Sub RdBtt20mA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdBtt20mA.CheckedChanged
        'Ativa Current
        If RdBtt4mA.Checked Then
            WriteCmd(5, 0, Float_Ieee(4))
        ElseIf RdBtt20mA.Checked Then
            WriteCmd(5, 0, Float_Ieee(20))
        End If
        bFlagCurrent = True

    End Sub

    ''' <summary>
    ''' Runs every 2000 ms while the Trim Current panel is shown and refreshes only the actual
    ''' current, the third float of the live-value reply.
    ''' </summary>
    Private Sub TimerCurrent_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCurrent.Tick
        ToolStripStatusLabel1.Text = ""
        'Monitoring
        'PrimaryValue, CJTemp, and Current
        ReadCmd(1, 3, 12)
        Application.DoEvents()
        ToolStripStatusLabel1.Text = "Reading Data..."
        If sDataHartCmd <> "" Then
            'Lendo os valores correntes do Device
            txtCurrentActual.Text = FormatNumber(CDbl(Ieee_Float(Mid(sDataHartCmd, 31, 11))), 3)
        End If

    End Sub

    ''' <summary>
    ''' Sends the fixed payload "5A" with the same command numbers that BttOhm_Click uses with "A5";
    ''' nothing is read back, so no panel is refreshed.
    ''' </summary>
    Private Sub BttMV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttMV.Click
        'Selecionado MV
        WriteCmd(2, 14, "5A")
        System.Threading.Thread.Sleep(500)

    End Sub

    ''' <summary>
    ''' Same write as BttMV_Click, with the other payload.
    ''' </summary>
    Private Sub BttOhm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttOhm.Click
        'Selecionado Ohm
        WriteCmd(2, 14, "A5")
        System.Threading.Thread.Sleep(500)

    End Sub

    ''' <summary>
    ''' An empty port text does nothing, and bConnected and the status label keep their values.
    ''' </summary>
    Private Sub BttEnableComm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttEnableComm.Click
        'Verificando e inicializando a porta COM
        If cmbSerialPort.Text <> "" Then
            ' sSerialPort must be set before Init runs. bConnected follows bOpenPort, so a port
            ' that fails to open leaves the device offline.
            sSerialPort = cmbSerialPort.Text
            Init()
            If bOpenPort Then
                lbStatusComm.Text = "Connected"
                bConnected = True
            Else
                lbStatusComm.Text = "Disconnected"
                bConnected = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Accepts COM followed by a digit 1-9 and an optional second digit 0-9: COM3 and COM12 pass,
    ''' while COM0 and COMA set BolError. An empty text skips the pattern checks and also passes the
    ''' length check.
    ''' </summary>
    Private Sub cmbSerialPort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSerialPort.SelectedIndexChanged
        Dim BolError As Boolean
        BolError = False

        'Checa o values Insert pelo usuário
        If cmbSerialPort.Text <> "" Then
            'Check Format "COMX"
            If Mid(cmbSerialPort.Text, 1, 3) <> "COM" Then
                BolError = True
                'Check Format COMXX
            ElseIf (Mid(cmbSerialPort.Text, 4, 1) <> "1") And (Mid(cmbSerialPort.Text, 4, 1) <> "2") And (Mid(cmbSerialPort.Text, 4, 1) <> "3") And (Mid(cmbSerialPort.Text, 4, 1) <> "4") And (Mid(cmbSerialPort.Text, 4, 1) <> "5") And (Mid(cmbSerialPort.Text, 4, 1) <> "6") And (Mid(cmbSerialPort.Text, 4, 1) <> "7") And (Mid(cmbSerialPort.Text, 4, 1) <> "8") And (Mid(cmbSerialPort.Text, 4, 1) <> "9") Then
                BolError = True
            ElseIf (Mid(cmbSerialPort.Text, 5, 1) <> "") And (Mid(cmbSerialPort.Text, 5, 1) <> "0") And (Mid(cmbSerialPort.Text, 5, 1) <> "1") And (Mid(cmbSerialPort.Text, 5, 1) <> "2") And (Mid(cmbSerialPort.Text, 5, 1) <> "3") And (Mid(cmbSerialPort.Text, 5, 1) <> "4") And (Mid(cmbSerialPort.Text, 5, 1) <> "5") And (Mid(cmbSerialPort.Text, 5, 1) <> "6") And (Mid(cmbSerialPort.Text, 5, 1) <> "7") And (Mid(cmbSerialPort.Text, 5, 1) <> "8") And (Mid(cmbSerialPort.Text, 5, 1) <> "9") Then
                BolError = True
            End If
        End If

        ' The length test runs even when the pattern tests pass, so COM123, whose fourth and fifth
        ' characters are valid, is still rejected at six characters.
        If cmbSerialPort.Text.Length > 5 Then
            BolError = True
        End If

        If BolError Then

            ' On any error, the list is replaced by the plain numbers 1 to 63 instead of the
            ' detected port names.
            cmbSerialPort.Items.Clear()
            cmbSerialPort.Items.Add("1")
            cmbSerialPort.Items.Add("2")
            cmbSerialPort.Items.Add("3")
            cmbSerialPort.Items.Add("4")
            cmbSerialPort.Items.Add("5")
            cmbSerialPort.Items.Add("6")
            cmbSerialPort.Items.Add("7")
            cmbSerialPort.Items.Add("8")
            cmbSerialPort.Items.Add("9")
            cmbSerialPort.Items.Add("10")
            cmbSerialPort.Items.Add("11")
            cmbSerialPort.Items.Add("12")
            cmbSerialPort.Items.Add("13")
            cmbSerialPort.Items.Add("14")
            cmbSerialPort.Items.Add("15")
            cmbSerialPort.Items.Add("16")
            cmbSerialPort.Items.Add("17")
            cmbSerialPort.Items.Add("18")
            cmbSerialPort.Items.Add("19")
            cmbSerialPort.Items.Add("20")
            cmbSerialPort.Items.Add("21")
            cmbSerialPort.Items.Add("22")
            cmbSerialPort.Items.Add("23")
            cmbSerialPort.Items.Add("24")
            cmbSerialPort.Items.Add("25")
            cmbSerialPort.Items.Add("26")
            cmbSerialPort.Items.Add("27")
            cmbSerialPort.Items.Add("28")
            cmbSerialPort.Items.Add("29")
            cmbSerialPort.Items.Add("30")
            cmbSerialPort.Items.Add("31")
            cmbSerialPort.Items.Add("32")
            cmbSerialPort.Items.Add("33")
            cmbSerialPort.Items.Add("34")
            cmbSerialPort.Items.Add("35")
            cmbSerialPort.Items.Add("36")
            cmbSerialPort.Items.Add("37")
            cmbSerialPort.Items.Add("38")
            cmbSerialPort.Items.Add("39")
            cmbSerialPort.Items.Add("40")
            cmbSerialPort.Items.Add("41")
            cmbSerialPort.Items.Add("42")
            cmbSerialPort.Items.Add("43")
            cmbSerialPort.Items.Add("44")
            cmbSerialPort.Items.Add("45")
            cmbSerialPort.Items.Add("46")
            cmbSerialPort.Items.Add("47")
            cmbSerialPort.Items.Add("48")
            cmbSerialPort.Items.Add("49")
            cmbSerialPort.Items.Add("50")
            cmbSerialPort.Items.Add("51")
            cmbSerialPort.Items.Add("52")
            cmbSerialPort.Items.Add("53")
            cmbSerialPort.Items.Add("54")
            cmbSerialPort.Items.Add("55")
            cmbSerialPort.Items.Add("56")
            cmbSerialPort.Items.Add("57")
            cmbSerialPort.Items.Add("58")
            cmbSerialPort.Items.Add("59")
            cmbSerialPort.Items.Add("60")
            cmbSerialPort.Items.Add("61")
            cmbSerialPort.Items.Add("62")
            cmbSerialPort.Items.Add("63")

        End If

    End Sub
End Class
