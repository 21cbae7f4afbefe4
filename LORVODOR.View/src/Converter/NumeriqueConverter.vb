Imports System.Globalization
Imports System.Windows.Data

Namespace Converter
''' <summary>
''' Convertisseur qui converti du texte avec zero ou une valeur null au affichage
''' </summary>
Public Class NumeriqueConverter
    Implements IValueConverter

#Region "Propriétés"

    ''' <summary>
    ''' Valeur de base pour estimer si la valeur est nulle
    ''' </summary>
    Public Property ValeurNulle As Decimal?


#End Region

#Region "Méthodes Implémentrés"

    ''' <summary>
    ''' Convertie
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

        'Valeur par défaut
        Dim aResultat As Object = value

        'Si la valeur n'est pas nulle
        If value IsNot Nothing AndAlso
            value IsNot DBNull.Value Then

            'Si le paramètre de la valeur de base pour savoir si la valeur est nulle
            If ValeurNulle IsNot Nothing Then

                'Si la valeur est comparer avec la valeur de base
                If ValeurNulle.Value = CDec(value) Then
                    ' With ValeurNulle = 0 a stored 0 shows as a blank field. An unset ValeurNulle
                    ' leaves every value as is, and the value must be numeric for CDec.
                    aResultat = Nothing
                End If

            End If
        End If

        Return aResultat
    End Function

    ''' <summary>
    ''' Convertie en arrière
    ''' </summary>
    ''' <param name="value">Valeur à convertir</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Type de valeur à convertir</param>
    ''' <param name="culture">Culture à la convertion</param>
    ''' <returns>Valeur convertie</returns>
    Public Function ConvertBack(ByVal value As Object, ByVal targetType As System.Type, ByVal parameter As Object, _
                                ByVal culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack

        'Valeur par défaut
        Dim aResultat As Object = 0
        ' Blank or whitespace-only text falls through to the Integer 0 above, so clearing a field
        ' writes 0.
        Dim aStrValue As String = Nothing

        If value IsNot Nothing Then
            ' The target text must be a String; DirectCast throws for other types.
            aStrValue = DirectCast(value, String).Trim()
        End If

        If Not String.IsNullOrEmpty(aStrValue) Then

            ' Any parameter other than "Decimal" or "Integer" also yields Integer 0.
            Select Case CStr(parameter)
                Case "Decimal"
                    Try
                        Dim aDecValue As Decimal = 0
                        ' Parsed with the current culture. Unparsable text such as "12a" throws,
                        ' and the original value is returned.
                        aDecValue = Decimal.Parse(aStrValue)
                        aResultat = aDecValue
                    Catch ex As Exception
                        aResultat = value
                    End Try
                Case "Integer"
                    Try
                        Dim aIntValue As Integer = 0
                        ' Decimal text such as "2.5" fails the Integer parse and returns the original value.
                        aIntValue = Integer.Parse(aStrValue)
                        aResultat = aIntValue
                    Catch ex As Exception
                        aResultat = value
                    End Try
            End Select
        End If

        Return aResultat
    End Function

#End Region

End Class
End Namespace
