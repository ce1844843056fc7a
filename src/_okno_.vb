''' <summary>
''' Modal message dialog: callers put the text in Label1, call ShowDialog, and the single button
''' closes it. When shown it takes the background colour from glowna.kolor1.
''' </summary>
Public Class _okno_

    Private Sub _okno__Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.BackColor = Color.FromArgb(CInt(Mid(glowna.kolor1, 1, 3)), CInt(Mid(glowna.kolor1, 5, 3)), CInt(Mid(glowna.kolor1, 9, 3)))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
