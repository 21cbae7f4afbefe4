Imports System.Data.SqlClient
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires

''' <summary>
''' Reads the spreading gaps of an event of a maintenance. The procedure gives the amounts per
''' category; the first payment date comes from the maintenance sub-file and the event date from
''' the event, so every row carries the same two dates.
''' </summary>
Public Class ServiceEcartEtalement
    Inherits LORVODOR.Model.Base.ServiceBase2(Of LORVODOR.BD.Entreprise)
    Implements IServiceEcartEtalement

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    ''' <summary>
    ''' The maintenance's own first payment date of the exercise wins; without it the first payment
    ''' date it carries from the exercise is used, and EstExercicePresent stays False.
    ''' </summary>
    Public Function ObtenirEcartEtalementEvenement(ByVal pIntrant As IntrantObtenirEcartEtalementEvenement) As ExtrantObtenirEcartEtalementEvenement Implements IServiceEcartEtalement.ObtenirEcartEtalementEvenement
        Dim extrant As New ExtrantObtenirEcartEtalementEvenement

        Using cn As SqlConnection = Connexion
            cn.Open()
            Using cmd As New SqlCommand("V2_ObtenirEcartEtalementEvenement", cn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@IdSousDossierEvenement", SqlDbType.Int).Value = pIntrant.IdSousDossierEvenement
                cmd.Parameters.Add("@IdSousDossierMaintient", SqlDbType.Int).Value = pIntrant.IdSousDossierMaintient
                extrant.ListeEcartEtalement = cmd.ExecuteReader().ToList(Of EcartEtalement)()
            End Using
            cn.Close()
        End Using

        Dim maintien As Sous_dossierDataSet.Sous_dossierRow = New Sous_dossier(DossierID).GetData(New Sous_dossierCritere With {.Sous_dossierID = pIntrant.IdSousDossierMaintient}).FirstOrDefault()
        Dim evenements As List(Of Evenement) = New ServiceGestionEvenement(DossierID).ObtenirListeEvenement(New IntrantObtenirListeEvenement With {.SousDossierMaintienID = pIntrant.IdSousDossierMaintient}).ListeEvenements
        If evenements Is Nothing Then evenements = New List(Of Evenement)
        Dim evenement As Evenement = evenements.FirstOrDefault(Function(ev) ev.SousDossierID = pIntrant.IdSousDossierEvenement)
        extrant.EstPremierEvenement = evenement Is Nothing OrElse Not evenements.Any(Function(ev) ev.DateEvenement < evenement.DateEvenement)

        Dim datePremierVersement As Date? = Nothing
        If maintien IsNot Nothing Then
            extrant.EstExercicePresent = Not maintien.Issdoss_date_premier_versement_exerciceNull
            If extrant.EstExercicePresent Then
                datePremierVersement = maintien.sdoss_date_premier_versement_exercice
            ElseIf Not maintien.Issdoss_date_premier_versementNull Then
                datePremierVersement = maintien.sdoss_date_premier_versement
            End If
        End If

        For Each ecart As EcartEtalement In extrant.ListeEcartEtalement
            ecart.DatePremierVersement = datePremierVersement
            If evenement IsNot Nothing Then ecart.DateEvenement = evenement.DateEvenement
        Next

        extrant.EstDatePremierVersementPresent = extrant.ListeEcartEtalement.Any() AndAlso datePremierVersement.HasValue
        If extrant.EstDatePremierVersementPresent Then
            extrant.ZoneDateVersement = New ZoneDateVersement(datePremierVersement.Value)
        End If

        Return extrant
    End Function

End Class
