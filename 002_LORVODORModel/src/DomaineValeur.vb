''' <summary>
''' Concrete type over DomaineValeur_Base. It adds no members of its own.
''' </summary>
Public Class DomaineValeur
    Inherits Base.DomaineValeur_Base
End Class
