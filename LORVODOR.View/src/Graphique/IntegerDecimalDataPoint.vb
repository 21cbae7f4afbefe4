Namespace Graphique
''' <summary>
''' Classe d'intégration entre une valeur entière pour l'axe X et une valeur décimal pour l'axe Y
''' </summary>
Public Class IntegerDecimalDataPoint
    Inherits BaseDataPoint(Of Integer, Decimal)

    ''' <summary>
    ''' Integer X and Decimal Y, the point form that MoindreCarre.Calculer takes.
    ''' </summary>
    Public Sub New(ByVal x_value As Integer, ByVal y_value As Decimal, ByVal tag As String)
        MyBase.New(x_value, y_value, tag)
    End Sub

    Public Sub New(ByVal x_value As Integer, ByVal y_value As Decimal)
        MyBase.New(x_value, y_value)
    End Sub


End Class
End Namespace
