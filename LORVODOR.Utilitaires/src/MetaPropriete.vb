' Holds the mapping data for one property or type: column name and prefix, the reader column index
' it is bound to, whether it is the key, the property to set and any nested structure.
' DataReaderExtension fills these while building a structure and then while matching reader
' columns.
Imports System.Reflection
''' <summary>
''' La métadonnée représente l'objet contenant une propriété.
''' </summary>
Friend Class MetaPropriete
    Private _Prefixe As String
    Private _Nom As String
    ''' <summary>
    ''' -1 means no reader column matched; readers skip entries whose index is not above -1.
    ''' </summary>
    Private _IdSource As Integer = -1
    Private _EstCle As Boolean
    Private _Propriete As PropertyInfo
    Private _StructureEntite As StructureEntite

#Region "Accesseur"
    Friend Property Prefixe As String
        Get
            Return _Prefixe
        End Get
        Set(value As String)
            _Prefixe = value
        End Set
    End Property

    Friend Property Nom As String
        Get
            Return _Nom
        End Get
        Set(value As String)
            _Nom = value
        End Set
    End Property

    ''' <summary>
    ''' Tried before the bare name against column names; prefix "G_" with name "Code" gives
    ''' "G_Code", and a Nothing prefix concatenates as empty.
    ''' </summary>
    Friend ReadOnly Property NomComplet As String
        Get
            Return Prefixe & Nom
        End Get
    End Property

    Friend Property IdSource As Integer
        Get
            Return _IdSource
        End Get
        Set(value As Integer)
            _IdSource = value
        End Set
    End Property

    Friend Property EstCle As Boolean
        Get
            Return _EstCle
        End Get
        Set(value As Boolean)
            _EstCle = value
        End Set
    End Property

    ''' <summary>
    ''' Left Nothing for generic reference-type properties, whose Nom then holds the nested type's
    ''' name instead.
    ''' </summary>
    Friend Property Propriete As PropertyInfo
        Get
            Return _Propriete
        End Get
        Set(value As PropertyInfo)
            _Propriete = value
        End Set
    End Property

    ''' <summary>
    ''' Set only for properties whose type's full name starts with LORVODOR or ELDAVIK.
    ''' </summary>
    Friend Property StructureEntite As StructureEntite
        Get
            Return _StructureEntite
        End Get
        Set(value As StructureEntite)
            _StructureEntite = value
        End Set
    End Property
#End Region

End Class
