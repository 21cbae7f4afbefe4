' Popup window: its link opens an external web page through the system shell, and its close button
' dismisses the window.
Imports System.Windows

''' <summary>
''' Interaction logic for EcartRemuneration.xaml
''' </summary>
Partial Public Class EcartRemuneration
    Inherits Window
    Private Sub lienCalculEcarts_Click(sender As Object, e As RoutedEventArgs) Handles lienCalculEcarts.Click
        System.Diagnostics.Process.Start("https://www.cnesst.gouv.qc.ca/fr/demarches-formulaires/employeur/connaitre-realiser-ses-obligations-dequite/maintenir-lequite-salariale/calculer-ecarts-salariaux")
    End Sub

    Private Sub btnFermer_Click(sender As Object, e As RoutedEventArgs) Handles btnFermer.Click
        Me.Close()
    End Sub
End Class
