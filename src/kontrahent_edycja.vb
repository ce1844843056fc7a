''' <summary>
''' Add/edit dialog for a contractor. An empty kontrahent_id means a new record, and any other value
''' loads that row. The kolumny array and the pola list are matched by position, and both the load
''' and the save loop over them by index. The SQL column list and parameter names are built from
''' kolumny, and the two checkboxes are stored as "tak" or "nie". Saving goes through glowna's
''' shared command and then refreshes the contractor list before closing.
''' </summary>
Public Class kontrahent_edycja
    Public kontrahent_id As String
    ''' <summary>
    ''' Index i here must match TextBox(i+1) in pola; reordering either list would put values into
    ''' the wrong columns.
    ''' </summary>
    Private kolumny() As String = {"nazwa", "telefon", "telefon2", "osobak", "osobak2", "limitub", "ulica", "kodp", "miasto", "kraj", "nip", "email", "email2", "pozyskaniek", "rodzajaso", "info"}

    Private Function pola() As TextBox()
        Return New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14, TextBox15, TextBox16}
    End Function

    Private Sub kontrahent_edycja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim p As TextBox() = pola()
        For i = 0 To kolumny.Length - 1
            p(i).Text = ""
        Next
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        ' Fields are blanked first, so that a new contractor, or an id with no row, starts empty
        ' rather than showing the previous record.
        If Len(kontrahent_id) > 0 Then
            glowna.sql = "select * from kontrahenci where id=@id limit 1;"
            glowna.myCommand.CommandText = glowna.sql
            glowna.myCommand.Parameters.Clear()
            glowna.myCommand.Parameters.AddWithValue("@id", kontrahent_id)
            glowna.myReader = glowna.myCommand.ExecuteReader
            If glowna.myReader.Read Then
                For i = 0 To kolumny.Length - 1
                    p(i).Text = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal(kolumny(i))))
                Next
                ' Each checkbox is ticked only for the exact text "tak".
                CheckBox1.Checked = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("windykacja"))) = "tak"
                CheckBox2.Checked = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("faktura"))) = "tak"
            End If
            glowna.myReader.Close()
            glowna.myCommand.Parameters.Clear()
        End If
    End Sub

    Private Sub kontrahent_edycja_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.BackColor = Color.FromArgb(CInt(Mid(glowna.kolor1, 1, 3)), CInt(Mid(glowna.kolor1, 5, 3)), CInt(Mid(glowna.kolor1, 9, 3)))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        Dim p As TextBox() = pola()
        If Len(Trim(TextBox1.Text)) = 0 Then
            _okno_.Label1.Text = "Podaj nazwę!"
            _okno_.ShowDialog()
            Exit Sub
        End If
        If Len(kontrahent_id) = 0 Then
            ' String.Join yields "nazwa,telefon,..." and "@nazwa,@telefon,...". On insert, @kto
            ' fills both the ktod and opiekun columns, and the current user's id goes to
            ' opiekun_id.
            glowna.sql = "insert into kontrahenci (" & String.Join(",", kolumny) & ",windykacja,faktura,datad,ktod,opiekun,opiekun_id) values (@" & String.Join(",@", kolumny) & ",@windykacja,@faktura,@dzis,@kto,@kto,@opiekun_id);"
        Else
            ' Yields "nazwa=@nazwa,telefon=@telefon,...". An update stamps datam and ktom instead
            ' of the insert's datad and ktod.
            glowna.sql = "update kontrahenci set " & String.Join(",", kolumny.Select(Function(k) k & "=@" & k)) & ",windykacja=@windykacja,faktura=@faktura,datam=@dzis,ktom=@kto where id=@id limit 1;"
        End If
        glowna.myCommand.CommandText = glowna.sql
        glowna.myCommand.Parameters.Clear()
        For i = 0 To kolumny.Length - 1
            glowna.myCommand.Parameters.AddWithValue("@" & kolumny(i), p(i).Text)
        Next
        glowna.myCommand.Parameters.AddWithValue("@windykacja", IIf(CheckBox1.Checked, "tak", "nie"))
        glowna.myCommand.Parameters.AddWithValue("@faktura", IIf(CheckBox2.Checked, "tak", "nie"))
        glowna.myCommand.Parameters.AddWithValue("@dzis", Format(Now, "yyyy-MM-dd"))
        glowna.myCommand.Parameters.AddWithValue("@kto", glowna.nazwisko)
        glowna.myCommand.Parameters.AddWithValue("@opiekun_id", glowna.userid)
        glowna.myCommand.Parameters.AddWithValue("@id", kontrahent_id)
        glowna.myCommand.ExecuteNonQuery()
        glowna.myCommand.Parameters.Clear()
        ' Called before Close, so the contractor list already shows the saved data when this
        ' dialog returns.
        kontrahent.wczytaj_kontrahenci("")
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
