Namespace Base

    ''' <summary>
    ''' Classe de base de toutes les classes de critères de recherche (…Critere). Elle ne porte aucun
    ''' membre : les services (ServiceBase) s'en servent comme contrainte de type.
    ''' </summary>
    Public MustInherit Class CritereRechercheBase
    End Class

End Namespace
