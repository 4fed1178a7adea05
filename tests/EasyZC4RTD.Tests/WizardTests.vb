Imports R = EasyZC4RTD.My.Resources

''' <summary>J1 start and J2 navigation.</summary>
Public Class WizardTests

    <Fact>
    Public Sub Start_OpensOnIntroPageNotConnectedWithVersion()
        Using ui As New Ui()
            Assert.Same(ui.Form.TabPage35, ui.Page)
            Assert.Equal(R.StNonConnesso, ui.Form.txtStato.Text)
            ' The version label must be "VER" followed by two dotted numbers, such as "VER 1.30";
            ' Back is disabled on the first page.
            Assert.Matches("^VER \d+\.\d+$", ui.Form.Label_versione.Text)
            Assert.False(ui.Form.btnIndietro.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub NextBackHome_MoveBetweenPages()
        Using ui As New Ui()
            ui.Click(ui.Form.btnAvanti)
            Assert.Same(ui.Form.TabPage30, ui.Page)
            ui.Click(ui.Form.btnIndietro)
            Assert.Same(ui.Form.TabPage35, ui.Page)
            ui.Click(ui.Form.btnAvanti)
            ui.Click(ui.Form.btnOffline)
            Assert.Same(ui.Form.TabPage27, ui.Page)
            ' Home leads to the connection page, TabPage30, not back to the intro page.
            ui.Click(ui.Form.ButtonHome)
            Assert.Same(ui.Form.TabPage30, ui.Page)
        End Using
    End Sub
End Class
