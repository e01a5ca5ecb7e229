''' <summary>
''' Shows a form whose close button is hidden as soon as it loads, so its click handler cannot be
''' reached through it.
''' </summary>
Public Class Form3

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btn_close.Visible = False
    End Sub
End Class
