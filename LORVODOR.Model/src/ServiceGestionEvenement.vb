' Manages events, each stored as its own sub-dossier linked to a maintained sub-dossier. Listing
' calls V2_ObtenirEvenement. Saving either creates an event (new code, duplicated source
' sub-dossier, spread-gap rows, event row, then an optional spread-gap calculation) or updates its
' texts and end date, and deleting removes the event's sub-dossier. Save and delete both end by
' reloading the list for the maintained sub-dossier, so the caller gets the current list back.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports LORVODOR.Utilitaires

Public Class ServiceGestionEvenement
    Inherits LORVODOR.Model.Base.ServiceBase2(Of LORVODOR.BD.Entreprise)
    Implements IServiceGestionEvenement

#Region " Constructeurs "

    Public Sub New(ByVal dossierID As Integer)

        MyBase.New(dossierID)

    End Sub

#End Region

#Region "Type d'événement"

    ''' <summary>
    ''' Both filters are optional: a missing ID goes to the procedure as DBNull. IIf evaluates both
    ''' branches and returns Object, so the nullable's value is boxed for the parameter.
    ''' </summary>
    Public Function ObtenirListeEvenement(ByVal IntrantObtenirListeEvenement As IntrantObtenirListeEvenement) As ExtrantObtenirListeEvenement Implements IServiceGestionEvenement.ObtenirListeEvenement

        Dim ExtrantObtenirListeEvenement As New ExtrantObtenirListeEvenement

        Using cn As SqlClient.SqlConnection = Connexion

            cn.Open()


            Using cmdListeEvenement As New SqlClient.SqlCommand("V2_ObtenirEvenement", cn)
                cmdListeEvenement.CommandType = CommandType.StoredProcedure

                cmdListeEvenement.Parameters.Add("@Evnt_SousDossierMaintient", SqlDbType.Int).Value = IIf(IntrantObtenirListeEvenement.SousDossierMaintienID.HasValue, IntrantObtenirListeEvenement.SousDossierMaintienID, DBNull.Value)
                cmdListeEvenement.Parameters.Add("@SousDossierId", SqlDbType.Int).Value = IIf(IntrantObtenirListeEvenement.SousDossierID.HasValue, IntrantObtenirListeEvenement.SousDossierID, DBNull.Value)
                Dim dr = cmdListeEvenement.ExecuteReader()
                ' Rows are mapped to Evenement objects while the reader and connection are still
                ' open.
                ExtrantObtenirListeEvenement.ListeEvenements = dr.ToList(Of Evenement)

            End Using

            cn.Close()

        End Using

        Return ExtrantObtenirListeEvenement

    End Function

    Public Function SupprimerEvenement(ByVal IntrantSupprimerEvenement As IntrantSupprimerEvenement) As ExtrantSupprimerEvenement Implements IServiceGestionEvenement.SupprimerEvenement

        Dim objSous_dossier As New Sous_dossier(Me.DossierID)

        'Suppression de l'événement
        objSous_dossier.Delete(IntrantSupprimerEvenement.IdSousDossier)

        ' The refreshed list is filtered only by the maintained sub-dossier, so it shows that
        ' sub-dossier's remaining events.
        Return New ExtrantSupprimerEvenement With {.ListeEvenements = ObtenirListeEvenement(New IntrantObtenirListeEvenement With {.SousDossierMaintienID = IntrantSupprimerEvenement.SousDossierMaintienID}).ListeEvenements}

    End Function

    Public Function EnregistrerEvenement(ByVal IntrantEnregistrerEvenement As IntrantEnregistrerEvenement) As ExtrantEnregistrerEvenement Implements IServiceGestionEvenement.EnregistrerEvenement
        Dim ExtrantEnregistrerEvenement As New ExtrantEnregistrerEvenement

        ' An ID of 0 marks an event not yet in the database; any other value is treated as an
        ' existing event to update.
        If IntrantEnregistrerEvenement.Evenement.ID = 0 Then
            InscrireEvenement(IntrantEnregistrerEvenement)
        Else
            MAJEvenement(IntrantEnregistrerEvenement.Evenement)
        End If

        ExtrantEnregistrerEvenement.ListeEvenements = ObtenirListeEvenement(New IntrantObtenirListeEvenement With {.SousDossierMaintienID = IntrantEnregistrerEvenement.Evenement.SousDossierMaintienID}).ListeEvenements

        Return ExtrantEnregistrerEvenement

    End Function

    ''' <summary>
    ''' Order matters: the new sub-dossier must exist, and its ID must be copied into the Evenement,
    ''' before both procedures use it. The input Evenement is changed in place.
    ''' </summary>
    Private Sub InscrireEvenement(ByVal IntrantEnregistrerEvenement As IntrantEnregistrerEvenement)

        'Récupérer le prochain code d'événement
        Dim strProchainNumeroEvenement As String = ObtenirCodeEvenement()
        ' The event's data starts as a copy of the source sub-dossier, labelled with the code from
        ' ObtenirCodeEvenement.
        Dim drDossier As Sous_dossierDataSet.Sous_dossierRow = New Sous_dossier(DossierID).DupliquerSousDossier(IntrantEnregistrerEvenement.IdSousDossierSource, strProchainNumeroEvenement, False, Nothing)
        IntrantEnregistrerEvenement.Evenement.SousDossierID = drDossier.Sous_dossierID

        Dim nbEcartEtalementCree As Integer

        Using cn As SqlClient.SqlConnection = Connexion

            cn.Open()

            'Créer les écarts d'étalements

            Using cmdAjoutEcartEtalement As New SqlClient.SqlCommand("V2_GererEcartEtalement", cn)
                cmdAjoutEcartEtalement.CommandType = CommandType.StoredProcedure
                cmdAjoutEcartEtalement.Parameters.Add("@IdSousDossierEvenement", SqlDbType.Int).Value = IntrantEnregistrerEvenement.Evenement.SousDossierID
                cmdAjoutEcartEtalement.Parameters.Add("@IdSOusDossierMaintient", SqlDbType.Int).Value = IntrantEnregistrerEvenement.Evenement.SousDossierMaintienID
                ' The procedure's return value holds how many spread-gap rows it created; the
                ' parameter name does not matter for a ReturnValue.
                cmdAjoutEcartEtalement.Parameters.Add("@Result", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
                cmdAjoutEcartEtalement.ExecuteNonQuery()
                nbEcartEtalementCree = Convert.ToInt32(cmdAjoutEcartEtalement.Parameters("@Result").Value)
            End Using

            'Ajouter un événement à la BD
            Using cmd As New SqlClient.SqlCommand("V2_AjoutEvenement", cn)

                cmd.CommandType = CommandType.StoredProcedure

                cmd.Parameters.Add("@Evnt_titre_evenement", SqlDbType.VarChar, 50).Value = IntrantEnregistrerEvenement.Evenement.TitreEvenement
                cmd.Parameters.Add("@Evnt_description", SqlDbType.VarChar, 255).Value = IntrantEnregistrerEvenement.Evenement.Description
                cmd.Parameters.Add("@Evnt_date_evenement", SqlDbType.DateTime2).Value = IntrantEnregistrerEvenement.Evenement.DateEvenement
                cmd.Parameters.Add("@Evnt_date_fin_evenement", SqlDbType.DateTime2).Value = IIf(IntrantEnregistrerEvenement.Evenement.DateFinEvenement.HasValue, IntrantEnregistrerEvenement.Evenement.DateFinEvenement, DBNull.Value)
                cmd.Parameters.Add("@Sous_dossierID", SqlDbType.Int).Value = IntrantEnregistrerEvenement.Evenement.SousDossierID
                cmd.Parameters.Add("@Evnt_SousDossierMaintient", SqlDbType.Int).Value = IntrantEnregistrerEvenement.Evenement.SousDossierMaintienID
                cmd.ExecuteNonQuery()

            End Using

            cn.Close()

        End Using

        ' The calculation runs only after the event row is written and the connection closed, and
        ' only when at least one gap row was created; with 0 rows nothing is recalculated.
        If (nbEcartEtalementCree > 0) Then
            Dim objDossier = New Categorie_Emploi(Me.DossierID)
            objDossier.CalculerEcartEtalement(New IntrantCalculerEcartEtalement With {.IdSousDossier = IntrantEnregistrerEvenement.Evenement.SousDossierID})
        End If


    End Sub

    ''' <summary>
    ''' Only title, description and end date are sent, so the event date and the linked sub-dossiers
    ''' cannot be changed through an update. The end date goes as SqlDbType.Date, so only its
    ''' calendar day reaches the procedure.
    ''' </summary>
    Private Sub MAJEvenement(ByVal Evenement As Evenement)

        Using cn As SqlClient.SqlConnection = Connexion

            cn.Open()

            Using cmd As New SqlClient.SqlCommand("V2_MAJEvenement", cn)

                cmd.CommandType = CommandType.StoredProcedure

                cmd.Parameters.Add("@Evnt_titre_evenement", SqlDbType.VarChar, 50).Value = Evenement.TitreEvenement
                cmd.Parameters.Add("@Evnt_description", SqlDbType.VarChar, 255).Value = Evenement.Description
                cmd.Parameters.Add("@EvenementID", SqlDbType.Int).Value = Evenement.ID
                cmd.Parameters.Add("@Evnt_date_fin_evenement", SqlDbType.Date).Value = IIf(Evenement.DateFinEvenement.HasValue, Evenement.DateFinEvenement, DBNull.Value)
                cmd.ExecuteNonQuery()

            End Using

            cn.Close()

        End Using

    End Sub


    ''' <summary>
    ''' Codes are "V" followed by a number. If V2_ObtenirEvenementMax returns no row, the first code
    ''' is V1; otherwise the first character is dropped and the number incremented, so V7 gives 7,
    ''' then V8.
    ''' </summary>
    Private Function ObtenirCodeEvenement() As String

        Dim decCodeEvenement As Object

        Using cn As SqlClient.SqlConnection = Connexion

            cn.Open()

            Using cmd As New SqlClient.SqlCommand("V2_ObtenirEvenementMax", cn)
                cmd.CommandType = CommandType.StoredProcedure
                decCodeEvenement = cmd.ExecuteScalar()
            End Using

            cn.Close()

        End Using
        If decCodeEvenement Is Nothing Then
            Return "V1"
        Else
            Return String.Format("V{0}", Convert.ToInt32(decCodeEvenement.ToString.Substring(1)) + 1)
        End If

    End Function

#End Region

End Class
