Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Runtime.CompilerServices


''' <summary>
''' Maps SqlDataReader rows to objects by matching column names, compared case-sensitively, to
''' attribute or property names.
''' </summary>
Public Module DataReaderExtension

    ''' <summary>
    ''' Initialise le transfert du DataReader vers le type de la classe passée en paramètre,
    ''' et retoune la structure nécessaire au mapping de l'entité.
    ''' </summary>
    ''' <typeparam name="T">Le type de la classe à transformer.</typeparam>
    ''' <param name="dataReader">Le DataReader</param>
    ''' <returns>La structure d'entité contenant les source des données pour les objets à créer.</returns>
    <Extension()> _
    Public Function InitialiserTransfert(Of T As New)(ByVal dataReader As Data.SqlClient.SqlDataReader) As StructureEntite
        ' Column indices are bound once from the reader's names, so keep this structure for the
        ' whole reader.
        Dim siEntite As StructureEntite = DefinirStructure(New T().GetType)
        ' Two columns with the same name throw here, so joined queries must alias repeated names.
        AssocierSourceStructure(ConvertirEnDictionnaire(dataReader), siEntite)
        Return siEntite
    End Function

    ''' <summary>
    ''' True when the row's key differs from the last one ObtenirInstance stored, so repeated parent
    ''' rows of a join give one parent; a NULL key is never new.
    ''' </summary>
    <Extension()> _
    Public Function EstNouvelleInstance(Of T)(ByVal dataReader As Data.SqlClient.SqlDataReader, ByVal structureEntite As StructureEntite) As Boolean
        If structureEntite Is Nothing Then Throw New DataException("Vous devez avoir appelé « InitialiserTransfert » préalablement.")
        Dim bEstNouvelleInstance As Boolean = False

        If structureEntite.IdSourceCle = -1 Then
            bEstNouvelleInstance = True
        ElseIf Not dataReader.IsDBNull(structureEntite.IdSourceCle) Then
            If String.Compare(dataReader.GetValue(structureEntite.IdSourceCle).ToString, structureEntite.ValeurCle) <> 0 Then
                bEstNouvelleInstance = True
            End If
        End If
        Return bEstNouvelleInstance
    End Function


    ''' <summary>
    ''' Convertie un dataReader en objet à partir de la structure source de la classe.
    ''' </summary>
    ''' <typeparam name="T">Le type de la classe à retourner.</typeparam>
    ''' <param name="dataReader">Le dataReader positionné à la ligne voulue.</param>
    ''' <param name="structureEntite">La structure contenant la source.</param>
    ''' <returns>Retourne un objet de type T.</returns>
    <Extension()> _
    Public Function ObtenirInstance(Of T As New)(ByVal dataReader As Data.SqlClient.SqlDataReader, ByVal structureEntite As StructureEntite) As T
        If structureEntite Is Nothing Then Throw New DataException("Vous devez avoir appelé « InitialiserTransfert » préalablement.")
        ' Picks the structure by attribute or class name, so T may be the root or a nested project
        ' type.
        Dim nom As String = ObtenirMeta(GetType(T)).Nom 'Nom du champ. (Ex.: [Grade], [Traduction], etc.)
        Dim _instance As T

        Dim sous_structureEntite As StructureEntite = structureEntite.RechercherStructure(nom)
        If sous_structureEntite Is Nothing Then Throw New DataException(String.Format("La structure de type {0} ne fait pas partie de l'objet de type {1}.", nom, structureEntite.Nom))

        _instance = New T()
        ' Properties with no matching column are skipped and keep the values New T() gave them.
        For Each metaPropriete As MetaPropriete In (From SD As MetaPropriete In sous_structureEntite.ListeMetaPropriete
                                                    Where SD.IdSource > -1 'L'index valide pour une source de données est supérieur à -1.
                                                    ).ToList
            Try
                ' NULL columns leave the property unset rather than assigning Nothing.
                If Not dataReader.IsDBNull(metaPropriete.IdSource) Then
                    If metaPropriete.Propriete.PropertyType Is GetType(String) Then
                        ' Leading and trailing blanks are trimmed, e.g. a char(10) value "ABC
                        ' " becomes "ABC".
                        metaPropriete.Propriete.SetValue(_instance, dataReader.Item(metaPropriete.IdSource).ToString.Trim, Nothing)
                    Else
                        ' A value not assignable to the property makes SetValue throw
                        ' ArgumentException, rethrown with the column name.
                        metaPropriete.Propriete.SetValue(_instance, dataReader.Item(metaPropriete.IdSource), Nothing)
                    End If
                    'Mis à jour de la clé de la structure.
                    If metaPropriete.EstCle Then
                        sous_structureEntite.ValeurCle = dataReader.Item(metaPropriete.IdSource).ToString
                    End If
                End If
            Catch ex As ArgumentException
                Throw New ArgumentException(String.Format("Le type du champ de la colonne : {0} est invalide.", dataReader.GetName(metaPropriete.IdSource)), ex)
            End Try
        Next
        sous_structureEntite.Reinitialiser()
        Return _instance
    End Function

    ''' <summary>
    ''' Convertie un DataReader en liste d'objet à partir de la classe passée en paramètre.
    ''' </summary>
    ''' <typeparam name="T">Le type de la classe à transformer.</typeparam>
    ''' <param name="dataReader">Le DataReader</param>
    ''' <returns>Retourne une liste d'objets de type T.</returns>
    <Extension()> _
    Public Function ToList(Of T As New)(ByVal dataReader As Data.SqlClient.SqlDataReader) As List(Of T)
        ' Reads the reader to the end and disposes it, even when mapping throws.
        Dim [structure] As StructureEntite = DefinirStructure(New T().GetType)
        AssocierSourceStructure(ConvertirEnDictionnaire(dataReader), [structure])
        Return ConvertirEnListe(Of T)(dataReader, [structure])
    End Function

    ''' <summary>
    ''' Définit la structure d'origine ainsi que toutes les sous-structures.
    ''' </summary>
    ''' <param name="pType">La classe source des données pour la structure à initialiser.</param>
    ''' <returns>La structure d'entité source des données.</returns>
    Private Function DefinirStructure(ByVal pType As Type) As StructureEntite
        ' Recurses into project-type properties, so the type graph must not refer back to itself
        ' or this never ends.
        Dim [structure] As New StructureEntite
        'Instance la meta de la structure.
        Dim _meta As MetaPropriete = ObtenirMeta(pType)
        [structure].Nom = _meta.Nom
        [structure].PrefixeChamp = _meta.Prefixe
        [structure].ListeMetaPropriete = New List(Of MetaPropriete)
        Dim listeInfoPropriete As List(Of PropertyInfo) = pType.GetProperties.ToList

        'Instance toutes les meta-propriétés et s'il y a une autre structure imbriquée,
        'l'instance et l'associe.
        For Each Propriete As PropertyInfo In listeInfoPropriete
            If Propriete.CanRead = True Then
                Dim sd As MetaPropriete = ObtenirMeta(Propriete)

                If sd IsNot Nothing Then
                    ' Generic reference types such as List(Of X) get no Propriete, so no column
                    ' fills them; Nom becomes e.g. List`1.
                    If Propriete.PropertyType.IsGenericType AndAlso Not Propriete.PropertyType.IsValueType Then
                        'S'il y a une autre imbrication de structure.
                        [structure].IndAutreGeneration = True
                        sd.Nom = ObtenirMeta(Propriete.PropertyType).Nom
                    Else
                        'Sinon on ne veut pas la sous-structure, elle est déjà associée à la propriété.
                        sd.Propriete = Propriete
                    End If
                    'On traite uniquement les objets propres au projet.
                    If Propriete.PropertyType.FullName.StartsWith("LORVODOR") OrElse Propriete.PropertyType.FullName.StartsWith("ELDAVIK") Then
                        sd.StructureEntite = DefinirStructure(Propriete.PropertyType)
                    End If

                    ' Properties without their own prefix inherit the type's, e.g. type prefix
                    ' "G_" and name "Code" match column "G_Code" first.
                    If String.IsNullOrWhiteSpace(sd.Prefixe) Then
                        sd.Prefixe = _meta.Prefixe
                    End If
                    [structure].ListeMetaPropriete.Add(sd)
                End If
            End If
        Next
        Return [structure]
    End Function

    ''' <summary>
    ''' Associe les metaProprietes de toutes les structures aux index des colonnes de la source de données.
    ''' </summary>
    ''' <param name="plisteChampRequete">La liste des index et des noms des colonnes présentes dans la requête.</param>
    ''' <param name="pStructureEntite">La structure de l'entité à associer.</param>
    Private Sub AssocierSourceStructure(ByVal pListeChampRequete As Dictionary(Of String, Integer), ByVal pStructureEntite As StructureEntite)
        If Not pStructureEntite Is Nothing AndAlso Not pStructureEntite.ListeMetaPropriete Is Nothing Then
            For Each ms As MetaPropriete In pStructureEntite.ListeMetaPropriete
                ' The prefixed name wins; if neither name is a column, IdSource stays -1 and the
                ' property is skipped.
                If pListeChampRequete.ContainsKey(ms.NomComplet) Then
                    ms.IdSource = pListeChampRequete(ms.NomComplet)

                ElseIf pListeChampRequete.ContainsKey(ms.Nom) Then
                    ms.IdSource = pListeChampRequete(ms.Nom)
                End If
                If Not ms.StructureEntite Is Nothing Then
                    ' Nested structures bind to the same columns, so their names must differ from
                    ' the parent's.
                    AssocierSourceStructure(pListeChampRequete, ms.StructureEntite)
                End If

                'Si c'est la clé on l'associe à la structure. (Lors de l'initialisation, -1 est par défaut.)
                If ms.EstCle Then
                    ' If several properties are keys, the last one wins; a key whose column is
                    ' absent sets -1.
                    pStructureEntite.IdSourceCle = ms.IdSource
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Convertie le DataReader en dictionnaire.
    ''' </summary>
    ''' <param name="dataReader">Le DataReader à convertir.</param>
    ''' <returns>Un dictionnaire avec BD dictionnaire avec l'index de la colonne et le nom.</returns>
    Private Function ConvertirEnDictionnaire(ByVal dataReader As Data.SqlClient.SqlDataReader) As Dictionary(Of String, Integer)
        ' Declared outside the loop so the catch can report the offending index.
        Dim I As Integer = 0
        Dim dicoIndex_Champ As New Dictionary(Of String, Integer)
        Try
            For I = 0 To dataReader.FieldCount - 1
                ' Dictionary.Add throws on a repeated name, e.g. two "Id" columns at 0 and 3
                ' report position 3.
                dicoIndex_Champ.Add(dataReader.GetName(I), I)
            Next
            Return dicoIndex_Champ
        Catch ex As ArgumentException
            Throw New ArgumentException(String.Format("La colonne : {0} à la position {1} est en double.", dataReader.GetName(I), I), ex)
        End Try
    End Function

    ''' <summary>
    ''' Obtient les metaProprietes d'un type.
    ''' </summary>
    ''' <param name="pType">Le Type de l'objet source.</param>
    ''' <returns>Une instance contenant les metaDonnées.</returns>
    Private Function ObtenirMeta(ByVal pType As Type) As MetaPropriete
        Dim accessoire As MetaPropriete = New MetaPropriete
        If pType.GetCustomAttributes(GetType(NomChampAttribute), False).Any Then
            ' Attributes are read with inherit False, so one declared on a base class is ignored.
            Dim champ As NomChampAttribute = DirectCast(pType.GetCustomAttributes(GetType(NomChampAttribute), False)(0), NomChampAttribute)

            If champ.EstExclus Then
                Return Nothing
            End If

            accessoire.Nom = champ.Nom
            accessoire.EstCle = champ.EstCle
            accessoire.Prefixe = champ.Prefixe
            'S'il on a spécifiquement un nom de champ vide, cela est signe que le nom de la propriété est de même nom.
            If String.IsNullOrWhiteSpace(champ.Nom) Then
                accessoire.Nom = pType.Name
            End If
        Else
            accessoire.Nom = pType.Name
        End If
        Return accessoire
    End Function

    ''' <summary>
    ''' Convertie le PropertyInfo en MetaProprieté.
    ''' </summary>
    ''' <param name="pProprieteInfo">La propriété à convertir.</param>
    ''' <returns>Une MetaProprieté.</returns>
    Private Function ObtenirMeta(ByVal pProprieteInfo As PropertyInfo) As MetaPropriete
        Dim accessoire As MetaPropriete = New MetaPropriete
        If pProprieteInfo.GetCustomAttributes(GetType(NomChampAttribute), False).Any Then
            Dim champ As NomChampAttribute = DirectCast(pProprieteInfo.GetCustomAttributes(GetType(NomChampAttribute), False)(0), NomChampAttribute)

            If champ.EstExclus Then
                Return Nothing
            End If

            ' Unlike the type overload, a blank Nom is kept instead of falling back to the
            ' property name.
            accessoire.Nom = champ.Nom
            accessoire.EstCle = champ.EstCle
            accessoire.Prefixe = champ.Prefixe
        Else
            accessoire.Nom = pProprieteInfo.Name
        End If
        Return accessoire
    End Function

    ''' <summary>
    ''' Convertie le DataReader en liste d'objets en utilisant la structure source en paramètre.
    ''' </summary>
    ''' <typeparam name="T">Le type de l'objet qui sera utilisé pour les créer.</typeparam>
    ''' <param name="dataReader">Le DataReader à convertir.</param>
    ''' <param name="pStructure">La structure source.</param>
    ''' <returns>Une liste d'objets de type T.</returns>
    Private Function ConvertirEnListe(Of T As New)(ByVal dataReader As Data.SqlClient.SqlDataReader, pStructure As StructureEntite) As List(Of T)
        Dim liste As New List(Of T)
        Using dataReader
            While dataReader.Read
                ' Only a key equal to the previous object's is skipped, so keys 1, 1, 2, 1 give
                ' three objects; order the query by key to group.
                If pStructure.IdSourceCle = -1 OrElse String.Compare(pStructure.ValeurCle, dataReader(pStructure.IdSourceCle).ToString) <> 0 Then
                    Dim _instance As T = New T()
                    ' Only the root structure's properties are filled here; nested structures are
                    ' not read.
                    For Each ms As MetaPropriete In (From SD As MetaPropriete In pStructure.ListeMetaPropriete
                                                     Where SD.IdSource > -1 'L'index valide pour une source de données est supérieur à -1.
                                                     ).ToList
                        If Not dataReader.IsDBNull(ms.IdSource) Then
                            If ms.Propriete.PropertyType Is GetType(String) Then
                                ms.Propriete.SetValue(_instance, dataReader.Item(ms.IdSource).ToString.Trim, Nothing)
                            Else
                                ' Unlike ObtenirInstance, a type mismatch surfaces as SetValue's
                                ' ArgumentException without the column name.
                                ms.Propriete.SetValue(_instance, dataReader.Item(ms.IdSource), Nothing)
                            End If
                            'Mis à jour de la clé de la structure.
                            If ms.EstCle Then
                                pStructure.ValeurCle = dataReader.Item(ms.IdSource).ToString
                            End If
                        End If
                    Next
                    liste.Add(_instance)
                End If
            End While
            Return liste
        End Using
    End Function
End Module
