''' <summary>
''' Main form. On load it reads the connection settings from config.ini and opens one MySQL
''' connection. It then replaces the configured login with the user's id, surname and rights from
''' uzytkownicy. Its public connection, command, reader and sql fields are reused by the other forms
''' through the default instance. Those forms swap CommandText and clear parameters around each
''' call. If startup fails, the error is shown, the connection dialog opens and the program ends.
''' Closing asks for confirmation through _oknotn_. The remaining helpers turn passwords into XOR
''' hex, convert dates, insert dots while a date is typed, escape text and strip Polish letters.
''' </summary>
Public Class glowna
    Public config As New IniFile(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "config.ini"))
    Public klucz_szyfrujacy As String = "kontrahenci"
    ''' <summary>
    ''' Forms read this colour with Mid at positions 1, 5 and 9, so each component must have exactly
    ''' three digits. Here they give red 216, green 228 and blue 248.
    ''' </summary>
    Public kolor1 As String = "216,228,248"
    Public oknozamknij As Boolean = True
    Public polaczenie As MySql.Data.MySqlClient.MySqlConnection
    Public myCommand As MySql.Data.MySqlClient.MySqlCommand
    Public myReader As MySql.Data.MySqlClient.MySqlDataReader
    Public sql As String
    Public baza As String
    Public userid As String = ""
    Public nazwisko As String = ""
    Public prawa2 As Integer = 0

    Private Sub glowna_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before any PDF is produced, so that font requests the normal resolver cannot satisfy
        ' fall back to the failsafe resolver.
        PdfSharp.Fonts.GlobalFontSettings.FallbackFontResolver = New PdfSharp.Snippets.Font.FailsafeFontResolver()
        baza = config.Read("Config", "baza", "")
        ' Until the query below, nazwisko holds the login from config. If no user row matches, it
        ' keeps the login, while userid stays "" and prawa2 stays 0.
        nazwisko = config.Read("Config", "login", "")
        Try
            polaczenie = polacz(baza)
            ' One command bound to the open connection is kept for the whole run. Other forms only
            ' change its text and parameters.
            myCommand = New MySql.Data.MySqlClient.MySqlCommand("", polaczenie)
            sql = "select id, nazwisko, prawa2 from uzytkownicy where login=@login limit 1;"
            myCommand.CommandText = sql
            myCommand.Parameters.AddWithValue("@login", nazwisko)
            myReader = myCommand.ExecuteReader
            If myReader.Read Then
                userid = Convert.ToString(myReader.GetValue(myReader.GetOrdinal("id")))
                nazwisko = Convert.ToString(myReader.GetValue(myReader.GetOrdinal("nazwisko")))
                prawa2 = myReader.GetValue(myReader.GetOrdinal("prawa2"))
            End If
            ' The reader is closed at once, because the shared connection cannot run the next
            ' command while a reader is open.
            myReader.Close()
            myCommand.Parameters.Clear()
        Catch ex As Exception
            _okno_.Label1.Text = ex.Message
            _okno_.ShowDialog()
            ' The program ends whatever the connection dialog does, so new settings take effect
            ' only after a restart.
            connect.ShowDialog()
            End
        End Try
    End Sub

    Private Sub glowna_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.BackColor = Color.FromArgb(CInt(Mid(kolor1, 1, 3)), CInt(Mid(kolor1, 5, 3)), CInt(Mid(kolor1, 9, 3)))
    End Sub

    Private Sub glowna_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If oknozamknij Then
            _oknotn_.Label1.Text = "Czy na pewno chcesz zakończyć program ?"
            _oknotn_.ShowDialog()
            ' taknie is "T" only after the dialog's Yes button; any other way of closing cancels
            ' the shutdown.
            If _oknotn_.taknie <> "T" Then e.Cancel = True
        End If
    End Sub

    Private Function polacz(ByVal nazwa_bazy As String) As MySql.Data.MySqlClient.MySqlConnection
        Dim b As New MySql.Data.MySqlClient.MySqlConnectionStringBuilder
        b.Server = config.Read("Config", "serwer", "")
        ' The port is kept as text in the file and converted on assignment; 3306 is used when the
        ' key is absent.
        b.Port = config.Read("Config", "port", "3306")
        b.UserID = config.Read("Config", "login", "")
        ' The password is stored as the hex string made by XOREncryption with the same key, so it
        ' is decoded here before connecting.
        b.Password = XORDecryption(klucz_szyfrujacy, config.Read("Config", "haslo", ""))
        b.Database = nazwa_bazy
        b.CharacterSet = "utf8"
        polacz = New MySql.Data.MySqlClient.MySqlConnection(b.ConnectionString)
        polacz.Open()
    End Function

    Public Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The name is read from config again rather than taken from the baza field, so a database
        ' name saved after startup is used.
        Dim nazwa_bazy As String = config.Read("Config", "baza", "")
        Try
            ' An empty database name lets the connection open even when the target database does
            ' not exist yet. The Using block disposes it when the block ends.
            Using c As MySql.Data.MySqlClient.MySqlConnection = polacz("")
                ' Backticks in the name are doubled to keep it a single quoted identifier, so a`b
                ' becomes `a``b`.
                Dim k As New MySql.Data.MySqlClient.MySqlCommand("CREATE DATABASE IF NOT EXISTS `" & nazwa_bazy.Replace("`", "``") & "` DEFAULT CHARACTER SET utf8;", c)
                k.ExecuteNonQuery()
                c.ChangeDatabase(nazwa_bazy)
                ' The whole baza.sql file is sent as one command text against the newly selected
                ' database.
                k.CommandText = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "baza.sql"))
                k.ExecuteNonQuery()
            End Using
            _okno_.Label1.Text = "Gotowe"
        Catch ex As Exception
            _okno_.Label1.Text = ex.Message
        End Try
        _okno_.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        kontrahent.ShowDialog()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        connect.ShowDialog()
    End Sub

    Public Function XOREncryption(ByVal klucz As String, ByVal tekst As String) As String
        Dim i As Integer
        XOREncryption = ""
        For i = 0 To Len(tekst) - 1
            ' Each character is XORed with the key character at the same position modulo the key
            ' length and written as four hex digits. For example, "c" (63) with "k" (6B) gives
            ' "0008".
            XOREncryption = XOREncryption & Hex(AscW(tekst(i)) Xor AscW(klucz(i Mod Len(klucz)))).PadLeft(4, "0"c)
        Next
    End Function

    Public Function XORDecryption(ByVal klucz As String, ByVal tekst As String) As String
        Dim i As Integer
        XORDecryption = ""
        ' Four hex digits are read per character; trailing characters that do not fill a group are
        ' ignored, and empty input gives "".
        For i = 0 To Len(tekst) \ 4 - 1
            XORDecryption = XORDecryption & ChrW(Convert.ToInt32(tekst.Substring(i * 4, 4), 16) Xor AscW(klucz(i Mod Len(klucz))))
        Next
    End Function

    Public Function txt_to_date(ByVal tekst As String) As String
        Dim d As Date
        ' Only day.month.year with two-digit day and month and a four-digit year is accepted. An
        ' impossible day such as 31 February gives "", which callers reject through IsDate.
        If Date.TryParseExact(tekst, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return Format(d, "yyyy-MM-dd")
        Return ""
    End Function

    Public Sub txtbox_date(ByVal pole As TextBox, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then Exit Sub
        ' Called after each key-up. When two or five characters have been typed and the last two
        ' are digits, a dot is added and the caret moved to the end. Typing eight digits in a row
        ' therefore yields the dd.MM.yyyy form. Backspace and Delete are skipped, so a dot can be
        ' removed.
        If (pole.Text.Length = 2 Or pole.Text.Length = 5) And IsNumeric(Strings.Right(pole.Text, 2)) Then
            pole.Text = pole.Text & "."
            pole.SelectionStart = pole.Text.Length
        End If
    End Sub

    Public Function format_utf(ByVal tekst As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(tekst)
    End Function

    Public Function usunpl(ByVal tekst As String) As String
        Dim pl As String = "ąćęłńóśźżĄĆĘŁŃÓŚŹŻ"
        Dim i As Integer
        For i = 0 To pl.Length - 1
            ' Both strings have 18 characters, and each letter is replaced by the one at the same
            ' index, so "Łódź" becomes "Lodz".
            tekst = tekst.Replace(pl(i), "acelnoszzACELNOSZZ"(i))
        Next
        Return tekst
    End Function
End Class
