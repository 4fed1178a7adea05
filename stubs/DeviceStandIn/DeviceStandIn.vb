' Test aid, not the product: a stand-in for the 4-input RTD module.
' It answers Modbus RTU (functions 3, 6, 16) on the device side of a pty pair,
' from a flat table of 65536 holding registers set by a values file.
' Usage: mono DeviceStandIn.exe DEVICE_PTY VALUES_FILE
Module DeviceStandIn

    Function Main(args As String()) As Integer
        If args.Length <> 2 Then
            Console.Error.WriteLine("usage: mono DeviceStandIn.exe DEVICE_PTY VALUES_FILE")
            Return 2
        End If
        Values.Load(args(1))
        Dim input As New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite, 1)
        Dim output As New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1)
        Console.WriteLine("ready: address " & Values.Address & " on " & args(0))
        Dim buf As New List(Of Byte)
        Dim chunk(511) As Byte
        Dim lastRead = DateTime.UtcNow
        Do
            Dim n As Integer
            Try
                n = input.Read(chunk, 0, chunk.Length)
            Catch ex As IO.IOException
                Exit Do ' the other end of the line is gone
            End Try
            If n <= 0 Then Exit Do
            ' A silence between bytes ends any unfinished frame.
            If (DateTime.UtcNow - lastRead).TotalMilliseconds > 100 Then buf.Clear()
            lastRead = DateTime.UtcNow
            buf.AddRange(chunk.Take(n))
            Do
                Dim size = FrameSize(buf)
                If size = 0 Then Exit Do ' wait for more bytes
                If size < 0 OrElse Crc(buf, size - 2) <> buf(size - 2) + buf(size - 1) * 256 Then
                    buf.RemoveAt(0) ' resynchronise
                    Continue Do
                End If
                Dim frame = buf.GetRange(0, size).ToArray()
                buf.RemoveRange(0, size)
                Dim reply = Answer(frame)
                Console.WriteLine("rx " & Hex(frame) & If(reply Is Nothing, " -> no answer", " -> tx " & Hex(reply)))
                If reply IsNot Nothing Then
                    output.Write(reply, 0, reply.Length)
                    output.Flush()
                End If
            Loop
        Loop
        Console.WriteLine("line closed")
        Return 0
    End Function

    ' Length of the frame at the start of buf: 0 = not known yet, -1 = no frame starts here.
    Function FrameSize(buf As List(Of Byte)) As Integer
        If buf.Count < 2 Then Return 0
        Dim size As Integer
        Select Case buf(1)
            Case 3, 6
                size = 8
            Case 16
                If buf.Count < 7 Then Return 0
                If buf(6) = 0 OrElse buf(6) > 246 OrElse buf(6) Mod 2 = 1 Then Return -1
                size = 9 + buf(6)
            Case Else
                Return -1
        End Select
        Return If(buf.Count < size, 0, size)
    End Function

    ' The reply to a frame with a good CRC, or Nothing when it is not for this device.
    Function Answer(f As Byte()) As Byte()
        Values.ReloadIfChanged()
        If f(0) <> Values.Address Then Return Nothing
        Dim fn = f(1)
        Dim start = f(2) * 256 + f(3)
        Dim count = f(4) * 256 + f(5)
        Dim reply As New List(Of Byte) From {f(0), fn}
        Select Case fn
            Case 3
                If count < 1 OrElse count > 125 Then Return Failure(f, 3)
                If start + count > 65536 Then Return Failure(f, 2)
                reply.Add(CByte(count * 2))
                For i = start To start + count - 1
                    reply.Add(CByte(Values.Regs(i) >> 8))
                    reply.Add(CByte(Values.Regs(i) And &HFF))
                Next
            Case 6
                Values.Regs(start) = CUShort(count)
                reply.AddRange(f.Skip(2).Take(4))
            Case 16
                If count < 1 OrElse count > 123 OrElse f(6) <> count * 2 Then Return Failure(f, 3)
                If start + count > 65536 Then Return Failure(f, 2)
                For i = 0 To count - 1
                    Values.Regs(start + i) = CUShort(f(7 + 2 * i) * 256 + f(8 + 2 * i))
                Next
                reply.AddRange(f.Skip(2).Take(4))
        End Select
        Return WithCrc(reply)
    End Function

    Function Failure(f As Byte(), code As Byte) As Byte()
        Return WithCrc(New List(Of Byte) From {f(0), CByte(f(1) Or &H80), code})
    End Function

    Function WithCrc(frame As List(Of Byte)) As Byte()
        Dim c = Crc(frame, frame.Count)
        frame.Add(CByte(c And &HFF))
        frame.Add(CByte(c >> 8))
        Return frame.ToArray()
    End Function

    ' Modbus CRC-16: polynomial &HA001 (reflected), start &HFFFF; sent low byte first.
    Function Crc(data As IList(Of Byte), count As Integer) As Integer
        Dim c = &HFFFF
        For i = 0 To count - 1
            c = c Xor data(i)
            For b = 1 To 8
                If (c And 1) <> 0 Then c = (c >> 1) Xor &HA001 Else c >>= 1
            Next
        Next
        Return c
    End Function

    Function Hex(bytes As Byte()) As String
        Return String.Join(" ", bytes.Select(Function(b) b.ToString("X2")))
    End Function

End Module
