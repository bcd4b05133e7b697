Public Class pluvio
    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        ' Dot becomes comma for culture-based CSng; invalid text throws before saving.
        I_CoeffPluie = CSng(Coeff_pluvio.Text.Replace(".", ","))
        ' Set before sauve_ini so the saved settings hold the new factor.
        formexe.sauve_ini()
        Me.Close()
    End Sub

    Private Sub annule_Click(sender As Object, e As EventArgs) Handles annule.Click
        Me.Close()
    End Sub

End Class
