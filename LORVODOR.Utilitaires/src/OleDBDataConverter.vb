' Shared helpers that turn raw data-source values into .NET types, treating DBNull, and for
' numbers and booleans also empty text, as absent. Each helper returns its own fallback for an
' absent value.
Imports System.Data.OleDb
Imports System.Globalization
Imports System
Public NotInheritable Class OleDBDataConverter

    Public Shared Function ToDateTime(value As Object) As DateTime
        If value IsNot DBNull.Value Then
            Return Convert.ToDateTime(value)
        End If
        ' DBNull yields DateTime.MinValue rather than throwing.
        Return DateTime.MinValue
    End Function 'ToDateTime

    Public Shared Function ToInteger(value As Object) As Integer?
        If value IsNot DBNull.Value _
                AndAlso Not String.IsNullOrEmpty(Convert.ToString(value)) Then
            Return Convert.ToInt32(value)
        End If
        ' An absent value returns 0, not Nothing.
        Return 0
    End Function 'ToInteger

    Public Shared Function ToAString(value As Object) As String
        If value IsNot DBNull.Value Then
            Return Convert.ToString(value)
        End If
        Return Nothing
    End Function 'ToAString

    Public Shared Function ToDecimal(value As Object) As Decimal?
        If value IsNot DBNull.Value _
                AndAlso Not String.IsNullOrEmpty(Convert.ToString(value)) Then
            Dim val As String = Convert.ToString(value)
            ' Text containing a dot is read with English culture, so "3.5" gives 3.5 even where
            ' the current culture expects a comma; other text uses the current culture.
            If val.Contains(".") Then
                Return Convert.ToDecimal(value, System.Globalization.CultureInfo.GetCultureInfo("en"))
            Else
                Return Convert.ToDecimal(value)
            End If
        End If
        Return Nothing
    End Function 'ToDecimal

    Public Shared Function ToBoolean(value As Object) As Boolean?
        If value IsNot DBNull.Value _
                AndAlso Not String.IsNullOrEmpty(Convert.ToString(value)) Then
            ' The comparisons ignore case, so "oui" or "Non" are accepted; anything else goes to
            ' Convert.ToBoolean, which throws on text other than True or False.
            Dim val As String = Convert.ToString(value)
            'Vérifier si la culture québecoise de la collecte de données est chargée 
            'Et valider si les valeurs Oui/Non sont convertis.
            If String.Compare("OUI", val, True) = 0 Then Return True
            If String.Compare("NON", val, True) = 0 Then Return False
            Return Convert.ToBoolean(value)
        End If
        Return Nothing
    End Function 'ToBoolean
End Class
