Imports System.Windows
Imports System.Windows.Data
Imports LORVODOR.Data.Entites.VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet

Namespace Converter
''' <summary>
''' Convertisseur qui Retourne la visibilite dun sous type davantage
''' </summary>
Public Class SousTypeAvantageGroupeAvtgVisibilityConverter
    Implements IValueConverter

#Region "Methodes Implementes"

    ''' <summary>
    ''' Convertie le groupe davantage en visibilite
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Parametre</param>
    ''' <param name="culture">Culture</param>
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.Convert

        'Valeur par defaut
        Dim aVisibility As Visibility = Visibility.Visible

        ' The value must be a DataRowView over the advantage sub-type row; any other type fails
        ' the cast.
        Dim aRow As vueCategorie_Emploi_Avantage_Sous_type_avantageRow = CType(CType(value, System.Data.DataRowView).Row, vueCategorie_Emploi_Avantage_Sous_type_avantageRow)

        'Verifie si le sous type davantage est un groupe
        If aRow.IsGroupeAvantage = 1 Then
            ' Group rows are always collapsed, whatever the parameter.
            aVisibility = Visibility.Collapsed
        ElseIf parameter.ToString = "TypeDonnee" AndAlso Not aRow.Type_avntg_type_donne = 3 Then
            ' With parameter "TypeDonnee", only rows whose Type_avntg_type_donne is 3 stay
            ' visible. Any other parameter leaves non-group rows visible, and the parameter must
            ' not be Nothing.
            aVisibility = Visibility.Collapsed
        End If

        Return aVisibility
    End Function

    ''' <summary>
    ''' Convertie en arriere
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Parametre</param>
    ''' <param name="culture">Culture</param>
    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function
#End Region
End Class
End Namespace
