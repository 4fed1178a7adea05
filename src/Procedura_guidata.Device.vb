' Synchronizes the guided-setup form with a device over Modbus RTU on a serial port. sendModbus
' writes the form's settings into holding registers, receiveModbus reads the same registers back
' into the controls, and Timer4_Tick polls live measurements and fault bits. Each of these opens
' the port from the COM, baud and parity combos, points mRtu at it, and closes the port when done
' or on error. getFloat and setFloat split a Single across two registers, high word first, so the
' send and receive paths agree. The button handlers disable buttons and show progress bars around
' these calls, then move the wizard on through stato and nuovaTab.
Imports System.Math
Imports System.IO.Ports

Partial Public Class Procedura_guidata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the form's configuration to the device and returns True only when every checked write
    ''' got a non-empty reply, while pBar1 advances in steps of 8 up to 100. sh decides whether the
    ''' success or failure message is shown, and on any failure sendModbusError closes the port.
    ''' Each settings block is followed by a write of 0 and then 47792 to a related register, with
    ''' RitardoBloccante pauses in between. The block addresses match those read back by
    ''' receiveModbus.
    ''' </summary>
    Public Function sendModbus(ByRef pBar1 As ProgressBar, Optional ByVal sh As Boolean = True) As Boolean
        Try
            ' Closing first lets a port left open by an earlier call be reopened with the current
            ' combo settings.
            If mCom.Serial_isOpen Then mCom.Serial_Close()
            Dim sBaud As String = cmbModbusBaud.Items(cmbModbusBaud.SelectedIndex)
            ' Keeps the text up to the first space, so an item such as "9600 bps" gives 9600. An
            ' item without a space makes Substring throw, which ends in the Catch as a send error.
            sBaud = sBaud.Substring(0, sBaud.IndexOf(" "))
            Dim nPar As Parity
            If cmbModbusParity.SelectedIndex = 0 Then
                nPar = Parity.None
            ElseIf cmbModbusParity.SelectedIndex = 2 Then
                nPar = Parity.Even
            Else
                nPar = Parity.Odd

            End If
            ' Always uses 8 data bits, one stop bit and no handshake; only the port name, baud and
            ' parity come from the form.
            mCom.Serial_Open(cmbModbusCom.Items(cmbModbusCom.SelectedIndex), CInt(sBaud), nPar, 8, StopBits.One, 300, Handshake.None)

            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3   'in teoria e' gia' 3 di default
            ' This is the device address the requests are sent to now; the new address written
            ' below comes from a separate control.
            mRtu.Address = numModbusAddr.Value
            mRtu.Timeout = 1000   'in teoria e' gia' 300 di default

            ' scrivo nuovo indirizzo e Baud rate (registri 33 e 34)
            Dim wBuf(0 To 2) As Integer
            ' wBuf has three slots but only two registers are sent, because the count argument
            ' limits the frame. Register 33 (hex 21) gets the new address and register 34 gets the
            ' baud combo index, the same pair that receiveModbus reads back.
            wBuf(0) = NumericUpDownModbusNewAddr.Value
            wBuf(1) = ComboBoxNewBaud.SelectedIndex
            ' An empty reply array is how Write_Multiple_Register signals failure, and Nothing is
            ' passed because there is no exception to show.
            If mRtu.Write_Multiple_Register(33, 2, wBuf).Length = 0 Then sendModbusError(Nothing, sh) : Return False
            pBar1.Value = 8

            RitardoBloccante()

            ' The reply of this first write is not checked; only the 47792 write that follows
            ' decides success.
            mRtu.Write_Single_Register(200, 0)

            RitardoBloccante()

            'in aggiunta al documento ufficiale onda no; baud no pari=Even e 1 bit stop: datasheet sbagliato (tra i registri volatili)! 
            If mRtu.Write_Single_Register(200, 47792).Length = 0 Then sendModbusError(Nothing, sh) : Return False


            pBar1.Value = 16
            RitardoBloccante()

            'do una pausa per riavio dell'unita'

            'esempio ON_set
            ReDim wBuf(0 To 6)
            'precedenze= tabella 3.2
            If ComboBoxTipo1.SelectedIndex > 0 Then
                ' Channel 1 is enabled when its type combo is past index 0. The type is stored one
                ' lower, so index 3 becomes 2, and wBuf(5)=1 marks the channel enabled;
                ' receiveModbus adds the 1 back.
                wBuf(5) = 1
                wBuf(0) = ComboBoxTipo1.SelectedIndex - 1
                wBuf(1) = ComboBoxUnitaMisura1.SelectedIndex
                wBuf(2) = ComboBoxCompensazioneTerzoFilo1.SelectedIndex
                wBuf(3) = ComboBoxReiezioneFreqRete1.SelectedIndex
                wBuf(4) = ComboBoxFiltraggio1.SelectedIndex
            Else    'sensori sempre disabilitati
                ' A disabled channel still gets the fixed values 0, 0, 1, 0, 2 with enable flag 0,
                ' so the whole six-register block is overwritten either way.
                wBuf(0) = 0
                wBuf(1) = 0
                wBuf(2) = 1
                wBuf(3) = 0
                wBuf(4) = 2
                wBuf(5) = 0
            End If

            ' Registers 307 to 312 (hex 133 onward) hold channel 1. Register 312 is the enable
            ' flag that Timer4_Tick reads as w(11) of its block starting at 301.
            If mRtu.Write_Multiple_Register(307, 6, wBuf).Length = 0 Then sendModbusError(Nothing, sh) : Return False
            pBar1.Value = 24
            RitardoBloccante()
            ' Channel 1 uses register 305 for its 0 then 47792 pair, just as the general settings
            ' use register 200.
            mRtu.Write_Single_Register(305, 0)
            RitardoBloccante()

            'in aggiunta al documento ufficiale onda no; baud no pari=Even e 1 bit stop: datasheet sbagliato (tra i registri volatili)! 
            If mRtu.Write_Single_Register(305, 47792).Length = 0 Then sendModbusError(Nothing, sh) : Return False

            pBar1.Value = 32
            RitardoBloccante()

            'esempio ON_set
            ReDim wBuf(0 To 6)
            'precedenze= tabella 3.2
            If ComboBoxTipo2.SelectedIndex > 0 Then
                wBuf(5) = 1
                wBuf(0) = ComboBoxTipo2.SelectedIndex - 1
                wBuf(1) = ComboBoxUnitaMisura2.SelectedIndex
                wBuf(2) = ComboBoxCompensazioneTerzoFilo2.SelectedIndex
                wBuf(3) = ComboBoxReiezioneFreqRete2.SelectedIndex
                wBuf(4) = ComboBoxFiltraggio2.SelectedIndex
            Else    'sensori sempre disabilitati
                wBuf(0) = 0
                wBuf(1) = 0
                wBuf(2) = 1
                wBuf(3) = 0
                wBuf(4) = 2
                wBuf(5) = 0
            End If
            ' Channel 2's block starts at 407, 100 above channel 1. Channels 3 and 4 follow at 507
            ' and 607 with the same layout, and their pairs go to 405, 505 and 605.
            If mRtu.Write_Multiple_Register(407, 6, wBuf).Length = 0 Then sendModbusError(Nothing, sh) : Return False
            pBar1.Value = 40
            RitardoBloccante()
            mRtu.Write_Single_Register(405, 0)
            RitardoBloccante()

            'in aggiunta al documento ufficiale onda no; baud no pari=Even e 1 bit stop: datasheet sbagliato (tra i registri volatili)! 
            If mRtu.Write_Single_Register(405, 47792).Length = 0 Then sendModbusError(Nothing, sh) : Return False

            pBar1.Value = 48
            RitardoBloccante()

            'esempio ON_set
            ReDim wBuf(0 To 6)
            'precedenze= tabella 3.2
            If ComboBoxTipo3.SelectedIndex > 0 Then
                wBuf(5) = 1
                wBuf(0) = ComboBoxTipo3.SelectedIndex - 1
                wBuf(1) = ComboBoxUnitaMisura3.SelectedIndex
                wBuf(2) = ComboBoxCompensazioneTerzoFilo3.SelectedIndex
                wBuf(3) = ComboBoxReiezioneFreqRete3.SelectedIndex
                wBuf(4) = ComboBoxFiltraggio3.SelectedIndex
            Else    'sensori sempre disabilitati
                wBuf(0) = 0
                wBuf(1) = 0
                wBuf(2) = 1
                wBuf(3) = 0
                wBuf(4) = 2
                wBuf(5) = 0
            End If
            If mRtu.Write_Multiple_Register(507, 6, wBuf).Length = 0 Then sendModbusError(Nothing, sh) : Return False
            pBar1.Value = 56
            RitardoBloccante()
            mRtu.Write_Single_Register(505, 0)
            RitardoBloccante()

            'in aggiunta al documento ufficiale onda no; baud no pari=Even e 1 bit stop: datasheet sbagliato (tra i registri volatili)! 
            If mRtu.Write_Single_Register(505, 47792).Length = 0 Then sendModbusError(Nothing, sh) : Return False

            pBar1.Value = 64
            RitardoBloccante()

            'esempio ON_set
            ReDim wBuf(0 To 6)
            'precedenze= tabella 3.2
            If ComboBoxTipo4.SelectedIndex > 0 Then
                wBuf(5) = 1
                wBuf(0) = ComboBoxTipo4.SelectedIndex - 1
                wBuf(1) = ComboBoxUnitaMisura4.SelectedIndex
                wBuf(2) = ComboBoxCompensazioneTerzoFilo4.SelectedIndex
                wBuf(3) = ComboBoxReiezioneFreqRete4.SelectedIndex
                wBuf(4) = ComboBoxFiltraggio4.SelectedIndex
            Else    'sensori sempre disabilitati
                wBuf(0) = 0
                wBuf(1) = 0
                wBuf(2) = 1
                wBuf(3) = 0
                wBuf(4) = 2
                wBuf(5) = 0
            End If
            If mRtu.Write_Multiple_Register(607, 6, wBuf).Length = 0 Then sendModbusError(Nothing, sh) : Return False
            pBar1.Value = 72
            RitardoBloccante()
            mRtu.Write_Single_Register(605, 0)
            RitardoBloccante()
            'in aggiunta al documento ufficiale onda no; baud no pari=Even e 1 bit stop: datasheet sbagliato (tra i registri volatili)! 
            If mRtu.Write_Single_Register(605, 47792).Length = 0 Then sendModbusError(Nothing, sh) : Return False

            pBar1.Value = 80
            RitardoBloccante()

            ' Ten slots but nine registers sent: one flags word followed by four floats of two
            ' registers each.
            ReDim wBuf(0 To 9)

            wBuf(0) = 0
            ' Each non-zero fault-behaviour combo sets one high bit of the first word, from bit 12
            ' for channel 1 up to bit 15 for channel 4. With channels 1 and 3 set, the word is
            ' &H5000, which is 20480.
            If ComboBoxComportamentoGuasto1.SelectedIndex <> 0 Then wBuf(0) = wBuf(0) Or &H1000
            If ComboBoxComportamentoGuasto2.SelectedIndex <> 0 Then wBuf(0) = wBuf(0) Or &H2000
            If ComboBoxComportamentoGuasto3.SelectedIndex <> 0 Then wBuf(0) = wBuf(0) Or &H4000
            If ComboBoxComportamentoGuasto4.SelectedIndex <> 0 Then wBuf(0) = wBuf(0) Or &H8000

            ' The floats go at offsets 1, 3, 5 and 7, so each takes two registers after the flags
            ' word. The NumericUpDown Decimal converts to Single implicitly, so any precision
            ' beyond Single is lost.
            setFloat(wBuf, 1, NumericUpDownForzaturaVal1.Value)
            setFloat(wBuf, 3, NumericUpDownForzaturaVal2.Value)
            setFloat(wBuf, 5, NumericUpDownForzaturaVal3.Value)
            setFloat(wBuf, 7, NumericUpDownForzaturaVal4.Value)

            ' Registers 22 to 30 (hex 16 onward) hold the flags word and the four floats.
            If mRtu.Write_Multiple_Register(22, 9, wBuf).Length = 0 Then sendModbusError(Nothing, sh) : Return False

            pBar1.Value = 88
            RitardoBloccante()
            ' The same 0 then 47792 pair on register 200 follows this block, as it did after the
            ' address and baud write.
            mRtu.Write_Single_Register(200, 0)
            RitardoBloccante()
            If mRtu.Write_Single_Register(200, 47792).Length = 0 Then sendModbusError(Nothing, sh) : Return False


            pBar1.Value = 100

            ' This is reached only when every checked write succeeded; on failure the port is
            ' closed in sendModbusError instead.
            mCom.Serial_Close()

            If sh Then visualizzaMsg(My.Resources.SendOk)
            Return True

        Catch ex As Exception
            ' Exceptions from the port, the combos or the conversions all end here and count as a
            ' failed send.
            sendModbusError(ex, sh)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds a Single from two registers, ind holding the high word and ind+1 the low word, by
    ''' laying their bytes out little-endian for BitConverter; registers 16256 and 0 give 1.0. A
    ''' non-zero Length counts as True, and an empty reply returns 0. Register values outside 0 to
    ''' 65535 overflow the Byte assignments and throw.
    ''' </summary>
    Private Function getFloat(ByRef reply() As Integer, ByVal ind As Integer) As Single
        Dim buffer(0 To 3) As Byte
        If reply.Length Then
            buffer(1) = reply(ind + 1) \ 256    'voglio il byte piu' significativo
            buffer(0) = reply(ind + 1) Mod 256  'voglio il byte meno significativo
            buffer(3) = reply(ind + 0) \ 256    'voglio il byte piu' significativo
            buffer(2) = reply(ind + 0) Mod 256  'voglio il byte meno significativo
            Return (BitConverter.ToSingle(buffer, 0))
        End If
        Return (0)

    End Function

    ''' <summary>
    ''' Does the reverse of getFloat: splits s into four bytes and stores the high word at ind and
    ''' the low word at ind+1, so 1.0 becomes 16256 and then 0. The array needs room up to ind+1.
    ''' </summary>
    Private Sub setFloat(ByRef reply() As Integer, ByVal ind As Integer, ByVal s As Single)

        Dim buffer As Byte() = BitConverter.GetBytes(s)
        reply(ind + 1) = buffer(1) * 256 + buffer(0)
        reply(ind + 0) = buffer(3) * 256 + buffer(2)

    End Sub

    ''' <summary>
    ''' Closes the port so the next attempt can reopen it, and shows SendErr only when sh is True.
    ''' ex is Nothing when the failure was an empty reply rather than an exception.
    ''' </summary>
    Private Sub sendModbusError(ByRef ex As Exception, ByVal sh As Boolean)
        If mCom.Serial_isOpen Then mCom.Serial_Close()
        If sh Then visualizzaMsgErrore(My.Resources.SendErr, ex)
    End Sub

    ''' <summary>
    ''' Reads the device configuration into the form with both load buttons disabled, so no second
    ''' read can start meanwhile. Success moves the wizard to stato 9; failure returns it to stato
    ''' 1, marked as not connected. Either way Back is enabled, Forward is disabled, and the buttons
    ''' and pBar2 are restored.
    ''' </summary>
    Private Sub btnLoadStrum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadStrum.Click
        btnLoadFile.Enabled = False
        btnLoadStrum.Enabled = False
        pBar2.Value = 0
        pBar2.Visible = True
        If receiveModbus() Then
            stato = 9
            nuovaTab()
            cmbMBon.SelectedIndex = 0
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        Else
            stato = 1
            txtStato.Text = My.Resources.StNonConnesso
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        End If
        btnLoadFile.Enabled = True
        btnLoadStrum.Enabled = True
        pBar2.Value = 0
        pBar2.Visible = False

    End Sub

    ''' <summary>
    ''' Joins two registers into one value, high word first, so {1, 2} gives 65538.
    ''' </summary>
    Private Function getUnsignedLong(ByRef reply() As Integer, ByVal ind As Integer) As ULong
        Return (reply(ind + 0) * 65536L + reply(ind + 1))
    End Function

    ''' <summary>
    ''' Mirrors sendModbus by reading the same register blocks into the controls, and returns True
    ''' only when every read got an answer; pBar2 moves from 10 to 100. A device value outside a
    ''' combo's or NumericUpDown's range throws in the setter, and the Catch turns that into a read
    ''' error. Unlike sendModbus, it always shows its messages.
    ''' </summary>
    Private Function receiveModbus() As Boolean
        Try
            If mCom.Serial_isOpen Then mCom.Serial_Close()
            Dim sBaud As String = cmbModbusBaud.Items(cmbModbusBaud.SelectedIndex)
            sBaud = sBaud.Substring(0, sBaud.IndexOf(" "))
            Dim nPar As Parity
            ' Index 0 is None, index 2 Even, and any other index Odd, as in sendModbus.
            If cmbModbusParity.SelectedIndex = 0 Then
                nPar = Parity.None
            ElseIf cmbModbusParity.SelectedIndex = 2 Then
                nPar = Parity.Even
            Else
                nPar = Parity.Odd

            End If
            mCom.Serial_Open(cmbModbusCom.Items(cmbModbusCom.SelectedIndex), CInt(sBaud), nPar, 8, StopBits.One, 300, Handshake.None)

            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3   'in teoria e' gia' 3 di default
            mRtu.Address = numModbusAddr.Value
            ' This 300 ms timeout is replaced by 600 before any request is sent.
            mRtu.Timeout = 300
            Dim w() As Integer
            pBar2.Value = 10

            mRtu.Timeout = 600

            ' Hex 21 is register 33, the address and baud pair that sendModbus writes.
            w = mRtu.Read_Holding_Registers(&H21, 2)
            If w.Length = 0 Then rcvModbusError(Nothing) : Return False
            NumericUpDownModbusNewAddr.Value = w(0)
            ComboBoxNewBaud.SelectedIndex = w(1)
            pBar2.Value = 30
            ' Hex 133 is register 307, channel 1's block. When the enable flag w(5) is 0 the type
            ' combo shows index 0; otherwise it shows the stored type plus one.
            w = mRtu.Read_Holding_Registers(&H133, 6)
            If w.Length = 0 Then rcvModbusError(Nothing) : Return False
            If w(5) = 0 Then ComboBoxTipo1.SelectedIndex = 0 Else ComboBoxTipo1.SelectedIndex = w(0) + 1
            ComboBoxUnitaMisura1.SelectedIndex = w(1)
            ComboBoxCompensazioneTerzoFilo1.SelectedIndex = w(2)
            ComboBoxReiezioneFreqRete1.SelectedIndex = w(3)
            ComboBoxFiltraggio1.SelectedIndex = w(4)
            pBar2.Value = 40
            ' Hex 197, 1FB and 25F are registers 407, 507 and 607, channels 2 to 4 in the same
            ' layout.
            w = mRtu.Read_Holding_Registers(&H197, 6)
            If w.Length = 0 Then rcvModbusError(Nothing) : Return False
            If w(5) = 0 Then ComboBoxTipo2.SelectedIndex = 0 Else ComboBoxTipo2.SelectedIndex = w(0) + 1
            ComboBoxUnitaMisura2.SelectedIndex = w(1)
            ComboBoxCompensazioneTerzoFilo2.SelectedIndex = w(2)
            ComboBoxReiezioneFreqRete2.SelectedIndex = w(3)
            ComboBoxFiltraggio2.SelectedIndex = w(4)
            pBar2.Value = 50
            w = mRtu.Read_Holding_Registers(&H1FB, 6)
            If w.Length = 0 Then rcvModbusError(Nothing) : Return False
            If w(5) = 0 Then ComboBoxTipo3.SelectedIndex = 0 Else ComboBoxTipo3.SelectedIndex = w(0) + 1
            ComboBoxUnitaMisura3.SelectedIndex = w(1)
            ComboBoxCompensazioneTerzoFilo3.SelectedIndex = w(2)
            ComboBoxReiezioneFreqRete3.SelectedIndex = w(3)
            ComboBoxFiltraggio3.SelectedIndex = w(4)
            pBar2.Value = 60
            w = mRtu.Read_Holding_Registers(&H25F, 6)
            If w.Length = 0 Then rcvModbusError(Nothing) : Return False
            If w(5) = 0 Then ComboBoxTipo4.SelectedIndex = 0 Else ComboBoxTipo4.SelectedIndex = w(0) + 1
            ComboBoxUnitaMisura4.SelectedIndex = w(1)
            ComboBoxCompensazioneTerzoFilo4.SelectedIndex = w(2)
            ComboBoxReiezioneFreqRete4.SelectedIndex = w(3)
            ComboBoxFiltraggio4.SelectedIndex = w(4)
            pBar2.Value = 90

            ' Hex 16 is register 22: the flags word followed by four two-register floats, as
            ' written by sendModbus.
            w = mRtu.Read_Holding_Registers(&H16, 9)
            If w.Length = 0 Then rcvModbusError(Nothing) : Return False


            ' Each of bits 12 to 15 of the flags word sets its fault-behaviour combo to index 1,
            ' otherwise 0, so any non-zero index written earlier reads back as 1.
            If (w(0) And &H1000) <> 0 Then ComboBoxComportamentoGuasto1.SelectedIndex = 1 Else ComboBoxComportamentoGuasto1.SelectedIndex = 0
            If (w(0) And &H2000) <> 0 Then ComboBoxComportamentoGuasto2.SelectedIndex = 1 Else ComboBoxComportamentoGuasto2.SelectedIndex = 0
            If (w(0) And &H4000) <> 0 Then ComboBoxComportamentoGuasto3.SelectedIndex = 1 Else ComboBoxComportamentoGuasto3.SelectedIndex = 0
            If (w(0) And &H8000) <> 0 Then ComboBoxComportamentoGuasto4.SelectedIndex = 1 Else ComboBoxComportamentoGuasto4.SelectedIndex = 0

            NumericUpDownForzaturaVal1.Value = getFloat(w, 1)
            NumericUpDownForzaturaVal2.Value = getFloat(w, 3)
            NumericUpDownForzaturaVal3.Value = getFloat(w, 5)
            NumericUpDownForzaturaVal4.Value = getFloat(w, 7)
            If (w(0) And &H8000) <> 0 Then ComboBoxTipoFloatingPoint.SelectedIndex = 1 Else ComboBoxTipoFloatingPoint.SelectedIndex = 0

            pBar2.Value = 100

            mCom.Serial_Close()
            visualizzaMsg(My.Resources.ReadOk)
            Return True
        Catch ex As Exception
            rcvModbusError(ex)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Closes the port and always shows ReadErr; ex is Nothing when the failure was an empty reply.
    ''' </summary>
    Private Sub rcvModbusError(ByVal ex As Exception)
        If mCom.Serial_isOpen Then mCom.Serial_Close()
        visualizzaMsgErrore(My.Resources.ReadErr, ex)
    End Sub

    ''' <summary>
    ''' When offline and ricercaOffline returns False, the wizard returns to stato 1, parity and
    ''' baud reset to their first entries, Timer2_action runs once, and Timer2 starts; AndAlso skips
    ''' ricercaOffline when not offline. Otherwise the configuration is sent with pBar3 and the tab
    ''' is refreshed. The Boolean result is ignored here because sendModbus shows its own messages.
    ''' </summary>
    Private Sub btnSendStrum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendStrum.Click
        If offline AndAlso ricercaOffline() = False Then
            stato = 1
            txtStato.Text = My.Resources.StNonConnesso

            nuovaTab()
            btnIndietro.Enabled = False
            btnAvanti.Enabled = True

            cmbModbusParity.SelectedIndex = 0
            cmbModbusBaud.SelectedIndex = 0
            Timer2_action()
            Timer2.Start()
        Else
            btnChangeCfg.Enabled = False
            btnSendStrum.Enabled = False
            pBar3.Value = 0
            pBar3.Visible = True
            sendModbus(pBar3)
            btnChangeCfg.Enabled = True
            btnSendStrum.Enabled = True
            pBar3.Value = 0
            pBar3.Visible = False
            nuovaTab()
        End If
    End Sub

    ''' <summary>
    ''' Moves the wizard to stato 3 for editing the configuration, with both navigation buttons
    ''' enabled.
    ''' </summary>
    Private Sub btnChangeCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeCfg.Click
        stato = 3
        AbilitaVisualizzazioneValorePredefinito()
        nuovaTab()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads a 16-bit register as signed: with bit 15 set, 65535 becomes -1 and 32768 becomes
    ''' -32768, while smaller values pass through unchanged.
    ''' </summary>
    Private Function getint(ByVal val As Integer) As Integer
        If val And &H8000 Then
            Return val - 65536
        Else
            Return val
        End If
    End Function

    ''' <summary>
    ''' Polls live readings on each tick: opens the port, reads the fault word and each channel's
    ''' twelve registers, updates the LEDs and text boxes, then closes the port. Any exception,
    ''' including an index error from an empty reply, is swallowed after the port is closed, so a
    ''' failed tick only leaves the display as it was.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Try
            Dim sBaud As String = cmbModbusBaud.Items(cmbModbusBaud.SelectedIndex)
            sBaud = sBaud.Substring(0, sBaud.IndexOf(" "))
            Dim nPar As Parity
            If cmbModbusParity.SelectedIndex = 0 Then
                nPar = Parity.None
            ElseIf cmbModbusParity.SelectedIndex = 2 Then
                nPar = Parity.Even
            Else
                nPar = Parity.Odd
            End If
            mCom.Serial_Open(cmbModbusCom.Items(cmbModbusCom.SelectedIndex), CInt(sBaud), nPar, 8, StopBits.One, 300, Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3   'in teoria e' gia' 3 di default
            mRtu.Address = numModbusAddr.Value
            mRtu.Timeout = 1000   'in teoria e' gia' 300 di default

            ' When checkConnected fails, the timer stops and the wizard returns to stato 1, but
            ' the remaining reads of this tick still run.
            If checkConnected(cmbModbusCom.Items(cmbModbusCom.SelectedIndex), CInt(sBaud), nPar, numModbusAddr.Value) = False Then
                Timer4.Stop()
                visualizzaMsg(My.Resources.CambioParModbus)
                txtStato.Text = My.Resources.StNonConnesso
                stato = 1
                txtStato.Text = My.Resources.StNonConnesso
                btnAvanti.Enabled = False
                btnIndietro.Enabled = False
                nuovaTab()
            End If

            Dim w() As Integer
            pBarReading.Value = 0


            ' Register 6 holds the fault bits: sensor faults on bits 11 down to 8 and channel
            ' faults on bits 7 down to 4, for channels 1 to 4.
            w = mRtu.Read_Holding_Registers(&H6, 1)
            Dim guasti As Integer = w(0)

            ' Hex 12D is register 301, so w(6) to w(11) are registers 307 to 312, the block
            ' sendModbus writes for channel 1. That makes w(11) its enable flag and w(7) its
            ' unit-of-measure index.
            w = mRtu.Read_Holding_Registers(&H12D, 12)
            If w(11) = 0 Then
                gboxIN1.Enabled = False
                PictureBoxGuastoSensore1.BackgroundImage = My.Resources.led_spento
                PictureBoxGuastoCanale1.BackgroundImage = My.Resources.led_spento
            Else
                gboxIN1.Enabled = True
                If (guasti And &H800) = 0 Then
                    PictureBoxGuastoSensore1.BackgroundImage = My.Resources.led_spento
                Else
                    PictureBoxGuastoSensore1.BackgroundImage = My.Resources.led_acceso
                End If
                If (guasti And &H80) = 0 Then
                    PictureBoxGuastoCanale1.BackgroundImage = My.Resources.led_spento
                Else
                    PictureBoxGuastoCanale1.BackgroundImage = My.Resources.led_acceso
                End If
            End If
            pBarReading.Value = 20

            ' The measurement float comes from registers 302 and 303. Unit index 0 shows °C and
            ' any other index shows OHM.
            Dim misura As Single = getFloat(w, 1)
            If (w(7) = 0) Then
                TextBoxMisuraFloat1.Text = (String.Format("{0:0.00}", misura)) + " °C"
            Else
                TextBoxMisuraFloat1.Text = (String.Format("{0:0.00}", misura)) + " OHM"
            End If
            ' w(3) is an integer register, so the format only adds two zero decimals: 125 shows as
            ' "125.00 mOHM".
            TextBoxResistenzaFilo1.Text = (String.Format("{0:0.00}", w(3))) + " mOHM"

            ' Hex 191, 1F5 and 259 are registers 401, 501 and 601. Each block repeats channel 1's
            ' layout and uses the next lower fault bits.
            w = mRtu.Read_Holding_Registers(&H191, 12)
            If w(11) = 0 Then
                gboxIN2.Enabled = False
                PictureBoxGuastoSensore2.BackgroundImage = My.Resources.led_spento
                PictureBoxGuastoCanale2.BackgroundImage = My.Resources.led_spento
            Else
                gboxIN2.Enabled = True
                If (guasti And &H400) = 0 Then
                    PictureBoxGuastoSensore2.BackgroundImage = My.Resources.led_spento
                Else
                    PictureBoxGuastoSensore2.BackgroundImage = My.Resources.led_acceso
                End If
                If (guasti And &H40) = 0 Then
                    PictureBoxGuastoCanale2.BackgroundImage = My.Resources.led_spento
                Else
                    PictureBoxGuastoCanale2.BackgroundImage = My.Resources.led_acceso
                End If
            End If
            misura = getFloat(w, 1)
            If (w(7) = 0) Then
                TextBoxMisuraFloat2.Text = (String.Format("{0:0.00}", misura)) + " °C"
            Else
                TextBoxMisuraFloat2.Text = (String.Format("{0:0.00}", misura)) + " OHM"
            End If
            TextBoxResistenzaFilo2.Text = (String.Format("{0:0.00}", w(3))) + " mOHM"

            pBarReading.Value = 40

            w = mRtu.Read_Holding_Registers(&H1F5, 12)
            If w(11) = 0 Then
                gboxIN3.Enabled = False
                PictureBoxGuastoSensore3.BackgroundImage = My.Resources.led_spento
                PictureBoxGuastoCanale3.BackgroundImage = My.Resources.led_spento
            Else
                gboxIN3.Enabled = True
                If (guasti And &H200) = 0 Then
                    PictureBoxGuastoSensore3.BackgroundImage = My.Resources.led_spento
                Else
                    PictureBoxGuastoSensore3.BackgroundImage = My.Resources.led_acceso
                End If
                If (guasti And &H20) = 0 Then
                    PictureBoxGuastoCanale3.BackgroundImage = My.Resources.led_spento
                Else
                    PictureBoxGuastoCanale3.BackgroundImage = My.Resources.led_acceso
                End If
            End If
            misura = getFloat(w, 1)
            If (w(7) = 0) Then
                TextBoxMisuraFloat3.Text = (String.Format("{0:0.00}", misura)) + " °C"
            Else
                TextBoxMisuraFloat3.Text = (String.Format("{0:0.00}", misura)) + " OHM"
            End If
            TextBoxResistenzaFilo3.Text = (String.Format("{0:0.00}", w(3))) + " mOHM"
            pBarReading.Value = 60

            w = mRtu.Read_Holding_Registers(&H259, 12)
            If w(11) = 0 Then
                gboxIN4.Enabled = False
                PictureBoxGuastoSensore4.BackgroundImage = My.Resources.led_spento
                PictureBoxGuastoCanale4.BackgroundImage = My.Resources.led_spento
            Else
                gboxIN4.Enabled = True
                If (guasti And &H100) = 0 Then
                    PictureBoxGuastoSensore4.BackgroundImage = My.Resources.led_spento
                Else
                    PictureBoxGuastoSensore4.BackgroundImage = My.Resources.led_acceso
                End If
                If (guasti And &H10) = 0 Then
                    PictureBoxGuastoCanale4.BackgroundImage = My.Resources.led_spento
                Else
                    PictureBoxGuastoCanale4.BackgroundImage = My.Resources.led_acceso
                End If
            End If

            misura = getFloat(w, 1)
            If (w(7) = 0) Then
                TextBoxMisuraFloat4.Text = (String.Format("{0:0.00}", misura)) + " °C"
            Else
                TextBoxMisuraFloat4.Text = (String.Format("{0:0.00}", misura)) + " OHM"
            End If
            TextBoxResistenzaFilo4.Text = (String.Format("{0:0.00}", w(3))) + " mOHM"
            pBarReading.Value = 80

            pBarReading.Value = 100

            ' Closing on each tick leaves the port free for sendModbus and receiveModbus between
            ' ticks.
            mCom.Serial_Close()


        Catch ex As Exception
            If mCom.Serial_isOpen Then mCom.Serial_Close()
        End Try
    End Sub

    ''' <summary>
    ''' The form closes only when the user confirms FinePrg; otherwise Cancel keeps it open.
    ''' </summary>
    Private Sub Procedura_guidata_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If visualizzaConfermaMsg(My.Resources.FinePrg) = False Then
            e.Cancel = True
        End If
    End Sub

    'routine di easysetup
    Public Sub EasySetupInit()
        ' Leaves only FileToolStripMenuItem1 in the menu strip for easy setup.
        MenuStrip1.Items.Clear()
        MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1})
    End Sub
End Class
