Imports System.IO.Ports
Imports System.Threading

Namespace Controlli

    ''' <summary>
    ''' Modbus RTU master over a clsSeriale: functions 3, 6 and 16. A call that gets no good
    ''' reply in nRetry tries returns an empty array.
    ''' </summary>
    Public Class clsModbus
        Private mSer As clsSeriale

        ''' <summary>Slave address of the device (1-247).</summary>
        Public Address As Integer = 1
        ''' <summary>Tries in all for each request.</summary>
        Public nRetry As Integer = 3
        ''' <summary>Time (ms) allowed for each reply.</summary>
        Public Timeout As Integer = 300

        Public Sub Modbus_setSerial(ByVal s As clsSeriale)
            mSer = s
        End Sub

        ''' <summary>Function 3: count register values (0-65535) from start; empty on failure.</summary>
        Public Function Read_Holding_Registers(ByVal start As Integer, ByVal count As Integer) As Integer()
            If count < 1 OrElse count > 125 Then Return New Integer() {}
            Dim risp As Byte() = Transazione(New Byte() {3, Hi(start), Lo(start), Hi(count), Lo(count)}, 5 + 2 * count)
            If risp.Length = 0 Then Return New Integer() {}
            Dim w(count - 1) As Integer
            For i As Integer = 0 To count - 1
                w(i) = CInt(risp(3 + 2 * i)) * 256 + risp(4 + 2 * i)
            Next
            Return w
        End Function

        ''' <summary>Function 6: returns {reg, value} from the echo, empty on failure.</summary>
        Public Function Write_Single_Register(ByVal reg As Integer, ByVal value As Integer) As Integer()
            Dim risp As Byte() = Transazione(New Byte() {6, Hi(reg), Lo(reg), Hi(value), Lo(value)}, 8)
            If risp.Length = 0 Then Return New Integer() {}
            Return New Integer() {reg, value And &HFFFF}
        End Function

        ''' <summary>Function 16: writes the first count values from start; returns {start, count}, empty on failure.</summary>
        Public Function Write_Multiple_Register(ByVal start As Integer, ByVal count As Integer, ByVal values() As Integer) As Integer()
            If count < 1 OrElse count > 123 OrElse values Is Nothing OrElse values.Length < count Then Return New Integer() {}
            Dim pdu(5 + 2 * count) As Byte
            pdu(0) = 16 : pdu(1) = Hi(start) : pdu(2) = Lo(start)
            pdu(3) = Hi(count) : pdu(4) = Lo(count) : pdu(5) = CByte(2 * count)
            For i As Integer = 0 To count - 1
                pdu(6 + 2 * i) = Hi(values(i))
                pdu(7 + 2 * i) = Lo(values(i))
            Next
            If Transazione(pdu, 8).Length = 0 Then Return New Integer() {}
            Return New Integer() {start, count}
        End Function

        ''' <summary>
        ''' Sends Address + pdu + CRC and returns the good reply of lung bytes, or an empty array
        ''' when nRetry tries bring none.
        ''' </summary>
        Private Function Transazione(ByVal pdu As Byte(), ByVal lung As Integer) As Byte()
            If mSer Is Nothing OrElse Not mSer.Serial_isOpen() Then Return New Byte() {}
            Dim p As SerialPort = mSer.Porta
            Dim req(pdu.Length + 2) As Byte
            req(0) = Lo(Address)
            Array.Copy(pdu, 0, req, 1, pdu.Length)
            Dim crc As Integer = CRC16(req, req.Length - 2)
            req(req.Length - 2) = Lo(crc)
            req(req.Length - 1) = Hi(crc)
            For prova As Integer = 1 To Math.Max(1, nRetry)
                Try
                    p.DiscardInBuffer()
                    p.Write(req, 0, req.Length)
                Catch ex As TimeoutException
                    Continue For
                End Try
                Dim risp As Byte() = Ricevi(p, lung)
                If RispostaValida(risp, req, lung) Then Return risp
            Next
            Return New Byte() {}
        End Function

        ''' <summary>Reads until lung bytes came or Timeout ms passed; an exception reply stops at 5 bytes.</summary>
        Private Function Ricevi(ByVal p As SerialPort, ByVal lung As Integer) As Byte()
            Dim buf(lung - 1) As Byte
            Dim n As Integer = 0
            Dim sw As Stopwatch = Stopwatch.StartNew()
            Do While n < lung AndAlso sw.ElapsedMilliseconds < Timeout
                Dim disp As Integer = p.BytesToRead
                If disp > 0 Then
                    n += p.Read(buf, n, Math.Min(disp, lung - n))
                    If n >= 2 AndAlso (buf(1) And &H80) <> 0 Then lung = Math.Min(lung, Math.Max(n, 5))
                Else
                    Thread.Sleep(2)
                End If
            Loop
            ReDim Preserve buf(n - 1)
            Return buf
        End Function

        ''' <summary>Checks length, address, function code, CRC, and the byte count or the echo.</summary>
        Private Function RispostaValida(ByVal risp As Byte(), ByVal req As Byte(), ByVal lung As Integer) As Boolean
            If risp.Length <> lung OrElse risp(0) <> req(0) OrElse risp(1) <> req(1) Then Return False
            Dim crc As Integer = CRC16(risp, lung - 2)
            If risp(lung - 2) <> Lo(crc) OrElse risp(lung - 1) <> Hi(crc) Then Return False
            If req(1) = 3 Then Return risp(2) = lung - 5
            For i As Integer = 2 To 5   ' functions 6 and 16 echo register and value/count
                If risp(i) <> req(i) Then Return False
            Next
            Return True
        End Function

        ''' <summary>Modbus CRC-16 (poly &HA001, init &HFFFF) of the first len bytes.</summary>
        Private Shared Function CRC16(ByVal buf As Byte(), ByVal len As Integer) As Integer
            Dim crc As Integer = &HFFFF
            For i As Integer = 0 To len - 1
                crc = crc Xor buf(i)
                For b As Integer = 1 To 8
                    If (crc And 1) <> 0 Then crc = (crc >> 1) Xor &HA001 Else crc >>= 1
                Next
            Next
            Return crc
        End Function

        Private Shared Function Hi(ByVal v As Integer) As Byte
            Return CByte((v >> 8) And &HFF)
        End Function

        Private Shared Function Lo(ByVal v As Integer) As Byte
            Return CByte(v And &HFF)
        End Function
    End Class

End Namespace
