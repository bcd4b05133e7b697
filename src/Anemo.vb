Public Class Anemo
    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        ' Dot becomes comma for culture-based CSng; invalid text throws before saving.
        I_CoeffVit = CSng(Coeff_anemo.Text.Replace(".", ","))
        Formexe.Sauve_ini()
        Me.Close()
    End Sub

    Private Sub annule_Click(sender As Object, e As EventArgs) Handles annule.Click
        Me.Close()
    End Sub

End Class
