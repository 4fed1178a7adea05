Imports R = EasyZC4RTD.My.Resources

''' <summary>J3, J4, J5, J9, J10, J11 and J12 against the stand-in device.</summary>
Public Class DeviceTests

    ''' <summary>
    ''' Each test starts from the device's own start values, so a line such as "address 5" added by
    ''' an earlier test does not carry over; each rewrite also carries a new restart count, so no
    ''' two rewrites are alike.
    ''' </summary>
    Public Sub New()
        Device.Restart()
    End Sub

    <Fact>
    Public Sub AutomaticSearch_FindsDeviceAndOpensMenu()
        Using ui As New Ui()
            ui.Click(ui.Form.btnAvanti)
            ui.Click(ui.Form.btnRicercaAut)
            ui.Pump(Function() ui.Messages.Count > 0)
            ' Only the start of the message is checked, so whatever baud rate the search settles
            ' on passes; the manual test below checks the whole text.
            Assert.StartsWith(R.ConnessoaZ & " : /dev/ttyUSB0 Addr : 1 Baud : ", ui.Messages(0))
            Assert.Same(ui.Form.TabPage27, ui.Page)
            ' The same "1130" ending is expected after a manual connection, while rewriting
            ' register 1 to 1127 makes the connection fail with R.FwError instead.
            Assert.Equal(R.StConnesso & "1130", ui.Form.txtStato.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AutomaticSearch_NoDeviceAtAddressesOneTwo_SaysNotFound()
        ' With the device answering only at address 5, the search ends with a single R.NonTrovatoZ
        ' and goes back to the connection page, TabPage30.
        Device.Restart("address 5")
        Using ui As New Ui()
            ui.Click(ui.Form.btnAvanti)
            ui.Click(ui.Form.btnRicercaAut)
            ui.Pump(Function() ui.Messages.Count > 0)
            Assert.Equal({R.NonTrovatoZ}, ui.Messages)
            Assert.Same(ui.Form.TabPage30, ui.Page)
        End Using
    End Sub

    <Fact>
    Public Sub AutomaticSearch_Stop_EndsSearch()
        Device.Restart("address 5")
        Using ui As New Ui()
            ui.Click(ui.Form.btnAvanti)
            ui.Click(ui.Form.btnRicercaAut)
            ' Stop is clicked at once, with no pumping in between, so it ends a search that is
            ' still running; Timer3 must be off afterwards.
            ui.Click(ui.Form.btnStopRicAut)
            Assert.Same(ui.Form.TabPage30, ui.Page)
            Assert.False(ui.Form.Timer3.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ManualConnection_ConnectsThroughChosenPort()
        Using ui As New Ui()
            Device.ConnectManually(ui)
            ' The whole message is compared here: the manual path is expected to connect at 1200
            ' baud with no parity.
            Assert.Equal({R.ConnessoaZ & " : /dev/ttyUSB0 Addr : 1 Baud : 1200 Parity : None"}, ui.Messages)
            Assert.Equal(R.StConnesso & "1130", ui.Form.txtStato.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ManualConnection_NoPortOrOldFirmware_StaysOnPage()
        Using ui As New Ui()
            ui.Click(ui.Form.btnAvanti)
            ui.Click(ui.Form.btnRicercaMan)
            ' No port has been chosen yet, so this first Next fails with R.NonConnessoaZ and
            ' leaves the wizard on TabPage1.
            ui.Click(ui.Form.btnAvanti)
            Assert.Equal({R.NonConnessoaZ}, ui.Messages)
            Assert.Same(ui.Form.TabPage1, ui.Page)

            ' The device restarts with register 1 set to 1127, and the old messages are cleared so
            ' only the firmware error is left to compare.
            Device.Restart("reg 1 1127")
            ui.Messages.Clear()
            ' The port list may not hold /dev/ttyUSB0 yet, so messages are pumped until it does
            ' before the port is selected.
            ui.Pump(Function() ui.Form.cmbModbusCom.Items.Contains("/dev/ttyUSB0"))
            ui.Form.cmbModbusCom.SelectedItem = "/dev/ttyUSB0"
            ui.Click(ui.Form.btnAvanti)
            Assert.Equal({R.FwError}, ui.Messages)
            Assert.Same(ui.Form.TabPage1, ui.Page)
            ' After the firmware error the status text still reads as not connected.
            Assert.Equal(R.StNonConnesso, ui.Form.txtStato.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Offline_DisablesTestReadAndSend()
        Using ui As New Ui()
            ui.Click(ui.Form.btnAvanti)
            ' The offline path reaches the menu page with no device, and the three actions that
            ' need one (test, read, send) stay disabled.
            ui.Click(ui.Form.btnOffline)
            Assert.Same(ui.Form.TabPage27, ui.Page)
            Assert.False(ui.Form.btnTestCfg.Enabled)
            Assert.False(ui.Form.btnLoadStrum.Enabled)
            Assert.False(ui.Form.Btn_InviaCfg.Enabled)
        End Using
    End Sub

    Private Sub ReadFromDevice(ByVal ui As Ui)
        Device.ConnectManually(ui)
        ui.Click(ui.Form.btnModCfg)
        ' The connection message is cleared so the read leaves the only message; both the read
        ' tests and the send tests use this helper.
        ui.Messages.Clear()
        ui.Click(ui.Form.btnLoadStrum)
    End Sub

    <Fact>
    Public Sub ReadConfiguration_FillsFieldsFromRegisters()
        Using ui As New Ui()
            ReadFromDevice(ui)
            Assert.Equal({R.ReadOk}, ui.Messages)
            Assert.Same(ui.Form.TabPage29, ui.Page)
            Dim f = ui.Form
            Assert.Equal(1D, f.NumericUpDownModbusNewAddr.Value)
            ' These values are what the read decodes from the device's start registers; the clone
            ' test below gets the same baud index 3 back in register 34.
            Assert.Equal(3, f.ComboBoxNewBaud.SelectedIndex)
            Assert.Equal({1, 2, 1, 0}, {f.ComboBoxTipo1.SelectedIndex, f.ComboBoxTipo2.SelectedIndex, f.ComboBoxTipo3.SelectedIndex, f.ComboBoxTipo4.SelectedIndex})
            Assert.Equal(1, f.ComboBoxUnitaMisura3.SelectedIndex)
            Assert.Equal(0, f.ComboBoxCompensazioneTerzoFilo3.SelectedIndex)
            Assert.Equal(1, f.ComboBoxReiezioneFreqRete2.SelectedIndex)
            Assert.Equal(2, f.ComboBoxFiltraggio2.SelectedIndex)
            Assert.Equal({1, 0}, {f.ComboBoxComportamentoGuasto1.SelectedIndex, f.ComboBoxComportamentoGuasto2.SelectedIndex})
            Assert.Equal({0D, -50D, 100D, 850D}, {f.NumericUpDownForzaturaVal1.Value, f.NumericUpDownForzaturaVal2.Value, f.NumericUpDownForzaturaVal3.Value, f.NumericUpDownForzaturaVal4.Value})
        End Using
    End Sub

    <Fact>
    Public Sub ReadConfiguration_NoAnswer_ShowsErrorAndGoesBack()
        Using ui As New Ui()
            Device.ConnectManually(ui)
            ui.Click(ui.Form.btnModCfg)
            ' The device moves to address 5 after the connection is made, so the read at address 1
            ' gets no answer: R.ReadErr is shown and the wizard goes back to TabPage30.
            Device.Restart("address 5")
            ui.Messages.Clear()
            ui.Click(ui.Form.btnLoadStrum)
            Assert.Equal({R.ReadErr}, ui.Messages)
            Assert.Same(ui.Form.TabPage30, ui.Page)
        End Using
    End Sub

    <Fact>
    Public Sub NewConfiguration_SendFromSummary_LeavesFormValuesInDevice()
        Using ui As New Ui()
            Dim f = ui.Form
            Device.ConnectManually(ui)
            ui.Click(f.btnNuovaCfg)
            f.ComboBoxTipo2.SelectedIndex = 3
            f.ComboBoxFiltraggio2.SelectedIndex = 1
            f.ComboBoxComportamentoGuasto4.SelectedIndex = 1
            f.NumericUpDownForzaturaVal1.Value = 12.5D
            f.ComboBoxTipo3.SelectedIndex = 0
            ' Each Next click moves exactly one page, through TabPage3, 4, 5 and 9, before the
            ' Modbus page fields are set.
            For Each p In {f.TabPage3, f.TabPage4, f.TabPage5, f.TabPage9}
                ui.Click(f.btnAvanti)
                Assert.Same(p, ui.Page)
            Next
            f.cmbMBon.SelectedIndex = 1
            f.NumericUpDownModbusNewAddr.Value = 9
            f.ComboBoxNewBaud.SelectedIndex = 4
            ui.Click(f.btnAvanti)
            Assert.Same(f.TabPage26, ui.Page)
            ui.Messages.Clear()
            ui.Click(f.Btn_InviaCfg)
            Assert.Equal({R.SendOk}, ui.Messages)
        End Using
        ' The registers are read after the Using block, so the form is closed and disposed before
        ' Device.Read opens /dev/ttyUSB0 itself; registers 33 and 34 are expected to hold the
        ' address 9 and the baud index 4 set above.
        Assert.Equal({9, 4}, Device.Read(33, 2))
        ' The blocks of six registers at 307, 407 and 507 are compared whole, so the fields left
        ' at their new-configuration values are checked along with the ones changed.
        Assert.Equal({0, 0, 1, 0, 2, 1}, Device.Read(307, 6))
        Assert.Equal({2, 0, 1, 0, 1, 1}, Device.Read(407, 6))
        Assert.Equal({0, 0, 1, 0, 2, 0}, Device.Read(507, 6))
        ' The forced value 12.5 set on the form is expected back as these raw words in registers
        ' 22 to 24.
        Assert.Equal({&H8000, &H4148, 0}, Device.Read(22, 3))
    End Sub

    <Fact>
    Public Sub SendFromLoadedPage_NoAnswer_ShowsSendError()
        Using ui As New Ui()
            ReadFromDevice(ui)
            Device.Restart("address 5")
            ui.Messages.Clear()
            ui.Click(ui.Form.btnSendStrum)
            Assert.Equal({R.SendErr}, ui.Messages)
            ' A failed send leaves the wizard on the loaded page TabPage29, whereas a failed read
            ' goes back to TabPage30.
            Assert.Same(ui.Form.TabPage29, ui.Page)
        End Using
    End Sub

    <Fact>
    Public Sub Clone_SendsWithChosenAddress()
        Using ui As New Ui()
            ReadFromDevice(ui)
            ui.Click(ui.Form.btnSendMultipleStrum)
            Assert.Same(ui.Form.TabPage10, ui.Page)
            ui.Form.numAddrSendMult.Value = 7
            ui.Messages.Clear()
            ui.Click(ui.Form.btn_sendClone)
            Assert.Equal({R.SendOk}, ui.Messages)
        End Using
        ' The clone keeps the configuration that was read, with only the address changed: register
        ' 34 still holds the baud index 3 that the read showed, and register 33 holds the chosen
        ' address 7.
        Assert.Equal({7, 3}, Device.Read(33, 2))
        Assert.Equal({1, 0, 1, 1, 2, 1}, Device.Read(407, 6))
    End Sub

    Private Function Lit(ByVal p As PictureBox) As Boolean
        ' The pixel at (8, 8) stands for the lamp, and the lamp counts as lit when red exceeds
        ' green by more than 100; for example R=200, G=50 is lit, while R=120, G=100 is not.
        ' BackgroundImage must be a Bitmap at least 9 pixels square.
        Dim c = CType(p.BackgroundImage, Drawing.Bitmap).GetPixel(8, 8)
        Return c.R > c.G + 100
    End Function

    <Fact>
    Public Sub Test_ShowsReadingsAndFaultLamps()
        Using ui As New Ui()
            Dim f = ui.Form
            Device.ConnectManually(ui)
            ui.Click(f.btnTestCfg)
            Assert.Same(f.TabPage33, ui.Page)
            ' The fourth wire-resistance box being filled is taken as the sign that the readings
            ' have arrived.
            ui.Pump(Function() f.TextBoxResistenzaFilo4.Text <> "")
            Assert.Equal({"21.50 °C", "22.25 °C", "110.00 OHM"}, {f.TextBoxMisuraFloat1.Text, f.TextBoxMisuraFloat2.Text, f.TextBoxMisuraFloat3.Text})
            Assert.Equal({"120.00 mOHM", "135.00 mOHM"}, {f.TextBoxResistenzaFilo1.Text, f.TextBoxResistenzaFilo2.Text})
            Assert.Equal({False, False, True, False}, {Lit(f.PictureBoxGuastoSensore1), Lit(f.PictureBoxGuastoSensore2), Lit(f.PictureBoxGuastoSensore3), Lit(f.PictureBoxGuastoSensore4)})
            Assert.Equal({False, True, False, False}, {Lit(f.PictureBoxGuastoCanale1), Lit(f.PictureBoxGuastoCanale2), Lit(f.PictureBoxGuastoCanale3), Lit(f.PictureBoxGuastoCanale4)})
            ' The fourth input's group box is disabled while the first three are enabled.
            Assert.Equal({True, True, True, False}, {f.gboxIN1.Enabled, f.gboxIN2.Enabled, f.gboxIN3.Enabled, f.gboxIN4.Enabled})
        End Using
    End Sub
End Class
