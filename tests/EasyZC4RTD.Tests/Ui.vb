Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the wizard as a user would: starts it the way the program does, pumps its messages and
''' answers the dialogs that it opens, keeping their texts.
''' </summary>
Public Class Ui
    Implements IDisposable

    Public ReadOnly Form As Procedura_guidata
    ''' <summary>Texts of the message dialogs, in the order they were shown.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Answers for the coming confirm dialogs (kind 2); OK when empty.</summary>
    Public ReadOnly Confirm As New Queue(Of DialogResult)
    ''' <summary>Called with each other dialog (file, folder, language) that opens.</summary>
    Public OnDialog As Action(Of Form)
    Private WithEvents answerer As New Timer With {.Interval = 50}

    Public Shared ReadOnly Property SettingsFile As String
        Get
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Dratefen", "EAsy_ZC_4RTD", "EAsy_ZC_4RTD.ini")
        End Get
    End Property

    Public Shared ReadOnly ProgramFolder As String = AppDomain.CurrentDomain.BaseDirectory

    ''' <summary>Starts the program's main form through the program's own start.</summary>
    Public Sub New()
        ' Under the test host Application.ExecutablePath is the host's, so the defaults file is
        ' taken from beside the program's own exe, where the build puts it.
        Procedura_guidata.default_ini = Path.Combine(ProgramFolder, "default.zC4rtd")
        ' Mono's file dialogs hang when the folder they used last is gone: in the tests' own home
        ' they start afresh.
        File.Delete(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".mono", "mwf_config"))
        Dim app As New EasyZC4RTD.My.MyApplication()
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
        Form = CType(app.GetType().GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(app), Procedura_guidata)
        answerer.Start()
        Form.Show()
        Pump(Function() Form.Visible)
    End Sub

    ''' <summary>The page on show.</summary>
    Public ReadOnly Property Page As TabPage
        Get
            Return Form.TabControl1.TabPages(0)
        End Get
    End Property

    ''' <summary>Clicks a button as the user does, focus first, then lets the form work.</summary>
    Public Sub Click(ByVal b As Button)
        Assert.True(b.Enabled, b.Name & " is disabled")
        b.Select()
        b.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Pumps messages until the condition holds; fails after the given seconds.</summary>
    Public Sub Pump(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim t As Date = Now.AddSeconds(seconds)
        Do Until cond()
            Assert.True(Now < t, "timed out")
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Answers a file dialog with this full path.</summary>
    Public Shared Sub AnswerFile(ByVal dialog As Form, ByVal fileName As String)
        dialog.Controls.OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
        dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
    End Sub

    ''' <summary>The folder a file dialog opened in.</summary>
    Public Shared Function DialogFolder(ByVal dialog As Form) As String
        Return dialog.Controls.OfType(Of ComboBox).First(Function(c) c.GetType().Name = "DirComboBox").Text
    End Function

    Private Sub answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse f Is Form Then Continue For
            Dim m = TryCast(f, frmVisualizzaMessaggio)
            If m Is Nothing Then
                If OnDialog IsNot Nothing Then OnDialog(f)
            ElseIf Not m.btnAnnulla.Visible Then
                Messages.Add(m.lblMessaggio.Text)
                m.btnOk.PerformClick()
            Else
                Messages.Add(m.lblMessaggio.Text)
                If Confirm.Count > 0 AndAlso Confirm.Dequeue() = DialogResult.Cancel Then m.btnAnnulla.PerformClick() Else m.btnOk.PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Timer2.Stop() : Form.Timer3.Stop() : Form.Timer4.Stop()
        If Not Form.IsDisposed Then
            Confirm.Clear()
            Form.Close()
            Form.Dispose()
        End If
        answerer.Dispose()
    End Sub
End Class
