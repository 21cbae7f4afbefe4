Namespace Global.LORVODOR.Data

    ''' <summary>
    ''' Start-up question: must the dossiers be moved before the program opens? The answer is
    ''' BD.EstMigrationNecessaire (dossiers on the full SQL Server instance and a migration version
    ''' that differs from the running one); the moving itself is done by the second program,
    ''' LORVODOR.MigrerDossiers.
    ''' </summary>
    Public Class Migration

        ''' <param name="processusDistinct">Vrai lorsque la migration se fait dans un processus distinct</param>
        Public Sub New(ByVal processusDistinct As Boolean)
            Me.ProcessusDistinct = processusDistinct
        End Sub

        Public ReadOnly Property ProcessusDistinct As Boolean

        ''' <summary>
        ''' Each read asks the server again.
        ''' </summary>
        Public ReadOnly Property EstMigrationNecessaire As Boolean
            Get
                Using bd As New LORVODOR.Utilitaires.BD
                    Return bd.EstMigrationNecessaire
                End Using
            End Get
        End Property

    End Class

End Namespace
