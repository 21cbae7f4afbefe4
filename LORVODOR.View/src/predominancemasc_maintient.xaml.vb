''' <summary>
''' Yes/no dialog whose buttons set DialogResult True or False and close, so ShowDialog returns that
''' choice.
''' </summary>
Public Class PredominanceMasc_Maintient

	Private Sub btnOui_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnOui.Click
		Me.DialogResult = True
		Me.Close()
	End Sub

	Private Sub btnNon_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnNon.Click
		Me.DialogResult = False
		Me.Close()
	End Sub
End Class
