Imports LORVODOR.ViewModel.Routine.Base

Namespace Helper
''' <summary>
''' Routine d'initialisation
''' </summary>
Public Class Migrer
    Inherits Routine_Base
    
#Region "Propriétés"

    Private Property MigrerQuestion As Data.Migration

#End Region

#Region "Constructeurs"

    Public Sub New(ByVal migrerQuestion As Data.Migration)
        MyBase.New(Nothing)
        Me.MigrerQuestion = migrerQuestion
        ' No end dialog is shown when this routine completes.
        Me.AfficherDialogueFin = False
    End Sub

#End Region

    ''' <summary>
    ''' When the check finds dossiers to migrate, the second program moves them and its exit code
    ''' (0, or 1000 on failure) goes to the start-up log.
    ''' </summary>
    Public Overrides Sub Executer()
        ' Documents and common files of the previous version move to the current layout first.
        Utilitaires.UtilitaireInstallation.MigrerDossiers()
        If MigrerQuestion.EstMigrationNecessaire Then
            Using processus As Process = Process.Start(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LORVODOR.MigrerDossiers.exe"))
                processus.WaitForExit()
                Trace.WriteLine(String.Format("Code de sortie de la migration : {0}", processus.ExitCode))
            End Using
        End If
    End Sub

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
