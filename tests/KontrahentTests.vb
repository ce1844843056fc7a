''' <summary>
''' Tests for the contractor list form. They cover row colours, the info box and contact history,
''' locks for users without rights, text and date-range searches, and the invoice flag. They also
''' cover the PDF print, the export to a file and copying a cell through the context menu.
''' </summary>
Public Class KontrahentTests
    <Fact>
    Sub Otwarcie_pokazuje_liste_kolory_informacje_i_historie()
        NaUi(Sub()
                 Start()
                 Dodaj("Beta", ", windykacja='tak', limitub='10 000 zł'")
                 Dim a = Dodaj("Alfa", ", faktura='tak', info='Stały klient'")
                 Dodaj("Gamma", ", datak=curdate() - interval 4 month")
                 Sql("insert into kontakt (kontrahent_id, data, czas, tresc) values (" & a & ", curdate(), '10:00', 'Rozmowa')")
                 Dim kultura = Threading.Thread.CurrentThread.CurrentCulture
                 ' Polish culture is set so that the limit cell and Format(10000, "N0") use the
                 ' same digit grouping; it is restored after the window closes.
                 Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pl-PL")
                 WOknie(Sub(k)
                            Dim wiersze = k.DataGridView1.Rows
                            Assert.Equal({"Alfa", "Beta", "Gamma"}, Nazwy())
                            Assert.Equal("Stały klient", k.RichTextBox1.Text)
                            Assert.Equal({Dzis(), "Rozmowa"}, {k.DataGridView2.Rows(0).Cells(0).Value, k.DataGridView2.Rows(0).Cells(1).Value})
                            ' Rows are sorted by name. Alfa has faktura "tak" and shows green,
                            ' Beta has windykacja "tak" and shows yellow, and Gamma's last contact
                            ' is four months old and shows red.
                            Assert.Equal({Color.FromArgb(150, 255, 120), Color.FromArgb(255, 250, 157), Color.FromArgb(255, 0, 0)}, {wiersze(0).DefaultCellStyle.BackColor, wiersze(1).DefaultCellStyle.BackColor, wiersze(2).DefaultCellStyle.BackColor})
                            ' The stored text "10 000 zł" is shown as a plain grouped number.
                            Assert.Equal(Format(10000, "N0"), wiersze(1).Cells(6).Value)
                        End Sub)
                 Threading.Thread.CurrentThread.CurrentCulture = kultura
             End Sub)
    End Sub

    <Fact>
    Sub Bez_praw_przyciski_wylaczone_a_cudzy_kontrahent_zablokowany()
        NaUi(Sub()
                 Start(prawa2:=0)
                 Dodaj("Alfa", ", opiekun_id='999'")
                 WOknie(Sub(k)
                            ' With prawa2 0, Button1, Button3, Button4 and Button5 are disabled.
                            Assert.Equal({False, False, False, False}, {k.Button1.Enabled, k.Button3.Enabled, k.Button4.Enabled, k.Button5.Enabled})
                            ' Contact and invoice actions on a contractor owned by another user
                            ' only show the lock message. The database check below confirms
                            ' faktura stays "nie" and no contact row was added.
                            Assert.Equal("Blokada dla Jan Kowalski", Komunikat(Sub() k.Button7.PerformClick()))
                            Assert.Equal("Blokada dla Jan Kowalski", Komunikat(Sub() k.Button10.PerformClick()))
                        End Sub)
                 Assert.Equal({"nie", "0"}, {Sql("select faktura from kontrahenci"), Sql("select count(*) from kontakt").ToString()})
             End Sub)
    End Sub

    <Fact>
    Sub Szukaj_przeszukuje_wszystkie_kolumny_z_datami()
        NaUi(Sub()
                 Start()
                 Dodaj("Alfa", ", miasto='Kraków', datad='2026-03-01'")
                 Dodaj("Beta", ", miasto='Łódź', datad='2025-05-10'")
                 WOknie(Sub(k)
                            k.TextBox1.Text = "Łódź"
                            k.Button8.PerformClick()
                            Assert.Equal({"Beta"}, Nazwy())
                            ' The search also matches date columns as text, so a year-month prefix
                            ' finds the row added in that month.
                            k.TextBox1.Text = "2026-03"
                            k.Button8.PerformClick()
                            Assert.Equal({"Alfa"}, Nazwy())
                            k.TextBox1.Text = ""
                            ' An empty search text brings back every contractor.
                            k.Button8.PerformClick()
                            Assert.Equal({"Alfa", "Beta"}, Nazwy())
                        End Sub)
             End Sub)
    End Sub

    <Fact>
    Sub Szukaj_wg_dat_dodania_a_zle_daty_Popraw_daty()
        NaUi(Sub()
                 Start()
                 Dodaj("Alfa", ", datad='2026-03-01'")
                 Dodaj("Beta", ", datad='2025-05-10'")
                 WOknie(Sub(k)
                            k.TextBox2.Text = ""
                            For Each c In "01012026"
                                k.TextBox2.AppendText(c)
                                ' Each digit is appended and then a key-up is raised with its
                                ' digit key, so txtbox_date adds the dots as in real typing.
                                Zdarzenie(k.TextBox2, "OnKeyUp", New KeyEventArgs(Keys.D0 + Val(c)))
                            Next
                            Assert.Equal("01.01.2026", k.TextBox2.Text)
                            k.TextBox3.Text = "31.12.2026"
                            ' Enter in the second date box runs the date-range search without a
                            ' button click.
                            Zdarzenie(k.TextBox3, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                            Assert.Equal({"Alfa"}, Nazwy())
                            k.TextBox2.Text = "01.01.2027"
                            ' A start date later than the end date is rejected with "Popraw
                            ' daty!".
                            Assert.Equal("Popraw daty!", Komunikat(Sub() k.Button9.PerformClick()))
                            ' An impossible day is rejected in the same way. The list afterwards
                            ' still shows the last valid result.
                            k.TextBox2.Text = "31.02.2026"
                            Assert.Equal("Popraw daty!", Komunikat(Sub() k.Button9.PerformClick()))
                            Assert.Equal({"Alfa"}, Nazwy())
                        End Sub)
             End Sub)
    End Sub

    <Fact>
    Sub Faktura_opiekuna_bez_praw_zapisuje_tak_i_zieleni_wiersz()
        NaUi(Sub()
                 Start(prawa2:=0)
                 Dodaj("Alfa", ", opiekun_id='" & F.glowna.userid & "'")
                 WOknie(Sub(k)
                            ' A user without rights may still set the invoice flag on a contractor
                            ' whose opiekun_id is their own; the row then turns green.
                            k.Button10.PerformClick()
                            Assert.Equal(Color.FromArgb(150, 255, 120), k.DataGridView1.Rows(0).DefaultCellStyle.BackColor)
                        End Sub)
                 Assert.Equal("tak", Sql("select faktura from kontrahenci"))
             End Sub)
    End Sub

    <Fact>
    Sub Drukuj_zapisuje_wielostronicowy_PDF_i_przekazuje_go_przegladarce()
        NaUi(Sub()
                 Start()
                 ' Generates 45 contractors, enough to need a second page in the PDF.
                 Sql("insert into kontrahenci (nazwa) select concat('Firma ', seq) from seq_1_to_45")
                 Dim katalog = IO.Path.Combine(IO.Path.GetTempPath(), "crm_xdg")
                 Dim otwarty = IO.Path.Combine(katalog, "otwarty")
                 IO.Directory.CreateDirectory(katalog)
                 IO.File.Delete(otwarty)
                 ' A script named xdg-open, placed first on PATH, records the path it receives. It
                 ' writes to a .tmp file and renames it, so the poll below never reads a
                 ' half-written file.
                 IO.File.WriteAllText(IO.Path.Combine(katalog, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > " & otwarty & ".tmp; mv " & otwarty & ".tmp " & otwarty & vbLf)
                 Diagnostics.Process.Start("chmod", "+x " & IO.Path.Combine(katalog, "xdg-open")).WaitForExit()
                 Environment.SetEnvironmentVariable("PATH", katalog & ":" & Environment.GetEnvironmentVariable("PATH"))
                 WOknie(Sub(k) k.Button4.PerformClick())
                 ' Waits up to 50 × 100 ms, that is five seconds, for the script to record the
                 ' path.
                 For i = 1 To 50
                     If IO.File.Exists(otwarty) Then Exit For
                     Threading.Thread.Sleep(100)
                 Next
                 Dim pdf = IO.File.ReadAllText(IO.File.ReadAllText(otwarty).Trim())
                 Assert.StartsWith("%PDF", pdf)
                 ' The \b stops "/Type /Pages" from matching, so only page objects are counted; 45
                 ' rows must fill exactly two pages.
                 Assert.Equal(2, Text.RegularExpressions.Regex.Matches(pdf, "/Type\s*/Page\b").Count)
             End Sub)
    End Sub

    <Fact>
    Sub Export_zapisuje_plik_z_naglowkiem_a_anulowany_mowi_Anulowano()
        NaUi(Sub()
                 Start()
                 Dodaj("Alfa")
                 Dodaj("Beta")
                 Dim katalog = IO.Path.Combine(IO.Path.GetTempPath(), "crm_export")
                 If IO.Directory.Exists(katalog) Then IO.Directory.Delete(katalog, True)
                 IO.Directory.CreateDirectory(katalog)
                 Diagnostics.Process.Start("chmod", "777 " & katalog).WaitForExit()
                 WOknie(Sub(k)
                            k.SaveFileDialog1.InitialDirectory = katalog
                            ' The save dialog is the most recently opened form, so its Cancel and
                            ' Accept buttons are pressed from there.
                            Dim dialog = Function() Application.OpenForms.Cast(Of Form).Last()
                            Assert.Equal("Anulowano", Komunikat(Sub() k.Button5.PerformClick(), Sub() dialog().CancelButton.PerformClick()))
                            Assert.Equal("Gotowe", Komunikat(Sub() k.Button5.PerformClick(), Sub() dialog().AcceptButton.PerformClick()))
                        End Sub)
                 Dim wiersze = IO.File.ReadAllLines(IO.Path.Combine(katalog, "kontrahenci.xls"))
                 ' The file holds a header line starting with NAZWA plus one line for each of the
                 ' two contractors.
                 Assert.Equal(3, wiersze.Length)
                 Assert.StartsWith("NAZWA", wiersze(0))
                 Assert.StartsWith("Alfa", wiersze(1))
             End Sub)
    End Sub

    <Fact>
    Sub Kopiuj_z_menu_kontekstowego_kladzie_e_mail_do_schowka()
        NaUi(Sub()
                 Start()
                 Dodaj("Alfa", ", email='biuro@alfa.pl'")
                 WOknie(Sub(k)
                            Dim kolumna = k.DataGridView1.Columns("Column10").Index
                            ' A right-click on row 0 of the e-mail column opens the context menu
                            ' for that cell.
                            Zdarzenie(k.DataGridView1, "OnCellMouseClick", New DataGridViewCellMouseEventArgs(kolumna, 0, 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)))
                            Assert.True(k.ContextMenuStrip1.Visible)
                            k.KopiujToolStripMenuItem.PerformClick()
                            ' The menu is closed before the clipboard is read, so the window is
                            ' left in a normal state.
                            k.ContextMenuStrip1.Close()
                            Assert.Equal("biuro@alfa.pl", Clipboard.GetText())
                        End Sub)
             End Sub)
    End Sub
End Class
