Imports System.Globalization
Imports System.Windows.Data

Namespace Converter
''' <summary>
''' Converti des critères enum en boolean
''' </summary>
''' <remarks>Permet de binder au RadioButton d'un GroupBox</remarks>
Public Class EnumToBooleanConverter
    Implements IValueConverter

    ''' <summary>
    ''' Convertie
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Parameter</param>
    ''' <param name="culture">Culture</param>
    Public Overridable Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert

        ' UnsetValue never equals an enum value, so an empty parameter or an undefined value gives
        ' False.
        Dim aEnumVal As Object = System.Windows.DependencyProperty.UnsetValue
        ' The parameter must be a String holding a member name; DirectCast throws for other types.
        Dim aParameterString As String = DirectCast(parameter, String)

        If Not String.IsNullOrEmpty(aParameterString) _
            AndAlso [Enum].IsDefined(value.GetType(), value) Then

            ' Parse throws if the name is not a member of the bound enum type.
            aEnumVal = [Enum].Parse(value.GetType(), aParameterString)

        End If

        Return aEnumVal.Equals(value)
    End Function

    ''' <summary>
    ''' Convertie pour sauvegarde
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Overridable Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack

        ' Returned when the button is unchecked, so the source keeps its current value instead of
        ' being overwritten.
        Dim aEnumVal As Object = System.Windows.DependencyProperty.UnsetValue
        Dim aParameterString As String = DirectCast(parameter, String)

        If Not String.IsNullOrEmpty(aParameterString) _
            AndAlso DirectCast(value, Boolean) Then

            ' Parses against the target type, so the parameter name must belong to the bound
            ' property's enum.
            aEnumVal = [Enum].Parse(targetType, aParameterString)

        End If

        Return aEnumVal
    End Function
End Class
End Namespace
