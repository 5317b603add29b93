Imports System.IO.Ports

''' <summary>
''' The serial module against a peer that the test controls: COM8 is the module's end of a
''' pseudo-terminal pair, COM9 the peer's.
''' </summary>
Public Class ModHartTests
    Implements IDisposable
    ''' <summary>
    ''' Two linked pseudo-terminals, ./COM8 and ./COM9, built anew for each test because xUnit
    ''' creates a new instance per test.
    ''' </summary>
    Private ReadOnly Pair As New Socat("COM8", "PTY,link=COM9,raw,echo=0")
    ''' <summary>
    ''' Uses the same 1200 baud, odd parity, 8 bits and 1 stop bit as Init. The 1 s timeout makes a
    ''' missing byte fail instead of hanging.
    ''' </summary>
    Private ReadOnly Peer As New SerialPort("COM9", 1200, Parity.Odd, 8, StopBits.One) With {.ReadTimeout = 1000}

    ''' <summary>
    ''' The module's port and state are shared, so each test points the module at COM8 and reopens
    ''' it. The assembly attribute keeps tests from running in parallel.
    ''' </summary>
    Public Sub New()
        Peer.Open()
        sSerialPort = "COM8"
        Init()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Peer.Close()
        Pair.Dispose()
    End Sub

    Private Function Received(ByVal count As Integer) As Byte()
        Dim b(count - 1) As Byte
        For i As Integer = 0 To count - 1
            b(i) = CByte(Peer.ReadByte())
        Next
        Return b
    End Function

    ''' <summary>
    ''' SendCmd writes and then reads in one call, so each test queues the peer's reply before the
    ''' request. The reply waits in the pseudo-terminal until the module reads it.
    ''' </summary>
    Private Sub Answer(ByVal ParamArray b() As Byte)
        Peer.Write(b, 0, b.Length)
    End Sub

    <Fact>
    Public Sub WriteSendsOneFrameWithXorChecksum()
        ' For nBytes 0 the reply count must be 2, covering cmd and code. The checksum is 06 Xor 02
        ' Xor 0E Xor 00 = 0A.
        Answer(&H6, &H2, &HE, &H0, &HA)
        WriteCmd(2, 14, "5A")
        Assert.Equal(New Byte() {&H2, &H2, &HE, &H5A, &H2 Xor &H2 Xor &HE Xor &H5A}, Received(5))
        Assert.Equal("0E 00", sDataHartCmd)
    End Sub

    <Fact>
    Public Sub ReadTurnsGoodReplyIntoHexText()
        Answer(&H6, &H4, &H9, &H0, &H1, &H3, &H6 Xor &H4 Xor &H9 Xor &H1 Xor &H3)
        ReadCmd(1, 9, 2)
        Assert.Equal(New Byte() {&H2, &H1, &H9, &H2 Xor &H1 Xor &H9}, Received(4))
        Assert.Equal("09 00 01 03", sDataHartCmd)
    End Sub

    ''' <summary>
    ''' The first reply has a bad checksum, and the second a good checksum but count 3 where nBytes
    ''' 2 needs 4. The third sends nothing, so ReadByte times out. Each case replaces the preset x
    ''' with empty.
    ''' </summary>
    <Theory>
    <InlineData(New Byte() {&H6, &H4, &H9, &H0, &H1, &H3, &H0})>
    <InlineData(New Byte() {&H6, &H3, &H9, &H0, &H1, &H6 Xor &H3 Xor &H9 Xor &H1})>
    <InlineData(New Byte() {})>
    Public Sub BadChecksumWrongCountOrNoReplyGiveEmpty(ByVal reply() As Byte)
        sDataHartCmd = "x"
        Answer(reply)
        ReadCmd(1, 9, 2)
        Assert.Equal("", sDataHartCmd)
    End Sub

    <Fact>
    Public Sub PortThatCannotOpenLeavesItClosed()
        ' No link named COM99 exists, so Open fails and Init's handler clears bOpenPort.
        Assert.True(bOpenPort)
        sSerialPort = "COM99"
        Init()
        Assert.False(bOpenPort)
    End Sub

    <Fact>
    Public Sub FloatsAndSerialNumber()
        Assert.Equal("42C80000", Float_Ieee(100))
        Assert.Equal("C3480000", Float_Ieee(-200))
        Assert.Equal(100.0!, Ieee_Float("42 C8 00 00"))
        Assert.Equal(-0.5!, Ieee_Float("BF 00 00 00"))
        ' Hex 01E240 is 123456.
        Assert.Equal("123456", StringTo32Bits("01 E2 40"))
    End Sub

    <Fact>
    Public Sub CodeTablesBothWays()
        ' Sensor codes start at 00, wire codes at 02 and unit codes at 20. So "10" is one past the
        ' 16 sensors, and "01" is below the first wire code.
        Assert.Equal("Ohm_400", GetSensor("00"))
        Assert.Equal("Tc_U_DIN", GetSensor("0F"))
        Assert.Equal("0A", SetSensor("Tc_N_IEC"))
        Assert.Equal("Three Wires", GetWires("03"))
        Assert.Equal("04", SetWires("Four Wires"))
        Assert.Equal("ºF", GetUnit("21"))
        Assert.Equal("25", SetUnit("Ohm"))
        Assert.Equal("", GetSensor("10"))
        Assert.Equal("", GetWires("01"))
        Assert.Equal("", SetUnit("ºX"))
        Assert.Equal("", SetSensor(""))
    End Sub
End Class
