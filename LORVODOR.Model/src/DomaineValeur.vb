''' <summary>
''' Concrete type over DomaineValeur_Base. The value lists of the Main database are read and
''' updated only; no screen adds or removes one, so Insert and Delete are refused.
''' </summary>
Public Class DomaineValeur
    Inherits Base.DomaineValeur_Base

    Public Overrides Sub Insert(ByVal newElement As LORVODOR.Data.Entites.DomaineValeurDataSet.DomaineValeurRow)
        Throw New NotSupportedException()
    End Sub

    Public Overrides Sub Delete(ByVal elementKey As String)
        Throw New NotSupportedException()
    End Sub
End Class
