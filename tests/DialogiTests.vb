''' <summary>
''' UI tests that drive the contractor dialogs through their buttons and then check both the grid
''' and the database. Each modal dialog is answered by an action registered with Potem before the
''' click that opens it. This ordering is needed because ShowDialog does not return until the dialog
''' is closed.
''' </summary>
Public Class DialogiTests
    <Fact>
    Sub Usun_kasuje_po_Tak_a_zostawia_po_Nie()
        NaUi(Sub()
                 Start()
                 Dodaj("Alfa")
                 Dodaj("Beta")
                 WOknie(Sub(k)
                            Dim pytanie As String = Nothing
                            ' The question text is captured before answering No, which proves the
                            ' delete asked first.
                            Potem(Sub()
                                      pytanie = F._oknotn_.Label1.Text
                                      F._oknotn_.Button2.PerformClick()
                                  End Sub)
                            k.Button3.PerformClick()
                            Assert.Equal("Czy na pewno chcesz skasować kontrahenta ?", pytanie)
                            Assert.Equal({"Alfa", "Beta"}, Nazwy())
                            ' Answering Yes this time should remove the first contractor, so only
                            ' "Beta" stays in the list.
                            Potem(Sub() F._oknotn_.Button1.PerformClick())
                            k.Button3.PerformClick()
                            Assert.Equal({"Beta"}, Nazwy())
                        End Sub)
                 ' Checked again in the database after the window closes, so the delete was really
                 ' written and not only hidden.
                 Assert.Equal("Beta", Sql("select group_concat(nazwa) from kontrahenci"))
             End Sub)
    End Sub

    <Fact>
    Sub Nowa_dodaje_kontrahenta_z_opiekunem_a_bez_nazwy_nic()
        NaUi(Sub()
                 Start()
                 WOknie(Sub(k)
                            Potem(Sub()
                                      Dim e = F.kontrahent_edycja
                                      e.TextBox1.Text = "Nowa firma"
                                      e.TextBox9.Text = "Gdańsk"
                                      e.CheckBox2.Checked = True
                                      e.Button1.PerformClick()
                                  End Sub)
                            k.Button2.PerformClick()
                            Dim w = k.DataGridView1.Rows(0).Cells
                            ' The cells are the name, the city, the logged-in user's surname
                            ' written as caretaker, the faktura flag and today's date as the date
                            ' added.
                            Assert.Equal({"Nowa firma", "Gdańsk", "Jan Kowalski", "tak", Dzis()}, {w(1).Value, w(9).Value, w(14).Value, w(16).Value, w(19).Value})
                            ' Saving with no name must give "Podaj nazwę!". Button2 then closes
                            ' the dialog without a write, which the count of 1 below confirms.
                            Assert.Equal("Podaj nazwę!", Komunikat(Sub() k.Button2.PerformClick(), Sub()
                                                                                                         F.kontrahent_edycja.Button1.PerformClick()
                                                                                                         F.kontrahent_edycja.Button2.PerformClick()
                                                                                                     End Sub))
                        End Sub)
                 ' opiekun_id must equal the id loaded from uzytkownicy at startup.
                 Assert.Equal({"1", F.glowna.userid}, {Sql("select count(*) from kontrahenci").ToString(), Sql("select opiekun_id from kontrahenci")})
             End Sub)
    End Sub

    <Fact>
    Sub Popraw_zmienia_wiersz_i_wypelnia_ostatnia_modyfikacje()
        NaUi(Sub()
                 Start()
                 Dodaj("Alfa", ", telefon='111', windykacja='tak'")
                 WOknie(Sub(k)
                            Dim pokazane As Object() = Nothing
                            Potem(Sub()
                                      Dim e = F.kontrahent_edycja
                                      ' The values shown on opening prove that the Load step
                                      ' filled the text boxes and the windykacja checkbox from the
                                      ' row.
                                      pokazane = {e.TextBox1.Text, e.TextBox2.Text, e.CheckBox1.Checked}
                                      e.TextBox2.Text = "222"
                                      e.Button1.PerformClick()
                                  End Sub)
                            k.Button1.PerformClick()
                            Assert.Equal({"Alfa", "111", True}, pokazane)
                            ' Cell 21 shows the modification date followed by the surname of the
                            ' user who saved.
                            Assert.Equal({"222", Dzis() & " Jan Kowalski"}, {k.DataGridView1.Rows(0).Cells(2).Value, k.DataGridView1.Rows(0).Cells(21).Value})
                        End Sub)
             End Sub)
    End Sub

    <Fact>
    Sub Kontakt_zapisuje_rozmowe_na_gorze_historii_a_zla_data_nic()
        NaUi(Sub()
                 Start()
                 Dim a = Dodaj("Alfa")
                 Sql("insert into kontakt (kontrahent_id, data, czas, tresc) values (" & a & ", '2026-01-05', '10:00', 'Stara')")
                 WOknie(Sub(k)
                            Potem(Sub()
                                      F.kontakt.RichTextBox1.Text = "Nowa rozmowa"
                                      F.kontakt.Button1.PerformClick()
                                  End Sub)
                            k.Button7.PerformClick()
                            ' The new conversation is listed above the older one, so the history
                            ' is ordered newest first.
                            Assert.Equal({"Nowa rozmowa", "Stara"}, {k.DataGridView2.Rows(0).Cells(1).Value, k.DataGridView2.Rows(1).Cells(1).Value})
                            ' A day of 32 fails txt_to_date, so "Popraw datę!" is shown and the
                            ' dialog is closed without inserting.
                            Assert.Equal("Popraw datę!", Komunikat(Sub() k.Button7.PerformClick(), Sub()
                                                                                                         F.kontakt.TextBox1.Text = "32.01.2026"
                                                                                                         F.kontakt.Button1.PerformClick()
                                                                                                         F.kontakt.Button2.PerformClick()
                                                                                                     End Sub))
                        End Sub)
                 ' Only the old row and the one valid new row exist, and datak moved to today's
                 ' date.
                 Assert.Equal({"2", Format(Now, "yyyy-MM-dd")}, {Sql("select count(*) from kontakt").ToString(), Format(Sql("select datak from kontrahenci"), "yyyy-MM-dd")})
             End Sub)
    End Sub
End Class
