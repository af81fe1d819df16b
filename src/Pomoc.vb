Public Class Pomoc

    Private Sub Zapri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zapri.Click
        ' Like the printing forms' Zapri: the start window was hidden, so it is shown again.
        Me.Close()
        Zagon.Show()
    End Sub
End Class
