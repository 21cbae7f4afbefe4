''' <summary>
''' Permet de faire la correspondance entre les champs retournés par la base de données
''' et les information de la classe.
''' </summary>
Public Class NomChampAttribute
    Inherits Attribute

    Private _Nom As String
    Private _EstCle As Boolean
    Private _EstExclus As Boolean
    Private _Prefixe As String

    ''' <summary>
    ''' Instancie l’attribut.
    ''' </summary>
    ''' <param name="pNomChamp">Le nom du champ dans la base de données.</param>
    ''' <param name="pEstCle">Indique s’il s’agit d’une clé.</param>
    ''' <param name="pExclure">Indique s’il s’agit d’une exclusion.</param>
    ''' <param name="pPrefixe">Le préfixe lié au champ.</param>
    Public Sub New(pNomChamp As String, Optional pEstCle As Boolean = False, Optional pExclure As Boolean = False, Optional pPrefixe As String = "")
        ' On a class, a blank pNomChamp means the class name; on a property it is kept blank.
        Nom = pNomChamp
        ' Marking more than one property as a key leaves the last one in the structure's key
        ' index.
        EstCle = pEstCle
        ' Excluded members are dropped before any other setting is read, so EstCle and Prefixe
        ' have no effect.
        EstExclus = pExclure
        ' Without a prefix, a property takes the prefix of its declaring class.
        Prefixe = pPrefixe
    End Sub

    ''' <summary>
    ''' Le nom du champ dans la base de données.
    ''' </summary>
    Public Property Nom As String
        Get
            Return _Nom
        End Get
        Set(value As String)
            _Nom = value
        End Set
    End Property

    ''' <summary>
    ''' Indique s’il s’agit d’une clé. Dans la majorité des cas, les propriétés qui sont à true sont les clés.
    ''' </summary>
    Public Property EstCle As Boolean
        Get
            Return _EstCle
        End Get
        Set(value As Boolean)
            _EstCle = value
        End Set
    End Property

    ''' <summary>
    ''' Prévient une propriété d’être prise en compte pour la transformation de l’entité.
    ''' </summary>
    Public Property EstExclus As Boolean
        Get
            Return _EstExclus
        End Get
        Set(value As Boolean)
            _EstExclus = value
        End Set
    End Property

    ''' <summary>
    ''' Ce préfixe sera ajouter au nom de la propriété ou de la classe.
    ''' </summary>
    Public Property Prefixe As String
        Get
            Return _Prefixe
        End Get
        Set(value As String)
            _Prefixe = value
        End Set
    End Property
End Class
