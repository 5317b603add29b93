''' <summary>
''' Serial link to the ITT11. Every request frame (02, len, cmd, data, XOR checksum) waits for one
''' reply frame (06, count, cmd, response code, data, XOR checksum); its cmd, response code and
''' data land in sDataHartCmd as hex pairs joined by spaces, or "" when no good reply came.
''' </summary>
Public Module ModHart

    Public sDataHartCmd As String = ""              'Resposta do último comando
    Public bOpenPort As Boolean = False             'Porta COM aberta
    Public sSerialPort As String = ""               'Nome da porta COM
    Private SerialPort As New IO.Ports.SerialPort

    'Tabelas de códigos
    Private sSensors() As String = {"Ohm_400", "Pt100_IEC_385", "Pt100_JIS_3916", "Ni_120_ED7", "mV_100", "Tc_W5_ASTM", "Tc_W3_ASTM", "Tc_E_IEC", _
        "Tc_J_IEC", "Tc_K_IEC", "Tc_N_IEC", "Tc_R_IEC", "Tc_S_IEC", "Tc_T_IEC", "Tc_L_DIN", "Tc_U_DIN"}
    Private sWires() As String = {"Two Wires", "Three Wires", "Four Wires"}          'Códigos 02 a 04
    Private sUnits() As String = {"ºC", "ºF", "ºR", "K", "mV", "Ohm"}                 'Códigos 20 a 25

    ' Abre a porta sSerialPort: 1200 baud, 8 bits, paridade ímpar, 1 stop bit
    Public Sub Init()
        On Error GoTo TrataErro
        If SerialPort.IsOpen Then SerialPort.Close()
        SerialPort = New IO.Ports.SerialPort(sSerialPort, 1200, IO.Ports.Parity.Odd, 8, IO.Ports.StopBits.One)
        SerialPort.ReadTimeout = 1000
        SerialPort.Open()
        bOpenPort = SerialPort.IsOpen
        Exit Sub
TrataErro:
        bOpenPort = False
    End Sub

    ' Lê nBytes de dados do comando cmd
    Public Sub ReadCmd(ByVal len As Integer, ByVal cmd As Integer, ByVal nBytes As Integer)
        SendCmd(len, cmd, "", nBytes)
    End Sub

    ' Escreve os dados sData (hexa) com o comando cmd
    Public Sub WriteCmd(ByVal len As Integer, ByVal cmd As Integer, ByVal sData As String)
        SendCmd(len, cmd, sData, 0)
    End Sub

    ' Envia o frame e espera a resposta com nBytes de dados
    Private Sub SendCmd(ByVal len As Integer, ByVal cmd As Integer, ByVal sData As String, ByVal nBytes As Integer)
        Dim Frame As New List(Of Byte)
        Dim Reply() As Byte
        Dim i, Chk, Count As Integer

        On Error GoTo TrataErro
        sDataHartCmd = ""
        Frame.Add(&H2)
        Frame.Add(CByte(len))
        Frame.Add(CByte(cmd))
        For i = 1 To sData.Length Step 2
            Frame.Add(CByte("&H" & Mid(sData, i, 2)))
        Next
        Chk = 0
        For i = 0 To Frame.Count - 1
            Chk = Chk Xor Frame(i)
        Next
        Frame.Add(CByte(Chk))
        SerialPort.Write(Frame.ToArray(), 0, Frame.Count)

        'Resposta: 06, count, cmd, código de resposta, dados, checksum
        If SerialPort.ReadByte() <> &H6 Then Exit Sub
        Count = SerialPort.ReadByte()
        ReDim Reply(Count)
        For i = 0 To Count
            Reply(i) = CByte(SerialPort.ReadByte())
        Next
        Chk = &H6 Xor Count
        For i = 0 To Count - 1
            Chk = Chk Xor Reply(i)
        Next
        If Chk <> Reply(Count) Or Count <> nBytes + 2 Then Exit Sub
        sDataHartCmd = BitConverter.ToString(Reply, 0, Count).Replace("-", " ")
        Exit Sub
TrataErro:
        sDataHartCmd = ""
    End Sub

    ' Float para IEEE 754 em hexa, byte mais significativo primeiro
    Public Function Float_Ieee(ByVal Value As Single) As String
        Return Hex(BitConverter.ToUInt32(BitConverter.GetBytes(Value), 0)).PadLeft(8, "0"c)
    End Function

    ' IEEE 754 em hexa (espaços ignorados) para float
    Public Function Ieee_Float(ByVal sValue As String) As Single
        Return BitConverter.ToSingle(BitConverter.GetBytes(CUInt("&H" & Replace(sValue, " ", ""))), 0)
    End Function

    ' Bytes em hexa para número decimal
    Public Function StringTo32Bits(ByVal sValue As String) As String
        Return CStr(CUInt("&H" & Replace(sValue, " ", "")))
    End Function

    Public Function GetSensor(ByVal sCode As String) As String
        Return GetText(sSensors, 0, sCode)
    End Function

    Public Function SetSensor(ByVal sText As String) As String
        Return GetCode(sSensors, 0, sText)
    End Function

    Public Function GetWires(ByVal sCode As String) As String
        Return GetText(sWires, 2, sCode)
    End Function

    Public Function SetWires(ByVal sText As String) As String
        Return GetCode(sWires, 2, sText)
    End Function

    Public Function GetUnit(ByVal sCode As String) As String
        Return GetText(sUnits, &H20, sCode)
    End Function

    Public Function SetUnit(ByVal sText As String) As String
        Return GetCode(sUnits, &H20, sText)
    End Function

    ' Texto da tabela para o código hexa de 2 dígitos, "" se não existe
    Private Function GetCode(ByVal sTable() As String, ByVal iFirst As Integer, ByVal sText As String) As String
        Dim i As Integer = Array.IndexOf(sTable, sText)
        If i < 0 Then Return ""
        Return Hex(i + iFirst).PadLeft(2, "0"c)
    End Function

    ' Código hexa para o texto da tabela, "" se não existe
    Private Function GetText(ByVal sTable() As String, ByVal iFirst As Integer, ByVal sCode As String) As String
        Dim i As Integer
        If Not Integer.TryParse(sCode, Globalization.NumberStyles.HexNumber, Nothing, i) Then Return ""
        i = i - iFirst
        If i < 0 Or i >= sTable.Length Then Return ""
        Return sTable(i)
    End Function

End Module
