' A partial wizard form that moves between steps by setting the integer stato and calling
' nuovaTab, with each handler also choosing which of btnIndietro and btnAvanti stay enabled. The
' constructor builds the INI settings path and applies the stored language before
' InitializeComponent, and that path is then used for the work folder, the update source and help
' keywords. Timer2 keeps cmbModbusCom filled with the serial ports from mCom. The two send
' handlers first check the offline flag through ricercaOffline, then call sendModbus with a
' progress bar that is shown only during the call. Update checking reads an XML file named in the
' INI and compares its version with the running assembly.
Imports System.IO
Imports System.IO.Ports
Imports System.Xml
Imports System.Globalization
Imports System.Threading

Partial Public Class Procedura_guidata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serial helper whose Get_Serial result fills the port list in Timer2_action.
    ''' </summary>
    Private mCom As New Controlli.clsSeriale
    Private mRtu As New Controlli.clsModbus

    Private tabs As System.Windows.Forms.TabPage() = New System.Windows.Forms.TabPage() {}
    ''' <summary>
    ''' Current wizard step; the handlers here set it to 1, 2, 6, 7, 8, 11 or 17 before nuovaTab,
    ''' and showHelp uses its decimal text as the INI key for the help keyword.
    ''' </summary>
    Private stato As Integer = 0

    ''' <summary>
    ''' INI section name for the device configuration; the key strings below come in sets of four,
    ''' one per input channel.
    ''' </summary>
    Dim sezMain As String = "CONFIGURATION"

    Dim KeyInputType1 As String = "INPUT1 TYPE"
    Dim KeyInputType2 As String = "INPUT2 TYPE"
    Dim KeyInputType3 As String = "INPUT3 TYPE"
    Dim KeyInputType4 As String = "INPUT4 TYPE"

    Dim KeyUnit1 As String = "MEASURE UNIT INPUT1"
    Dim KeyUnit2 As String = "MEASURE UNIT INPUT2"
    Dim KeyUnit3 As String = "MEASURE UNIT INPUT3"
    Dim KeyUnit4 As String = "MEASURE UNIT INPUT4"

    Dim KeyThirdWireCompensation1 As String = "THIRD WIRE COMPENSATION INPUT1"
    Dim KeyThirdWireCompensation2 As String = "THIRD WIRE COMPENSATION INPUT2"
    Dim KeyThirdWireCompensation3 As String = "THIRD WIRE COMPENSATION INPUT3"
    Dim KeyThirdWireCompensation4 As String = "THIRD WIRE COMPENSATION INPUT4"

    Dim KeyFrequency1 As String = "FREQUENCY INPUT1"
    Dim KeyFrequency2 As String = "FREQUENCY INPUT2"
    Dim KeyFrequency3 As String = "FREQUENCY INPUT3"
    Dim KeyFrequency4 As String = "FREQUENCY INPUT4"

    Dim KeyFilter1 As String = "FILTER TYPE INPUT1"
    Dim KeyFilter2 As String = "FILTER TYPE INPUT2"
    Dim KeyFilter3 As String = "FILTER TYPE INPUT3"
    Dim KeyFilter4 As String = "FILTER TYPE INPUT4"

    Dim KeyFailLed1 As String = "LED FAIL INPUT1"
    Dim KeyFailLed2 As String = "LED FAIL INPUT2"
    Dim KeyFailLed3 As String = "LED FAIL INPUT3"
    Dim KeyFailLed4 As String = "LED FAIL INPUT4"

    Dim KeyFailAction1 As String = "FAIL ACTION INPUT1"
    Dim KeyFailAction2 As String = "FAIL ACTION INPUT2"
    Dim KeyFailAction3 As String = "FAIL ACTION INPUT3"
    Dim KeyFailAction4 As String = "FAIL ACTION INPUT4"

    Dim KeyFailVault1 As String = "FAIL VAULT INPUT1"
    Dim KeyFailVault2 As String = "FAIL VAULT INPUT2"
    Dim KeyFailVault3 As String = "FAIL VAULT INPUT3"
    Dim KeyFailVault4 As String = "FAIL VAULT INPUT4"

    Dim keyModConfiguration As String = "CAN CONFIGURATION"
    Dim keyModAddr As String = "CAN ADDRESS"
    Dim keyModBaud As String = "CAN BAUD"

    Dim VALIs As Integer() = New Integer() {}
    Dim dimVALIS As Integer = 0

    Dim wkdir As String = ""

    Dim LedFail1 As Integer = 0
    Dim LedFail2 As Integer = 0
    Dim LedFail3 As Integer = 0
    Dim LedFail4 As Integer = 0

    Private ra_values As String() = New String() {"0,0,1-2"}
    Private ra_index As Integer = 0
    Private ra_addr As Integer = 0
    Private ra_addr_max As Integer = 0
    Private ra_total As Integer = 0
    Private ra_tent As Integer = 0
    Private ra_newAddr As Boolean = True

    ''' <summary>
    ''' When True, both send handlers call ricercaOffline first and stop if it returns False;
    ''' btnRicercaMan_Click sets it back through setOffline(False).
    ''' </summary>
    Private offline As Boolean = False

    Friend WithEvents TabPage10 As DratefenTabPage = New DratefenTabPage()

    Public Sub New()

        ' The settings file lives at MyDocuments\Dratefen\EAsy_ZC_4RTD\EAsy_ZC_4RTD.ini.
        inifile = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        inifile = System.IO.Path.Combine(inifile, "Dratefen")

        inifile = System.IO.Path.Combine(inifile, "EAsy_ZC_4RTD")

        inifile = System.IO.Path.Combine(inifile, "EAsy_ZC_4RTD.ini")
        Try
            ' The culture is applied before InitializeComponent so that the designer's localized
            ' resources load in the chosen language. A name that CreateSpecificCulture rejects, or
            ' a failing INI read, lands in the Catch, which falls back to "en" (the specific
            ' culture en-US).
            cult = INI_LEGGI(inifile, sezGenerale, keyLang, "en")
            Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture(cult)
            Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture(cult)
        Catch ex As Exception
            cult = "en"
            Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture(cult)
            Thread.CurrentThread.CurrentUICulture = System.Globalization.CultureInfo.CreateSpecificCulture(cult)
        End Try

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Devi chiamare SetStyle per attivare il doppio buffer.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or _
                        ControlStyles.EnableNotifyMessage Or _
                        ControlStyles.UserPaint Or _
                        ControlStyles.OptimizedDoubleBuffer, True)

        ' Eseguire tutte le operazioni di inizializzazione al di sotto della chiamata a InitializeComponent().
        Me.UpdateStyles()

    End Sub

    Private Sub WorkDirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WorkDirToolStripMenuItem.Click
        ' The stored folder is read first so the dialog opens there; the INI is written only on
        ' OK, so Cancel keeps the stored value.
        wkdir = INI_LEGGI(inifile, sezGenerale, keyWkDir, "")
        Dim FolderBrowserDialog1 As New FolderBrowserDialog
        FolderBrowserDialog1.Description = My.Resources.WorkDir
        FolderBrowserDialog1.SelectedPath = wkdir
        If (FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            wkdir = FolderBrowserDialog1.SelectedPath
            INI_SCRIVI(inifile, sezGenerale, keyWkDir, wkdir)
        End If
    End Sub

    Private Sub btnStopRicAut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopRicAut.Click
        ' Stops the automatic search timer and returns to step 1 with both navigation buttons
        ' disabled, so only page controls can move on.
        Timer3.Stop() ' stop the timer

        stato = 1
        txtStato.Text = My.Resources.StNonConnesso
        nuovaTab()
        btnIndietro.Enabled = False
        btnAvanti.Enabled = False
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        showHelp()
    End Sub

    Private Sub ButtonHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHome.Click
        ' All three timers are stopped before returning to step 1, so no tick handler keeps
        ' running against a page that is no longer shown; navigation is re-enabled here, unlike
        ' btnStopRicAut_Click.
        Timer4.Stop() ' stop the timer
        Timer3.Stop() ' stop the timer
        Timer2.Stop() ' stop the timer

        stato = 1

        txtStato.Text = My.Resources.StNonConnesso
        btnAvanti.Enabled = True
        btnIndietro.Enabled = True
        nuovaTab()
    End Sub

    Private Function convertVersionDratefen(ByVal s As String) As System.Version
        ' Uses the single characters at positions 1, 2 and 3 as major, minor and build, ignoring
        ' position 0: "V254" gives 2.5.4.0. A string shorter than four characters or a non-digit
        ' character throws, and checkVersione's Catch reports it; a part of 10 or more cannot be
        ' expressed.
        Return New System.Version(CType(s.Substring(1, 1), Integer), CType(s.Substring(2, 1), Integer), CType(s.Substring(3, 1), Integer), 0)
    End Function

    Private Sub checkVersione()
        Dim ver As System.Version = Nothing
        Dim url As String = ""
        Dim xmlr As XmlTextReader = Nothing
        Try
            Dim path As String = INI_LEGGI(inifile, sezGenerale, keyUpdate, "")
            ' The XML source path comes from the INI; with XmlResolver set to Nothing, external
            ' resources the document refers to are not fetched.
            xmlr = New XmlTextReader(path)
            xmlr.XmlResolver = Nothing
            xmlr.MoveToContent()
            Dim element As String = ""
            ' Elements are read only when the root element's name equals the name stored in the
            ' INI; otherwise ver stays Nothing and url stays empty.
            If xmlr.NodeType = XmlNodeType.Element And xmlr.Name = INI_LEGGI(inifile, sezGenerale, keyUpdateName, "") Then
                ' element remembers the most recently opened element, so each text node is
                ' assigned to version or url by its enclosing tag; a later occurrence overwrites
                ' an earlier one.
                Do While (xmlr.Read())
                    If xmlr.NodeType = XmlNodeType.Element Then
                        element = xmlr.Name
                    Else
                        If xmlr.NodeType = XmlNodeType.Text And xmlr.HasValue Then
                            If element = "version" Then
                                ver = convertVersionDratefen(xmlr.Value)
                            ElseIf element = "url" Then
                                url = xmlr.Value
                            End If
                        End If
                    End If
                Loop
            End If
            xmlr.Close()
            Dim vers As System.Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
            ' Version.CompareTo(Nothing) returns 1, so a file with no version element reports the
            ' program as up to date instead of offering a download.
            If vers.CompareTo(ver) < 0 Then
                If visualizzaConfermaMsg(My.Resources.nuovaVersione) Then
                    ' The URL is opened with the system's default handler; an empty url throws,
                    ' and the Catch shows the update error message.
                    Process.Start(url)
                End If
            Else
                visualizzaMsg(My.Resources.versioneAggiornata)
            End If
        Catch ex As Exception
            ' A file that fails partway is closed here as well.
            If xmlr IsNot Nothing Then xmlr.Close()
            visualizzaMsgErrore(My.Resources.Aggiornamento, ex)
        End Try
    End Sub

    ''' <summary>
    ''' With Modbus off (index 0) the ten address switch labels and pictures are hidden and
    ''' LabelBaud/LabelAddr are shown; any other index does the reverse.
    ''' </summary>
    Private Sub stato6()
        If cmbMBon.SelectedIndex = 0 Then
            labelSwitchAddr1.Visible = False
            labelSwitchAddr2.Visible = False
            labelSwitchAddr3.Visible = False
            labelSwitchAddr4.Visible = False
            labelSwitchAddr5.Visible = False
            labelSwitchAddr6.Visible = False
            labelSwitchAddr7.Visible = False
            labelSwitchAddr8.Visible = False
            labelSwitchAddr9.Visible = False
            labelSwitchAddr10.Visible = False
            picSwitchAddr1.Visible = False
            picSwitchAddr2.Visible = False
            picSwitchAddr3.Visible = False
            picSwitchAddr4.Visible = False
            picSwitchAddr5.Visible = False
            picSwitchAddr6.Visible = False
            picSwitchAddr7.Visible = False
            picSwitchAddr8.Visible = False
            picSwitchAddr9.Visible = False
            picSwitchAddr10.Visible = False
            LabelBaud.Visible = True
            LabelAddr.Visible = True
        Else
            labelSwitchAddr1.Visible = True
            labelSwitchAddr2.Visible = True
            labelSwitchAddr3.Visible = True
            labelSwitchAddr4.Visible = True
            labelSwitchAddr5.Visible = True
            labelSwitchAddr6.Visible = True
            labelSwitchAddr7.Visible = True
            labelSwitchAddr8.Visible = True
            labelSwitchAddr9.Visible = True
            labelSwitchAddr10.Visible = True
            picSwitchAddr1.Visible = True
            picSwitchAddr2.Visible = True
            picSwitchAddr3.Visible = True
            picSwitchAddr4.Visible = True
            picSwitchAddr5.Visible = True
            picSwitchAddr6.Visible = True
            picSwitchAddr7.Visible = True
            picSwitchAddr8.Visible = True
            picSwitchAddr9.Visible = True
            picSwitchAddr10.Visible = True
            LabelBaud.Visible = False
            LabelAddr.Visible = False
        End If
    End Sub

    Private Sub showHelp()
        ' The help file is looked up next to the executable, not in the work folder.
        Dim pathfile As String = Path.Combine(System.IO.Path.GetDirectoryName(Application.ExecutablePath), My.Resources.HelpFile)

        Dim key As String
        Try
            ' The section is sezHelp plus the culture name and the key is the step number; for
            ' example step 11 with culture "en" reads key "11" in section sezHelp & "en". Any
            ' failure opens the help file without a keyword.
            key = INI_LEGGI(inifile, sezHelp + cult, String.Format("{0}", stato), "")
            Help.ShowHelp(Me, pathfile, HelpNavigator.KeywordIndex, key)
        Catch ex As Exception
            Help.ShowHelp(Me, pathfile)
        End Try
    End Sub

    Private Sub Timer2_action()
        Try
            ' The previous index is kept so the selection survives the refresh; it restores a
            ' position, not a port name, so a changed list can select a different port.
            Dim index = cmbModbusCom.SelectedIndex
            Dim vCOM As String() = mCom.Get_Serial()
            ' Sorting then reversing gives descending text order: COM1, COM3 and COM10 sort to
            ' COM1, COM10, COM3 and end up as COM3, COM10, COM1.
            Array.Sort(vCOM)
            Array.Reverse(vCOM)

            cmbModbusCom.Items.Clear()
            For i As Integer = 0 To vCOM.Length - 1
                cmbModbusCom.Items.Add(vCOM(i))
            Next
            If vCOM.Length > 0 Then
                ' If the list shrank below the saved index, this assignment throws and the empty
                ' Catch leaves the list with no selection; a saved -1 simply keeps nothing
                ' selected.
                cmbModbusCom.SelectedIndex = index
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Re-running the refresh on every tick lets ports that appear or disappear after the page
    ''' opens show up in the list.
    ''' </summary>
    Private Sub Timer2_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2_action()
    End Sub

    Private Sub btnModCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModCfg.Click
        ' Step 8 is reached from the menu with only Back available; step 7 below is the
        ' configuration menu it returns to.
        stato = 8
        btnAvanti.Enabled = False
        btnIndietro.Enabled = True
        nuovaTab()
    End Sub

    Private Sub ButtonTornaMenuCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTornaMenuCfg.Click
        stato = 7
        btnAvanti.Enabled = False
        btnIndietro.Enabled = True
        nuovaTab()
    End Sub

    Private Sub LinguaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinguaToolStripMenuItem1.Click
        cambiaLingua(True)
    End Sub

    Private Sub ControllaAggiornamentoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControllaAggiornamentoToolStripMenuItem1.Click
        checkVersione()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub btnRicercaMan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRicercaMan.Click
        ' Manual search starts at step 11 with parity index 0 and baud index 4, fills the port
        ' list at once and then keeps refreshing it through Timer2.
        stato = 11

        nuovaTab()

        btnIndietro.Enabled = True
        btnAvanti.Enabled = True

        cmbModbusParity.SelectedIndex = 0
        cmbModbusBaud.SelectedIndex = 4

        Timer2_action()
        Timer2.Start()

        setOffline(False)
    End Sub

    Private Sub btn_sendClone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sendClone.Click
        If offline Then
            If Not ricercaOffline() Then
                visualizzaMsg(My.Resources.impostaAddrModbus1)
                Exit Sub
            End If
        End If
        ' Setting index 1 raises cmbMBon_SelectedIndexChanged when the index changes, which
        ' enables DratefenGroupBoxProtocol; the target address is copied into
        ' NumericUpDownModbusNewAddr before sendModbus is called.
        cmbMBon.SelectedIndex = 1
        NumericUpDownModbusNewAddr.Value = numAddrSendMult.Value
        pBarMult.Value = 0
        pBarMult.Visible = True

        ' pBarMult is shown only during the call and reset afterwards, whatever the outcome.
        Dim inviato As Boolean = sendModbus(pBarMult, True)

        pBarMult.Value = 0
        pBarMult.Visible = False

        If Not inviato Then
            ' A failed send goes to step 2 with baud index 6, unlike manual search, which uses
            ' index 4, and restarts port refreshing.
            stato = 2
            txtStato.Text = My.Resources.StNonConnesso
            nuovaTab()

            btnIndietro.Enabled = True
            btnAvanti.Enabled = True

            cmbModbusParity.SelectedIndex = 0
            cmbModbusBaud.SelectedIndex = 6

            Timer2_action()
            Timer2.Start()
        End If
    End Sub

    Private Sub btnSendMultipleStrum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendMultipleStrum.Click
        stato = 17
        nuovaTab()

        btnIndietro.Enabled = True
        btnAvanti.Enabled = False
    End Sub

    ''' <summary>
    ''' Index 0 means Modbus off and disables the protocol group; every other index enables it.
    ''' </summary>
    Private Sub cmbMBon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMBon.SelectedIndexChanged
        If cmbMBon.SelectedIndex = 0 Then ''modbus off
            DratefenGroupBoxProtocol.Enabled = False
        Else
            DratefenGroupBoxProtocol.Enabled = True
        End If
    End Sub

    Private Sub Btn_InviaCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_InviaCfg.Click
        If offline Then
            If Not ricercaOffline() Then
                ' When ricercaOffline fails, the wizard falls back to step 6 and gives parity and
                ' baud a default only when nothing is selected, so a user's earlier choice is
                ' kept.
                stato = 6
                nuovaTab()

                btnIndietro.Enabled = True
                btnAvanti.Enabled = False


                If cmbModbusParity.SelectedIndex = -1 Then
                    cmbModbusParity.SelectedIndex = 0
                End If
                If cmbModbusBaud.SelectedIndex = -1 Then
                    cmbModbusBaud.SelectedIndex = 0
                End If


                Timer2_action()
                Timer2.Start()
                Exit Sub
            End If
        End If
        pBar1.Value = 0
        pBar1.Visible = True
        ' The result of sendModbus is not checked here; the progress bar is hidden whether or not
        ' the send succeeded.
        sendModbus(pBar1, True)
        pBar1.Value = 0
        pBar1.Visible = False
    End Sub

    ''' <summary>
    ''' Turns a negative 16-bit value into its unsigned register form: -1 gives 65535 and -32768
    ''' gives 32768. Non-negative values pass through unchanged, including those above 65535, and
    ''' values below -65536 stay negative.
    ''' </summary>
    Private Function Int32_To_UnsignedShort(ByVal val As Integer) As Integer
        If val < 0 Then
            Return 65536 + val
        Else
            Return val
        End If
    End Function

    ''' <summary>
    ''' Every type and fault-behaviour combo on the four inputs runs the same refresh, so one change
    ''' re-evaluates all channels.
    ''' </summary>
    Private Sub ComboBoxTipo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTipo1.SelectedIndexChanged
        AbilitaVisualizzazioneValorePredefinito()
    End Sub

    Private Sub ComboBoxTipo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTipo2.SelectedIndexChanged
        AbilitaVisualizzazioneValorePredefinito()
    End Sub

    Private Sub ComboBoxTipo3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTipo3.SelectedIndexChanged
        AbilitaVisualizzazioneValorePredefinito()
    End Sub

    Private Sub ComboBoxTipo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxTipo4.SelectedIndexChanged
        AbilitaVisualizzazioneValorePredefinito()
    End Sub

    Private Sub ComboBoxComportamentoGuasto1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxComportamentoGuasto1.SelectedIndexChanged
        AbilitaVisualizzazioneValorePredefinito()
    End Sub

    Private Sub ComboBoxComportamentoGuasto2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxComportamentoGuasto2.SelectedIndexChanged
        AbilitaVisualizzazioneValorePredefinito()
    End Sub

    Private Sub ComboBoxComportamentoGuasto3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxComportamentoGuasto3.SelectedIndexChanged
        AbilitaVisualizzazioneValorePredefinito()
    End Sub

    Private Sub ComboBoxComportamentoGuasto4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxComportamentoGuasto4.SelectedIndexChanged
        AbilitaVisualizzazioneValorePredefinito()
    End Sub

    Private Sub RitardoBloccante()
        ' Blocks the calling thread for 500 ms; on the UI thread the form does not repaint or
        ' respond during that time.
        Thread.Sleep(500)
    End Sub

    Private Sub TabPage35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage35.Click

    End Sub

    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
        showHelp()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer's components container is disposed only on an explicit Dispose, not during
        ' finalization, before the base form releases its own resources.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
