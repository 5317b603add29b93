''' <summary>
''' Stand-in for the ITT11 transmitter (no real device here). It reads request frames
''' (02, len, cmd, data, XOR checksum) on standard input and answers each good one on standard
''' output (06, count, cmd, response code, data, XOR checksum), keeping what is written to it.
''' Usage: ITT11Stub.exe [process value] [cold-junction temperature]. Every frame it takes is
''' logged on standard error as hex.
''' </summary>
Module ITT11Stub

    'Estado de fábrica
    Private Sensor As Byte = 1                  'Pt100_IEC_385
    Private Wires As Byte = 3
    Private Unit As Byte = &H20                 'ºC
    Private Lower As Single = 0
    Private Upper As Single = 100
    Private UpDown As Byte = 0                  'Upscale
    Private Damping As Single = 1
    Private FixedCurrent As Single = 0          '0: corrente segue o PV
    Private Trim4, Trim20 As Single
    Private TrimInput As Byte
    Private PV, CJ As Single

    ' Limites do sensor por tipo: inferior, superior, span mínimo
    Private Function SensorLimits() As Single()
        Select Case Sensor
            Case 0 : Return New Single() {0, 400, 10}           'Resistência
            Case 4 : Return New Single() {-10, 100, 2}          'Milivolt
            Case 1 To 3 : Return New Single() {-200, 850, 10}   'RTD
            Case Else : Return New Single() {-200, 1800, 50}    'Termopar
        End Select
    End Function

    Private Function SensorUnit() As Byte
        If Sensor = 0 Then Return &H25
        If Sensor = 4 Then Return &H24
        Return Unit
    End Function

    Private Function LoopCurrent() As Single
        If FixedCurrent <> 0 Then Return FixedCurrent
        Return 4 + 16 * (PV - Lower) / (Upper - Lower)
    End Function

    Private Function ToBytes(ByVal Value As Single) As Byte()
        Dim b() As Byte = BitConverter.GetBytes(Value)
        Array.Reverse(b)
        Return b
    End Function

    Private Function ToSingle(ByVal Data() As Byte, ByVal i As Integer) As Single
        Dim b() As Byte = {Data(i + 3), Data(i + 2), Data(i + 1), Data(i)}
        Return BitConverter.ToSingle(b, 0)
    End Function

    ' Executa o comando; devolve os dados da resposta, Nothing se o comando ou o tamanho não servem
    Private Function Execute(ByVal Cmd As Integer, ByVal Data() As Byte) As Byte()
        Dim Reply As New List(Of Byte)
        Dim Sizes As New Dictionary(Of Integer, Integer) From {{0, 4}, {1, 4}, {2, 4}, {3, 0}, {4, 0}, {5, 4}, {6, 0}, {7, 10}, {8, 0}, {9, 0}, {10, 2}, {11, 0}, {13, 0}, {14, 1}}
        If Not Sizes.ContainsKey(Cmd) OrElse Sizes(Cmd) <> Data.Length Then Return Nothing
        Select Case Cmd
            Case 0 : FixedCurrent = ToSingle(Data, 0)
            Case 1 : Trim4 = ToSingle(Data, 0)
            Case 2 : Trim20 = ToSingle(Data, 0)
            Case 3
                Reply.AddRange(ToBytes(PV))
                Reply.AddRange(ToBytes(CJ))
                Reply.AddRange(ToBytes(LoopCurrent()))
            Case 4 : Reply.AddRange(ToBytes(Damping))
            Case 5 : Damping = ToSingle(Data, 0)
            Case 6
                Reply.AddRange(ToBytes(Lower))
                Reply.AddRange(ToBytes(Upper))
                Reply.Add(Unit)
                Reply.Add(UpDown)
            Case 7
                Lower = ToSingle(Data, 0)
                Upper = ToSingle(Data, 4)
                Unit = Data(8)
                UpDown = Data(9)
            Case 8
                For Each Value As Single In SensorLimits()
                    Reply.AddRange(ToBytes(Value))
                Next
                Reply.Add(SensorUnit())
            Case 9
                Reply.Add(Sensor)
                Reply.Add(Wires)
            Case 10
                Sensor = Data(0)
                Wires = Data(1)
            Case 11 : Reply.AddRange(New Byte() {&H1, &HE2, &H40})     'Número de série 123456
            Case 13 : Reply.Add(&H12)                                  'Firmware 1.2
            Case 14 : TrimInput = Data(0)
        End Select
        Return Reply.ToArray()
    End Function

    Sub Main(ByVal Args() As String)
        Dim Input As IO.Stream = Console.OpenStandardInput()
        Dim Output As IO.Stream = Console.OpenStandardOutput()
        Dim Frame As New List(Of Byte)
        Dim Reply As New List(Of Byte)
        Dim Data() As Byte
        Dim b, Len, Chk As Integer

        If Args.Length > 0 Then PV = Single.Parse(Args(0), Globalization.CultureInfo.InvariantCulture)
        If Args.Length > 1 Then CJ = Single.Parse(Args(1), Globalization.CultureInfo.InvariantCulture)
        Do
            'Início do frame
            b = Input.ReadByte()
            If b < 0 Then Exit Do
            If b <> &H2 Then Continue Do
            Len = Input.ReadByte()
            Frame.Clear()
            Frame.Add(&H2)
            Frame.Add(CByte(Len))
            For i As Integer = 0 To Len
                b = Input.ReadByte()
                If b < 0 Then Exit Do
                Frame.Add(CByte(b))
            Next
            Console.Error.WriteLine(BitConverter.ToString(Frame.ToArray()).Replace("-", " "))
            Chk = 0
            For i As Integer = 0 To Frame.Count - 2
                Chk = Chk Xor Frame(i)
            Next
            If Chk <> Frame(Frame.Count - 1) Then Continue Do

            'Resposta
            Data = Execute(Frame(2), Frame.GetRange(3, Len - 1).ToArray())
            Reply.Clear()
            Reply.Add(&H6)
            If Data Is Nothing Then
                Reply.AddRange(New Byte() {2, Frame(2), &H40})
            Else
                Reply.AddRange(New Byte() {CByte(Data.Length + 2), Frame(2), 0})
                Reply.AddRange(Data)
            End If
            Chk = 0
            For Each c As Byte In Reply
                Chk = Chk Xor c
            Next
            Reply.Add(CByte(Chk))
            Output.Write(Reply.ToArray(), 0, Reply.Count)
            Output.Flush()
        Loop
    End Sub

End Module
