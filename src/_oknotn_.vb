''' <summary>
''' Yes/no question dialog whose answer callers read from taknie after ShowDialog returns. Button1
''' sets "T" and closes; Button2 closes and leaves "N". It takes the background colour from
''' glowna.kolor1.
''' </summary>
Public Class _oknotn_
    Public taknie As String = "N"

    Private Sub _oknotn__VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Reset on every showing, so a Yes given to an earlier question cannot answer the next
        ' one.
        If Me.Visible Then taknie = "N"
    End Sub

    Private Sub _oknotn__Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.BackColor = Color.FromArgb(CInt(Mid(glowna.kolor1, 1, 3)), CInt(Mid(glowna.kolor1, 5, 3)), CInt(Mid(glowna.kolor1, 9, 3)))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        taknie = "T"
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
