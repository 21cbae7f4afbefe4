''' <summary>
''' Message de mise a jour
''' </summary>
Public Class MiseAJour

    Private _UrlTelechargement As String
    Public Property UrlTelechargement As String
        Get
            Return _UrlTelechargement
        End Get
        Set(value As String)
            _UrlTelechargement = value
        End Set

    End Property

    Private Sub btnFermer_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnFermer.Click
        Close()
    End Sub

    Private Sub btnTelecharger_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnTelecharger.Click
        ' Trim removes surrounding spaces from the download address before it is started.
        ' UrlTelechargement must be set before this click, since Trim on Nothing throws.
        Process.Start(UrlTelechargement.Trim)
    End Sub
End Class
