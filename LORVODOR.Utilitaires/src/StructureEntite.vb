''' <summary>
''' Informations contenues par n'importe quel objet métier.
''' </summary>
Public Class StructureEntite
    Private _Nom As String
    ''' <summary>
    ''' Starts at 0 until a key property is bound, so a type with no key property compares on column
    ''' 0.
    ''' </summary>
    Private _IdSourceCle As Integer
    ''' <summary>
    ''' Nothing until a row is mapped, so the first row is never taken as a repeat.
    ''' </summary>
    Private _ValeurCle As String
    Private _PrefixeChamp As String
    Private _IndAutreGeneration As Boolean
    ''' <summary>
    ''' In GetProperties order, which decides which key wins and which nested match
    ''' RechercherStructure finds first.
    ''' </summary>
    Private _ListeMetaPropriete As List(Of MetaPropriete)

#Region "Accesseur"
    ''' <summary>
    ''' Représente le nom du type de la classe source.
    ''' </summary>
    Friend Property Nom As String
        Get
            Return _Nom
        End Get
        Set(value As String)
            _Nom = value
        End Set
    End Property

    ''' <summary>
    ''' Sert à mettre à jour la clé.
    ''' </summary>
    Friend Property IdSourceCle As Integer
        Get
            Return _IdSourceCle
        End Get
        Set(value As Integer)
            _IdSourceCle = value
        End Set
    End Property

    ''' <summary>
    ''' Contient la valeur de la clé et on la compare par rapport à la source.
    ''' </summary>
    Friend Property ValeurCle As String
        Get
            Return _ValeurCle
        End Get
        Set(value As String)
            _ValeurCle = value
        End Set
    End Property

    ''' <summary>
    ''' Préfixe du champ.
    ''' </summary>
    Friend Property PrefixeChamp As String
        Get
            Return _PrefixeChamp
        End Get
        Set(value As String)
            _PrefixeChamp = value
        End Set
    End Property

    ''' <summary>
    ''' Indique la présence d'une autre structure à instancier.
    ''' </summary>
    Friend Property IndAutreGeneration As Boolean
        Get
            Return _IndAutreGeneration
        End Get
        Set(value As Boolean)
            _IndAutreGeneration = value
        End Set
    End Property
    ''' <summary>
    ''' Liste de discriminateurs.
    ''' </summary>
    Friend Property ListeMetaPropriete As List(Of MetaPropriete)
        Get
            Return _ListeMetaPropriete
        End Get
        Set(value As List(Of MetaPropriete))
            _ListeMetaPropriete = value
        End Set
    End Property
#End Region
#Region "Méthodes"
    ''' <summary>
    ''' Réinitialise les metaPropriétés d'une structure.
    ''' </summary>
    Friend Sub Reinitialiser()
        If IndAutreGeneration Then
            For Each meta As MetaPropriete In ListeMetaPropriete
                If meta.StructureEntite IsNot Nothing Then
                    meta.StructureEntite.Reinitialiser()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Retourne une structure de l'objet contenant la structure d'origine.
    ''' </summary>
    Friend Function RechercherStructure(ByVal pNom As String) As StructureEntite
        Dim structureEntite As StructureEntite = Nothing
        ' Depth-first; the first structure whose Nom equals pNom wins, and Nothing means T is not
        ' part of this entity.
        If pNom = Nom Then
            structureEntite = Me
        ElseIf IndAutreGeneration Then
            ' Only reached when a generic reference property set IndAutreGeneration.
            For Each meta As MetaPropriete In ListeMetaPropriete
                If meta.StructureEntite IsNot Nothing Then
                    ' Reassigned on each child, so a Nothing result moves on to the next child.
                    structureEntite = meta.StructureEntite.RechercherStructure(pNom)
                End If
                If structureEntite IsNot Nothing Then
                    Return structureEntite
                End If
            Next
        End If
        Return structureEntite
    End Function

#End Region
End Class
