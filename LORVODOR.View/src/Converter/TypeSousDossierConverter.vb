' Builds the description of a subfolder type from two bound values: the type code as a string
' first and the MainWindowDataContext second. Both are passed to
' TypeSousDossier.DescriptionSousDossier, with False as the last argument.
Imports System.Windows.Data
Imports System.Windows

Namespace Converter
''' <summary>
''' Convertisseur pour la Conversion du type de donnee du sous dossier
''' </summary>
Public Class TypeSousDossierConverter
    Inherits DependencyObject
    Implements IMultiValueConverter

#Region "Méthodes Implémenrés"


    Public Function Convert(values() As Object, targetType As Type, parameter As Object, culture As Globalization.CultureInfo) As Object Implements IMultiValueConverter.Convert
        Dim aResult As String = String.Empty
        ' DirectCast needs values(0) to be a String or Nothing; a null, empty or whitespace code
        ' skips the lookup and returns an empty string.
        Dim aTypeSousDossier As String = DirectCast(values(0), String)
        Dim aMainWindowDataContext As ViewModel.DataContext.MainWindowDataContext = values(1)

        If Not String.IsNullOrWhiteSpace(aTypeSousDossier) Then
            aResult = ViewModel.Enums.TypeSousDossier.DescriptionSousDossier(aTypeSousDossier, aMainWindowDataContext, False)
        End If

        Return aResult

    End Function

    Public Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object, culture As Globalization.CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function

#End Region

End Class
End Namespace
