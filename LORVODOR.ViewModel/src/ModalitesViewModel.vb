Imports System.ComponentModel
Imports LORVODOR.Model
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires
Imports LORVODOR.ViewModel.Enums
Imports System.Windows
Imports System.Data.Linq
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.BD
''' <summary>
''' Class contenant les données de la page des modalités pour le LORVODOR
''' </summary>
Public Class ModalitesViewModel
    Inherits ViewModelBase

#Region " VARIABLES "

    Private _datePremierVersement As Date?
    Private _modeVersement As String
#End Region

#Region " PROPRIETES DE BASE "

    ''' <summary>
    ''' AssignerProprietes runs once the base constructor has set up the main context, because the
    ''' properties read from MainContext.SousDossier.
    ''' </summary>
    Sub New(ByVal mainContext As LORVODOR.ViewModel.DataContext.MainWindowDataContext)
        MyBase.New(mainContext)

        AssignerProprietes()
    End Sub
    ''' <summary>
    ''' Obtenir où définir le domaine
    ''' </summary>
    ''' <returns>Domaine</returns>
    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "CalculDesVersements"
        End Get
    End Property
    ''' <summary>
    ''' Obtient où définit la liste des noms des propriétés utilisée pout supprimer un element
    ''' </summary>
    ''' <returns>Liste de propriétés</returns>
    Protected Overrides ReadOnly Property ProprietesListe As System.Collections.Generic.List(Of String)
        Get
            Dim proprietes As New List(Of String)
            ' Only the first payment date is listed here, so the payment mode plays no part in
            ' this list.
            proprietes.Add("DatePremierVersement")
            Return proprietes
        End Get
    End Property
    ''' <summary>
    ''' Obtient le message d'erreur associé à la propriété passée.
    ''' </summary>
    ''' <param name="columnName">Nom de la propriété en erreur</param>
    ''' <returns>Message d'erreur</returns>
    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Dim message As String = Nothing
            Select Case columnName
                Case "DatePremierVersement"
                    ' The first payment date is required; an empty date returns message COM-000007
                    ' to the binding.
                    If Not Me.DatePremierVersement.HasValue Then
                        message = GetDomaineValeurMessage("COM-000007")
                    End If
            End Select
            Return message
        End Get
    End Property
    ''' <summary>
    ''' Obtient ou défini la date du 1er versement pour le calcul des indemnité
    ''' </summary>
    ''' <returns>date</returns>
    Public Property DatePremierVersement As Date?
        Get
            Return _datePremierVersement
        End Get
        Set(ByVal value As Date?)
            If Not Me._datePremierVersement.HasValue OrElse Not Nullable.Equals(value, Me._datePremierVersement) Then
                Dim valid As Boolean = True
                ' The preview event is raised only when the sub-file already holds a saved date
                ' and the new value differs from that saved date. Changing the date while nothing
                ' is saved always goes through.
                If Me.MainContext.SousDossier.Issdoss_date_premier_versementNull = False Then
                    If Me.MainContext.SousDossier.sdoss_date_premier_versement.Equals(value) = False Then
                        Dim preview As New PreviewPropertyChangedEventArgs("DatePremierVersement")
                        preview.Value = value
                        OnPreviewPropertyChanged(preview)
                        ' A listener that cancels the preview leaves the field unchanged and
                        ' raises no PropertyChanged.
                        valid = Not preview.Cancel
                    End If
                End If

                If valid Then
                    Me._datePremierVersement = value
                    OnPropertyChanged(New PropertyChangedEventArgs("DatePremierVersement"))
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Obtient ou défini le mode de versement (valeurs possibles : $ ou %)
    ''' </summary>
    ''' <returns>Mode de versement</returns>
    Public Property ModeVersement As String
        Get
            ' The value is loaded lazily: the saved mode if there is one, otherwise the dollar
            ' mode. After that the cached value is never read from the sub-file again unless it is
            ' reset to Nothing.
            If Me._modeVersement Is Nothing Then
                If Me.MainContext.SousDossier.Issdoss_mode_versementNull = False Then
                    Me._modeVersement = Me.MainContext.SousDossier.sdoss_mode_versement
                Else
                    Me._modeVersement = LORVODOR.ViewModel.Enums.ModeVersement.ModeVersementToChar(LORVODOR.ViewModel.Enums.ModeVersement.ModeVersementValeur.Dollar)
                End If
            End If
            Return Me._modeVersement
        End Get
        Set(ByVal value As String)

            Dim valid As Boolean = True
            ' This setter does not compare against the current field, so a valid assignment always
            ' raises PropertyChanged, even when the value is the same.
            If Me.MainContext.SousDossier.Issdoss_mode_versementNull = False Then
                ' A Nothing value never equals the saved string, so assigning Nothing with a saved
                ' mode always raises the preview.
                If Not Me.MainContext.SousDossier.sdoss_mode_versement.Equals(value) Then
                    Dim preview As New PreviewPropertyChangedEventArgs("ModeVersement")
                    preview.Value = value
                    OnPreviewPropertyChanged(preview)
                    valid = Not preview.Cancel
                End If
            End If
            If valid Then
                Me._modeVersement = value
                OnPropertyChanged(New PropertyChangedEventArgs("ModeVersement"))
            End If
        End Set
    End Property
    ''' <summary>
    ''' Radio-button forms of ModeVersement bound by the page: Mensuel stands for the dollar mode
    ''' ("$"), Annuel for the percentage mode ("%").
    ''' </summary>
    Public Property ModeMensuel As Boolean
        Get
            Return IsModeVersementDollarSelectionne
        End Get
        Set(ByVal value As Boolean)
            If value Then Me.ModeVersement = LORVODOR.ViewModel.Enums.ModeVersement.ModeVersementToChar(LORVODOR.ViewModel.Enums.ModeVersement.ModeVersementValeur.Dollar)
            OnPropertyChanged(New PropertyChangedEventArgs("ModeMensuel"))
            OnPropertyChanged(New PropertyChangedEventArgs("ModeAnnuel"))
        End Set
    End Property

    Public Property ModeAnnuel As Boolean
        Get
            Return IsSelectionModeVersementEnPourcentage
        End Get
        Set(ByVal value As Boolean)
            If value Then Me.ModeVersement = LORVODOR.ViewModel.Enums.ModeVersement.ModeVersementToChar(LORVODOR.ViewModel.Enums.ModeVersement.ModeVersementValeur.Pourcentage)
            OnPropertyChanged(New PropertyChangedEventArgs("ModeMensuel"))
            OnPropertyChanged(New PropertyChangedEventArgs("ModeAnnuel"))
        End Set
    End Property

    ''' <summary>
    ''' Indique si le mode de versement est le montant d'argent
    ''' </summary>
    ''' <returns>TRUE ou FALSE</returns>
    Public ReadOnly Property IsModeVersementDollarSelectionne As Boolean
        Get
            Dim valeurRetour As Boolean = False
            If Me.ModeVersement IsNot Nothing Then
                valeurRetour = Me.ModeVersement.Equals(LORVODOR.ViewModel.Enums.ModeVersement.ModeVersementToChar(LORVODOR.ViewModel.Enums.ModeVersement.ModeVersementValeur.Dollar))
            End If
            Return valeurRetour
        End Get
    End Property
    ''' <summary>
    ''' Indique si le mode de versement est le pourcentage
    ''' </summary>
    ''' <returns>TRUE ou FALSE</returns>
    Public ReadOnly Property IsSelectionModeVersementEnPourcentage As Boolean
        Get
            Dim valeurRetour As Boolean = False
            If Me.ModeVersement IsNot Nothing Then
                valeurRetour = Me.ModeVersement.Equals(LORVODOR.ViewModel.Enums.ModeVersement.ModeVersementToChar(LORVODOR.ViewModel.Enums.ModeVersement.ModeVersementValeur.Pourcentage))
            End If
            Return valeurRetour
        End Get
    End Property
    ''' <summary>
    ''' Obtient une valeur indiquant si l'étape suivante est disponible.
    ''' </summary>
    ''' <returns>TRUE ou FALSE</returns>
    Public Overrides ReadOnly Property EstEtapeSuivanteDisponible As Boolean
        Get
            ' Both the base conditions and a non-empty first payment date are needed to move on.
            Dim estDisponible As Boolean = (Me.DatePremierVersement IsNot Nothing)

            If MyBase.EstEtapeSuivanteDisponible = False OrElse estDisponible = False Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property
    ''' <summary>
    ''' Retourne le nombre total de RM au pourcentage qui n'est pas supprimé.
    ''' </summary>
    ''' <value>nombre globale</value>
    Public ReadOnly Property Count_RemunerationGlobaleDetaille_Pct As Integer
        Get
            ' A new view is created on every read, so each access queries the count again.
            Dim vue As New LORVODOR.Model.V_remunerationGlobaleDetaillee(Me.MainContext.DossiersID)
            Return vue.Count_RemunerationGlobaleDetaille_Pct(Me.MainContext.SousDossierID)
        End Get
    End Property
