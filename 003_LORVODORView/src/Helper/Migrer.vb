Imports LORVODOR.ViewModel.Routine.Base

Namespace Helper
''' <summary>
''' Routine d'initialisation
''' </summary>
Public Class Migrer
    Inherits Routine_Base
    
#Region "Propriétés"

    Private Property MigrerQuestion As Migration

#End Region

#Region "Constructeurs"

    Public Sub New(ByVal migrerQuestion As Migration)
        MyBase.New(Nothing)
        Me.MigrerQuestion = migrerQuestion
        ' No end dialog is shown when this routine completes.
        Me.AfficherDialogueFin = False
    End Sub

#End Region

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
