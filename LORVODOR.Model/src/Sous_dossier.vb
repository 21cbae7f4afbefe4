Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports LORVODOR.Data.Entites

''' <summary>
''' Sub-files of a file. A sub-file is open while sdoss_date_effective is null and closed once it
''' is set. Besides the CRUD of its base, this class holds the rules of the sub-file sequence: the
''' type that follows a closed sub-file, the previous closed sub-file and the copy that opens the
''' next one. Event sub-files (types V1, V2 ...) stay outside that sequence.
''' </summary>
Public Class Sous_dossier
    Inherits Base.Sous_dossier_Base

#Region " Constructeur "

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

#End Region

#Region " Séquence des sous-dossiers "

    ''' <summary>
    ''' Type du sous-dossier qui suit un type donné. Exercice de 10 à 49 personnes : EA puis ENA.
    ''' Exercice de 50 personnes et plus : EA1, ENA1, EA2 puis ENA2. Après l'exercice vient le
    ''' premier maintien, puis M{n}A est suivi de M{n}NA et M{n}NA de M{n+1}A.
    ''' </summary>
    ''' <returns>Nothing pour un sous-dossier d'événement ou sans type</returns>
    Public Shared Function DeterminerTypeSousDossierSuivant(ByVal typeSousDossier As String) As String
        Select Case typeSousDossier
            Case "EA"
                Return "ENA"
            Case "EA1"
                Return "ENA1"
            Case "ENA1"
                Return "EA2"
            Case "EA2"
                Return "ENA2"
            Case "ENA", "ENA2"
                Return "M1A"
        End Select

        Dim maintien As Match = Regex.Match(If(typeSousDossier, String.Empty), "^M(\d+)(N?)A$")
        If Not maintien.Success Then Return Nothing

        Dim numero As Integer = Integer.Parse(maintien.Groups(1).Value)
        If maintien.Groups(2).Value = "N" Then
            Return String.Format("M{0}A", numero + 1)
        End If
        Return String.Format("M{0}NA", numero)
    End Function

    ''' <summary>
    ''' Type du sous-dossier qui suivra le sous-dossier donné lors de sa fermeture
    ''' </summary>
    Public Function GetNextTypeSousDossier(ByVal sousDossierID As Integer) As String
        Dim sousDossier As Sous_dossierDataSet.Sous_dossierRow = GetData(New Sous_dossierCritere With {.Sous_dossierID = sousDossierID}).FirstOrDefault()
        If sousDossier Is Nothing OrElse sousDossier.Issdoss_typeNull Then Return Nothing
        Return DeterminerTypeSousDossierSuivant(sousDossier.sdoss_type)
    End Function

    ''' <summary>
    ''' Le dernier sous-dossier fermé : la date effective la plus récente, puis l'identifiant le
    ''' plus grand. Les sous-dossiers ouverts et ceux d'événement ne comptent pas.
    ''' </summary>
    Public Shared Function ChoisirSousDossierPrecedent(ByVal sousDossiers As IEnumerable(Of Sous_dossierDataSet.Sous_dossierRow)) As Sous_dossierDataSet.Sous_dossierRow
        Return sousDossiers.Where(Function(sd) Not sd.Issdoss_date_effectiveNull AndAlso Not EstSousDossierEvenement(sd)) _
                           .OrderByDescending(Function(sd) sd.sdoss_date_effective) _
                           .ThenByDescending(Function(sd) sd.Sous_dossierID) _
                           .FirstOrDefault()
    End Function

    ''' <summary>
    ''' Le sous-dossier fermé qui précède chronologiquement, parmi ceux des critères
    ''' </summary>
    ''' <returns>Nothing s'il n'y en a aucun</returns>
    Public Function GetSousDossierPrecedent(ByVal criteres As Sous_dossierCritere) As Sous_dossierDataSet.Sous_dossierRow
        Return ChoisirSousDossierPrecedent(GetData(criteres))
    End Function

    ''' <summary>
    ''' Nombre de sous-dossiers répondant aux critères, sans ceux d'événement
    ''' </summary>
    Public Function GetNombreSousDossier(ByVal criteres As Sous_dossierCritere) As Integer
        Return GetData(criteres).Where(Function(sd) Not EstSousDossierEvenement(sd)).Count()
    End Function

    Private Shared Function EstSousDossierEvenement(ByVal sousDossier As Sous_dossierDataSet.Sous_dossierRow) As Boolean
        Return Not sousDossier.Issdoss_typeNull AndAlso sousDossier.sdoss_type.StartsWith("V")
    End Function

    ''' <summary>
    ''' Copie un sous-dossier et ses données dans un nouveau sous-dossier, qui est ouvert.
    ''' </summary>
    ''' <param name="sousDossierID">Le sous-dossier copié</param>
    ''' <param name="typeSousDossier">Le type de la copie; sans type, celui qui suit le sous-dossier copié</param>
    ''' <param name="fermerSousDossierSource">Vrai pour fermer le sous-dossier copié, sa date effective devenant maintenant</param>
    ''' <param name="reserve">Accepté pour les appelants, qui passent toujours Nothing; sans effet</param>
    ''' <returns>La ligne du nouveau sous-dossier</returns>
    Public Function DupliquerSousDossier(ByVal sousDossierID As Integer,
                                         Optional ByVal typeSousDossier As String = Nothing,
                                         Optional ByVal fermerSousDossierSource As Boolean = True,
                                         Optional ByVal reserve As Integer? = Nothing) As Sous_dossierDataSet.Sous_dossierRow
        If String.IsNullOrEmpty(typeSousDossier) Then
            typeSousDossier = GetNextTypeSousDossier(sousDossierID)
        End If

        Dim nouveauSousDossierID As Integer
        ' The copy is made before the source is closed, so it starts with the source's null
        ' effective date and is the open sub-file.
        Using connexionBD As SqlConnection = Connexion
            connexionBD.Open()
            Using commandeSQL As New SqlCommand("dbo.DupliquerSous_dossier", connexionBD)
                commandeSQL.CommandType = CommandType.StoredProcedure
                commandeSQL.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = sousDossierID
                commandeSQL.Parameters.Add("@sdoss_type", SqlDbType.VarChar, 6).Value = If(typeSousDossier Is Nothing, DBNull.Value, CObj(typeSousDossier))
                nouveauSousDossierID = Convert.ToInt32(commandeSQL.ExecuteScalar())
            End Using
            connexionBD.Close()
        End Using

        If fermerSousDossierSource Then
            Dim source As Sous_dossierDataSet.Sous_dossierRow = GetData(New Sous_dossierCritere With {.Sous_dossierID = sousDossierID}).First()
            source.sdoss_date_effective = Date.Now
            MyBase.Update(source)
        End If

        Return GetData(New Sous_dossierCritere With {.Sous_dossierID = nouveauSousDossierID}).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Inscrit au journal du sous-dossier les modifications faites depuis le sous-dossier
    ''' précédent. Sans sous-dossier précédent, rien n'est inscrit.
    ''' </summary>
    Public Sub JournaliserAvecDossierPrecedent(ByVal sousDossierID As Integer)
        Dim precedent As Sous_dossierDataSet.Sous_dossierRow = GetSousDossierPrecedent(New Sous_dossierCritere())
        If precedent Is Nothing OrElse precedent.Sous_dossierID = sousDossierID Then Return

        Using connexionBD As SqlConnection = Connexion
            connexionBD.Open()
            Using commandeSQL As New SqlCommand("dbo.AddJournalisationSous_dossierPrecedent", connexionBD)
                commandeSQL.CommandType = CommandType.StoredProcedure
                commandeSQL.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = sousDossierID
                commandeSQL.Parameters.Add("@sous_dossierIDPrecedent", SqlDbType.Int).Value = precedent.Sous_dossierID
                commandeSQL.ExecuteNonQuery()
            End Using
            connexionBD.Close()
        End Using
    End Sub

