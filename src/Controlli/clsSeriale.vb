Imports System.IO.Ports

Namespace Controlli

    ''' <summary>
    ''' The single serial port of the wizard. clsModbus talks through it.
    ''' </summary>
    Public Class clsSeriale
        Private mPorta As SerialPort

        ''' <summary>The open port for clsModbus; Nothing when closed.</summary>
        Friend ReadOnly Property Porta As SerialPort
            Get
                Return mPorta
            End Get
        End Property

        ''' <summary>
        ''' Opens the port with these settings; read and write timeouts are timeout (ms).
        ''' Any port already open is closed first. Throws when the port cannot be opened.
        ''' </summary>
        Public Sub Serial_Open(ByVal port As String, ByVal baud As Integer, ByVal parity As Parity, ByVal dataBits As Integer, ByVal stopBits As StopBits, ByVal timeout As Integer, ByVal handshake As Handshake)
            Serial_Close()
            Dim p As New SerialPort(port, baud, parity, dataBits, stopBits)
            p.Handshake = handshake
            p.ReadTimeout = timeout
            p.WriteTimeout = timeout
            Try
                p.Open()
            Catch
                p.Dispose()
                Throw
            End Try
            mPorta = p
        End Sub

        ''' <summary>Closes the port; does nothing when it is not open.</summary>
        Public Sub Serial_Close()
            If mPorta Is Nothing Then Return
            Try
                If mPorta.IsOpen Then mPorta.Close()
            Catch ex As Exception
                ' a port that vanished (USB unplugged) cannot be closed cleanly
            End Try
            mPorta.Dispose()
            mPorta = Nothing
        End Sub

        Public Function Serial_isOpen() As Boolean
            Return mPorta IsNot Nothing AndAlso mPorta.IsOpen
        End Function

        ''' <summary>The names of the serial ports of this machine.</summary>
        Public Function Get_Serial() As String()
            Return SerialPort.GetPortNames()
        End Function
    End Class

End Namespace
