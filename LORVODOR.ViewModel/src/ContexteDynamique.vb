' Holds the dossier and sub-dossier IDs of the current context, then loads and caches three items
' from them on first read: the current sub-dossier row, a previous row for sub-dossiers whose type
' resolves to maintien, and the first event of the current sub-dossier. Setting IdSousDossier to a
' new non-zero value clears all three caches so they are reloaded on the next read. The dossier ID
' is fixed at construction.
Imports LORVODOR.Model
Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel.DataContext
Public Class ContexteDynamique

    Private _idDossier As Integer
    Private _idSousDossier As Integer
    Private _sousDossierCourant As Sous_dossierDataSet.Sous_dossierRow
    Private _sousDossierMaintientPrecedent As Sous_dossierDataSet.Sous_dossierRow = Nothing
    Private _sousDossierMaintienCourant As Evenement

    Sub New(ByVal pIdSousDossier As Integer, ByVal pIdDossier As Integer)
        Me._idSousDossier = pIdSousDossier
        Me._idDossier = pIdDossier
    End Sub

    Public ReadOnly Property IdDossier As Integer
        Get
            Return _idDossier
        End Get
    End Property
    Public Property IdSousDossier As Integer
        Get
            Return _idSousDossier
        End Get
        Set(value As Integer)
            ' Zero and the current ID are ignored and the cached rows are kept. Any other ID
            ' clears all three caches, because each one is derived from the sub-dossier.
            If (value <> 0 AndAlso value <> Me._idSousDossier) Then
                Me._idSousDossier = value
                Me._sousDossierMaintientPrecedent = Nothing
                Me._sousDossierCourant = Nothing
                Me._sousDossierMaintienCourant = Nothing
            End If
        End Set
    End Property


    Public ReadOnly Property SousDossierCourant As Sous_dossierDataSet.Sous_dossierRow
        Get
            ' When no row matches, FirstOrDefault yields Nothing. Nothing is not kept as a cached
            ' result, so the query runs again on every read.
            If IsNothing(Me._sousDossierCourant) Then
                Me._sousDossierCourant = (New Sous_dossier(Me._idDossier)).GetData(New Sous_dossierCritere With {.Sous_dossierID = Me._idSousDossier}).FirstOrDefault
            End If

            Return Me._sousDossierCourant
        End Get
    End Property

    Public ReadOnly Property SousDossierMaintientPrecedent As Sous_dossierDataSet.Sous_dossierRow
        Get
            ' Reading sdoss_type requires SousDossierCourant to find a row. Only types containing
            ' "N" are classified. The previous row is then searched by the same type with "NA"
            ' replaced by "A", so "2NA" is searched as "2A".
            If (IsNothing(Me._sousDossierMaintientPrecedent) AndAlso Me.SousDossierCourant.sdoss_type.Contains("N")) Then
                Dim c = MainWindowDataContext.DeterminerTypeSousDossier(Me.SousDossierCourant.sdoss_type)
                If (c = EnumTypeSousDossier.maintien) Then
                    ' This line reads the field directly, so it depends on the SousDossierCourant
                    ' reads above having already filled it.
                    Me._sousDossierMaintientPrecedent = (New Sous_dossier(Me._idDossier)).GetData(New Sous_dossierCritere With {.Sdoss_type = Me._sousDossierCourant.sdoss_type.Replace("NA", "A")}).FirstOrDefault
                End If
            End If

            Return Me._sousDossierMaintientPrecedent
        End Get
    End Property

    Public ReadOnly Property SousDossierMaintienCourant As Evenement
        Get
            If IsNothing(Me._sousDossierMaintienCourant) Then
                Dim Evenements As List(Of Evenement)
                Evenements = (New ServiceGestionEvenement(Me._idDossier).ObtenirListeEvenement(New IntrantObtenirListeEvenement With {.SousDossierID = Me.SousDossierCourant.Sous_dossierID})).ListeEvenements

                ' Only the first event is kept. A missing or empty list leaves the cache at
                ' Nothing, so the service is called again on the next read.
                Me._sousDossierMaintienCourant = If(Evenements Is Nothing OrElse Evenements.Count <= 0, Nothing, Evenements.First)
            End If


            Return Me._sousDossierMaintienCourant
        End Get
    End Property

End Class
