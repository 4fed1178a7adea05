Imports System.Globalization
Imports System.Reflection
Imports EasyZC4RTD.clsINI
Imports R = EasyZC4RTD.My.Resources

''' <summary>J13 language, J14 update, J15 help, J16 working directory, J17 exit, J18 EasySetupInit.</summary>
Public Class MenuTests
    Implements IDisposable

    ''' <summary>
    ''' A new folder for each test instance keeps update.xml and the work folder of one test apart
    ''' from those of any other.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "easyzc4rtd-menu-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' The settings file is deleted when the test starts and again when it ends, so no saved
        ' language, update source or working directory reaches another test.
        File.Delete(Ui.SettingsFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(Ui.SettingsFile)
    End Sub

    <Fact>
    Public Sub Language_ChoiceIsSavedAndNextStartSpeaksIt()
        Using ui As New Ui()
            ui.OnDialog = Sub(d)
                              Dim l = CType(d, frmSelezioneLinguaggio)
                              ' Choosing index 1 in the language list is expected to save "it".
                              l.cmbLingua.SelectedIndex = 1
                              l.btnOk.PerformClick()
                          End Sub
            ui.Form.LinguaToolStripMenuItem1.PerformClick()
            Assert.Equal({R.avvertimentoRestart}, ui.Messages)
        End Using
        Assert.Equal("it", INI_LEGGI(Ui.SettingsFile, "GENERAL", "LANGUAGE", ""))
        Using ui As New Ui()
            ' The second start reads the saved language, so the status text must match the Italian
            ' resource and differ from the invariant one.
            Assert.Equal(R.ResourceManager.GetString("StNonConnesso", New CultureInfo("it")), ui.Form.txtStato.Text)
            Assert.NotEqual(R.ResourceManager.GetString("StNonConnesso", CultureInfo.InvariantCulture), ui.Form.txtStato.Text)
        End Using
    End Sub

    Private Function CheckUpdate(ByVal version As String) As List(Of String)
        Dim xml As String = Path.Combine(folder, "update.xml")
        ' When version is Nothing the file is not written, so the settings point at a file that
        ' may be missing.
        If version IsNot Nothing Then File.WriteAllText(xml, "<zc4rtd><version>" & version & "</version><url>http://localhost/</url></zc4rtd>")
        INI_SCRIVI(Ui.SettingsFile, "GENERAL", "UPDATE", xml)
        INI_SCRIVI(Ui.SettingsFile, "GENERAL", "UPDATE-NAME", "zc4rtd")
        Using ui As New Ui()
            ' Cancel declines the confirm dialog, if one appears; any answer left unused is
            ' cleared when Ui is disposed.
            ui.Confirm.Enqueue(DialogResult.Cancel)
            ui.Form.ControllaAggiornamentoToolStripMenuItem1.PerformClick()
            ' The messages are copied before Dispose runs, because the list belongs to the Ui
            ' being disposed.
            Return ui.Messages.ToList()
        End Using
    End Function

    <Fact>
    Public Sub CheckForUpdate_NewerOlderOrMissingFile()
        Assert.Equal({R.nuovaVersione}, CheckUpdate("x101"))
        Assert.Equal({R.versioneAggiornata}, CheckUpdate("x100"))
        File.Delete(Path.Combine(folder, "update.xml"))
        ' With the file gone, only the first message is checked.
        Assert.Equal(R.Aggiornamento, CheckUpdate(Nothing)(0))
    End Sub

    <Fact>
    Public Sub Help_FileShipsBesideProgram()
        Assert.True(File.Exists(Path.Combine(Ui.ProgramFolder, R.HelpFile)))
        Using ui As New Ui()
            ui.Click(ui.Form.btnHelp)
            ui.Form.HelpToolStripMenuItem1.PerformClick()
            ' Opening help from the button and from the menu must not show any message dialog.
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub WorkingDirectory_IsSavedAndFileDialogsOpenThere()
        Dim chosen As String = Path.Combine(folder, "work")
        Directory.CreateDirectory(chosen)
        Using ui As New Ui()
            ' The folder dialog is answered by setting the path that its OK button returns.
            ui.OnDialog = Sub(d)
                              ' The dialog form keeps its FolderBrowserDialog in a private "owner"
                              ' field, so reflection sets SelectedPath there before OK is clicked.
                              Dim owner = GetType(CommonDialog).GetNestedType("DialogForm", BindingFlags.NonPublic).GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(d)
                              CType(owner, FolderBrowserDialog).SelectedPath = chosen
                              d.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                          End Sub
            ui.Form.WorkDirToolStripMenuItem.PerformClick()
            Assert.Equal(chosen, INI_LEGGI(Ui.SettingsFile, "GENERAL", "WORKING DIR", ""))
            Dim opened As String = Nothing
            ui.OnDialog = Sub(d)
                              ' DialogFolder gives the folder's name as shown in the dialog's
                              ' DirComboBox, not its full path, hence "work" below.
                              opened = Ui.DialogFolder(d)
                              d.Controls.OfType(Of Button).First(Function(b) b.Text = "Cancel").PerformClick()
                          End Sub
            ui.Click(ui.Form.btnAvanti)
            ui.Click(ui.Form.btnOffline)
            ui.Click(ui.Form.btnModCfg)
            ui.Click(ui.Form.btnLoadFile)
            Assert.Equal("work", opened)
        End Using
    End Sub

    <Fact>
    Public Sub Exit_AsksFirstCancelKeepsWindow()
        Using ui As New Ui()
            ' One Cancel is queued: the first exit is declined and the window stays; on the second
            ' exit the queue is empty, so the confirm is answered OK and the form hides.
            ui.Confirm.Enqueue(DialogResult.Cancel)
            ui.Form.ExitToolStripMenuItem.PerformClick()
            Assert.Equal({R.FinePrg}, ui.Messages)
            Assert.True(ui.Form.Visible)
            ui.Form.ExitToolStripMenuItem.PerformClick()
            Assert.Equal({R.FinePrg, R.FinePrg}, ui.Messages)
            Assert.False(ui.Form.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub EasySetupInit_LeavesOnlyFileMenu()
        Using ui As New Ui()
            ui.Form.EasySetupInit()
            ' The whole menu strip must hold only the File item.
            Assert.Equal({ui.Form.FileToolStripMenuItem1}, ui.Form.MenuStrip1.Items.Cast(Of ToolStripItem))
        End Using
    End Sub
End Class