#End Region

#Region " METHODES DE BASE "

    ''' <summary>
    ''' Initialize les propriétés à vide ou null
    ''' </summary>
    Protected Overrides Sub AmorcerProprietes()
        Me._datePremierVersement = New Date?
        ' Nothing here makes the ModeVersement getter reload the saved value or fall back to
        ' dollar on its next read.
        Me._modeVersement = Nothing
    End Sub
    ''' <summary>
    ''' Assigne les valeurs dans la classe sous_dossier.
    ''' </summary>
    Protected Overrides Sub AssignerProprietesSpecifique()
        ' When the sub-file has no saved value, the fields keep their AmorcerProprietes values.
        If Me.MainContext.SousDossier.Issdoss_date_premier_versementNull = False Then
            Me._datePremierVersement = Me.MainContext.SousDossier.sdoss_date_premier_versement
            OnPropertyChanged(New PropertyChangedEventArgs("DatePremierVersement"))
        End If
        If Me.MainContext.SousDossier.Issdoss_mode_versementNull = False Then
            Me._modeVersement = Me.MainContext.SousDossier.sdoss_mode_versement
            OnPropertyChanged(New PropertyChangedEventArgs("ModeVersement"))
        End If
    End Sub
    ''' <summary>
    ''' Lorsque l'étape est changé
    ''' </summary>
    Protected Overrides Sub EtapeIDChanged()
    End Sub
    ''' <summary>
    ''' Initialise la classe
    ''' </summary>
    Protected Overrides Sub InitierClasse()
    End Sub
    ''' <summary>
    ''' Met à jour le sous-dossier dans la base de donnée et valide les calculs d'indemnité
    ''' </summary>
    ''' <returns>Indique si la mise à jour a réussi</returns>
    Protected Overrides Function MettreAjour() As Boolean
        Dim dalSousDossier As New LORVODOR.Model.Sous_dossier(Me.MainContext.DossiersID)
        Me.MainContext.SousDossier.sdoss_date_premier_versement = Me.DatePremierVersement
        If Me.ModeVersement IsNot Nothing Then
            Me.MainContext.SousDossier.sdoss_mode_versement = Me.ModeVersement
        Else
            Me.MainContext.SousDossier.sdoss_mode_versement = LORVODOR.ViewModel.Enums.ModeVersement.ModeVersementToChar(LORVODOR.ViewModel.Enums.ModeVersement.ModeVersementValeur.Dollar) 'Valeur par defaut
        End If
        ' The sub-file is updated first. The validation input below is then built from these same
        ' written values, so it matches what was saved.
        dalSousDossier.Update(Me.MainContext.SousDossier)

        'Mettre le tout invalide
        Dim serviceCal As LORVODOR.Model.IServiceCalculIndemnite = New LORVODOR.Model.ServiceCalculIndemnite(Me.MainContext.DossiersID)
        Dim intrant As New LORVODOR.Data.Entites.IntrantValiderCalculIndemnite
        intrant.DatePremierVersement = Me.MainContext.SousDossier.sdoss_date_premier_versement
        intrant.IdSousDossier = Me.MainContext.SousDossierID
        intrant.MettreAJourInvalide = True

        intrant.SupprimeInactive = True
        intrant.ModeVersement = Me.MainContext.SousDossier.sdoss_mode_versement

        Dim extrant As LORVODOR.Data.Entites.ExtrantValiderCalculIndemnite = serviceCal.ValiderCalculIndemnite(intrant)
        ' A warning is shown only when at least one calculation became invalid. The save itself
        ' still returns True.
        If extrant.NombreCalculInvalide > 0 Then
            AfficherMessageView(GetDomaineValeurMessage("COM-000011"), System.Windows.MessageBoxButton.OK)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Supprimer un élément de la classe
    ''' </summary>
    ''' <returns>Indique si la suppression a réussi</returns>
    Protected Overrides Function SupprimerElement() As Boolean
        ' Deleting is not supported on this step.
        Return False
    End Function
    ''' <summary>
    ''' Valide l'étape avant d'aller à l'étape suivante ou de terminer.
    ''' </summary>
    ''' <param name="args">Arguments facultatif</param>
    ''' <returns>Exception si trouvée</returns>
    Public Overrides Function ValiderEtape(ByVal args As String) As PropertyExceptionArgs
        Dim renvoie As PropertyExceptionArgs = Nothing
        ' The RMU_16 estimation-method check is skipped in Simulation. Any error it returns stops
        ' validation before the page-access check.
        If Me.MainContext.EtatApplication <> EnumEtatApplication.Simulation Then
            'Donc réel et consultation
            renvoie = RMU_16_ValiderMethodeEstimation(args)
        End If
        If renvoie IsNot Nothing Then
            Return renvoie
        End If
        Return RMU_00_ValiderAccesPage()
    End Function

    ''' <summary>
    ''' Ramene le ViewModel a l'Etat original (on n'est plus en EtatChange)
    ''' </summary>
    Public Sub EtatChangeFalse()
        ' This clears the changed state without saving anything.
        Me.SetEstEtatChange(False)
    End Sub
    ''' <summary>
    ''' Indique si l'utilisateur est en mode évènement
    ''' </summary>
    ''' <returns>True/False</returns>
    Private Function EstModeEvenement() As Boolean
        Return Not IsNothing(MainContext.EvenementEnCours)
    End Function
#End Region

End Class
