Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.Enums

Namespace Routine.Base
''' <summary>
''' Base des routines exécutées par la fenêtre Patienter : Executer tourne sur un fil d'arrière-plan,
''' puis Finaliser sur le fil de l'interface selon le Resultat obtenu.
''' </summary>
Public MustInherit Class Routine_Base

    Public Sub New(ByVal mainWindowDataContext As MainWindowDataContext)
        Me.MainWindowDataContext = mainWindowDataContext
    End Sub

    Public ReadOnly Property MainWindowDataContext As MainWindowDataContext

    ''' <summary>
    ''' Vrai : la fenêtre Patienter reste ouverte avec le bouton OK et le message de fin.
    ''' </summary>
    Public Property AfficherDialogueFin As Boolean = True

    Private _resultat As ResultatOperation.ResultatEnum = ResultatOperation.ResultatEnum.NonDefini
    Public ReadOnly Property Resultat As ResultatOperation.ResultatEnum
        Get
            Return _resultat
        End Get
    End Property

    Protected Sub SetResultat(ByVal resultat As ResultatOperation.ResultatEnum)
        _resultat = resultat
    End Sub

    Public MustOverride Sub Executer()

    Public MustOverride Sub Finaliser()

    Public MustOverride ReadOnly Property TraitementDescription As String

    Public MustOverride ReadOnly Property TraitementCompleteDescription As String

End Class
End Namespace
