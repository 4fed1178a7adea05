Imports System.IO

''' <summary>
''' key=value lines in the [sections] of an INI file, in managed code. Section and key names
''' are case-insensitive; spaces around names and values are ignored.
''' </summary>
Public Module clsINI

    ''' <summary>The value of chiave in [sezione], or predefinito when file, section or key is missing.</summary>
    Public Function INI_LEGGI(ByVal nomeFile As String, ByVal sezione As String, ByVal chiave As String, ByVal predefinito As String) As String
        If Not File.Exists(nomeFile) Then Return predefinito
        Dim dentro As Boolean = False
        For Each riga As String In File.ReadAllLines(nomeFile)
            Dim r As String = riga.Trim()
            If r.StartsWith("[") Then
                dentro = Uguali(NomeSezione(r), sezione)
            ElseIf dentro AndAlso Uguali(ChiaveDi(r), chiave) Then
                Return r.Substring(r.IndexOf("="c) + 1).Trim()
            End If
        Next
        Return predefinito
    End Function

    ''' <summary>
    ''' Writes chiave=valore in [sezione]: replaces the key, or adds it at the end of the section,
    ''' or adds the section at the end of the file. Creates the file and its folder when missing.
    ''' </summary>
    Public Sub INI_SCRIVI(ByVal nomeFile As String, ByVal sezione As String, ByVal chiave As String, ByVal valore As String)
        Dim righe As New List(Of String)
        If File.Exists(nomeFile) Then
            righe.AddRange(File.ReadAllLines(nomeFile))
        Else
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(nomeFile)))
        End If
        Dim nuova As String = chiave.Trim() & "=" & valore
        Dim dopo As Integer = -1   ' past the last non-blank line of the section, once found
        For i As Integer = 0 To righe.Count - 1
            Dim r As String = righe(i).Trim()
            If r.StartsWith("[") Then
                If dopo >= 0 Then Exit For
                If Uguali(NomeSezione(r), sezione) Then dopo = i + 1
            ElseIf dopo >= 0 Then
                If Uguali(ChiaveDi(r), chiave) Then righe(i) = ChiaveDi(r) & "=" & valore : File.WriteAllLines(nomeFile, righe) : Return
                If r <> "" Then dopo = i + 1
            End If
        Next
        If dopo >= 0 Then
            righe.Insert(dopo, nuova)
        Else
            If righe.Count > 0 AndAlso righe(righe.Count - 1).Trim() <> "" Then righe.Add("")
            righe.Add("[" & sezione.Trim() & "]")
            righe.Add(nuova)
        End If
        File.WriteAllLines(nomeFile, righe)
    End Sub

    ''' <summary>The name inside "[...]".</summary>
    Private Function NomeSezione(ByVal r As String) As String
        Dim f As Integer = r.IndexOf("]"c)
        If f < 0 Then f = r.Length
        Return r.Substring(1, f - 1).Trim()
    End Function

    ''' <summary>The key of a "key=value" line; Nothing for comments and other lines.</summary>
    Private Function ChiaveDi(ByVal r As String) As String
        If r.StartsWith(";") OrElse r.StartsWith("#") OrElse r.IndexOf("="c) <= 0 Then Return Nothing
        Return r.Substring(0, r.IndexOf("="c)).Trim()
    End Function

    Private Function Uguali(ByVal a As String, ByVal b As String) As Boolean
        Return a IsNot Nothing AndAlso b IsNot Nothing AndAlso String.Equals(a, b.Trim(), StringComparison.OrdinalIgnoreCase)
    End Function

End Module
