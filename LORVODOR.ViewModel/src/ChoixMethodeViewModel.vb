' Holds the evaluation method chosen for the current sub-folder as a bindable value and writes it
' back when the step is saved. The value is read from the sub-folder when properties are assigned
' and edited through the ModeEvaluation property. MettreAjour converts it with ToInt, stores it on
' the sub-folder, copies it to the current event if there is one, and then reloads the folder. In
' the Nouveau and NouveauMaintien application states, a method that differs from the current
' event's must first be confirmed by the user. Step validation checks predominance before page
' access.
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.Enums
Imports System.ComponentModel
Imports System.Windows
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.ViewModel.Extensions

Public Class ChoixMethodeViewModel
    Inherits ViewModelBase

#Region " Propriétés et champs"

#Region "ModeEvaluation"

    ''' <summary>
    ''' Backing value of ModeEvaluation; it keeps its default when the sub-folder has no stored
    ''' mode.
    ''' </summary>
    Private _modeEvaluation As ModeEvaluation.ModeEval

#End Region 'ModeEvaluation


#End Region

#Region "Méthodes"



    Protected Overrides Sub AssignerProprietesSpecifique()
        ' A null mode column leaves the field untouched, so the previous or default value stays in
        ' place.
        If Not MainContext.SousDossier.Issdoss_mode_evaluationNull Then
            _modeEvaluation = Enums.ModeEvaluation.ToModeEvaluation(MainContext.SousDossier.sdoss_mode_evaluation)
        End If
        ' A null property name tells bound views that every property changed, so the whole view
        ' refreshes after loading.
        OnPropertyChanged(New PropertyChangedEventArgs(Nothing))

    End Sub

#End Region

#Region "Méthodes Base"

#Region "Bindings"
    Public Property ModeEvaluation As ModeEvaluation.ModeEval
        Get
            Return _modeEvaluation
        End Get
        Set(value As ModeEvaluation.ModeEval)
            _modeEvaluation = value
            OnPropertyChanged(New PropertyChangedEventArgs("ModeEvaluation"))
        End Set
    End Property
#End Region 'Bindings


    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "ChoixMethode"
        End Get
    End Property

    Protected Overrides Sub AmorcerProprietes()

    End Sub

    ''' <summary>
    ''' Returns True only after the method has been saved and the folder reloaded; False means the
    ''' user refused the confirmation and nothing was written.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean

        'La sauvegarde peut se faire toute seule ici
        Dim EstModifierEvenement = True
        Dim EstCreationObligatoire As Boolean

        EstCreationObligatoire = True
        ' Confirmation is needed only in the two new states and only when the choice differs from
        ' the current event. For instance, an event holding the ToInt value of one mode while
        ' another mode is selected triggers the question, and an equal value saves silently. In
        ' these states the current event is read without a null test, so it must be set. Every
        ' other state saves without asking.
        If MainContext.EtatApplication = EnumEtatApplication.Nouveau OrElse
           MainContext.EtatApplication = EnumEtatApplication.NouveauMaintien Then
            '22/2/19a:
            'Ajout comparaison évènement courant
            Dim EstMemeMethode As Boolean = MainContext.EvenementEnCours.ModeCalculSelectionne = Enums.ModeEvaluation.ToInt(ModeEvaluation)
            If EstMemeMethode = True Then
                EstCreationObligatoire = False
            End If
        Else
            EstCreationObligatoire = False
        End If
        If EstCreationObligatoire Then
            ' Answering No sets EstModifierEvenement to False and skips the whole save.
            Dim ReponseConfirmationEvenement As MessageBoxResult = AfficherMessageView(GetDomaineValeurMessage("NAV-000115"), MessageBoxButton.YesNo)

            If ReponseConfirmationEvenement = MessageBoxResult.Yes Then
                EstModifierEvenement = True
            Else
                EstModifierEvenement = False
            End If
        End If

        If EstModifierEvenement Then
            ' The sub-folder is written first and the event second, so both carry the same integer
            ' mode before the reload.
            MainContext.SousDossier.sdoss_mode_evaluation = Enums.ModeEvaluation.ToInt(ModeEvaluation)
            Dim myService As New Model.Sous_dossier(MainContext.DossiersID)
            myService.Update(MainContext.SousDossier)
            'Update évènement en cours
            If Not IsNothing(MainContext.EvenementEnCours) Then

                ' The event is saved with its own SousDossierID as the source sub-folder.
                MainContext.EvenementEnCours.ModeCalculSelectionne = Enums.ModeEvaluation.ToInt(ModeEvaluation)
                Dim myServiceEvenement As IServiceGestionEvenement = New ServiceGestionEvenement(MainContext.DossiersID)
                myServiceEvenement.EnregistrerEvenement(New IntrantEnregistrerEvenement With {
                    .Evenement = MainContext.EvenementEnCours,
                    .IdSousDossierSource = MainContext.EvenementEnCours.SousDossierID
                })

            End If

            ' The reload runs after both writes, and also when no event is current.
            MainContext.RechargerDossier(True)
            Return True
        Else
            Return False
        End If
    End Function

    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Dim l = New List(Of String)
            l.Add("ChoixMethode")
            Return l
        End Get
    End Property

    Protected Overrides Function SupprimerElement() As Boolean
        ' Any deletion request on this step raises a plain exception that the caller must handle.
        Throw New Exception
    End Function

    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Return Nothing
        End Get
    End Property


#End Region 'Méthodes Base

#Region "Constructeurs"


    Public Sub New(mainContext As MainWindowDataContext)
        MyBase.New(mainContext)

        AssignerProprietes()

    End Sub

#End Region

    Protected Overrides Sub InitierClasse()

    End Sub

    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Dim ValidationRegrouperPlusieurMethode As PropertyExceptionArgs

        ' A predominance failure is returned at once; page access is checked only when
        ' predominance passes.
        ValidationRegrouperPlusieurMethode = RMU_03_ValiderPredominance(args)
        If Not ValidationRegrouperPlusieurMethode Is Nothing Then
            Return ValidationRegrouperPlusieurMethode
        End If

        Return RMU_00_ValiderAccesPage()
    End Function


    Protected Overrides Sub EtapeIDChanged()

    End Sub
End Class
