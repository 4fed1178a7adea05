''' <summary>
''' Lets the user pick the program's language. The list shows English (code "en") and
''' Italiano (code "it") and starts on the code passed in, or on English when that code is
''' unknown. OK stores the chosen code in cult and returns DialogResult.OK; Cancel leaves cult
''' as it was and returns DialogResult.Cancel.
''' </summary>
Public Class frmSelezioneLinguaggio

    ' Culture codes in the order of the items of cmbLingua.
    Private ReadOnly codici As String() = {"en", "it"}

    Public Property cult As String

    Public Sub New(ByVal cult As String)
        InitializeComponent()

        Me.cult = cult

        ' "it-IT" or "IT" count as "it"; anything else not listed falls back to English.
        Dim codice As String = If(cult, "").Split("-"c)(0).Trim().ToLowerInvariant()
        Dim i As Integer = Array.IndexOf(codici, codice)
        If i < 0 Then i = 0
        cmbLingua.SelectedIndex = i
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If cmbLingua.SelectedIndex >= 0 Then
            Me.cult = codici(cmbLingua.SelectedIndex)
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
