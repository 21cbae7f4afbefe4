Imports LORVODOR.Utilitaires.Fichiers
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model

Namespace Routine
''' <summary>
''' Opens one of the bundled example dossiers by importing its archive through ImporterDossier,
''' marking the stored row as an example and opening it.
''' </summary>
Public Class OuvrirExemple
    Inherits Base.OperationFichier_Base

    Public Shared ReadOnly Property RepertoireInitial() As String
        Get
            Return RepertoiresLORVODOR.Import
        End Get
    End Property

    Public Property EcraserSousDossier As Boolean = False

    Public Sub New(mainWindowDataContext As DataContext.MainWindowDataContext)
        MyBase.New(mainWindowDataContext)
        AfficherDialogueFin = False
    End Sub

    Private Property DossierExemple As DossiersDataSet.DossiersRow

    Public Overrides Sub Executer()
        Dim resultat As ExempleAOuvrirEnum
        Dim importerDossier As New ImporterDossier(Me.MainWindowDataContext)

        ' Overwriting is forced, so opening an example again replaces the earlier copy that has
        ' the same enterprise and group name.
        importerDossier.EcraserSousDossier = True

        resultat = Me.MainWindowDataContext.ExempleAOuvrir
        Select Case resultat
            Case ExempleAOuvrirEnum.EvaluationMaintien
                importerDossier.NomFichier = "ExempleMaintien.lorvodor"
            Case ExempleAOuvrirEnum.ExerciceInitial
                importerDossier.NomFichier = "ExempleExercice.lorvodor"
            Case Else
                ' Any value other than the two handled examples stops the operation with an
                ' exception.
                Throw New Exception("Veuillez définir l'exemple à utiliser.")
        End Select

        ' Example archives are read from the main application directory.
        importerDossier.Chemin = RepertoiresLORVODOR.Main

        importerDossier.Executer()
        ' DossierImporte is Nothing unless the import succeeded, so DossierExemple is usable only
        ' on the success branch.
        Me.DossierExemple = importerDossier.DossierImporte

        If importerDossier.Resultat = Enums.ResultatOperation.ResultatEnum.SuccesAvecNavigationDossier Then
            ' The flag is set on the stored row that the import returned, then saved.
            Me.DossierExemple.doss_estDossierExemple = True

            Dim m As New Dossiers()
            m.Update(Me.DossierExemple)

            Dim ouvrirDossier As New OuvrirDossier(Me.MainWindowDataContext, importerDossier.DossierImporte.DossiersID)
            ouvrirDossier.Executer()

            SetResultat(Enums.ResultatOperation.ResultatEnum.SuccesAvecNavigationOuverture)

        Else : SetResultat(Enums.ResultatOperation.ResultatEnum.ErreurConversionDossierExistant)

        End If

        ' Reached on both success and failure: the selection is reset to ExerciceInitial for the
        ' next request.
        Me.MainWindowDataContext.ExempleAOuvrir = ExempleAOuvrirEnum.ExerciceInitial
    End Sub

    Public Overrides Sub Finaliser()
        ' Requires a successful Executer, since DossierExemple is Nothing otherwise.
        Dim ouvrirDossier As New OuvrirDossier(Me.MainWindowDataContext, Me.DossierExemple.DossiersID)
        ouvrirDossier.Executer()
        ouvrirDossier.Finaliser()
    End Sub

    Public Overrides ReadOnly Property TraitementCompleteDescription() As String
        Get
            Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-999999")
        End Get
    End Property

    Public Overrides ReadOnly Property TraitementDescription() As String
        Get
            Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-999998")
        End Get
    End Property
End Class
End Namespace
