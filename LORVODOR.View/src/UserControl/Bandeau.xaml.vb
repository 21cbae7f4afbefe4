' Banner control that shows either an upper-cased title or a logo. Whenever the logo's visibility
' changes, the title is hidden while the logo is Visible and shown otherwise.
Namespace UserControl
Public Class Bandeau

#Region "Propritetes"
    Public Property Titre As String
        Get
            Return txtbTitre.Text
        End Get
        Set(value As String)
            ' Stored upper-cased, so setting "Accueil" reads back as "ACCUEIL". A Nothing value
            ' raises an exception here.
            txtbTitre.Text = value.ToUpper
        End Set
    End Property

    ''' <summary>
    '''     Visibilité du logo affiché dans le bandeau
    ''' </summary>
    Public Property LogoVisibility As Visibility
        Get
            Return imgLogoLORVODOR.Visibility
        End Get
        Set(value As Visibility)
            imgLogoLORVODOR.Visibility = value
        End Set
    End Property
#End Region

#Region "Piloters"
    ''' <summary>
    ''' Piloter alertant changement de visibilité du logo
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub imgLogoLORVODOR_IsVisibleChanged(sender As Object, e As DependencyPropertyChangedEventArgs) Handles imgLogoLORVODOR.IsVisibleChanged
        If imgLogoLORVODOR.Visibility = Windows.Visibility.Visible Then
            ' Hidden rather than Collapsed keeps the title's layout space while the logo shows.
            txtbTitre.Visibility = Windows.Visibility.Hidden
        Else
            txtbTitre.Visibility = Windows.Visibility.Visible
        End If
    End Sub
#End Region

End Class
End Namespace
