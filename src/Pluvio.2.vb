Public Class Pluvio
    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        ' Dot becomes comma for culture-based CSng; invalid text throws before saving.
        I_CoeffPluie = CSng(Coeff_pluvio.Text.Replace(".", ","))
        Formexe.Sauve_ini()
        Me.Close()
    End Sub

    Private Sub Annule_Click(sender As Object, e As EventArgs) Handles annule.Click
        Me.Close()
    End Sub


End Class
