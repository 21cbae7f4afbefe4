Public Class Periode

    Public Property DateDebut As Date                           'Date de début de la période
    Public Property DateFin As Date                             'Date de fin de la période
    Public Property EcartCalcul As Decimal
    ''' <summary>
    ''' Defaults to False, so a period counts as non-final until set.
    ''' </summary>
    Public Property EstDernierePeriode As Boolean

End Class
