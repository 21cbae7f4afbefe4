Imports LORVODOR.ViewModel.Routine.Base

Namespace Helper
''' <summary>
''' Routine d'initialisation
''' </summary>
Public Class Migrer
    Inherits Routine_Base
    
#Region "Propriétés"

    ''' <summary>
    ''' The question window (Pages/Popup/Migration), held as the DispatcherObject it is: only Demander names the
    ''' window's type, so the routine also loads where WPF does not (the start-up test under Mono).
    ''' </summary>
    Private Property MigrerQuestion As System.Windows.Threading.DispatcherObject

#End Region

#Region "Constructeurs"

    Public Sub New(ByVal migrerQuestion As System.Windows.Threading.DispatcherObject)
        MyBase.New(Nothing)
        Me.MigrerQuestion = migrerQuestion
        ' No end dialog is shown when this routine completes.
        Me.AfficherDialogueFin = False
    End Sub

#End Region

    ''' <summary>
    ''' When the check finds dossiers to migrate and the user has not chosen "ne plus demander", the
    ''' user is asked; on Oui the second program moves them and its exit code (0, or 1000 on failure)
    ''' goes to the start-up log. After a failure the question comes back in its failure form.
    ''' </summary>
    Public Overrides Sub Executer()
        ' Documents and common files of the previous version move to the current layout first.
        Utilitaires.UtilitaireInstallation.MigrerDossiers()
        Dim migrationNecessaire As Boolean
        Using bd As New Utilitaires.BD
            migrationNecessaire = bd.EstMigrationNecessaire
        End Using
        If migrationNecessaire AndAlso Not My.Settings.NePlusDemanderMigration Then
            Dim premierEssai As Boolean = True
            Do While Demander(premierEssai) = True
                Using processus As Process = Process.Start(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LORVODOR.MigrerDossiers.exe"))
                    processus.WaitForExit()
                    Trace.WriteLine(String.Format("Code de sortie de la migration : {0}", processus.ExitCode))
                    If processus.ExitCode <> 1000 Then Exit Do
                End Using
                premierEssai = False
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Executer runs on the Patienter window's BackgroundWorker, so the question is shown on the
    ''' question window's dispatcher. Nothing (closed without Oui or Non) counts as Non.
    ''' </summary>
    Private Function Demander(ByVal premierEssai As Boolean) As Boolean?
        Dim question As Migration = DirectCast(MigrerQuestion, Migration)
        Dim demande As Migration.DemanderMigration = AddressOf question.DemanderMigrationEchec
        If premierEssai Then demande = AddressOf question.DemanderMigrationPremierEssai
        Return MigrerQuestion.Dispatcher.Invoke(demande)
    End Function

    Public Overrides Sub Finaliser()

    End Sub

    Public Overrides ReadOnly Property TraitementCompleteDescription As String
        Get
            ' No completion text; only TraitementDescription supplies a label.
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property TraitementDescription As String
        Get
            Return "Chargement ..."
        End Get
    End Property

End Class
End Namespace