#End Region

#Region " Autres traitements "

    ''' <summary>
    ''' Rattache tous les sous-dossiers de la base au dossier des critères, après une importation
    ''' ou une restauration qui a donné au dossier un nouvel identifiant.
    ''' </summary>
    Public Sub UpdateAllDossierID(ByVal criteres As Sous_dossierCritere)
        Using connexionBD As SqlConnection = Connexion
            connexionBD.Open()
            Using commandeSQL As New SqlCommand("dbo.UpdateAllSousDossier_DossierID", connexionBD)
                commandeSQL.CommandType = CommandType.StoredProcedure
                commandeSQL.Parameters.Add("@dossierID", SqlDbType.Int).Value = criteres.DossierID.Value
                commandeSQL.ExecuteNonQuery()
            End Using
            connexionBD.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Vrai lorsque la pondération des sous-facteurs du sous-dossier est complète
    ''' </summary>
    Public Function ValiderPonderationSousDossier(ByVal sous_dossierID As Integer) As Boolean
        Using connexionBD As SqlConnection = Connexion
            connexionBD.Open()
            Using commandeSQL As New SqlCommand("dbo.GetValiderPonderationSousDossier", connexionBD)
                commandeSQL.CommandType = CommandType.StoredProcedure
                commandeSQL.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = sous_dossierID
                ' No row gives Nothing, which converts to False.
                Return Convert.ToBoolean(commandeSQL.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Met à jour les dates d'un autre sous-dossier (celui de maintien) : la date effective est
    ''' vidée sur demande, la date du premier versement de l'exercice est vidée ou remplacée.
    ''' </summary>
    Public Sub MiseAJourAutreDossier(ByVal pIntrant As IntrantMiseAJourAutreDossier)
        Dim autre As Sous_dossierDataSet.Sous_dossierRow = GetData(New Sous_dossierCritere With {.Sous_dossierID = pIntrant.IdSousDossierAutre}).First()

        If pIntrant.EstSousDossierDateEffectiveNull Then
            autre.Setsdoss_date_effectiveNull()
        End If
        If pIntrant.EstSousDossierDatePremierVersementExcerciceNull Then
            autre.Setsdoss_date_premier_versement_exerciceNull()
        Else
            autre.sdoss_date_premier_versement_exercice = pIntrant.SousDossierDatePremierVersementExcercice
        End If

        MyBase.Update(autre)
    End Sub

    ''' <summary>
    ''' Les sous-dossiers d'un maintien : sa fiche (le sous-dossier de maintien) puis le
    ''' sous-dossier de chacun de ses événements (mesures immédiates), par date d'événement.
    ''' </summary>
    Public Function ObtenirSousDossiersMaintient(ByVal pIntrant As IntrantObtenirSousDossiersMaintient) As ExtrantObtenirSousDossiersMaintient
        Dim sousDossiers As Sous_dossierDataSet.Sous_dossierDataTable = GetData(New Sous_dossierCritere())
        Dim evenements As List(Of Evenement) = New ServiceGestionEvenement(DossierID).ObtenirListeEvenement(New IntrantObtenirListeEvenement With {.SousDossierMaintienID = pIntrant.IdSousDossierMaintien}).ListeEvenements
        If evenements Is Nothing Then evenements = New List(Of Evenement)

        Dim extrant As New ExtrantObtenirSousDossiersMaintient With {.ListeSousDossiersMaintient = New List(Of SousDossierPartiel),
                                                                     .EstPremierEvenement = evenements.Count <= 1}

        Dim fiche = sousDossiers.FirstOrDefault(Function(sd) sd.Sous_dossierID = pIntrant.IdSousDossierMaintien)
        If fiche IsNot Nothing Then
            extrant.ListeSousDossiersMaintient.Add(New SousDossierPartiel With {.IDSousDossier = fiche.Sous_dossierID,
                                                                               .TypeSousDossier = EnumTypeSousDossier.FICHE,
                                                                               .DateDelaiRealisation = If(fiche.Issdoss_date_delai_realNull, Nothing, fiche.sdoss_date_delai_real)})
        End If

        For Each evenement In evenements.OrderBy(Function(ev) ev.DateEvenement)
            Dim idEvenement As Integer = evenement.SousDossierID
            Dim sousDossier = sousDossiers.FirstOrDefault(Function(sd) sd.Sous_dossierID = idEvenement)
            extrant.ListeSousDossiersMaintient.Add(New SousDossierPartiel With {.IDSousDossier = idEvenement,
                                                                               .TypeSousDossier = EnumTypeSousDossier.MESURES_IMMEDIATES,
                                                                               .DateEvenement = evenement.DateEvenement,
                                                                               .DateDelaiRealisation = If(sousDossier Is Nothing OrElse sousDossier.Issdoss_date_delai_realNull, Nothing, sousDossier.sdoss_date_delai_real)})
        Next

        Return extrant
    End Function

#End Region

End Class
