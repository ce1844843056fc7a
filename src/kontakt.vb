''' <summary>
''' Dialog that records a conversation with a contractor. After checking the typed date, it uses
''' glowna's shared command to insert a kontakt row. In the same command text it sets the
''' contractor's datak to its latest contact date.
''' </summary>
Public Class kontakt
    Public firma_id

    Private Sub kontakt_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.BackColor = Color.FromArgb(CInt(Mid(glowna.kolor1, 1, 3)), CInt(Mid(glowna.kolor1, 5, 3)), CInt(Mid(glowna.kolor1, 9, 3)))
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' When the box is full and nothing is selected, the next character is selected, so typing
        ' overwrites it instead of being refused.
        If TextBox1.Text.Length = TextBox1.MaxLength And TextBox1.SelectedText = "" Then TextBox1.SelectionLength = 1
    End Sub

    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        glowna.txtbox_date(TextBox1, e)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not IsDate(glowna.txt_to_date(TextBox1.Text)) Then
            _okno_.Label1.Text = "Popraw datę!"
            _okno_.ShowDialog()
            Exit Sub
        End If
        ' datak is recomputed with max over all the contractor's contacts, so entering an older
        ' date does not move it back.
        glowna.sql = "insert into kontakt (kontrahent_id, data, czas, tresc) values (@id, @data, @czas, @tresc); update kontrahenci set datak=(select max(data) from kontakt where kontrahent_id=@id) where id=@id limit 1;"
        glowna.myCommand.CommandText = glowna.sql
        ' Cleared first because the command is shared, and parameters left over from another form
        ' would otherwise go along with this statement.
        glowna.myCommand.Parameters.Clear()
        glowna.myCommand.Parameters.AddWithValue("@id", Convert.ToString(firma_id))
        glowna.myCommand.Parameters.AddWithValue("@data", glowna.txt_to_date(TextBox1.Text))
        glowna.myCommand.Parameters.AddWithValue("@czas", Format(Now, "HH:mm:ss"))
        glowna.myCommand.Parameters.AddWithValue("@tresc", RichTextBox1.Text)
        glowna.myCommand.ExecuteNonQuery()
        glowna.myCommand.Parameters.Clear()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
