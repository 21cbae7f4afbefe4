' Multi-binding converter that builds a display amount from four values in order: an amount-type
' code, an amount, a weekly amount and a calculation-type code. Any slot holding
' DependencyProperty.UnsetValue keeps its zero default.
Imports System.Windows
Imports System.Globalization
Imports System.Windows.Data

Namespace Converter
Public Class CalculEnTauxConverter
    Implements IMultiValueConverter

    Public Function Convert(ByVal values() As Object, ByVal targetType As System.Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IMultiValueConverter.Convert

        Dim typeMontant As Integer
        Dim montantSemaine As Decimal = 0
        Dim montant As Decimal = 0
        Dim montantA_Calculer As Decimal = 0
        Dim typeCalcul As Integer = 0

        ' The array must hold at least four entries, and each set entry must already be a boxed
        ' Integer or Decimal of the exact type, because DirectCast does not convert.
        If Not values(0).Equals(DependencyProperty.UnsetValue) Then
            typeMontant = DirectCast(values(0), Integer)
        End If

        If Not values(1).Equals(DependencyProperty.UnsetValue) Then
            montant = DirectCast(values(1), Decimal)
        End If

        If Not values(2).Equals(DependencyProperty.UnsetValue) Then
            montantSemaine = DirectCast(values(2), Decimal)
        End If

        If Not values(3).Equals(DependencyProperty.UnsetValue) Then
            typeCalcul = DirectCast(values(3), Integer)
        End If

        ' Only calculation type 3 looks at the amount type. Type 1 takes montant as a percentage
        ' of montantSemaine, so 250 and 10 give 25.00; type 2 uses montant directly; other types
        ' give 0. Any other calculation type shows montant.
        If typeCalcul <> 0 AndAlso typeCalcul = 3 Then
            If typeMontant = 1 Then
                montantA_Calculer = montantSemaine * montant / 100
            ElseIf typeMontant = 2 Then
                montantA_Calculer = montant
            End If
        ElseIf montant <> 0 Then
            montantA_Calculer = montant
        End If

        ' Two decimals, with negatives in parentheses: -3.5 becomes "(3.50)". The separator
        ' follows the current culture, since the culture argument is not used.
        Return montantA_Calculer.ToString("#0.00;(#0.00)")

    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetTypes() As Type, ByVal parameter As Object, ByVal culture As System.Globalization.CultureInfo) As Object() Implements System.Windows.Data.IMultiValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
