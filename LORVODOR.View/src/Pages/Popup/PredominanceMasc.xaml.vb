' Notice window: its link opens an external web page, and Poursuivre closes the window with
' DialogResult True. Closing it any other way makes ShowDialog return False.
Imports System.Windows

Public Class PredominanceMasc

    Private Sub lienSansPredominanceMasculine_Click(sender As Object, e As RoutedEventArgs) Handles lienSansPredominanceMasculine.Click
        System.Diagnostics.Process.Start("https://www.cnesst.gouv.qc.ca/fr/organisation/documentation/formulaires-publications/equite-salariale-dans-entreprises-sans-categories")
    End Sub
    Private Sub btnPoursuivre_Click(sender As Object, e As RoutedEventArgs) Handles btnPoursuivre.Click
        Me.DialogResult = True
        Me.Close()
    End Sub
End Class
