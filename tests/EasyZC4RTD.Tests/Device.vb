Imports System.IO.Ports
Imports EasyZC4RTD.Controlli

''' <summary>
''' The stand-in device that stubs/with-device.sh started: its start values are rewritten to give
''' it other ones, and its registers are read back through the program's own Modbus classes.
''' </summary>
Public Module Device
    Private ReadOnly ValuesFile As String = Environment.GetEnvironmentVariable("DEVICE_VALUES")
    Private ReadOnly Original As String = File.ReadAllText(ValuesFile)
    Private restarts As Integer = 0

    ''' <summary>Starts the device again from its values file, with these lines added at the end.</summary>
    Public Sub Restart(ParamArray ByVal lines() As String)
        restarts += 1
        File.WriteAllText(ValuesFile, Original & vbLf & "# restart " & restarts & vbLf & String.Join(vbLf, lines) & vbLf)
    End Sub

    Public Function Read(ByVal start As Integer, ByVal count As Integer) As Integer()
        Dim com As New clsSeriale
        Dim rtu As New clsModbus
        com.Serial_Open("/dev/ttyUSB0", 9600, Parity.None, 8, StopBits.One, 300, Handshake.None)
        Try
            rtu.Modbus_setSerial(com)
            Return rtu.Read_Holding_Registers(start, count)
        Finally
            com.Serial_Close()
        End Try
    End Function

    ''' <summary>Goes from the intro page through the manual connection on /dev/ttyUSB0 to the menu page.</summary>
    Public Sub ConnectManually(ByVal ui As Ui)
        ui.Click(ui.Form.btnAvanti)
        ui.Click(ui.Form.btnRicercaMan)
        ui.Pump(Function() ui.Form.cmbModbusCom.Items.Contains("/dev/ttyUSB0"))
        ui.Form.cmbModbusCom.SelectedItem = "/dev/ttyUSB0"
        ui.Click(ui.Form.btnAvanti)
        Assert.Same(ui.Form.TabPage27, ui.Page)
    End Sub
End Module
