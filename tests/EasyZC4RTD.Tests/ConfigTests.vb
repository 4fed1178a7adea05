Imports R = EasyZC4RTD.My.Resources

''' <summary>J6 new configuration, J7 save and J8 load.</summary>
Public Class ConfigTests
    ''' <summary>
    ''' Each test class instance gets its own folder under the temp path, named with a new GUID, so
    ''' a.zc4rtd and b.zc4rtd never collide with other runs or earlier leftovers.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "easyzc4rtd-config-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' xUnit builds a new instance for every Fact, so the folder exists before any test writes its
    ''' file into it.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(folder)
    End Sub

    ''' <summary>Offline, New configuration: the defaults, on the first channel page.</summary>
    Private Sub NewConfiguration(ByVal ui As Ui)
        ui.Click(ui.Form.btnAvanti)
        ui.Click(ui.Form.btnOffline)
        ui.Click(ui.Form.btnNuovaCfg)
        ' Checking the page here means every caller starts its own steps from TabPage2.
        Assert.Same(ui.Form.TabPage2, ui.Page)
    End Sub

    ''' <summary>Offline, Modify configuration, Load from file, answered with cfg.</summary>
    Private Sub LoadFile(ByVal ui As Ui, ByVal cfg As String)
        ui.Click(ui.Form.btnAvanti)
        ui.Click(ui.Form.btnOffline)
        ui.Click(ui.Form.btnModCfg)
        ' The answerer is set before the click, so it is in place when btnLoadFile opens the file
        ' dialog.
        ui.OnDialog = Sub(d) Ui.AnswerFile(d, cfg)
        ui.Click(ui.Form.btnLoadFile)
    End Sub

    <Fact>
    Public Sub NewConfiguration_LoadsDefaultsAndAppliesPageRules()
        Using ui As New Ui()
            Dim f = ui.Form
            NewConfiguration(ui)
            Assert.Empty(ui.Messages)
            ' The defaults put every channel on type index 1 and channel 1's filter on index 2.
            Assert.Equal({1, 1, 1, 1}, {f.ComboBoxTipo1.SelectedIndex, f.ComboBoxTipo2.SelectedIndex, f.ComboBoxTipo3.SelectedIndex, f.ComboBoxTipo4.SelectedIndex})
            Assert.Equal(2, f.ComboBoxFiltraggio1.SelectedIndex)
            Assert.True(f.NumericUpDownForzaturaVal1.Visible)
            ' Fault behaviour index 1 is expected to hide the forced value.
            f.ComboBoxComportamentoGuasto1.SelectedIndex = 1
            Assert.False(f.NumericUpDownForzaturaVal1.Visible)
            ui.Click(f.btnAvanti)
            Assert.Same(f.TabPage3, ui.Page)
            ' Forced value and mains rejection are changed first, so the type change to index 0
            ' visibly resets them to 850 and 0.
            f.NumericUpDownForzaturaVal2.Value = 10
            f.ComboBoxReiezioneFreqRete2.SelectedIndex = 1
            f.ComboBoxTipo2.SelectedIndex = 0
            Assert.Equal(850D, f.NumericUpDownForzaturaVal2.Value)
            Assert.Equal(0, f.ComboBoxReiezioneFreqRete2.SelectedIndex)
            Assert.False(f.ComboBoxUnitaMisura2.Enabled Or f.ComboBoxFiltraggio2.Enabled Or f.ComboBoxComportamentoGuasto2.Enabled Or f.LabelValoreRestituito2.Visible)
            ' After channel 2's page the wizard goes through TabPage4, TabPage5 and TabPage9 in
            ' this order.
            For Each p In {f.TabPage4, f.TabPage5, f.TabPage9}
                ui.Click(f.btnAvanti)
                Assert.Same(p, ui.Page)
            Next
            ' With cmbMBon still on index 0 the protocol group is disabled, and TabPage26 shows
            ' the baud and address labels instead of the switch pictures.
            Assert.False(f.DratefenGroupBoxProtocol.Enabled)
            ui.Click(f.btnAvanti)
            Assert.Same(f.TabPage26, ui.Page)
            Assert.True(f.LabelBaud.Visible And f.LabelAddr.Visible)
            Assert.False(f.picSwitchAddr1.Visible Or f.labelSwitchAddr10.Visible)
            ui.Click(f.btnIndietro)
            ' Turning Modbus on is expected to enable the group and swap the labels on TabPage26
            ' for the switch pictures.
            f.cmbMBon.SelectedIndex = 1
            Assert.True(f.DratefenGroupBoxProtocol.Enabled)
            ui.Click(f.btnAvanti)
            Assert.True(f.picSwitchAddr1.Visible And f.labelSwitchAddr10.Visible)
            Assert.False(f.LabelBaud.Visible Or f.LabelAddr.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SaveThenLoad_RestoresEveryField()
        Dim cfg As String = Path.Combine(folder, "a.zc4rtd")
        Using ui As New Ui()
            Dim f = ui.Form
            NewConfiguration(ui)
            ' Each value here differs from the defaults, so the load further down can tell a
            ' restored field from a default one.
            f.ComboBoxTipo2.SelectedIndex = 0
            f.ComboBoxUnitaMisura3.SelectedIndex = 1
            f.ComboBoxComportamentoGuasto1.SelectedIndex = 1
            f.NumericUpDownForzaturaVal4.Value = -20
            f.cmbMBon.SelectedIndex = 1
            f.NumericUpDownModbusNewAddr.Value = 12
            f.ComboBoxNewBaud.SelectedIndex = 6
            For i = 1 To 5
                ui.Click(f.btnAvanti)
            Next
            ui.OnDialog = Sub(d) Ui.AnswerFile(d, cfg)
            ui.Click(f.btnSaveCfgFile)
            Assert.Empty(ui.Messages)
        End Using
        Dim text = File.ReadAllLines(cfg)
        ' An exact count of 36 lines catches keys that were added or dropped.
        Assert.Equal(36, text.Length)
        ' Both expected lines follow from setting channel 2 to type index 0.
        Assert.Contains("LED FAIL INPUT2=1", text)
        Assert.Contains("INPUT2 TYPE=Disabled,0", text)

        ' Without the defaults file the channel lists stay unselected: saving over the file fails
        ' and leaves it as it was.
        Using ui As New Ui()
            ' The defaults file is pointed at a name that does not exist in this test's folder.
            Procedura_guidata.default_ini = Path.Combine(folder, "missing.zC4rtd")
            NewConfiguration(ui)
            For i = 1 To 5
                ui.Click(ui.Form.btnAvanti)
            Next
            ' Clearing the messages makes Messages(0) the save error rather than anything shown
            ' while moving between pages.
            ui.Messages.Clear()
            ' The file dialog asks before it overwrites, so it is answered outside the answerer's
            ' tick, once, and the question with OK.
            Dim answered As Boolean = False
            ui.OnDialog = Sub(d)
                              Dim ok = d.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "OK")
                              If ok IsNot Nothing Then
                                  ok.PerformClick()
                              ElseIf Not answered Then
                                  answered = True
                                  ' BeginInvoke defers AnswerFile until after this handler
                                  ' returns, and the answered flag stops a second answer.
                                  d.BeginInvoke(Sub() Ui.AnswerFile(d, cfg))
                              End If
                          End Sub
            ui.Click(ui.Form.btnSaveCfgFile)
            Assert.Equal(R.ErrSaveFile, ui.Messages(0))
        End Using
        ' The failed save must leave the earlier file identical, line by line.
        Assert.Equal(text, File.ReadAllLines(cfg))

        Using ui As New Ui()
            Dim f = ui.Form
            LoadFile(ui, cfg)
            Assert.Empty(ui.Messages)
            Assert.Same(f.TabPage29, ui.Page)
            ' Only channel 2 differs from the defaults, matching the type set before saving.
            Assert.Equal({1, 0, 1, 1}, {f.ComboBoxTipo1.SelectedIndex, f.ComboBoxTipo2.SelectedIndex, f.ComboBoxTipo3.SelectedIndex, f.ComboBoxTipo4.SelectedIndex})
            Assert.Equal(1, f.ComboBoxUnitaMisura3.SelectedIndex)
            Assert.Equal(1, f.ComboBoxComportamentoGuasto1.SelectedIndex)
            ' The negative forced value must also survive the round trip.
            Assert.Equal(-20D, f.NumericUpDownForzaturaVal4.Value)
            Assert.Equal(1, f.cmbMBon.SelectedIndex)
            Assert.Equal(12D, f.NumericUpDownModbusNewAddr.Value)
            Assert.Equal(6, f.ComboBoxNewBaud.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub Load_FileMissingKey_ShowsErrorAndStays()
        Dim cfg As String = Path.Combine(folder, "b.zc4rtd")
        ' The test copies the program's default.zC4rtd without its FAIL VAULT INPUT4 line, so
        ' exactly one key is missing.
        File.WriteAllLines(cfg, File.ReadAllLines(Path.Combine(Ui.ProgramFolder, "default.zC4rtd")).Where(Function(l) Not l.StartsWith("FAIL VAULT INPUT4")))
        Using ui As New Ui()
            LoadFile(ui, cfg)
            Assert.Equal(R.ErrLoadFile, ui.Messages(0))
            ' After the error the wizard stays on TabPage28 instead of moving on to TabPage29,
            ' where a successful load lands.
            Assert.Same(ui.Form.TabPage28, ui.Page)
        End Using
    End Sub
End Class
