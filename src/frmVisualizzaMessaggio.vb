''' <summary>
''' The program's message box. Kind 1 shows the text with an OK button only; kind 2 asks a
''' question with OK and Cancel. The window is centered over the rectangle given by location
''' and size (the caller's window), and ShowDialog returns the button pressed.
''' </summary>
Public Class frmVisualizzaMessaggio

    Public Sub New(ByVal kind As Integer, ByVal text As String, ByVal location As Point, ByVal size As Point)
        InitializeComponent()

        lblMessaggio.Text = text

        If kind = 2 Then
            btnAnnulla.Visible = True
            Me.CancelButton = btnAnnulla
        Else
            ' Only OK: it takes Cancel's place, and Esc also answers OK.
            btnAnnulla.Visible = False
            btnOk.Location = btnAnnulla.Location
            Me.CancelButton = btnOk
        End If

        ' A long text (an exception, for instance) makes the window taller, up to a limit.
        Dim needed As System.Drawing.Size = TextRenderer.MeasureText(text, lblMessaggio.Font, New System.Drawing.Size(lblMessaggio.Width, 0), TextFormatFlags.WordBreak)
        Dim extra As Integer = Math.Min(needed.Height, 500) - lblMessaggio.Height
        If extra > 0 Then
            Me.ClientSize = New System.Drawing.Size(Me.ClientSize.Width, Me.ClientSize.Height + extra)
        End If

        Me.Location = New Point(location.X + (size.X - Me.Width) \ 2, location.Y + (size.Y - Me.Height) \ 2)
    End Sub

End Class
