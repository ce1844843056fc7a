''' <summary>
''' Form for editing the database connection settings (login, password, server, port, database)
''' stored under the "Config" section of glowna.config. On load, the saved password is XOR-decrypted
''' into the hidden tbox2h, and TextBox2 shows only an x mask of it. Saving writes every field back
''' and re-encrypts the password. It then clears glowna.oknozamknij, closes the form and restarts
''' the application.
''' </summary>
Public Class connect

    Private Sub connect_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Characters 1–3, 5–7 and 9–11 of kolor1 each become one colour channel, so "255,128,000"
        ' gives RGB(255,128,0).
        Me.BackColor = Color.FromArgb(CInt(Mid(glowna.kolor1, 1, 3)), CInt(Mid(glowna.kolor1, 5, 3)), CInt(Mid(glowna.kolor1, 9, 3)))
    End Sub

    Private Sub connect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = glowna.config.Read("Config", "login", "")
        tbox2h.Text = glowna.XORDecryption(glowna.klucz_szyfrujacy, glowna.config.Read("Config", "haslo", ""))
        TextBox2.Text = StrDup((Len(tbox2h.Text)), "x")
        TextBox3.Text = glowna.config.Read("Config", "serwer", "")
        TextBox4.Text = glowna.config.Read("Config", "port", "")
        TextBox5.Text = glowna.config.Read("Config", "baza", "")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        glowna.config.Save("Config", "login", TextBox1.Text)
        ' An untouched mask (same length, all x) keeps the stored password; a typed password made
        ' only of x's of that length is also treated as unchanged.
        If Len(tbox2h.Text) = Len(TextBox2.Text) And TextBox2.Text = StrDup((Len(tbox2h.Text)), "x") Then

            glowna.config.Save("Config", "haslo", glowna.XOREncryption(glowna.klucz_szyfrujacy, tbox2h.Text))
        Else
            glowna.config.Save("Config", "haslo", glowna.XOREncryption(glowna.klucz_szyfrujacy, TextBox2.Text))
        End If
        glowna.config.Save("Config", "serwer", TextBox3.Text)
        glowna.config.Save("Config", "port", TextBox4.Text)
        glowna.config.Save("Config", "baza", TextBox5.Text)

        glowna.oknozamknij = False
        Me.Close()
        Application.Restart()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = "root"
        tbox2h.Text = "<password>"
        ' Ten x's match the 10-character value set in tbox2h, so saving keeps that value rather
        ' than the mask.
        TextBox2.Text = "xxxxxxxxxx"
        TextBox3.Text = "db-host.example"
        TextBox4.Text = "3307"
        TextBox5.Text = "firma0"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        glowna.ToolStripButton1_Click(Nothing, Nothing)
    End Sub
End Class
