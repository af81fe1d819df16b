' Checks text typed into Vrsta1Vel against a fixed set of sizes and, when it isn't one of them,
' warns and restores tmpVrsta1Vel.
Imports System.Drawing.Printing
Partial Class izpis
   Inherits System.Windows.Forms.Form

   Private Sub Vrsta1Vel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vrsta1Vel.TextChanged
      ' Restoring the text raises TextChanged again, and this check makes that second pass do
      ' nothing, so the warning shows once.
      If Not Vrsta1Vel.Text = tmpVrsta1Vel Then
         ' The match is on the exact string, so "11" or " 12" is rejected.
         If Vrsta1Vel.Text = "9" Or Vrsta1Vel.Text = "10" Or Vrsta1Vel.Text = "12" Or Vrsta1Vel.Text = "14" Or Vrsta1Vel.Text = "16" Or Vrsta1Vel.Text = "18" Then

         Else
            MsgBox("Vpisana vrednost je napačna! Številko izberite v spustnem seznamu.")
            Vrsta1Vel.Text = tmpVrsta1Vel
         End If
      End If
   End Sub

   Private Sub Vrsta1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vrsta1.SelectedIndexChanged

   End Sub

End Class
