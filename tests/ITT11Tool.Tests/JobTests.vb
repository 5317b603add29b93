''' <summary>
''' Every job of Form1, driven through its own handlers as a user drives them, against the ITT11
''' stand-in on ./COM3 (process value 25, cold-junction temperature 22.5).
''' </summary>
Public Class JobTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit builds a new JobTests for each test, so each test gets its own ITT11Stub process in
    ''' factory state behind a pseudo-terminal linked as ./COM3. Each frame the stub logs on
    ''' standard error ends up in Device.Log.
    ''' </summary>
    Private ReadOnly Device As New Socat("COM3", "EXEC:""mono ITT11Stub.exe 25 22.5""")

    ''' <summary>
    ''' Closes every form on the UI thread before socat is killed, so frames Form1 sends while
    ''' closing still reach the device. Each closed default Form1 is disposed, so the next My.Forms
    ''' access builds a fresh one.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        RunOnUi(Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        f.Close()
                    Next
                End Sub)
        Device.Dispose()
    End Sub

    ' The main window as the program shows it
    Private Shared Function Main() As Form1
        ' Uses the My.Forms default instance because frmConf writes to Form1 through that same
        ' instance. The 300 ms pump lets the load and show events finish.
        Dim f As Form1 = Global.ITT11Tool.My.MyProject.Forms.Form1
        f.Show()
        Pump(300)
        Return f
    End Function

    ' Menu "Com Config", the port typed in frmConf, OK
    Private Shared Sub ChoosePort(ByVal f As Form1, ByVal sPort As String)
        ' MenuItems(0) is Com Config. frmConf is already visible when PerformClick returns, so the
        ' menu opens it modelessly; a modal dialog would block here.
        f.Menu.MenuItems(0).PerformClick()
        Dim conf As frmConf = Global.ITT11Tool.My.MyProject.Forms.frmConf
        Assert.True(conf.Visible)
        conf.cmbPort.Text = sPort
        ' OK adds the typed name to Form1.cmbSerialPort and selects it, so Form1's own COMn check
        ' decides whether the name is taken.
        conf.BttOK.PerformClick()
    End Sub

    Private Shared Function Connected() As Form1
        Dim f As Form1 = Main()
        ChoosePort(f, "COM3")
        ' Only COM3 has a socat link in this class, so it is the one port choice that can connect.
        f.BttEnableComm.PerformClick()
        Return f
    End Function

    Private Shared Sub SelectNode(ByVal f As Form1, ByVal sNode As String)
        ' Looks only among the children of the first root node, and First throws if no child has
        ' that text. The tests show that assigning SelectedNode runs the form's node handling.
        f.TreeView.SelectedNode = f.TreeView.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = sNode)
    End Sub

    ' The loop current that the stand-in puts out now
    Private Shared Function LoopCurrent() As Single
        ' Command 3 answers 12 data bytes: process value, cold-junction temperature and loop
        ' current, four bytes each. sDataHartCmd is then "03 00 " plus 3 characters per byte, so
        ' data byte k starts at character 7 + 3k. The current is bytes 8 to 11, starting at 31 and
        ' spanning 11 characters, e.g. "41 00 00 00" for 8 mA.
        ReadCmd(1, 3, 12)
        Return Ieee_Float(Mid(sDataHartCmd, 31, 11))
    End Function

    ''' <summary>
    ''' Each log line is one received frame as spaced hex, so a prefix such as "02 05 01" selects
    ''' frames by length and command byte. The length counts the command byte plus the data bytes.
    ''' </summary>
    Private Function Frames(ByVal sStart As String) As List(Of String)
        Return Device.Log.Where(Function(s) s.StartsWith(sStart)).ToList()
    End Function

    ' "41A0CCCD" as the stand-in logs it, "41 A0 CC CD"
    Private Shared Function Spaced(ByVal sHex As String) As String
        ' Inserting from the right keeps the earlier indexes valid: inserting at 6 gives "41A0CC
        ' CD", then 4 and 2 finish it. This needs all 8 digits, which Float_Ieee's padding
        ' supplies.
        Return sHex.Insert(6, " ").Insert(4, " ").Insert(2, " ")
    End Function

    <Fact>
    Public Sub ProgramStartsWithMainWindow()
        RunOnUi(Sub()
                    Dim shown As Form1 = Nothing
                    ' Application.Run blocks until the main form closes. This timer ticks inside
                    ' that message loop and closes the first visible form once it is a Form1,
                    ' keeping it in shown for the asserts.
                    Using t As New Windows.Forms.Timer With {.Interval = 500}
                        AddHandler t.Tick, Sub()
                                               shown = TryCast(Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible), Form1)
                                               If shown IsNot Nothing Then shown.Close()
                                           End Sub
                        t.Start()
                        Global.ITT11Tool.My.MyProject.Application.Run(New String() {})
                    End Using
                    Assert.Equal("ITT11 Tool", shown.Text)
                    ' The root has exactly three children, the Configuration, Trim Current and
                    ' Monitoring nodes that SelectNode finds. There are also three menus, of which
                    ' items 0 and 2 are used below.
                    Assert.Equal(3, shown.TreeView.Nodes(0).Nodes.Count)
                    Assert.Equal(3, shown.Menu.MenuItems.Count)
                End Sub)
    End Sub

    <Fact>
    Public Sub ConnectThroughComConfig()
        RunOnUi(Sub()
                    Dim f As Form1 = Main()
                    ' Form1 turns down a name that is not of the COMn form, so the combo text
                    ' stays empty.
                    ChoosePort(f, "/dev/ttyS0")
                    Assert.Equal("", f.cmbSerialPort.Text)
                    Assert.Equal(63, f.cmbSerialPort.Items.Count)
                    ChoosePort(f, "COM3")
                    Assert.Equal("COM3", f.cmbSerialPort.Text)
                    f.BttEnableComm.PerformClick()
                    Assert.Equal("Connected", f.lbStatusComm.Text)
                    ' No link named COM4 exists in the working directory. After choosing it, a
                    ' further Enable click ends Disconnected with bConnected False.
                    ChoosePort(f, "COM4")
                    f.BttEnableComm.PerformClick()
                    Assert.Equal("Disconnected", f.lbStatusComm.Text)
                    Assert.False(f.bConnected)
                End Sub)
    End Sub

    <Fact>
    Public Sub OfflineSelectionShowsMessage()
        RunOnUi(Sub()
                    Dim f As Form1 = Main()
                    ' Selecting the root first makes the next assignment a real change of
                    ' selection, so the node handling runs for Configuration.
                    f.TreeView.SelectedNode = f.TreeView.Nodes(0)
                    ' Dialogs closes the modal message and returns it as caption: message. While
                    ' offline, the data sheet panel stays hidden.
                    Dim seen = Dialogs(Sub() SelectNode(f, "Configuration"))
                    Assert.Equal({"OffLine: Device is offline!"}, seen)
                    Assert.False(f.PnlDataSheet.Visible)
                End Sub)
    End Sub

    <Fact>
    Public Sub ConfigurationShowsDeviceState()
        RunOnUi(Sub()
                    Dim f As Form1 = Connected()
                    ' Every value matches the stub's factory state: sensor 1, wires 3, RTD limits
                    ' -200/850/10, unit 20 (ºC), range 0 to 100, damping 1 and UpDown 0, which is
                    ' upscale.
                    SelectNode(f, "Configuration")
                    Assert.True(f.PnlDataSheet.Visible)
                    Assert.Equal("Pt100_IEC_385", f.cmbSensor.Text)
                    Assert.Equal("Three Wires", f.cmbWires.Text)
                    Assert.Equal({-200.0, 850.0, 10.0}, {CDbl(f.txtLowerSnsRange.Text), CDbl(f.txtUpperSnsRange.Text), CDbl(f.txtMinSpan.Text)})
                    Assert.Equal("ºC", f.lbUnit5.Text)
                    Assert.Equal({0.0, 100.0, 1.0}, {CDbl(f.txtLowerValue.Text), CDbl(f.txtUpperValue.Text), CDbl(f.txtDamping.Text)})
                    Assert.True(f.RdBttUpscale.Checked)
                End Sub)
    End Sub

    <Fact>
    Public Sub WriteInputSensor()
        RunOnUi(Sub()
                    Dim f As Form1 = Connected()
                    SelectNode(f, "Configuration")
                    f.cmbSensor.Text = "mV_100"
                    f.cmbWires.Text = "Two Wires"
                    ' Sends command 10 as a "02 03 0A ..." frame. The shown values then follow the
                    ' stub's limits for sensor 4: upper 100 and unit 24, which GetUnit maps to mV.
                    f.BttWriteInputSensor.PerformClick()
                    Assert.Equal("Two Wires", f.cmbWires.Text)
                    Assert.Equal("mV", f.lbUnit3.Text)
                    Assert.Equal(100.0, CDbl(f.txtUpperSnsRange.Text))
                    f.cmbSensor.SelectedIndex = -1
                    ' With no sensor selected this click sends no frame, so the log holds only the
                    ' first 0A frame.
                    f.BttWriteInputSensor.PerformClick()
                    Assert.Single(Frames("02 03 0A"))
                End Sub)
    End Sub

    <Fact>
    Public Sub WriteMeasuringRangeUpAndDownscale()
        RunOnUi(Sub()
                    Dim f As Form1 = Connected()
                    SelectNode(f, "Configuration")
                    f.txtLowerValue.Text = CStr(-50)
                    f.txtUpperValue.Text = CStr(150)
                    f.RdBttDownscale.Checked = True
                    ' Command 7 carries lower, upper, unit and direction as 10 data bytes, hence
                    ' length 0B. Downscale is still checked after the write.
                    f.BttWriteMeasuringRange.PerformClick()
                    Assert.Equal({-50.0, 150.0}, {CDbl(f.txtLowerValue.Text), CDbl(f.txtUpperValue.Text)})
                    Assert.True(f.RdBttDownscale.Checked)
                    f.RdBttUpscale.Checked = True
                    f.BttWriteMeasuringRange.PerformClick()
                    Assert.True(f.RdBttUpscale.Checked)
                    f.txtUpperValue.Text = ""
                    ' An empty or non-numeric upper value sends nothing, so only the two good
                    ' writes appear as 02 0B 07 frames.
                    f.BttWriteMeasuringRange.PerformClick()
                    f.txtUpperValue.Text = "abc"
                    f.BttWriteMeasuringRange.PerformClick()
                    Assert.Equal(2, Frames("02 0B 07").Count)
                End Sub)
    End Sub

    <Fact>
    Public Sub WriteDamping()
        RunOnUi(Sub()
                    Dim f As Form1 = Connected()
                    SelectNode(f, "Configuration")
                    f.txtDamping.Text = CStr(2.5)
                    ' Damping goes out as command 5 with one 4-byte float, hence length 05. The
                    ' empty and "abc" texts below add no frame.
                    f.BttWriteDamping.PerformClick()
                    Assert.Equal(2.5, CDbl(f.txtDamping.Text))
                    f.txtDamping.Text = ""
                    f.BttWriteDamping.PerformClick()
                    f.txtDamping.Text = "abc"
                    f.BttWriteDamping.PerformClick()
                    Assert.Single(Frames("02 05 05"))
                End Sub)
    End Sub

    <Fact>
    Public Sub TrimCurrent()
        RunOnUi(Sub()
                    Dim f As Form1 = Connected()
                    SelectNode(f, "Trim Current")
                    ' The stub computes its current from PV 25 on the 0 to 100 range: 4 + 16 × 25
                    ' / 100 = 8 mA.
                    Assert.Equal(8.0, CDbl(f.txtCurrentActual.Text))
                    Assert.Equal({"Trim Current: Please, select the current!"}, Dialogs(Sub() f.ApplyCurrent.PerformClick()))
                    f.txtNewCurrent.Text = CStr(4.02)
                    f.RdBtt4mA.Checked = True
                    ' The stub only leaves the PV-based 8 mA once command 0 sets a fixed current,
                    ' so checking 4 mA has already sent one.
                    Assert.Equal(4.0!, LoopCurrent())
                    ' Apply sends the typed 4.02 as command 1. After 20 mA is chosen, the same
                    ' button sends command 2.
                    Assert.Equal({"Trim Current: Trim Accomplished!"}, Dialogs(Sub() f.ApplyCurrent.PerformClick()))
                    f.RdBtt20mA.Checked = True
                    Assert.Equal(20.0!, LoopCurrent())
                    f.txtNewCurrent.Text = CStr(20.1)
                    Assert.Equal({"Trim Current: Trim Accomplished!"}, Dialogs(Sub() f.ApplyCurrent.PerformClick()))
                    f.txtNewCurrent.Text = "abc"
                    ' A non-numeric value shows no dialog and sends no frame. The two Single
                    ' checks confirm exactly one trim frame per good value.
                    Assert.Empty(Dialogs(Sub() f.ApplyCurrent.PerformClick()))
                    Assert.Single(Frames("02 05 01 " & Spaced(Float_Ieee(4.02))))
                    Assert.Single(Frames("02 05 02 " & Spaced(Float_Ieee(20.1))))
                End Sub)
    End Sub

    <Fact>
    Public Sub MonitoringShowsAndRefreshes()
        RunOnUi(Sub()
                    Dim f As Form1 = Connected()
                    SelectNode(f, "Monitoring")
                    ' 8 mA follows from PV 25 on the factory range. The serial 123456 is the
                    ' stub's bytes 01 E2 40 read as one number, and firmware byte 12 shows as 1.2.
                    Assert.Equal({25.0, 22.5, 8.0}, {CDbl(f.txtPrimaryValue.Text), CDbl(f.txtCJTemp.Text), CDbl(f.txtCurrent.Text)})
                    Assert.Equal("123456", f.lbSn.Text)
                    Assert.Equal("1.2", f.lbFirmware.Text)
                    ' Holds the stub's current at 12 mA through the shared module port, outside
                    ' the form. The field reaching 12 within 5 s shows the Monitoring view
                    ' refreshes on its own.
                    WriteCmd(5, 0, Float_Ieee(12))
                    Pump(5000, Function() CDbl(f.txtCurrent.Text) = 12.0)
                    Assert.Equal(12.0, CDbl(f.txtCurrent.Text))
                End Sub)
    End Sub

    <Fact>
    Public Sub LeavingTrimCurrentOrClosingEndsFixedCurrent()
        RunOnUi(Sub()
                    Dim f As Form1 = Connected()
                    SelectNode(f, "Trim Current")
                    f.RdBtt4mA.Checked = True
                    ' Leaving Trim Current gives 8 mA again, which the stub only does once its
                    ' fixed current is 0. The form also sent no fixed 20 mA frame before 20 mA was
                    ' chosen.
                    SelectNode(f, "Monitoring")
                    Assert.Equal(8.0!, LoopCurrent())
                    Assert.Equal(8.0, CDbl(f.txtCurrent.Text))
                    Assert.Empty(Frames("02 05 00 " & Spaced(Float_Ieee(20))))
                    SelectNode(f, "Trim Current")
                    f.RdBtt20mA.Checked = True
                    ' Closing Form1 also releases the fixed 20 mA, and LoopCurrent still gets an
                    ' answer through the module port afterwards.
                    f.Close()
                    Assert.Equal(8.0!, LoopCurrent())
                End Sub)
    End Sub

    <Fact>
    Public Sub FactoryTrimButtonsSendTheirByte()
        RunOnUi(Sub()
                    Dim f As Form1 = Connected()
                    SelectNode(f, "Monitoring")
                    ' PerformClick does nothing on a hidden button, so GroupBox2 is shown before
                    ' its buttons are clicked.
                    f.GroupBox2.Visible = True
                    f.BttMV.PerformClick()
                    f.BttOhm.PerformClick()
                    ' Each button sends command 14 with one byte, 5A then A5. The checksums are 02
                    ' Xor 02 Xor 0E Xor 5A = 54, and AB with A5.
                    Assert.Equal({"02 02 0E 5A 54", "02 02 0E A5 AB"}, Frames("02 02 0E"))
                End Sub)
    End Sub

    <Fact>
    Public Sub MenuSairClosesWindow()
        RunOnUi(Sub()
                    Dim f As Form1 = Main()
                    ' MenuItems(2) is Sair, and closing a modeless shown form disposes it.
                    f.Menu.MenuItems(2).PerformClick()
                    Assert.True(f.IsDisposed)
                End Sub)
    End Sub
End Class
