<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Pomocnik testów: okna programu na jednym wątku, baza testowa crm_test i odpowiedzi na okna modalne.
Module Ui
    Public Const Baza As String = "crm_test"
    Private kolejka As New Concurrent.BlockingCollection(Of Action)
    Private watek As Threading.Thread
    Private blad As Exception
    Private gotowa As Boolean

    ReadOnly Property F As WindowsApplication1.My.MyProject.MyForms
        Get
            Return WindowsApplication1.My.MyProject.Forms
        End Get
    End Property

    ' Wykonuje test na wątku okien (okna domyślne należą do wątku) i przekazuje jego błąd.
    Sub NaUi(test As Action)
        SyncLock kolejka
            If watek Is Nothing Then
                watek = New Threading.Thread(Sub()
                                                 For Each a In kolejka.GetConsumingEnumerable()
                                                     a()
                                                 Next
                                             End Sub)
                watek.IsBackground = True
                watek.SetApartmentState(Threading.ApartmentState.STA)
                watek.Start()
            End If
        End SyncLock
        Dim koniec As New Threading.ManualResetEventSlim
        blad = Nothing
        kolejka.Add(Sub()
                        Try
                            test()
                        Catch ex As Exception
                            If blad Is Nothing Then blad = ex
                        End Try
                        koniec.Set()
                    End Sub)
        Assert.True(koniec.Wait(120000), "okno modalne zostało otwarte")
        If blad IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(blad).Throw()
    End Sub

    ' Wykonuje akcję w oknie modalnym, które zaraz się otworzy; przy błędzie zamyka okna, aby test się skończył.
    Sub Potem(akcja As Action)
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               Try
                                   akcja()
                               Catch ex As Exception
                                   If blad Is Nothing Then blad = ex
                                   For Each o In Application.OpenForms.Cast(Of Form).Reverse().ToList()
                                       If o IsNot F.glowna Then o.Close()
                                   Next
                               End Try
                           End Sub
        t.Start()
    End Sub

    ' Klika i zwraca tekst okna _okno_, które się potem pokazało (zamyka je przyciskiem OK); odpowiedz działa w oknie otwartym przed nim.
    Function Komunikat(klik As Action, Optional odpowiedz As Action = Nothing) As String
        Dim tekst As String = Nothing
        Dim ok As Action = Sub()
                               tekst = F._okno_.Label1.Text
                               F._okno_.Button1.PerformClick()
                           End Sub
        If odpowiedz Is Nothing Then
            Potem(ok)
        Else
            Potem(Sub()
                      Potem(ok)
                      odpowiedz()
                  End Sub)
        End If
        klik()
        Return tekst
    End Function

    Function Sql(tekst As String, Optional nazwa_bazy As String = Baza) As Object
        Using c As New MySql.Data.MySqlClient.MySqlConnection("server=127.0.0.1;port=3306;user id=crm;password=crm;charset=utf8;database=" & nazwa_bazy)
            c.Open()
            Return New MySql.Data.MySqlClient.MySqlCommand(tekst, c).ExecuteScalar()
        End Using
    End Function

    ' Dodaje kontrahenta (pola: dalsze przypisania SQL) i zwraca jego id.
    Function Dodaj(nazwa As String, Optional pola As String = "") As String
        Return Sql("insert into kontrahenci set nazwa='" & nazwa & "'" & pola & "; select last_insert_id();").ToString()
    End Function

    ' Program po starcie: baza ze schematem (raz, przez Aktualizuj), puste tabele, użytkownik crm i nowe okno główne.
    Sub Start(Optional prawa2 As Integer = 1, Optional uzytkownik As Boolean = True)
        If F.glowna.Visible Then
            F.glowna.oknozamknij = False
            F.glowna = Nothing
        End If
        Dim g = F.glowna
        If Not gotowa Then
            Sql("drop database if exists " & Baza, "")
            g.config.Save("Config", "login", "crm")
            g.config.Save("Config", "haslo", g.XOREncryption(g.klucz_szyfrujacy, "crm"))
            g.config.Save("Config", "serwer", "127.0.0.1")
            g.config.Save("Config", "port", "3306")
            g.config.Save("Config", "baza", Baza)
            Assert.Equal("Gotowe", Komunikat(Sub() g.ToolStripButton1.PerformClick()))
            gotowa = True
        End If
        Sql("delete from kontrahenci; delete from kontakt; delete from uzytkownicy;")
        If uzytkownik Then Sql("insert into uzytkownicy (login, nazwisko, prawa2) values ('crm', 'Jan Kowalski', " & prawa2 & ")")
        g.Show()
    End Sub

    ' Otwiera okno kontrahentów przyciskiem okna głównego, wykonuje w nim akcję i zamyka je przyciskiem Zamknij.
    Sub WOknie(akcja As Action(Of WindowsApplication1.kontrahent))
        Potem(Sub()
                  akcja(F.kontrahent)
                  F.kontrahent.Button6.PerformClick()
              End Sub)
        F.glowna.ToolStripButton2.PerformClick()
    End Sub

    Function Nazwy() As String()
        Return F.kontrahent.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    ' Wywołuje chronioną metodę zdarzenia kontrolki, jak robi to WinForms po akcji użytkownika.
    Sub Zdarzenie(c As Control, metoda As String, e As EventArgs)
        c.GetType().GetMethod(metoda, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Function Dzis() As String
        Return Format(Now, "dd.MM.yyyy")
    End Function
End Module
