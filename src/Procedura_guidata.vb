' Runs a step-by-step wizard form in which the tab pages are taken out of the TabControl at load
' and only the page indexed by the integer state is shown, while the forward and back buttons move
' that state along a fixed graph and enable or disable themselves. Device discovery uses Modbus
' RTU over a serial port shared by every probe: one probe reads holding register 0, and a second
' reads register 1 as a firmware release. These probes run from the manual connection step or from
' a timer that makes one attempt per tick across ports, baud/parity entries and address ranges.
' Other handlers keep the per-input controls consistent with each input's type and fault choice,
' switch the buttons between online and offline use, and show modal messages.
Imports System.IO
Imports System.IO.Ports

Partial Public Class Procedura_guidata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Section and key names passed to clsINI; Load reads the working directory from the GENERAL
    ''' section and cambiaLingua writes the language there.
    ''' </summary>
    Public Shared sezGenerale As String = "GENERAL"
    Public Shared sezHelp As String = "HELP-"
    Public Shared keyWkDir As String = "WORKING DIR"
    Public Shared keyLang As String = "LANGUAGE"
    Public Shared keyStart As String = "FIRSTSTART"
    Public Shared keyUpdate As String = "UPDATE"
    Public Shared keyUpdateName As String = "UPDATE-NAME"

    ''' <summary>
    ''' Evaluated once when the class is first used, so the path always points into the folder of
    ''' the running executable, whatever the current directory is.
    ''' </summary>
    Public Shared default_ini As String = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "default.zC4rtd")

    ''' <summary>
    ''' Blocks until the message form closes; any result other than OK, including closing the
    ''' window, counts as a refusal.
    ''' </summary>
    Public Function visualizzaConfermaMsg(ByVal s As String) As Boolean
        Dim msg As New frmVisualizzaMessaggio(2, s, Me.Location, CType(Me.Size, Point))
        If msg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub visualizzaMsg(ByVal s As String)
        Dim msg As New frmVisualizzaMessaggio(1, s, Me.Location, CType(Me.Size, Point))
        msg.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the user text first and then, only when an exception is given, a second dialog with
    ''' the full exception text, so callers may pass Nothing for a plain error.
    ''' </summary>
    Public Sub visualizzaMsgErrore(ByVal s As String, ByVal ex As Exception)
        Dim msg As New frmVisualizzaMessaggio(1, s, Me.Location, CType(Me.Size, Point))
        msg.ShowDialog()
        If ex IsNot Nothing Then
            Dim msg2 As New frmVisualizzaMessaggio(1, ex.ToString(), Me.Location, CType(Me.Size, Point))
            msg2.ShowDialog()
        End If
    End Sub

    Private Sub Procedura_guidata_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Always removing page 0 moves the pages into tabs in their designer order, so tabs(i) is
        ' the i-th page and the state number doubles as an index into this array.
        ReDim tabs(0 To TabControl1.TabCount - 1)
        For i = 0 To TabControl1.TabCount - 1
            tabs(i) = TabControl1.TabPages(0)
            TabControl1.TabPages.RemoveAt(0)
        Next

        ' The wizard starts with only the first page attached; nuovaTab later relies on exactly
        ' one page being present.
        stato = 0
        TabControl1.TabPages.Add(tabs(stato))
        TabControl1.TabPages(0).Text = ""
        btnIndietro.Enabled = False
        btnAvanti.Enabled = True
        ButtonHome.Enabled = True
        cmbModbusParity.SelectedIndex = 0
        cmbModbusBaud.SelectedIndex = 0

        txtStato.Text = My.Resources.StNonConnesso

        Dim v As Version = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version
        ' Minor and build are joined with no separator, so version 1.2.3 shows as "VER 1.23".
        Label_versione.Text = String.Format("VER {0}.{1}{2}", v.Major, v.Minor, v.Build)

        ' An empty string is the fallback when the key is missing.
        wkdir = clsINI.INI_LEGGI(inifile, sezGenerale, keyWkDir, "")
    End Sub

    ''' <summary>
    ''' The language is saved only when the selection dialog returns OK; b asks for the restart
    ''' warning.
    ''' </summary>
    Private Sub cambiaLingua(ByVal b As Boolean)
        Dim f As New frmSelezioneLinguaggio(cult)
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            clsINI.INI_SCRIVI(inifile, sezGenerale, keyLang, f.cult)
            If b Then
                visualizzaMsg(My.Resources.avvertimentoRestart)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Packs a string into 16-bit words, two characters per word, with the second character in the
    ''' high byte; "AB" becomes 66*256+65 = 16961 at reply(pos). An odd length gets a trailing null
    ''' character so the last character still fills a low byte. The caller must size reply to hold
    ''' pos plus half the padded length.
    ''' </summary>
    Private Sub buildWord(ByRef reply As Integer(), ByVal pos As Integer, ByVal s As String)
        If s.Length Mod 2 <> 0 Then s += vbNullChar
        ' After padding the length is even, so the floating division gives a whole count of words.
        For k As Integer = 0 To (s.Length / 2) - 1
            reply(pos + k) = Asc(s(2 * k + 1)) * 256 + Asc(s(2 * k))
        Next
    End Sub

    ''' <summary>
    ''' Integer division by 2^nr_bit through Long gives a logical right shift; 4660 shifted by 8 is
    ''' 4660 \ 256 = 18.
    ''' </summary>
    Private Function Right_Shift(ByVal valore As UInteger, ByVal nr_bit As Integer) As UInteger
        Return CUInt(CLng(valore) \ Math.Round(2 ^ nr_bit))
    End Function

    ''' <summary>
    ''' The product is a Double, so a result above the UInteger range raises an OverflowException in
    ''' CUInt instead of dropping high bits; 18 shifted by 8 gives 4608.
    ''' </summary>
    Private Function Left_Shift(ByVal valore As UInteger, ByVal nr_bit As Integer) As UInteger
        Return CUInt(valore * 2 ^ nr_bit)
    End Function

    Private Sub Procedura_guidata_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' checkConnected leaves the shared port open after a successful probe, so it is closed
        ' here when the form goes away.
        If mCom.Serial_isOpen() Then mCom.Serial_Close()
    End Sub

