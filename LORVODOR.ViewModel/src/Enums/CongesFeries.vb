Namespace Enums

''' <summary>
''' Conteneur pour regrouper les énumérateurs liés aux enregistrements dans le domaine de valeur des jours féries reconnus
''' Le texte en première colonne dans le domaine de valeur doit faire référence à un texte trouvé dans lorvodor énumérateurs
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class CongesFeries

    ''' <summary>
    ''' Numbering starts at 1, so JourDeLAn = 1 and VeilleDuJourDeLAn = 15 in declaration order.
    ''' Inserting or reordering a member renumbers every member after it. The class remark requires
    ''' the holiday value list text to match these member names, so renaming a member breaks that
    ''' match as well.
    ''' </summary>
    Public Enum CongeFerie
        ''' <summary>
        ''' Jour de l'an
        ''' </summary>
        ''' <remarks></remarks>
        JourDeLAn = 1

        ''' <summary>
        ''' Lendemain du Jour de l'an
        ''' </summary>
        ''' <remarks></remarks>
        LendemainJourDeLAn

        ''' <summary>
        ''' Vendredi saint
        ''' </summary>
        ''' <remarks></remarks>
        VendrediSaint

        ''' <summary>
        ''' Pâques
        ''' </summary>
        ''' <remarks></remarks>
        Paques

        ''' <summary>
        ''' Lundi de Pâques
        ''' </summary>
        ''' <remarks></remarks>
        LundiDePaques

        ''' <summary>
        '''  Fête des patriotes
        ''' </summary>
        ''' <remarks></remarks>
        FeteDesPatriotes

        ''' <summary>
        ''' Saint-Jean Baptiste
        ''' </summary>
        ''' <remarks></remarks>
        SaintJeanBaptise

        ''' <summary>
        ''' Confédération
        ''' </summary>
        ''' <remarks></remarks>
        LaConfederation

        ''' <summary>
        ''' Fête du travail
        ''' </summary>
        ''' <remarks></remarks>
        FeteDuTravail

        ''' <summary>
        ''' Action de grâce
        ''' </summary>
        ''' <remarks></remarks>
        ActionDeGrace

        ''' <summary>
        ''' Jour du Souvenir
        ''' </summary>
        ''' <remarks></remarks>
        JourDuSouvenir

        ''' <summary>
        ''' Veille de Noël
        ''' </summary>
        ''' <remarks></remarks>
        VeilleDeNoel

        ''' <summary>
        ''' Noël
        ''' </summary>
        ''' <remarks></remarks>
        Noel

        ''' <summary>
        ''' Lendemain du Noël
        ''' </summary>
        ''' <remarks></remarks>
        LendemainDeNoel

        ''' <summary>
        ''' Veille de l'an
        ''' </summary>
        ''' <remarks></remarks>
        VeilleDuJourDeLAn
    End Enum

End Class
End Namespace
