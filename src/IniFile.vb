' Plik ustawień INI (sekcje [Sekcja], wiersze klucz=wartość), czytany i zapisywany bez kernel32.
Public Class IniFile
    Private sciezka As String

    Public Sub New(ByVal plik As String)
        sciezka = plik
    End Sub

    ''' <summary>
    ''' The file is read again on every call, so each Read sees what an earlier Save wrote. A
    ''' missing file gives an empty list, which makes Read return its default and lets Save create
    ''' the file.
    ''' </summary>
    Private Function Wiersze() As List(Of String)
        If IO.File.Exists(sciezka) Then Return New List(Of String)(IO.File.ReadAllLines(sciezka))
        Return New List(Of String)
    End Function

    ' Szuka klucza w sekcji: zwraca numer jego wiersza, albo -1 i w koniec numer wiersza za ostatnim wierszem sekcji (-1 bez sekcji).
    Private Function Znajdz(ByVal w As List(Of String), ByVal section As String, ByVal key As String, ByRef koniec As Integer) As Integer
        Dim i As Integer
        Dim wsekcji As Boolean = False
        koniec = -1
        ' Example: for the lines "[Config]", "baza=x", "" and "[Inne]", with a key missing from
        ' Config, koniec becomes 1 at the header, 2 after "baza=x" and stays 2 over the blank
        ' line. The new key is then inserted at index 2.
        For i = 0 To w.Count - 1
            Dim l As String = w(i).Trim()
            If l.StartsWith("[") Then
                ' Headers and keys are trimmed and compared without regard to case. A later header
                ' for the same section turns matching back on.
                wsekcji = String.Equals(l, "[" & section & "]", StringComparison.OrdinalIgnoreCase)
                If wsekcji Then koniec = i + 1
            ElseIf wsekcji Then
                If l.Length > 0 Then koniec = i + 1
                If l.Contains("=") AndAlso String.Equals(l.Substring(0, l.IndexOf("=")).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function

    Public Function Read(ByVal section As String, ByVal key As String, Optional ByVal domyslna As String = "") As String
        Dim w As List(Of String) = Wiersze()
        ' The end position is not needed here; the literal 0 fills the ByRef parameter and the
        ' value written back is dropped.
        Dim i As Integer = Znajdz(w, section, key, 0)
        If i < 0 Then Return domyslna
        ' Everything after the first "=" is the value, trimmed, so a value may itself contain "=".
        Return w(i).Substring(w(i).IndexOf("=") + 1).Trim()
    End Function

    Public Sub Save(ByVal section As String, ByVal key As String, ByVal value As String)
        Dim w As List(Of String) = Wiersze()
        Dim koniec As Integer
        Dim i As Integer = Znajdz(w, section, key, koniec)
        ' A found line is rewritten with the key as spelled by the caller. A new key goes after
        ' the section's last non-blank line. An unknown section is appended with its key at the
        ' end of the file.
        If i >= 0 Then
            w(i) = key & "=" & value
        ElseIf koniec >= 0 Then
            w.Insert(koniec, key & "=" & value)
        Else
            w.Add("[" & section & "]")
            w.Add(key & "=" & value)
        End If
        IO.File.WriteAllLines(sciezka, w.ToArray())
    End Sub
End Class