#Region "pulsanti tabs"
    ''' <summary>
    ''' Moves forward through the states: 0 to 1, 3 to 4 to 5 to 13 to 12 to 6, and 14 back to 12,
    ''' while state 11 tries to connect. Any other state keeps its value, and the call to nuovaTab
    ''' at the end then re-attaches the same page.
    ''' </summary>
    Private Sub btnAvanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAvanti.Click
        If stato = 0 Then 'FINESTRA DI INTRODUZIONE
            stato = 1
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            txtStato.Text = My.Resources.StNonConnesso
        ElseIf stato = 3 Then 'FINESTRA STANDARD O AVANZATO
            stato = 4 'Va alla finestra di modalita +
            AbilitaVisualizzazioneValorePredefinito()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 4 Then 'FINESTRA MODALITA --> Va alla Finestra delle limitazioni
            stato = 5
            AbilitaVisualizzazioneValorePredefinito()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf stato = 5 Then ' FINESTRA LIMITAZIONI --> Va alla finestra di struttura degli ing/usc
            ' The page after the limits is 13, not 6; the protocol page 12 comes after the input
            ' structures.
            stato = 13
            AbilitaVisualizzazioneValorePredefinito()
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf stato = 12 Then 'FINESTRA PROTOCOLLO DI COMUNICAZIONE
            stato = 6
            stato6()
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True
        ElseIf stato = 13 Then 'STRUTTURE DI INGRESSO --> FINESTRA DEL PROTOCOLLO
            stato = 12
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf stato = 14 Then 'STRUTTURE DI USCITA ----> FINESTRA DEL PROTOCOLLO
            stato = 12
            btnAvanti.Enabled = True
            btnIndietro.Enabled = True
        ElseIf stato = 11 Then
            ' The manual connection step always probes the first baud and parity entries and
            ' address 1, resetting whatever the user picked before this click.
            setOffline(False)
            Try
                cmbModbusBaud.SelectedIndex = 0
                cmbModbusParity.SelectedIndex = 0
                numModbusAddr.Value = 1

                Dim baud As String = CType(cmbModbusBaud.Items(cmbModbusBaud.SelectedIndex), String)
                ' The rate is the text before the first space of the combo item; an item with no
                ' space makes Substring fail, and the Catch below reports not connected.
                baud = baud.Substring(0, baud.IndexOf(" "))

                If (checkConnected(CType(cmbModbusCom.Items(cmbModbusCom.SelectedIndex), String), CInt(baud), cmbModbusParity.SelectedIndex, CInt(numModbusAddr.Value))) Then

                    ' The second probe opens the port again with more retries and checks the
                    ' firmware release; only when both pass does the wizard move to state 7.
                    If (check_fw_rel(CType(cmbModbusCom.Items(cmbModbusCom.SelectedIndex), String), CInt(baud), cmbModbusParity.SelectedIndex, CInt(numModbusAddr.Value))) Then
                        Timer2.Stop()
                        stato = 7
                        btnAvanti.Enabled = False
                        btnIndietro.Enabled = True
                        visualizzaMsg(My.Resources.ConnessoaZ + " : " + cmbModbusCom.SelectedItem + " Addr : " + String.Format("{0}", numModbusAddr.Value) + " Baud : " + baud + " Parity : " + cmbModbusParity.SelectedItem)

                        showStatoConnesso()
                    Else
                        visualizzaMsg(My.Resources.FwError)
                        txtStato.Text = My.Resources.StNonConnesso
                        ' On a refused release the state stays at 11, so the same page comes back
                        ' and the user can try again.
                        stato = 11
                        btnAvanti.Enabled = True
                        btnIndietro.Enabled = True
                    End If
                Else
                    visualizzaMsg(My.Resources.NonConnessoaZ)
                    txtStato.Text = My.Resources.StNonConnesso
                    stato = 11
                    btnAvanti.Enabled = True
                    btnIndietro.Enabled = True
                End If
            Catch ex As Exception
                visualizzaMsg(My.Resources.NonConnessoaZ)
                txtStato.Text = My.Resources.StNonConnesso
            End Try
        End If
        ' Runs for every branch, including the states that did not change.
        nuovaTab()
    End Sub

    ''' <summary>
    ''' Brings the controls of the four inputs in line with their current choices. A type at index 0
    ''' disables the detail combos, resets fault behaviour and mains rejection to index 0, sets the
    ''' forced value to 850 and sets the LedFail flag to 1. Otherwise the combos are enabled,
    ''' LedFail is 0, and the returned-value label and field are shown only when fault behaviour is
    ''' at index 0.
    ''' </summary>
    Private Sub AbilitaVisualizzazioneValorePredefinito()
        ' The forced value is reset before any later change of type, so re-enabling an input
        ' starts from 850.
        If ComboBoxTipo1.SelectedIndex = 0 Then 'INGRESSO DISABILITATO
            LabelValoreRestituito1.Visible = False
            NumericUpDownForzaturaVal1.Visible = False

            ComboBoxUnitaMisura1.Enabled = False
            ComboBoxCompensazioneTerzoFilo1.Enabled = False
            ComboBoxFiltraggio1.Enabled = False
            ComboBoxComportamentoGuasto1.Enabled = False
            ComboBoxComportamentoGuasto1.SelectedIndex = 0
            ComboBoxReiezioneFreqRete1.Enabled = False
            ComboBoxReiezioneFreqRete1.SelectedIndex = 0
            NumericUpDownForzaturaVal1.Value = 850
            LedFail1 = 1
        Else
            ' Only fault behaviour index 0 uses the returned value, so both the label and the
            ' numeric field are hidden for every other choice.
            If ComboBoxComportamentoGuasto1.SelectedIndex = 0 Then
                LabelValoreRestituito1.Visible = True
                NumericUpDownForzaturaVal1.Visible = True
                ComboBoxUnitaMisura1.Enabled = True
                ComboBoxCompensazioneTerzoFilo1.Enabled = True
                ComboBoxFiltraggio1.Enabled = True
                ComboBoxComportamentoGuasto1.Enabled = True
                ComboBoxReiezioneFreqRete1.Enabled = True
                LedFail1 = 0
            Else
                LabelValoreRestituito1.Visible = False
                NumericUpDownForzaturaVal1.Visible = False
                ComboBoxUnitaMisura1.Enabled = True
                ComboBoxCompensazioneTerzoFilo1.Enabled = True
                ComboBoxFiltraggio1.Enabled = True
                ComboBoxComportamentoGuasto1.Enabled = True
                ComboBoxReiezioneFreqRete1.Enabled = True
                LedFail1 = 0
            End If
        End If

        If ComboBoxTipo2.SelectedIndex = 0 Then 'INGRESSO DISABILITATO
            LabelValoreRestituito2.Visible = False
            NumericUpDownForzaturaVal2.Visible = False

            ComboBoxUnitaMisura2.Enabled = False
            ComboBoxCompensazioneTerzoFilo2.Enabled = False
            ComboBoxFiltraggio2.Enabled = False
            ComboBoxComportamentoGuasto2.Enabled = False
            ComboBoxComportamentoGuasto2.SelectedIndex = 0
            ComboBoxReiezioneFreqRete2.Enabled = False
            ComboBoxReiezioneFreqRete2.SelectedIndex = 0
            NumericUpDownForzaturaVal2.Value = 850
            LedFail2 = 1
        Else
            If ComboBoxComportamentoGuasto2.SelectedIndex = 0 Then
                LabelValoreRestituito2.Visible = True
                NumericUpDownForzaturaVal2.Visible = True
                ComboBoxUnitaMisura2.Enabled = True
                ComboBoxCompensazioneTerzoFilo2.Enabled = True
                ComboBoxFiltraggio2.Enabled = True
                ComboBoxComportamentoGuasto2.Enabled = True
                ComboBoxReiezioneFreqRete2.Enabled = True
                LedFail2 = 0
            Else
                LabelValoreRestituito2.Visible = False
                NumericUpDownForzaturaVal2.Visible = False
                ComboBoxUnitaMisura2.Enabled = True
                ComboBoxCompensazioneTerzoFilo2.Enabled = True
                ComboBoxFiltraggio2.Enabled = True
                ComboBoxComportamentoGuasto2.Enabled = True
                ComboBoxReiezioneFreqRete2.Enabled = True
                LedFail2 = 0
            End If
        End If


        If ComboBoxTipo3.SelectedIndex = 0 Then 'INGRESSO DISABILITATO
            LabelValoreRestituito3.Visible = False
            NumericUpDownForzaturaVal3.Visible = False

            ComboBoxUnitaMisura3.Enabled = False
            ComboBoxCompensazioneTerzoFilo3.Enabled = False
            ComboBoxFiltraggio3.Enabled = False
            ComboBoxComportamentoGuasto3.Enabled = False
            ComboBoxComportamentoGuasto3.SelectedIndex = 0
            ComboBoxReiezioneFreqRete3.Enabled = False
            ComboBoxReiezioneFreqRete3.SelectedIndex = 0
            NumericUpDownForzaturaVal3.Value = 850
            LedFail3 = 1
        Else
            If ComboBoxComportamentoGuasto3.SelectedIndex = 0 Then
                LabelValoreRestituito3.Visible = True
                NumericUpDownForzaturaVal3.Visible = True
                ComboBoxUnitaMisura3.Enabled = True
                ComboBoxCompensazioneTerzoFilo3.Enabled = True
                ComboBoxFiltraggio3.Enabled = True
                ComboBoxComportamentoGuasto3.Enabled = True
                ComboBoxReiezioneFreqRete3.Enabled = True
                LedFail3 = 0
            Else
                LabelValoreRestituito3.Visible = False
                NumericUpDownForzaturaVal3.Visible = False
                ComboBoxUnitaMisura3.Enabled = True
                ComboBoxCompensazioneTerzoFilo3.Enabled = True
                ComboBoxFiltraggio3.Enabled = True
                ComboBoxComportamentoGuasto3.Enabled = True
                ComboBoxReiezioneFreqRete3.Enabled = True
                LedFail3 = 0
            End If
        End If


        If ComboBoxTipo4.SelectedIndex = 0 Then 'INGRESSO DISABILITATO
            LabelValoreRestituito4.Visible = False
            NumericUpDownForzaturaVal4.Visible = False

            ComboBoxUnitaMisura4.Enabled = False
            ComboBoxCompensazioneTerzoFilo4.Enabled = False
            ComboBoxFiltraggio4.Enabled = False
            ComboBoxComportamentoGuasto4.Enabled = False
            ComboBoxComportamentoGuasto4.SelectedIndex = 0
            ComboBoxReiezioneFreqRete4.Enabled = False
            ComboBoxReiezioneFreqRete4.SelectedIndex = 0
            NumericUpDownForzaturaVal4.Value = 850
            LedFail4 = 1
        Else
            If ComboBoxComportamentoGuasto4.SelectedIndex = 0 Then
                LabelValoreRestituito4.Visible = True
                NumericUpDownForzaturaVal4.Visible = True
                ComboBoxUnitaMisura4.Enabled = True
                ComboBoxCompensazioneTerzoFilo4.Enabled = True
                ComboBoxFiltraggio4.Enabled = True
                ComboBoxComportamentoGuasto4.Enabled = True
                ComboBoxReiezioneFreqRete4.Enabled = True
                LedFail4 = 0
            Else
                LabelValoreRestituito4.Visible = False
                NumericUpDownForzaturaVal4.Visible = False
                ComboBoxUnitaMisura4.Enabled = True
                ComboBoxCompensazioneTerzoFilo4.Enabled = True
                ComboBoxFiltraggio4.Enabled = True
                ComboBoxComportamentoGuasto4.Enabled = True
                ComboBoxReiezioneFreqRete4.Enabled = True
                LedFail4 = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' The protocol settings group can be edited only when cmbMBon is past its first entry.
    ''' </summary>
    Private Sub stato12()
        If cmbMBon.SelectedIndex = 0 Then
            DratefenGroupBoxProtocol.Enabled = False
        Else
            DratefenGroupBoxProtocol.Enabled = True
        End If
    End Sub

    Private Sub showStatoConnesso()
        txtStato.Text = My.Resources.StConnesso
        ' fw holds the last release read by check_fw_rel, so this must follow a successful
        ' firmware probe.
        txtStato.Text += String.Format("{0}", fw)
    End Sub

    Private Sub showStatoDisconnesso()
        txtStato.Text = My.Resources.StNonConnesso
    End Sub

    ''' <summary>
    ''' Swaps the single attached page for tabs(stato); stato must be a valid index into tabs, and
    ''' exactly one page must be attached.
    ''' </summary>
    Private Sub nuovaTab()
        TabControl1.TabPages.RemoveAt(0)
        TabControl1.TabPages.Add(tabs(stato))
        TabControl1.TabPages(0).Text = ""
    End Sub

    ''' <summary>
    ''' Lists the serial ports in reverse sorted order and probes each one at 2400 baud, no parity,
    ''' address 1. The loop stops at the first port that answers, but every path returns False and
    ''' leaves the status as not connected.
    ''' </summary>
    Private Function ricercaOffline() As Boolean
        Dim coms() As String = mCom.Get_Serial()
        ' The sort is by string, so "COM10" sorts before "COM2"; after the reverse, the probe
        ' order goes from the highest string down.
        Array.Sort(coms)
        Array.Reverse(coms)

        If (coms.Length > 0) Then
            cmbModbusCom.Items.Clear()
            cmbModbusCom.Items.AddRange(coms)
            cmbModbusCom.SelectedIndex = 0
            'prova a connettersi a tutte le com, fermandosi alla 1° trovata
            For i = 0 To coms.Length - 1
                ' A port that answers stays open, because checkConnected closes it only when the
                ' probe fails.
                If (checkConnected(coms(i), 2400, 0, 1)) Then
                    txtStato.Text = My.Resources.StNonConnesso
                    Return False
                End If
            Next
        End If
        txtStato.Text = My.Resources.StNonConnesso
        Return False
    End Function

    ''' <summary>
    ''' Starts the automatic search on page 2 with both navigation buttons disabled. The search
    ''' itself runs in Timer3_Tick, one probe per tick, over ports, ra_values entries and address
    ''' ranges.
    ''' </summary>
    Private Sub btnRicercaAut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicercaAut.Click
        stato = 2
        nuovaTab()
        setOffline(False)
        btnIndietro.Enabled = False
        btnAvanti.Enabled = False

        pBarRicercaAut.Value = 0
        ricautAddr = 1
        ricautBaud = 0
        ricautParity = 0

        ' Uses the same descending order as the manual list, so ricautIndCom later selects the
        ' same entry in cmbModbusCom.
        ricautComs = mCom.Get_Serial()
        Array.Sort(ricautComs)
        Array.Reverse(ricautComs)

        If (ricautComs.Length > 0) Then
            ricautIndCom = 0

            ra_index = 0
            ra_newAddr = False

            Dim valoriTotali As Integer = 0
            ' Each entry is read as "baudIndex,parity,min-max"; the first two fields are skipped
            ' and the range size is added. For entries "0,0,1-10" and "1,2,1-5" the sum is 10 + 5
            ' = 15, and with two ports ra_total becomes 30.
            For i = 0 To ra_values.Length() - 1
                Dim s As String = ra_values(i)

                s = s.Substring(s.IndexOf(",") + 1) 'baud index
                s = s.Substring(s.IndexOf(",") + 1) 'parity

                Dim addr_min As String = s.Substring(0, s.IndexOf("-"))
                Dim addr_max As String = s.Substring(s.IndexOf("-") + 1)
                valoriTotali += CInt(addr_max) - CInt(addr_min) + 1
            Next

            ' ra_tent starts at 1 so the progress bar reaches 100 on the last attempt.
            ra_total = ricautComs.Length * valoriTotali
            ra_tent = 1

            ' With no ports found, the search never starts and the wizard falls back to state 1.
            Timer3.Start()
        Else
            stato = 1
            txtStato.Text = My.Resources.StNonConnesso
            nuovaTab()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Hands the tick on to Timer2_action.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        Timer2_action()
    End Sub

    ''' <summary>
    ''' Probes one port setting by reading holding register 0 at the given address. Parity index 0
    ''' maps to none, 2 to even and any other value to odd. On success the port stays open; on a
    ''' wrong reply or an exception it is closed and False is returned, so callers never see the
    ''' exception.
    ''' </summary>
    Private Function checkConnected(ByVal com As String, ByVal baud As Integer, ByVal p As Integer, ByVal addr As Integer) As Boolean
        Try
            ' mCom is shared by every probe, so any port left open by an earlier attempt must be
            ' closed before opening another.
            If mCom.Serial_isOpen() Then
                mCom.Serial_Close()
            End If

            Dim par As Parity
            If p = 0 Then
                par = Parity.None
            ElseIf p = 2 Then
                par = Parity.Even
            Else
                par = Parity.Odd
            End If
            mCom.Serial_Open(com, baud, par, 8, StopBits.One, 100, Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            ' One retry with a 300 timeout keeps each automatic-search tick short.
            mRtu.nRetry = 1
            mRtu.Timeout = 300
            mRtu.Address = addr

            Dim res As Integer() = mRtu.Read_Holding_Registers(0, 1)

            ' The division is floating, so the test holds when the register equals 27 × 256 =
            ' 6912.
            If (res.Length = 1) AndAlso ((res(0) / 256) = 27) Then
                Return True
            Else
                mCom.Serial_Close()
                Return False
            End If
        Catch ex As Exception
            If mCom.Serial_isOpen() Then
                mCom.Serial_Close()
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads holding register 1 as the firmware release and accepts it only when it is at least
    ''' 1128. The port is reopened with the given settings and is closed again on every return path,
    ''' so the caller gets no open port back.
    ''' </summary>
    Private Function check_fw_rel(ByVal com As String, ByVal baud As Integer, ByVal p As Integer, ByVal addr As Integer) As Boolean

        Try
            If mCom.Serial_isOpen() Then
                mCom.Serial_Close()
            End If

            Dim par As Parity
            If p = 0 Then
                par = Parity.None
            ElseIf p = 2 Then
                par = Parity.Even
            Else
                par = Parity.Odd
            End If
            mCom.Serial_Open(com, baud, par, 8, StopBits.One, 100, Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            ' More retries and a longer timeout than in checkConnected, because this read runs
            ' only after the device has already answered.
            mRtu.nRetry = 3
            mRtu.Timeout = 800
            mRtu.Address = addr

            Dim res As Integer() = mRtu.Read_Holding_Registers(1, 1)

            If (res.Length = 1) Then
                ' fw is updated before the threshold check, so a refused release still replaces
                ' the earlier value.
                fw = res(0)
                ' Releases below 1128 are refused. Both outcomes close the port, and a reply of
                ' any other length falls through to False, which closes it too.
                If res(0) < 1128 Then
                    mCom.Serial_Close()
                    Return False
                End If

                mCom.Serial_Close()
                Return True
            End If
        Catch ex As Exception
            If mCom.Serial_isOpen() Then
                mCom.Serial_Close()
            End If
            Return False
        End Try
        ' Reached only when the reply does not hold exactly one register.
        mCom.Serial_Close()
        Return False
    End Function

    ''' <summary>
    ''' Moves back along the states. From 6 it returns to 12 and refreshes the protocol group; 12
    ''' goes to 13, 13 to 5, 7, 8 and 11 to 1, 9 to 8, 10 to 7 and 17 to 9. Any state not listed
    ''' keeps its value, and the current page is attached again.
    ''' </summary>
    Private Sub btnIndietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIndietro.Click
        If stato = 0 Then 'FINESTRA DI INTRODUZIONE Su
            stato = 0
            btnIndietro.Enabled = False
            btnAvanti.Enabled = True
        ElseIf stato = 1 Then 'FINESTRA DI SELEZIONE DELLA DIRECTORY
            stato = 0
            btnIndietro.Enabled = False
            btnAvanti.Enabled = True
            txtStato.Text = My.Resources.StNonConnesso
        ElseIf stato = 3 Then 'FINESTRA STANDARD O AVANZATO
            stato = 1
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            txtStato.Text = My.Resources.StNonConnesso
        ElseIf stato = 4 Then 'FINESTRA MODALITA --> Va alla FINESTRA DELLE STANDARD O AVVANZATO
            stato = 3
            AbilitaVisualizzazioneValorePredefinito()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 5 Then ' FINESTRA LIMITAZIONI --> Va alla finestra della modalita
            stato = 4
            AbilitaVisualizzazioneValorePredefinito()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 6 Then ' TORNA ALLA FINESTRA DEL PROTOCOLLO
            stato = 12
            stato12()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 7 Then
            stato = 1
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
            txtStato.Text = My.Resources.StNonConnesso
        ElseIf stato = 8 Then
            stato = 1
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            txtStato.Text = My.Resources.StNonConnesso
        ElseIf stato = 9 Then
            stato = 8
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
        ElseIf stato = 10 Then
            ' Leaving page 10 stops every timer this form drives, so no tick can change the page
            ' after the user has gone back.
            stato = 7
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            Timer2.Stop()
            Timer3.Stop()
            Timer4.Stop()
        ElseIf stato = 11 Then
            stato = 1
            btnIndietro.Enabled = True
            btnAvanti.Enabled = False
            Timer2.Stop()
        ElseIf stato = 12 Then
            stato = 13
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 13 Then
            stato = 5
            AbilitaVisualizzazioneValorePredefinito()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 14 Then
            stato = 13
            AbilitaVisualizzazioneValorePredefinito()
            btnIndietro.Enabled = True
            btnAvanti.Enabled = True
        ElseIf stato = 17 Then
            stato = 9
            btnAvanti.Enabled = False
            btnIndietro.Enabled = True
        End If
        ' Runs in every case, so even an unchanged state rebuilds the visible page.
        nuovaTab()
    End Sub

    ''' <summary>
    ''' Goes straight to page 7 without any serial probe and marks the session offline.
    ''' </summary>
    Private Sub btnOffline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOffline.Click
        stato = 7
        nuovaTab()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = False
        setOffline(True)
    End Sub

    ''' <summary>
    ''' Stores the mode in offline; offline mode disables the test, load and config-send buttons,
    ''' while btnSendStrum stays enabled in both modes.
    ''' </summary>
    Private Sub setOffline(ByVal b As Boolean)
        offline = b
        If b Then 'da online a offline
            btnTestCfg.Enabled = False
            btnLoadStrum.Enabled = False
            btnSendStrum.Enabled = True
            Btn_InviaCfg.Enabled = False
        Else      'da offline a online
            Btn_InviaCfg.Enabled = True
            btnTestCfg.Enabled = True
            btnLoadStrum.Enabled = True
            btnSendStrum.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Makes one probe per tick. The timer is stopped first, so a slow serial read or a modal
    ''' message cannot let another tick run before this one ends. It is restarted only at the end,
    ''' when the search is still going.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Stop()

        ' For ra_total = 4, ticks show 25, 50, 75 and 100.
        pBarRicercaAut.Value = CInt((ra_tent * 100) / ra_total)
        ra_tent += 1

        Dim s As String = ra_values(ra_index)

        ' The first field is both the baud combo index and the source of the rate text, which is
        ' the part of the combo item before the first space.
        Dim baud As String = s.Substring(0, s.IndexOf(","))
        Dim index As Integer = Integer.Parse(baud)

        s = s.Substring(s.IndexOf(",") + 1)
        baud = CType(cmbModbusBaud.Items(Integer.Parse(baud)), String)
        baud = baud.Substring(0, baud.IndexOf(" "))

        Dim parity As String = s.Substring(0, s.IndexOf(","))
        s = s.Substring(s.IndexOf(",") + 1)

        Dim addr_min As String = s.Substring(0, s.IndexOf("-"))
        Dim addr_max As String = s.Substring(s.IndexOf("-") + 1)

        ' The address range is loaded from the entry only when moving to a new entry; otherwise
        ' ra_addr carries on from the last tick.
        If ra_newAddr = False Then
            ra_addr = CInt(addr_min)
            ra_addr_max = CInt(addr_max)
            ra_newAddr = True
        End If

        ' Probe order is address first, then entry, then port. With ports COM2 and COM1 and a
        ' single entry "0,0,1-2", the ticks try COM2 at addresses 1 and 2, then COM1 at addresses
        ' 1 and 2, and then report not found.
        If (checkConnected(ricautComs(ricautIndCom), CInt(baud), CInt(parity), ra_addr)) Then
            If (check_fw_rel(ricautComs(ricautIndCom), CInt(baud), CInt(parity), ra_addr)) Then
                Timer2.Stop()

                ' The combos are filled so that the manual settings match what was found, and the
                ' same port list order keeps ricautIndCom valid as an index.
                cmbModbusCom.Items.Clear()
                cmbModbusCom.Items.AddRange(ricautComs)
                cmbModbusCom.SelectedIndex = ricautIndCom
                cmbModbusBaud.SelectedIndex = index
                cmbModbusParity.SelectedIndex = CInt(parity)
                numModbusAddr.Value = ra_addr

                stato = 7
                btnIndietro.Enabled = True
                btnAvanti.Enabled = True
                nuovaTab()
                visualizzaMsg(My.Resources.ConnessoaZ + " : " + cmbModbusCom.SelectedItem + " Addr : " + String.Format("{0}", numModbusAddr.Value) + " Baud : " + baud + " Parity : " + cmbModbusParity.SelectedItem)
                showStatoConnesso()
                Return
            Else
                ' A device that answers but has a refused release ends the whole search rather
                ' than trying further addresses.
                visualizzaMsg(My.Resources.FwError)
                txtStato.Text = My.Resources.StNonConnesso
                stato = 1
                nuovaTab()
                btnIndietro.Enabled = True
                btnAvanti.Enabled = False
                Return
            End If
        Else
            'cerca di connettersi...
            ra_addr += 1
            ' Past the end of the range, the next entry is tried; ra_newAddr is cleared so that
            ' entry's range is loaded on the next tick.
            If ra_addr > ra_addr_max Then
                'ok, cambia baud&parita'
                ra_index += 1

                ' After the last entry, the next port starts again from entry 0.
                If ra_index = ra_values.Length Then
                    'tutti i baud&parita' controllati, prova la prossima com
                    ricautIndCom += 1

                    ' Once every port has been tried, the search ends without restarting the
                    ' timer.
                    If ricautIndCom = ricautComs.Length Then
                        visualizzaMsg(My.Resources.NonTrovatoZ)
                        txtStato.Text = My.Resources.StNonConnesso
                        stato = 1
                        nuovaTab()
                        btnIndietro.Enabled = True
                        btnAvanti.Enabled = False
                        Return
                    Else
                        ra_index = 0
                    End If
                End If

                ra_newAddr = False
            End If
        End If

        ' Reached only while the search goes on; every success or end path returns before this
        ' point.
        Timer3.Start()
    End Sub

    ''' <summary>
    ''' Opens page 3 for a new configuration; the input controls are refreshed and the default
    ''' configuration is loaded before the page is attached, so it appears with those values.
    ''' </summary>
    Private Sub btnNuovaCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovaCfg.Click
        stato = 3

        AbilitaVisualizzazioneValorePredefinito()
        btnIndietro.Enabled = True
        btnAvanti.Enabled = True

        loadCfgDefFromFile()
        nuovaTab()
    End Sub
#End Region
End Class
