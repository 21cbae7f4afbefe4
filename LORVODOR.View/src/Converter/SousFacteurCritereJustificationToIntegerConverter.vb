Imports System.Windows.Data

Namespace Converter
''' <summary>
''' Convertisseur qui convertie un objet SousFacteurCritereJustification en int pour le stocker dans un bd
''' </summary>
Public Class SousFacteurCritereJustificationToIntegerConverter
    Implements IValueConverter

#Region "Méthodes Implémentés"

    ''' <summary>
    ''' Convertie un sous facteur de critère justification en int (représentation de la BD)
    ''' </summary>
    ''' <param name="value">SousFacteurCriteresJustification</param>
    ''' <param name="targetType">Int</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    ''' <returns>Int</returns>
    Public Function Convert(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        ' The stored number comes from ToInteger, so both directions must use this pair of helpers
        ' for a value to round-trip.
        Return ViewModel.Enums.SousFacteurCritereJustification.ToInteger(DirectCast(value, ViewModel.Enums.SousFacteurCritereJustification.SousFacteurCritereJustificationValeur))
    End Function

    ''' <summary>
    ''' Convertir en arrière pour la sauvegarde l'int en SousFacteurCritereJustification
    ''' </summary>
    ''' <param name="value">int</param>
    ''' <param name="targetType">SousFacteurCritereJustification</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    ''' <returns>SousFacteurCritereJustification</returns>
    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        ' The source must hold a boxed Integer. A Short or Long from the data layer fails the
        ' DirectCast.
        Return ViewModel.Enums.SousFacteurCritereJustification.ToSousFacteurCritereJustification(DirectCast(value, Integer))
    End Function

#End Region

End Class
End Namespace
