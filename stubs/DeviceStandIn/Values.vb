' Test aid, not the product: the start values of the module stand-in.
' Values file: one setting a line, "#" starts a comment.
'   address N      the Modbus address it answers (also stored in register 33)
'   reg R V        holding register R = V (decimal, or 0x hex; negative = two's complement)
'   float R X      IEEE single X into R (high word) and R+1 (low word)
Module Values
    Public Regs(65535) As UShort
    Public Address As Integer = 1
    Private path As String
    Private stamp As DateTime
    Private length As Long

    Sub Load(file As String)
        path = file
        Dim info As New IO.FileInfo(path)
        stamp = info.LastWriteTimeUtc
        length = info.Length
        Array.Clear(Regs, 0, Regs.Length)
        Address = 1
        Regs(33) = 1
        Dim lineNo = 0
        For Each raw In IO.File.ReadAllLines(path)
            lineNo += 1
            Dim line = raw.Split("#"c)(0).Trim()
            If line = "" Then Continue For
            Dim w = line.Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            Try
                Select Case w(0).ToLowerInvariant()
                    Case "address"
                        Address = Number(w(1))
                        Regs(33) = CUShort(Address)
                    Case "reg"
                        Regs(Number(w(1))) = CUShort(Number(w(2)) And &HFFFF)
                    Case "float"
                        Dim b = BitConverter.GetBytes(Single.Parse(w(2), Globalization.CultureInfo.InvariantCulture))
                        Dim r = Number(w(1))
                        Regs(r) = BitConverter.ToUInt16(b, 2)
                        Regs(r + 1) = BitConverter.ToUInt16(b, 0)
                    Case Else
                        Throw New FormatException("unknown setting")
                End Select
            Catch ex As Exception
                Console.Error.WriteLine(path & ":" & lineNo & ": ignored """ & raw & """ (" & ex.Message & ")")
            End Try
        Next
        Console.WriteLine("loaded " & path & ": address " & Address)
    End Sub

    ' Tests rewrite the file to give the device other start values.
    Sub ReloadIfChanged()
        Dim info As New IO.FileInfo(path)
        If info.Exists AndAlso (info.LastWriteTimeUtc <> stamp OrElse info.Length <> length) Then Load(path)
    End Sub

    Function Number(s As String) As Integer
        If s.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToInt32(s.Substring(2), 16)
        Return Integer.Parse(s, Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
