Imports LORVODOR.Utilitaires
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model

Namespace Routine
''' <summary>
''' Opens a dossier in two stages. Executer upgrades its database through MiseAJourBDDossier.
''' Finaliser then makes it the context's current dossier.
''' </summary>
Public Class OuvrirDossier
    Inherits Base.Routine_Base

    Public Sub New(mainWindowDataContext As DataContext.MainWindowDataContext, dossierID As Integer)
        MyBase.New(mainWindowDataContext)
        Me.IdDossier = dossierID
        AfficherDialogueFin = False
    End Sub

    Private _DossierID As Integer
    Private Property IdDossier As Integer
        Get
            Return _DossierID
        End Get
        Set(value As Integer)
            _DossierID = value
        End Set
    End Property

    Public Overrides Sub Executer()
        Dim miseAJourBDDossier As New MiseAJourBDDossier(Me.MainWindowDataContext, Me.IdDossier)

        ' Only the upgrade's Executer is called. Its Finaliser does nothing.
        miseAJourBDDossier.Executer()
        ' The dialog flag and the upgrade's message are copied only when the upgrade asks for a
        ' dialog. Otherwise the defaults here stay.
        If miseAJourBDDossier.AfficherDialogueFin Then
            AfficherDialogueFin = miseAJourBDDossier.AfficherDialogueFin
            _traitementCompletDescription = miseAJourBDDossier.TraitementCompleteDescription
        End If
        SetResultat(Enums.ResultatOperation.ResultatEnum.SuccesAvecNavigationOuverture)
    End Sub

    Public Overrides Sub Finaliser()
        MainWindowDataContext.DossiersID = Me.IdDossier
    End Sub

    ''' <summary>
    ''' Stays empty unless the upgrade supplied a message.
    ''' </summary>
    Private _traitementCompletDescription As String = String.Empty

    Public Overrides ReadOnly Property TraitementCompleteDescription() As String
        Get
            ' An empty or blank captured message falls back to NAV-999999.
            If String.IsNullOrWhiteSpace(_traitementCompletDescription) Then
                Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-999999")
            Else
                Return _traitementCompletDescription
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property TraitementDescription() As String
        Get
            Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-999998")
        End Get
    End Property
End Class
End Namespace
