Public Class pluvio
    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        ' Dot becomes the culture's decimal separator for CSng; invalid text is refused before saving.
        Try
            I_CoeffPluie = CSng(Coeff_pluvio.Text.Replace(".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
        Catch ex As InvalidCastException
            MsgBox("Coefficient non valide", MsgBoxStyle.Critical, "Erreur") : Exit Sub
        End Try
        ' Set before sauve_ini so the saved settings hold the new factor.
        formexe.sauve_ini()
        Me.Close()
    End Sub

    Private Sub annule_Click(sender As Object, e As EventArgs) Handles annule.Click
        Me.Close()
    End Sub

End Class
