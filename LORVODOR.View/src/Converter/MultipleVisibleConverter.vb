' Turns the combined result of ConjonctionBooleanConverter into a Visibility. The base class
' evaluates the bound values and this class only maps its Boolean: True gives Visible, and False
' gives Collapsed or Hidden depending on the parameter.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Controls

Namespace Converter
Public Class MultipleVisibleConverter : Inherits ConjonctionBooleanConverter

#Region "Méthodes Implémentés"

    Public Overrides Function Convert(ByVal values() As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object

        Dim isVisible As Boolean = DirectCast(MyBase.Convert(values, targetType, parameter, culture), Boolean)

        'Valeur par défaut
        Dim aVisibility As Visibility = Visibility.Visible

        If Not isVisible Then

            ' The comparison ignores case, so "collapsed" also works; any other parameter,
            ' including Nothing, gives Hidden.
            If String.Compare(DirectCast(parameter, String), "Collapsed", True) = 0 Then

                aVisibility = Visibility.Collapsed

            Else

                aVisibility = Visibility.Hidden

            End If

        End If

        Return aVisibility

    End Function

    Public Overrides Function ConvertBack(ByVal value As Object, ByVal targetTypes() As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object()
        Return MyBase.ConvertBack(value, targetTypes, parameter, culture)
    End Function

#End Region

End Class
End Namespace
