' Window whose only behaviour is closing itself when Fermer is clicked.
Imports System.Windows

Public Class OutilCalcul

    Private Sub Fermer_Click(sender As Object, e As RoutedEventArgs) Handles Fermer.Click
        Me.Close()
    End Sub
End Class
