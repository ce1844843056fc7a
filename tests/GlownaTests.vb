''' <summary>
''' Tests for the main form: the user lookup at startup, database creation from baza.sql, how the
''' connection dialog shows the saved settings, and the confirmation asked before closing.
''' </summary>
Public Class GlownaTests
    <Fact>
    Sub Start_bierze_uzytkownika_z_tabeli_uzytkownicy()
        NaUi(Sub()
                 Start(uzytkownik:=False)
                 ' Without a matching user row, the id stays empty, nazwisko keeps the login "crm"
                 ' and the rights stay 0.
                 Assert.Equal({"", "crm", "0"}, {F.glowna.userid, F.glowna.nazwisko, CStr(F.glowna.prawa2)})
                 Start(prawa2:=1)
                 Assert.Equal({Sql("select id from uzytkownicy").ToString(), "Jan Kowalski", "1", Baza}, {F.glowna.userid, F.glowna.nazwisko, CStr(F.glowna.prawa2), F.glowna.baza})
             End Sub)
    End Sub

    <Fact>
    Sub Aktualizuj_tworzy_brakujaca_baze_i_tabele()
        NaUi(Sub()
                 Start()
                 Sql("drop database if exists crm_nowa", "")
                 ' ToolStripButton1 reads the database name from config at click time, so saving
                 ' it here is enough.
                 F.glowna.config.Save("Config", "baza", "crm_nowa")
                 Try
                     Assert.Equal("Gotowe", Komunikat(Sub() F.glowna.ToolStripButton1.PerformClick()))
                 Finally
                     F.glowna.config.Save("Config", "baza", Baza)
                 End Try
                 ' The count comes back as a 64-bit integer, hence 3L; all three tables named in
                 ' baza.sql must exist.
                 Assert.Equal(3L, Sql("select count(*) from information_schema.tables where table_schema='crm_nowa' and table_name in ('kontrahenci','kontakt','uzytkownicy')", ""))
             End Sub)
    End Sub

    <Fact>
    Sub Polaczenie_pokazuje_zapisane_ustawienia_z_haslem_jako_x()
        NaUi(Sub()
                 Start()
                 Dim g = F.glowna
                 ' The password is stored in the same XOR hex form that polacz decodes.
                 g.config.Save("Config", "haslo", g.XOREncryption(g.klucz_szyfrujacy, "tajne hasło"))
                 Dim pola As String() = Nothing
                 Potem(Sub()
                           Dim c = F.connect
                           pola = {c.TextBox1.Text, c.TextBox2.Text, c.tbox2h.Text, c.TextBox3.Text, c.TextBox4.Text, c.TextBox5.Text}
                           c.Close()
                       End Sub)
                 g.ToolStripButton3.PerformClick()
                 ' The working password is put back immediately, so later connections still
                 ' succeed.
                 g.config.Save("Config", "haslo", g.XOREncryption(g.klucz_szyfrujacy, "crm"))
                 ' The masked field shows one x per character, so the eleven characters of "tajne
                 ' hasło" give eleven x's, while tbox2h holds the plain password.
                 Assert.Equal({"crm", "xxxxxxxxxxx", "tajne hasło", "127.0.0.1", "3306", Baza}, pola)
                 Dim plik = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "config.ini")
                 ' With config.ini moved away, every Read returns its default, and the dialog
                 ' fields come up empty.
                 IO.File.Move(plik, plik & ".bak")
                 Try
                     Potem(Sub()
                               pola = {F.connect.TextBox1.Text, F.connect.TextBox3.Text, F.connect.TextBox4.Text, F.connect.TextBox5.Text}
                               F.connect.Close()
                           End Sub)
                     g.ToolStripButton3.PerformClick()
                 Finally
                     IO.File.Move(plik & ".bak", plik)
                 End Try
                 Assert.Equal({"", "", "", ""}, pola)
             End Sub)
    End Sub

    <Fact>
    Sub Zamkniecie_okna_glownego_pyta_czy_zakonczyc()
        NaUi(Sub()
                 Start()
                 Dim g = F.glowna
                 Potem(Sub() F._oknotn_.Button2.PerformClick())
                 g.Close()
                 ' Answering No sets e.Cancel, so the form stays visible; the Yes answer below
                 ' lets it close.
                 Assert.True(g.Visible)
                 Potem(Sub() F._oknotn_.Button1.PerformClick())
                 g.Close()
                 Assert.False(g.Visible)
             End Sub)
    End Sub
End Class
