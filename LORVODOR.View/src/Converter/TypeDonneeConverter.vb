Imports System.Globalization
Imports System.Windows.Data

Namespace Converter
''' <summary>
''' Convertisseur pour la Conversion du type de donnee du sous type d'avantage 
''' </summary>
Public Class TypeDonneeConverter
    Implements IValueConverter

#Region "Méthodes Implémenrés"

    ''' <summary>
    ''' Converti un type de donnee venant de la BD dans un Type de donnee pour l'affichage
    ''' </summary>
    ''' <param name="value">Valeur à convertir</param>
    ''' <param name="targetType">Le type de la cible</param>
    ''' <param name="parameter">Parametre de liaison</param>
    ''' <param name="culture">Culture</param>
    ''' <returns>Valeur convertie</returns>
    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' Valeur par defaut
        Dim aTypeDonne As Integer = value
        ' Codes other than 1 and 2 give Nothing, so the field shows blank.
        Dim aConvert As String = Nothing

        ' The value is converted implicitly to Integer, so a numeric string such as "2" also
        ' matches.
        Select Case aTypeDonne
            Case 1
                aConvert = "%"
            Case 2
                aConvert = "$/h"
        End Select

        Return aConvert
    End Function

    ''' <summary>
    ''' Conversion en arriere d'une valeur de l'affichage a l'insertion vers la BD
    ''' </summary>
    ''' <param name="value">Valeur à convertir</param>
    ''' <param name="targetType">Le type de la valeur cible</param>
    ''' <param name="parameter">Parametre de liaison</param>
    ''' <param name="culture">Culture</param>
    ''' <returns>Valeur convertie</returns>
    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim aTypeDonne As String = value
        ' Unknown or blank text writes 0, so a code other than 1 or 2 does not survive a round
        ' trip. The match is exact, so "$/H" gives 0.
        Dim aConvert As Integer = 0

        Select Case aTypeDonne
            Case "%"
                aConvert = 1
            Case "$/h"
                aConvert = 2
        End Select

        Return aConvert
    End Function
#End Region
End Class
End Namespace
