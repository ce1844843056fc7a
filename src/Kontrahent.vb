''' <summary>
''' Lists contractors from the kontrahenci table in DataGridView1. For the selected row it shows
''' that row's info text in RichTextBox1 and its contact history from the kontakt table in
''' DataGridView2. All database work goes through the shared glowna.myCommand, glowna.myReader and
''' glowna.sql, so each query sets CommandText and clears or reuses Parameters in a fixed order, and
''' each reader is closed before the next command runs. wczytaj_kontrahenci is the loader used by
''' the first show, the free-text search and the date filter; it ends by refreshing the detail panes
''' and recolouring rows. The other handlers open edit, delete and contact dialogs, mark invoices,
''' and export the grid to PDF or the table to a file.
''' </summary>
Public Class kontrahent


    Private Sub kontrahent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub kontrahent_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' glowna.kolor1 is read as three 3-character fields starting at positions 1, 5 and 9, each
        ' implicitly converted to an integer channel. A value shaped like "120,200,080" gives red
        ' 120, green 200 and blue 80. A field that is not a number from 0 to 255 makes the
        ' conversion or FromArgb throw.
        Me.BackColor = Color.FromArgb(Mid(glowna.kolor1, 1, 3), Mid(glowna.kolor1, 5, 3), Mid(glowna.kolor1, 9, 3))
        ' An empty string makes wczytaj_kontrahenci fall back to the full list ordered by nazwa.
        wczytaj_kontrahenci("")
        ' Buttons 1, 3, 4 and 5 are usable only when glowna.prawa2 is exactly 1. Button7 and
        ' Button10 stay enabled and check permission per row themselves.
        If glowna.prawa2 = 1 Then
            Button1.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = True
            Button5.Enabled = True
        Else
            Button1.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False
        End If
        ' The default range for the date filter runs from 1 January of the current year to today,
        ' both in dd.MM.yyyy form, and both are later passed through glowna.txt_to_date.
        TextBox1.Text = ""
        TextBox2.Text = "01.01." & Format(Now, "yyyy")
        TextBox3.Text = Format(Now, "dd.MM.yyyy")
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Overtype behaviour: when the box is full and nothing is selected, one character at the
        ' caret is selected, so the typed key replaces it instead of being blocked by MaxLength.
        If TextBox2.Text.Length = TextBox2.MaxLength And TextBox2.SelectedText = "" Then TextBox2.SelectionLength = 1
    End Sub
    Private Sub TextBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyUp
        ' The date text of each released key is handled by glowna.txtbox_date, which receives the
        ' box and the key event.
        glowna.txtbox_date(TextBox2, e)
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        ' Enter, Tab or Down moves to the end-date box with the caret at its start, so new digits
        ' overwrite from the first position through the KeyPress overtype rule.
        If e.KeyData = Keys.Enter Or e.KeyData = Keys.Tab Or e.KeyData = Keys.Down Then
            TextBox3.Focus()
            TextBox3.SelectionStart = 0
            TextBox3.SelectionLength = 0
        End If
    End Sub
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If TextBox3.Text.Length = TextBox3.MaxLength And TextBox3.SelectedText = "" Then TextBox3.SelectionLength = 1
    End Sub
    Private Sub TextBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp
        glowna.txtbox_date(TextBox3, e)
    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        ' Up returns to the start-date box, mirroring the Down move in TextBox2_KeyDown.
        If e.KeyData = Keys.Up Then
            TextBox2.Focus()
            TextBox2.SelectionStart = 0
            TextBox2.SelectionLength = 0
        End If
        If e.KeyData = Keys.Enter Or e.KeyData = Keys.Tab Or e.KeyData = Keys.Down Then
            ' Confirming the end date runs the date filter directly, then puts the caret at the
            ' end of this box's text. When validation fails, Button9_Click moves focus to
            ' TextBox2, but the two selection lines below still act on TextBox3.
            Button9_Click(Nothing, Nothing)
            TextBox3.SelectionStart = Len(TextBox3.Text)
            TextBox3.SelectionLength = 0
        End If

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' kontrahent_id is cleared so no earlier contractor id is carried into the dialog; Button1
        ' sets it to a real id instead.
        kontrahent_edycja.kontrahent_id = ""
        kontrahent_edycja.ShowDialog()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Cell 0 holds the contractor id. A row with an empty id has nothing to edit, so no dialog
        ' opens.
        If DataGridView1.RowCount > 0 Then
            If DataGridView1.CurrentRow.Index >= 0 Then
                If Len(DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(0).Value) > 0 Then
                    kontrahent_edycja.kontrahent_id = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(0).Value
                    kontrahent_edycja.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If DataGridView1.RowCount > 0 Then
            If DataGridView1.CurrentRow.Index >= 0 Then
                If Len(DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(0).Value) > 0 Then
                    ' Deletion needs confirmation: _oknotn_.taknie is compared with "T" after the
                    ' modal dialog closes.
                    _oknotn_.Label1.Text = "Czy na pewno chcesz skasować kontrahenta ?"
                    _oknotn_.ShowDialog()
                    If _oknotn_.taknie = "T" Then
                        ' The id is passed as a parameter, and limit 1 caps the delete at a single
                        ' row. Parameters is cleared before and after, so no stale @id stays on
                        ' the shared command for other queries.
                        glowna.sql = "delete from kontrahenci where id=@id limit 1;"
                        glowna.myCommand.CommandText = glowna.sql
                        glowna.myCommand.Parameters.Clear()
                        glowna.myCommand.Parameters.AddWithValue("@id", Convert.ToString(DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(0).Value))
                        glowna.myCommand.ExecuteScalar()
                        glowna.myCommand.Parameters.Clear()
                        ' The row is removed from the grid locally instead of reloading, so the
                        ' current filter and order of the list are kept.
                        DataGridView1.Rows.Remove(DataGridView1.CurrentRow)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills DataGridView1 from sql, which defaults to all contractors ordered by nazwa. It first
    ''' runs count(*) over the query wrapped as a derived table (MySQL requires the alias) and
    ''' presizes the grid to that many rows. It then runs the query again with a reader and fills
    ''' rows by index i, so both runs must return the same number of rows.
    ''' </summary>
    Function wczytaj_kontrahenci(Optional ByVal sql As String = "")
        Dim i As Integer
        Dim d, datam, ktom As String
        If Len(sql) = 0 Then sql = "select * from kontrahenci order by nazwa"
        ' Clearing first means an empty result leaves an empty grid rather than the previous list.
        DataGridView1.Rows.Clear()
        glowna.sql = "select count(*) from (" & sql & ") as haisagfmhasdf ;"
        glowna.myCommand.CommandText = glowna.sql

        ' The scalar count is implicitly converted to the integer RowCount; a count of zero skips
        ' the reader entirely.
        DataGridView1.RowCount = glowna.myCommand.ExecuteScalar
        If DataGridView1.RowCount > 0 Then
            glowna.sql = sql
            glowna.myCommand.CommandText = glowna.sql
            glowna.myReader = glowna.myCommand.ExecuteReader
            i = 0
            Do While glowna.myReader.Read
                DataGridView1.Rows(i).Cells(0).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("id")))
                DataGridView1.Rows(i).Cells(1).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("nazwa")))
                DataGridView1.Rows(i).Cells(2).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("telefon")))
                DataGridView1.Rows(i).Cells(3).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("telefon2")))

                DataGridView1.Rows(i).Cells(4).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("osobak")))
                DataGridView1.Rows(i).Cells(5).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("osobak2")))
                ' The limit is shown with group separators and no decimals: 15000.4 becomes 15000
                ' with the current culture's separator, rounded. Empty or non-numeric values show
                ' "0".
                d = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("limitub")))
                If IsNumeric(d) Then
                    DataGridView1.Rows(i).Cells(6).Value = Format(CDbl(d), "N0")
                Else
                    DataGridView1.Rows(i).Cells(6).Value = "0"
                End If
                DataGridView1.Rows(i).Cells(7).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("ulica")))
                DataGridView1.Rows(i).Cells(8).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("kodp")))
                DataGridView1.Rows(i).Cells(9).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("miasto")))
                DataGridView1.Rows(i).Cells(10).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("kraj")))
                DataGridView1.Rows(i).Cells(11).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("nip")))
                DataGridView1.Rows(i).Cells(12).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("email")))
                DataGridView1.Rows(i).Cells(13).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("email2")))
                DataGridView1.Rows(i).Cells(14).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("opiekun")))
                ' opiekun_id is addressed by column name, and this value is what Button7 and
                ' Button10 compare with glowna.userid.
                DataGridView1.Rows(i).Cells("opiekun_id").Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("opiekun_id")))
                DataGridView1.Rows(i).Cells(15).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("windykacja")))
                DataGridView1.Rows(i).Cells(16).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("faktura")))
                DataGridView1.Rows(i).Cells(17).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("pozyskaniek")))
                DataGridView1.Rows(i).Cells(18).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("rodzajaso")))
                ' The date cells are preset to empty. Any exception while reading datad or datak,
                ' such as a NULL or invalid date, is caught and leaves a blank cell instead of
                ' stopping the load.
                DataGridView1.Rows(i).Cells(19).Value = ""
                DataGridView1.Rows(i).Cells(20).Value = ""
                Try
                    DataGridView1.Rows(i).Cells(19).Value = Format(glowna.myReader.GetMySqlDateTime("datad").GetDateTime(), "dd.MM.yyyy")
                Catch ex As Exception

                End Try
                Try
                    DataGridView1.Rows(i).Cells(20).Value = Format(glowna.myReader.GetMySqlDateTime("datak").GetDateTime(), "dd.MM.yyyy")
                Catch ex As Exception

                End Try
                ' Cell 21 combines datam and ktom. With both present it reads datam, a space, then
                ' ktom; with only ktom it is ktom alone with no leading space; with neither the
                ' cell is not written.
                datam = ""
                Try
                    datam = Format(glowna.myReader.GetMySqlDateTime("datam").GetDateTime(), "dd.MM.yyyy")
                Catch ex As Exception

                End Try

                ktom = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("ktom")))
                If Len(datam) > 0 Or Len(ktom) > 0 Then DataGridView1.Rows(i).Cells(21).Value = datam & IIf(Len(datam) > 0, " ", "") & ktom
                i = i + 1
            Loop
            glowna.myReader.Close()
        End If
        ' Called explicitly so the info text and contact list are loaded for whichever row is
        ' current after the reload.
        If DataGridView1.RowCount > 0 Then
            DataGridView1_SelectionChanged(Nothing, Nothing)
        End If
        ' Row colours are applied after every load because the freshly filled rows carry no style
        ' yet.
        DataGridview1_CellFormatting()
    End Function
    ''' <summary>
    ''' A plain function, not the CellFormatting event handler. It colours every row by rule, and
    ''' later rules override earlier ones: faktura "tak" gives green, windykacja "tak" then gives
    ''' yellow, and a datak date (cell 20) three or more months old gives red over both. Rows that
    ''' match no rule keep their current colour, which is never reset here.
    ''' </summary>
    Function DataGridview1_CellFormatting()
        Dim i As Integer
        For i = 0 To DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells("faktura").Value = "tak" Then DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(150, 255, 120)
            If DataGridView1.Rows(i).Cells("windykacja").Value = "tak" Then DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 250, 157)
            Dim d As String
            d = ""
            Try
                ' Cell 20 holds datak as dd.MM.yyyy. Any conversion failure leaves d empty, so
                ' IsDate rejects it and the row is not turned red. The test is <=, so a datak
                ' exactly three months before now already counts.
                d = glowna.txt_to_date(DataGridView1.Rows(i).Cells(20).Value)
            Catch ex As Exception

            End Try
            If IsDate(d) Then
                If DateAdd(DateInterval.Month, 3, CDate(d)) <= Now Then DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 0, 0)
            End If
        Next
    End Function
    ''' <summary>
    ''' Shows details for the current row: the info column in RichTextBox1, then its kontakt rows in
    ''' DataGridView2, newest first by data and then czas. Both panes are cleared first, so no
    ''' current row or an empty id leaves them blank. Also called directly with Nothing arguments
    ''' after loads and after adding a contact.
    ''' </summary>
    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        Dim i As Integer
        RichTextBox1.Text = ""
        DataGridView2.Rows.Clear()
        If DataGridView1.CurrentRow IsNot Nothing AndAlso DataGridView1.CurrentRow.Index >= 0 Then
            If Len(DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(0).Value) > 0 Then
                glowna.sql = "select info from kontrahenci where id=@id limit 1;"
                glowna.myCommand.CommandText = glowna.sql
                glowna.myCommand.Parameters.Clear()
                glowna.myCommand.Parameters.AddWithValue("@id", Convert.ToString(DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(0).Value))
                RichTextBox1.Text = Convert.ToString(glowna.myCommand.ExecuteScalar())
                glowna.myCommand.Parameters.Clear()
            End If
            ' The @id added here stays on the command for the select that follows. It is cleared
            ' only after both the count and the reader have run.
            If Len(DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(0).Value) > 0 Then
                glowna.sql = "select count(*) from kontakt where kontrahent_id=@id ;"
                glowna.myCommand.CommandText = glowna.sql
                glowna.myCommand.Parameters.Clear()
                glowna.myCommand.Parameters.AddWithValue("@id", Convert.ToString(DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(0).Value))
                ' Count first, then presize, as in wczytaj_kontrahenci. The reader fills rows by
                ' index, so the count and the select must agree.
                DataGridView2.RowCount = glowna.myCommand.ExecuteScalar
                If DataGridView2.RowCount > 0 Then
                    glowna.sql = "select * from kontakt where kontrahent_id=@id order by data desc,czas desc;"
                    glowna.myCommand.CommandText = glowna.sql

                    glowna.myReader = glowna.myCommand.ExecuteReader
                    i = 0
                    Do While glowna.myReader.Read
                        DataGridView2.Rows(i).Cells(0).Value = ""
                        Try
                            ' A NULL or invalid data value leaves the date cell empty instead of
                            ' stopping the loop.
                            DataGridView2.Rows(i).Cells(0).Value = Format(glowna.myReader.GetMySqlDateTime("data").GetDateTime(), "dd.MM.yyyy")
                        Catch ex As Exception

                        End Try

                        DataGridView2.Rows(i).Cells(1).Value = Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("tresc")))
                        i = i + 1
                    Loop
                    glowna.myReader.Close()
                End If
                glowna.myCommand.Parameters.Clear()
            End If
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a landscape PDF of the rows currently in DataGridView1 (columns 1 to 10, so any
    ''' active filter applies), saves it in the temp folder and opens it. Nothing is saved or opened
    ''' when the grid is empty. Layout follows top_a, the current baseline in points: each row moves
    ''' it down by size_font (11.5) before drawing, and a new page starts when it is past 520 before
    ''' a row is drawn.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim size_font As Single
        Dim dokument As PdfSharp.Pdf.PdfDocument
        Dim options As PdfSharp.Drawing.XPdfFontOptions
        Dim gfx As PdfSharp.Drawing.XGraphics
        Dim row As Integer
        Dim left3 As Single = 25
        Dim suma As Integer
        Dim i As Integer
        Dim nazwa_plik As String
        Dim page As PdfSharp.Pdf.PdfPage
        Dim xpen As PdfSharp.Drawing.XPen
        Dim fulltext As String
        Dim nr_strony As Short
        Dim font_h As PdfSharp.Drawing.XFont
        Dim font_n As PdfSharp.Drawing.XFont
        Dim font_n2 As PdfSharp.Drawing.XFont
        Dim font_n3 As PdfSharp.Drawing.XFont
        Dim font_datafooter As PdfSharp.Drawing.XFont
        Dim top_a As Single
        Dim k4 As Single
        Dim nazwa, telefon, telefon2, osobak, osobak2, limitub, ulica, kodp, miasto, kraj As String
        k4 = 20
        ' Header trace: the title is drawn at 20, top_a becomes 43 after it, the column labels sit
        ' at 73 (two-line labels at 68 and 78), and top_a is 86.5 before the first row, which is
        ' drawn at 98.
        top_a = 0 + k4

        row = 0
        dokument = New PdfSharp.Pdf.PdfDocument
        dokument.Info.Title = "Utworzony przez program melmevan-handel"
        dokument.Info.Author = "autor@firma.example"
        page = dokument.AddPage()
        page.Orientation = PdfSharp.PageOrientation.Landscape
        gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
        options = New PdfSharp.Drawing.XPdfFontOptions(PdfSharp.Pdf.PdfFontEncoding.Unicode, PdfSharp.Pdf.PdfFontEmbedding.Automatic)
        font_h = New PdfSharp.Drawing.XFont("Verdana", 13, PdfSharp.Drawing.XFontStyleEx.Bold, options)
        font_n = New PdfSharp.Drawing.XFont("Verdana", 10, PdfSharp.Drawing.XFontStyleEx.Bold, options)
        font_n2 = New PdfSharp.Drawing.XFont("Verdana", 7.5, PdfSharp.Drawing.XFontStyleEx.Bold, options)
        font_n3 = New PdfSharp.Drawing.XFont("Verdana", 6.5, PdfSharp.Drawing.XFontStyleEx.Regular, options)
        font_datafooter = New PdfSharp.Drawing.XFont("Arial", 9, PdfSharp.Drawing.XFontStyleEx.Regular, options)
        size_font = 11.5

        glowna.sql = "select count(*) from kontrahenci ;"
        glowna.myCommand.CommandText = glowna.sql
        i = glowna.myCommand.ExecuteScalar()


        fulltext = "Lista kontrahentów"
        gfx.DrawString(fulltext, font_h, New PdfSharp.Drawing.XSolidBrush(PdfSharp.Drawing.XColor.FromArgb(96, 123, 164)), left3 + 10, top_a, New PdfSharp.Drawing.XStringFormat)
        top_a = top_a + size_font + size_font

        gfx.DrawString("", font_n, New PdfSharp.Drawing.XSolidBrush(PdfSharp.Drawing.XColor.FromArgb(96, 123, 164)), left3 + 10, top_a, New PdfSharp.Drawing.XStringFormat)
        top_a = top_a + size_font + size_font + 7


        xpen = New PdfSharp.Drawing.XPen(PdfSharp.Drawing.XColor.FromArgb(96, 123, 164), 1)
        ' The header band is fixed at y 66 to 90 around the label baseline 73; the data frame
        ' drawn later starts at y 90, just under it.
        gfx.DrawRectangle(xpen, New PdfSharp.Drawing.XSolidBrush(PdfSharp.Drawing.XColor.FromArgb(238, 238, 223)), New PdfSharp.Drawing.XRect(30, 66, 780, 24))


        gfx.DrawString("Nazwa", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 10, top_a, New PdfSharp.Drawing.XStringFormat)
        gfx.DrawString("Telefon", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 100, top_a, New PdfSharp.Drawing.XStringFormat)
        gfx.DrawString("Telefon", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 170, top_a, New PdfSharp.Drawing.XStringFormat)

        gfx.DrawString("Osoba do", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 230, top_a - 5, New PdfSharp.Drawing.XStringFormat)
        gfx.DrawString("kontaktu", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 230, top_a + 5, New PdfSharp.Drawing.XStringFormat)
        gfx.DrawString("Osoba do", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 310, top_a - 5, New PdfSharp.Drawing.XStringFormat)
        gfx.DrawString("kontaktu", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 310, top_a + 5, New PdfSharp.Drawing.XStringFormat)
        gfx.DrawString("Limit", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 370, top_a - 5, New PdfSharp.Drawing.XStringFormat)
        gfx.DrawString("ubezpieczenia", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 370, top_a + 5, New PdfSharp.Drawing.XStringFormat)
        gfx.DrawString("Ulica", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 440, top_a, New PdfSharp.Drawing.XStringFormat)
        gfx.DrawString("Kod", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 540, top_a - 5, New PdfSharp.Drawing.XStringFormat)
        gfx.DrawString("pocztowy", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 540, top_a + 5, New PdfSharp.Drawing.XStringFormat)
        gfx.DrawString("Miasto", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 605, top_a, New PdfSharp.Drawing.XStringFormat)
        gfx.DrawString("Kraj", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 690, top_a, New PdfSharp.Drawing.XStringFormat)


        ' suma counts rows on the current page and sets the frame height; nr_strony numbers pages
        ' from 1.
        top_a = top_a + size_font + 2
        suma = 0
        nr_strony = 1
        If DataGridView1.RowCount > 0 Then
            For row = 0 To DataGridView1.RowCount - 1
                nazwa = Convert.ToString(DataGridView1.Rows(row).Cells(1).Value)
                telefon = Convert.ToString(DataGridView1.Rows(row).Cells(2).Value)
                telefon2 = Convert.ToString(DataGridView1.Rows(row).Cells(3).Value)
                osobak = Convert.ToString(DataGridView1.Rows(row).Cells(4).Value)
                osobak2 = Convert.ToString(DataGridView1.Rows(row).Cells(5).Value)
                limitub = Convert.ToString(DataGridView1.Rows(row).Cells(6).Value)
                ulica = Convert.ToString(DataGridView1.Rows(row).Cells(7).Value)
                kodp = Convert.ToString(DataGridView1.Rows(row).Cells(8).Value)
                miasto = Convert.ToString(DataGridView1.Rows(row).Cells(9).Value)
                kraj = Convert.ToString(DataGridView1.Rows(row).Cells(10).Value)
                ' Rows sit every 11.5 points from 86.5, so the 38th row lands at 523.5 and the
                ' check before the 39th row starts a new page. A full page therefore holds 38
                ' rows, and its frame is 38*11.5+10.5 = 447.5 points high from y 90.
                If top_a > 520 Then
                    gfx.DrawRectangle(xpen, 30, 90, 780, suma * size_font + size_font - 1)
                    gfx.DrawRectangle(xpen, 30, 553, 780, 0.7)
                    gfx.DrawString("strona " & nr_strony.ToString, font_datafooter, PdfSharp.Drawing.XBrushes.Black, left3 + 365, 561, New PdfSharp.Drawing.XStringFormat)
                    gfx.DrawString(Format(Now(), "dd-MM-yyyy"), font_datafooter, PdfSharp.Drawing.XBrushes.Black, left3 + 740, 561, New PdfSharp.Drawing.XStringFormat)

                    ' The new page repeats the title and header exactly as on the first page and
                    ' resets top_a and suma, so the row that caused the break is drawn at 98 on
                    ' the new page.
                    page = dokument.AddPage()
                    page.Orientation = PdfSharp.PageOrientation.Landscape
                    gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
                    top_a = 0 + k4
                    nr_strony = nr_strony + 1
                    suma = 0

                    fulltext = "Lista kontrahentów"
                    gfx.DrawString(fulltext, font_h, New PdfSharp.Drawing.XSolidBrush(PdfSharp.Drawing.XColor.FromArgb(96, 123, 164)), left3 + 10, top_a, New PdfSharp.Drawing.XStringFormat)
                    top_a = top_a + size_font + size_font

                    gfx.DrawString("", font_n, New PdfSharp.Drawing.XSolidBrush(PdfSharp.Drawing.XColor.FromArgb(96, 123, 164)), left3 + 10, top_a, New PdfSharp.Drawing.XStringFormat)
                    top_a = top_a + size_font + size_font + 7

                    gfx.DrawRectangle(xpen, New PdfSharp.Drawing.XSolidBrush(PdfSharp.Drawing.XColor.FromArgb(238, 238, 223)), New PdfSharp.Drawing.XRect(30, 66, 780, 24))

                    gfx.DrawString("Nazwa", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 10, top_a, New PdfSharp.Drawing.XStringFormat)
                    gfx.DrawString("Telefon", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 100, top_a, New PdfSharp.Drawing.XStringFormat)
                    gfx.DrawString("Telefon", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 170, top_a, New PdfSharp.Drawing.XStringFormat)

                    gfx.DrawString("Osoba do", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 230, top_a - 5, New PdfSharp.Drawing.XStringFormat)
                    gfx.DrawString("kontaktu", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 230, top_a + 5, New PdfSharp.Drawing.XStringFormat)
                    gfx.DrawString("Osoba do", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 310, top_a - 5, New PdfSharp.Drawing.XStringFormat)
                    gfx.DrawString("kontaktu", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 310, top_a + 5, New PdfSharp.Drawing.XStringFormat)
                    gfx.DrawString("Limit", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 370, top_a - 5, New PdfSharp.Drawing.XStringFormat)
                    gfx.DrawString("ubezpieczenia", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 370, top_a + 5, New PdfSharp.Drawing.XStringFormat)
                    gfx.DrawString("Ulica", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 440, top_a, New PdfSharp.Drawing.XStringFormat)
                    gfx.DrawString("Kod", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 540, top_a - 5, New PdfSharp.Drawing.XStringFormat)
                    gfx.DrawString("pocztowy", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 540, top_a + 5, New PdfSharp.Drawing.XStringFormat)
                    gfx.DrawString("Miasto", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 605, top_a, New PdfSharp.Drawing.XStringFormat)
                    gfx.DrawString("Kraj", font_n2, PdfSharp.Drawing.XBrushes.Black, left3 + 690, top_a, New PdfSharp.Drawing.XStringFormat)

                    top_a = top_a + size_font + 2
                End If


                top_a = top_a + size_font
                suma = suma + 1
                gfx.DrawString(nazwa, font_n3, PdfSharp.Drawing.XBrushes.Black, left3 + 10, top_a, New PdfSharp.Drawing.XStringFormat)
                gfx.DrawString(telefon, font_n3, PdfSharp.Drawing.XBrushes.Black, left3 + 100, top_a, New PdfSharp.Drawing.XStringFormat)
                gfx.DrawString(telefon2, font_n3, PdfSharp.Drawing.XBrushes.Black, left3 + 170, top_a, New PdfSharp.Drawing.XStringFormat)
                gfx.DrawString(osobak, font_n3, PdfSharp.Drawing.XBrushes.Black, left3 + 230, top_a, New PdfSharp.Drawing.XStringFormat)
                gfx.DrawString(osobak2, font_n3, PdfSharp.Drawing.XBrushes.Black, left3 + 310, top_a, New PdfSharp.Drawing.XStringFormat)
                gfx.DrawString(limitub, font_n3, PdfSharp.Drawing.XBrushes.Black, left3 + 370, top_a, New PdfSharp.Drawing.XStringFormat)
                gfx.DrawString(ulica, font_n3, PdfSharp.Drawing.XBrushes.Black, left3 + 440, top_a, New PdfSharp.Drawing.XStringFormat)
                gfx.DrawString(kodp, font_n3, PdfSharp.Drawing.XBrushes.Black, left3 + 540, top_a, New PdfSharp.Drawing.XStringFormat)
                gfx.DrawString(miasto, font_n3, PdfSharp.Drawing.XBrushes.Black, left3 + 605, top_a, New PdfSharp.Drawing.XStringFormat)
                gfx.DrawString(kraj, font_n3, PdfSharp.Drawing.XBrushes.Black, left3 + 690, top_a, New PdfSharp.Drawing.XStringFormat)
            Next
            ' The last page gets its frame and footer here, because the loop closes a page only
            ' when it breaks.
            gfx.DrawRectangle(xpen, 30, 90, 780, suma * size_font + size_font - 1)
            gfx.DrawRectangle(xpen, 30, 553, 780, 0.7)
            gfx.DrawString("strona " & nr_strony.ToString, font_datafooter, PdfSharp.Drawing.XBrushes.Black, left3 + 365, 561, New PdfSharp.Drawing.XStringFormat)
            gfx.DrawString(Format(Now(), "dd-MM-yyyy"), font_datafooter, PdfSharp.Drawing.XBrushes.Black, left3 + 740, 561, New PdfSharp.Drawing.XStringFormat)
            ' The file name carries only hours, minutes and seconds. An existing file with that
            ' name is deleted first, and a failed delete is ignored so Save is still attempted.
            nazwa_plik = System.IO.Path.GetTempPath() & "kontrahenci_" & Format(Now, "HHmmss") & ".pdf"
            If System.IO.File.Exists(nazwa_plik) = True Then
                Try
                    System.IO.File.Delete(nazwa_plik)
                Catch
                End Try
            End If
            dokument.Save(nazwa_plik)
            ' On Unix the quoted path is passed to xdg-open, so spaces in the temp path stay in
            ' one argument; elsewhere the PDF path itself is passed to Process.Start.
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                System.Diagnostics.Process.Start("xdg-open", """" & nazwa_plik & """")
            Else
                System.Diagnostics.Process.Start(nazwa_plik)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Exports the whole kontrahenci table, not the filtered grid, with MySQL SELECT ... INTO
    ''' OUTFILE. The database server writes the file on its own file system, so the chosen path is
    ''' the user's file only when the server runs on the same machine. INTO OUTFILE will not
    ''' overwrite an existing file, so an existing file at that path is deleted first. The output is
    ''' MySQL's default tab-separated text under an .xls name, with a first row of column titles
    ''' joined by UNION ALL.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        SaveFileDialog1.Filter = "Excel (*.xls)|*.xls"
        SaveFileDialog1.FileName = "kontrahenci"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If SaveFileDialog1.FileName <> "" Then
                If System.IO.File.Exists(SaveFileDialog1.FileName) = True Then
                    System.IO.File.Delete(SaveFileDialog1.FileName)
                End If
                Dim plik As String
                plik = SaveFileDialog1.FileName
                ' Backslashes become forward slashes and the path is escaped, because it is
                ' embedded as a string literal inside the SQL.
                plik = plik.Replace("\", "/")
                plik = MySql.Data.MySqlClient.MySqlHelper.EscapeString(plik)
                glowna.sql = "SET NAMES cp1250 ;"
                glowna.myCommand.CommandText = glowna.sql

                ' Titles and data columns are matched by position, so any change to the selected
                ' columns must be mirrored in the title list. Their order differs from the grid's.
                ' character set cp1250 sets the encoding of the written file.
                glowna.sql = "SELECT * FROM (SELECT 'NAZWA', 'ULICA', 'KOD POCZTOWY','MIASTO', 'KRAJ', 'TELEFON', 'TELEFON_2','NIP','EMAIL','EMAIL_2','OSOBA DO KONTAKTU','OSOBA DO KONTAKTU_2','OPIEKUN','LIMIT UBEZPIECZENIA','WINDYKACJA','FAKTURA','POZYSKANIE KONTAKTU','RODZAJ ASORTYMENTU','DATA DODANIA' UNION ALL  (select nazwa,ulica,kodp,miasto,kraj,telefon,telefon2,nip,email,email2,osobak,osobak2,opiekun,limitub,windykacja,faktura,pozyskaniek,rodzajaso,datad from kontrahenci order by nazwa)  ) resul into outfile '" & plik & "' character set cp1250 "
                glowna.myCommand.CommandText = glowna.sql

                ' ExecuteScalar only runs the statement; INTO OUTFILE returns no rows.
                glowna.myCommand.ExecuteScalar()

                glowna.sql = "SET NAMES 'utf8' ;"
                glowna.myCommand.CommandText = glowna.sql


                _okno_.Label1.Text = "Gotowe"
                _okno_.ShowDialog()
            Else
                _okno_.Label1.Text = "Anulowano"
                _okno_.ShowDialog()

            End If
        Else
            _okno_.Label1.Text = "Anulowano"
            _okno_.ShowDialog()
        End If

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Insert in the grid is a shortcut for adding a new contractor through Button2_Click.
        If e.KeyData = Keys.Insert Then
            Button2_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Clicks on the info box or on the form body give focus back to the grid, so its Insert
    ''' shortcut and arrow navigation work again.
    ''' </summary>
    Private Sub RichTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.Click
        DataGridView1.Focus()
    End Sub
    Private Sub kontrahent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Mirrors this form's window state onto glowna: minimizing this form minimizes glowna, and
    ''' restoring it to Normal maximizes glowna; Maximized changes nothing there. The base call runs
    ''' first, so the SizeChanged event is still raised.
    ''' </summary>
    Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)

        MyBase.OnSizeChanged(e)
        If Me.WindowState = FormWindowState.Minimized Then
            glowna.WindowState = FormWindowState.Minimized
        ElseIf Me.WindowState = FormWindowState.Normal Then
            glowna.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' Adds a contact for the current contractor. This is allowed when glowna.prawa2 is 1 or the
    ''' row's opiekun_id equals glowna.userid; otherwise a message naming glowna.nazwisko is shown.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If DataGridView1.RowCount > 0 Then
            If DataGridView1.CurrentRow.Index >= 0 Then
                If glowna.prawa2 = 1 Or DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("opiekun_id").Value = glowna.userid Then
                    ' The contact dialog is reset to today's date and empty text and given the
                    ' contractor id before it is shown modally. Afterwards the detail panes are
                    ' reloaded, so the new entry appears in DataGridView2.
                    kontakt.TextBox1.Text = Format(Now(), "dd.MM.yyyy")
                    kontakt.RichTextBox1.Text = ""
                    kontakt.firma_id = DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(0).Value
                    kontakt.ShowDialog()
                    DataGridView1_SelectionChanged(Nothing, Nothing)
                Else
                    _okno_.Label1.Text = "Blokada dla " & glowna.nazwisko
                    _okno_.ShowDialog()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Free-text search. Reads from information_schema every kontrahenci column in schema
    ''' glowna.baza except KTOD, joins LIKE tests on them with OR, and passes the result to
    ''' wczytaj_kontrahenci. Columns of type date get the text through glowna.usunpl after
    ''' glowna.format_utf; all others get format_utf only.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim sql As String
        Dim sqlci As String
        Dim where As String
        where = ""
        If Len(TextBox1.Text) > 0 Then where = TextBox1.Text
        sqlci = ""
        glowna.sql = "select COLUMN_NAME,COLUMN_TYPE from information_schema.columns where table_name like 'kontrahenci' and table_schema='" & glowna.baza & "' and column_name<>'KTOD' ;"
        glowna.myCommand.CommandText = glowna.sql
        glowna.myReader = glowna.myCommand.ExecuteReader
        While glowna.myReader.Read()
            ' sqlci becomes " and (" (6 characters) on the first column, so the Len > 8 test is
            ' false then and true for every later column. This puts " or " between terms but not
            ' before the first. With columns nazwa and miasto and text abc the result is " and
            ' (nazwa like '%abc%'  or miasto like '%abc%' )".
            If Len(sqlci) = 0 Then sqlci = " and ("
            If Len(sqlci) > 8 Then sqlci = sqlci & " or "
            If Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("column_type"))).ToLower = "date" Then
                sqlci = sqlci & Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("column_name"))) & _
                " like '%" & glowna.usunpl(glowna.format_utf(where)) & "%' "
            Else
                sqlci = sqlci & Convert.ToString(glowna.myReader.GetValue(glowna.myReader.GetOrdinal("column_name"))) & _
               " like '%" & glowna.format_utf(where) & "%' "
            End If
        End While
        glowna.myReader.Close()

        ' An empty TextBox1 gives patterns '%%', so any row with a non-NULL value in a listed
        ' column matches. If no columns were found, no filter is added.
        If Len(sqlci) > 0 Then sqlci = sqlci + ")"
        sql = "select * from kontrahenci where true " & IIf(Len(sqlci) > 0, sqlci, "") & " order by nazwa "
        wczytaj_kontrahenci(sql)
    End Sub

    ''' <summary>
    ''' Date filter on datad. Both boxes must convert through glowna.txt_to_date to something IsDate
    ''' accepts, and the start must not be after the end; otherwise a message is shown and focus
    ''' returns to TextBox2. BETWEEN includes both bounds, so equal start and end dates select that
    ''' single day.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim sql As String

        If IsDate(glowna.txt_to_date(TextBox2.Text)) And IsDate(glowna.txt_to_date(TextBox3.Text)) Then
            If CDate(glowna.txt_to_date(TextBox2.Text)) > CDate(glowna.txt_to_date(TextBox3.Text)) Then
                _okno_.Label1.Text = "Popraw daty!"
                _okno_.ShowDialog()
                TextBox2.Focus()
                TextBox2.SelectionStart = 0
                TextBox2.SelectionLength = 0
                Exit Sub
            End If
        Else
            _okno_.Label1.Text = "Popraw daty!"
            _okno_.ShowDialog()
            TextBox2.Focus()
            TextBox2.SelectionStart = 0
            TextBox2.SelectionLength = 0
            Exit Sub
        End If
        ' The converted dates go into the SQL as quoted literals, so the filter relies on
        ' txt_to_date returning text the server reads as a date.
        sql = "select * from kontrahenci where true and datad between '" & _
        glowna.txt_to_date(TextBox2.Text) & "' and '" & glowna.txt_to_date(TextBox3.Text) & "' order by nazwa "

        wczytaj_kontrahenci(sql)
    End Sub

    Private Sub DataGridView1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick
        ' A right-click on a data cell in the Nazwa or E-mail column (matched by header text)
        ' first makes that cell current, so the copy item takes the clicked value, then opens the
        ' menu.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.RowIndex > -1 And (DataGridView1.Columns(e.ColumnIndex).HeaderText = "Nazwa" Or DataGridView1.Columns(e.ColumnIndex).HeaderText = "E-mail") Then
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex)
                ContextMenuStrip1.Show(DataGridView1, e.Location)
                ContextMenuStrip1.Show(System.Windows.Forms.Cursor.Position)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Attaches ContextMenuStrip1 on demand to every data row and cell, in any column; the header
    ''' row (index -1) gets no menu.
    ''' </summary>
    Private Sub DataGridView1_CellContextMenuStripNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellContextMenuStripNeededEventArgs) Handles DataGridView1.CellContextMenuStripNeeded
        If e.RowIndex > -1 Then
            DataGridView1.Rows(e.RowIndex).ContextMenuStrip = ContextMenuStrip1
            DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).ContextMenuStrip = ContextMenuStrip1
            e.ContextMenuStrip = ContextMenuStrip1
        End If
    End Sub

    ''' <summary>
    ''' Copies the current cell's text. Any failure, such as a null value or no current row, is
    ''' ignored, and the clipboard is left already cleared.
    ''' </summary>
    Private Sub KopiujToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopiujToolStripMenuItem.Click
        Try
            Clipboard.Clear()
            Clipboard.SetText(DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(DataGridView1.CurrentCell.ColumnIndex).Value.ToString)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Marks the current contractor as invoiced (faktura 'tak') under the same permission rule as
    ''' Button7. The grid cell is set before the update, so the recolouring pass that follows turns
    ''' the row green unless the windykacja or old-datak colours override it.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If DataGridView1.RowCount > 0 Then
            If DataGridView1.CurrentRow.Index >= 0 Then
                If glowna.prawa2 = 1 Or DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("opiekun_id").Value = glowna.userid Then
                    DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells("faktura").Value = "tak"
                    glowna.sql = "update kontrahenci set faktura='tak' where id='" & glowna.format_utf(DataGridView1.Rows(DataGridView1.CurrentRow.Index).Cells(0).Value) & "' limit 1 ;"
                    glowna.myCommand.CommandText = glowna.sql
                    glowna.myCommand.ExecuteScalar()
                    DataGridview1_CellFormatting()
                Else
                    _okno_.Label1.Text = "Blokada dla " & glowna.nazwisko
                    _okno_.ShowDialog()
                End If
            End If
        End If
    End Sub
End Class
