''' <summary>
''' Dialog whose link opens a download web page through Process.Start, while OK sets DialogResult
''' True and closes.
''' </summary>
Public Class VersionComplete

	Private Sub lienTelechargement_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles lienTelechargement.Click
		Process.Start("https://www.logiciels-publics.example/fr/applications-outils/telechargement#telecharger")
	End Sub

	Private Sub btnOk_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnOk.Click
		Me.DialogResult = True
		Me.Close()
	End Sub
End Class
