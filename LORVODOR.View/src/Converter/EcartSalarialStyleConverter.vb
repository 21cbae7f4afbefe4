Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data
Imports System.Windows.Media

Namespace Converter
''' <summary>
''' Convertisseur qui détermine le style à donner aux textbox d'écart salarial.
''' </summary>
Public Class EcartSalarialStyleConverter
    Implements IMultiValueConverter

#Region "Propriétés"

    ''' <summary>
    ''' Border applied when the field belongs to the route being edited.
    ''' </summary>
    Public Property BorderBrush As SolidColorBrush

    ''' <summary>
    ''' Border used in every other case, including unset or DBNull bindings.
    ''' </summary>
    Public Property BorderBrushDefault As SolidColorBrush

#End Region

#Region "Méthodes implémentées"

    ''' <summary>
    ''' Convertit les valeurs passées pour déterminer le style à appliquer
    ''' </summary>
    ''' <param name="values">Valeurs</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function Convert(values() As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IMultiValueConverter.Convert
        ' Expects three values in this order: value, route, and the factor-editor flag. values(0)
        ' and values(1) must not be Nothing, because Equals is called on them.
        Dim aValeur As Object = values(0)
        Dim aParcours As Object = values(1)
        Dim aIsEditeurFacteurInit As Object = values(2)

        Dim aIsEditeurFacteur As Boolean = False

        Dim brush As Object = Nothing

        brush = Me.BorderBrushDefault

        'Autoriser style si valeur numérique pour un facteur, sinon aucune validation
        If aIsEditeurFacteurInit IsNot Nothing AndAlso Not aIsEditeurFacteurInit.Equals(DependencyProperty.UnsetValue) Then
            ' A parameter of 0 marks the factor route. Any other parameter is matched against the
            ' sub-factor value.
            If CInt(parameter) = 0 AndAlso CBool(aIsEditeurFacteurInit) Then    'Parcours Facteurs
                aIsEditeurFacteur = True
            ElseIf CInt(parameter) <> 0 AndAlso Not CBool(aIsEditeurFacteurInit) Then
                'Parcours Sous-facteurs
                If Not aValeur.Equals(DBNull.Value) AndAlso Not aValeur.Equals(DependencyProperty.UnsetValue) Then
                    ' Equals also compares types, so a boxed Integer never matches a string
                    ' parameter such as "2".
                    If aValeur.Equals(parameter) Then
                        aIsEditeurFacteur = True
                    End If
                ElseIf Not aParcours.Equals(DBNull.Value) AndAlso Not aParcours.Equals(DependencyProperty.UnsetValue) AndAlso CInt(parameter) = 3 Then
                    'Parcours à modalité unique (toutes les valeurs sont mises à 1)
                    aIsEditeurFacteur = True
                End If
            End If
        End If

        If aIsEditeurFacteur Then
            brush = Me.BorderBrush
        End If

        Return brush
    End Function

    ''' <summary>
    ''' Convertie en arrière
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetTypes">Types cibles</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function ConvertBack(value As Object, targetTypes() As Type, parameter As Object, culture As CultureInfo) As Object() Implements IMultiValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function

#End Region

End Class
End Namespace
