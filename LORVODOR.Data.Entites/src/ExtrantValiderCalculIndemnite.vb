''' <summary>
''' Returns six integer counts together as one result, each defaulting to zero until a caller
''' assigns it.
''' </summary>
Public Class ExtrantValiderCalculIndemnite

    Public Property NombreCalculIndemnite As Integer
    Public Property NombreCalculIncomplet As Integer
    Public Property NombreCalculInvalide As Integer
    Public Property NombreCalculInactif As Integer
    Public Property NombreCalculMAJ As Integer
    Public Property NombreCalculSupprime As Integer

End Class
