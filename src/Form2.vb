''' <summary>
''' Edits the two masks kept under "fmask" and "tmask" in the shared settings. Loading fills the
''' boxes; saving writes both back, persists them to disk and closes the form.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_full.Text = GetSettings("fmask")
        txt_thumb.Text = GetSettings("tmask")

    End Sub

    Private Sub btn_saveset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_saveset.Click
        ' Saving is refused only when both boxes are empty, so a single empty mask is still saved.
        If txt_full.Text = "" And txt_thumb.Text = "" Then
            MessageBox.Show("Obě pole nemohou být prázdná, soubory by měli stejný název!", "Pozor", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            SetSettings("fmask", txt_full.Text)
            SetSettings("tmask", txt_thumb.Text)
            SaveSettings()
            MessageBox.Show("Nastavení uloženo.", "Informace", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
        End If

    End Sub
End Class
