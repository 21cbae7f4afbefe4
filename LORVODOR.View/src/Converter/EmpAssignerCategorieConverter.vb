Imports System.Globalization
Imports System.Windows.Data

Namespace Converter
''' <summary>
''' Convertisseur qui convertie une valeur par un statut textuel : Oui si assigné à une catégorie, sinon Non
''' </summary>
Public Class EmpAssignerCategorieConverter
    Implements IValueConverter

#Region "Méthodes Implémentées"

    ''' <summary>
    ''' Convertie une valeur par un statut textuel : Oui si assigné à une catégorie, sinon Non
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

        'Récupère l'information de l'assignation au chaine de caractère
        Dim aIdCategorie As String = value.ToString()

        'Traduit en statut textuel
        If String.IsNullOrEmpty(aIdCategorie) Then
            ' A DBNull category id gives an empty string, so unassigned rows show "Non". The value
            ' itself must not be Nothing.
            Return "Non"
        Else
            ' Any non-empty id, including "0", counts as assigned.
            Return "Oui"
        End If
    End Function

    ''' <summary>
    ''' Convertie en arrière
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function ConvertBack(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ' One-way display only; binding back throws.
        Throw New NotImplementedException()
    End Function

#End Region

End Class
End Namespace
