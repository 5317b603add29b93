''' <summary>
''' COM port configuration. OK puts the typed port in Form1's cmbSerialPort list and selects it,
''' so Form1's own COMn check runs on it.
''' </summary>
Public Class frmConf

    Private Sub frmConf_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Portas COM disponíveis
        Dim str As String
        For Each str In My.Computer.Ports.SerialPortNames
            cmbPort.Items.Add(str)
        Next
    End Sub

    Private Sub BttOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttOK.Click
        If Not Form1.cmbSerialPort.Items.Contains(cmbPort.Text) Then
            Form1.cmbSerialPort.Items.Add(cmbPort.Text)
        End If
        Form1.cmbSerialPort.SelectedItem = cmbPort.Text
        Me.Close()
    End Sub
End Class
