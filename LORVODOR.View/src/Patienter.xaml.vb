' Waiting window that runs a routine's work off the UI thread and reports when it ends. Once the
' window is drawn, a BackgroundWorker starts, and its DoWork calls the routine's Executer. When
' the work finishes with a success-like result, Finaliser runs and the completion text is shown,
' then the window either reveals the OK button or closes. TraitementComplete is then raised with
' the routine, unless the work threw.
Imports LORVODOR.ViewModel.Enums
Imports System.ComponentModel
Imports LORVODOR.ViewModel.Routine.Base

''' <summary>
''' Message d'attente
''' </summary>
Public Class Patienter
    Public Event TraitementComplete As EventHandler(Of TraitementCompleteArgs)
    Public Class TraitementCompleteArgs
        Inherits EventArgs
        Public Instigateur As Routine_Base
    End Class

    Private Property Instigateur As Routine_Base

    ''' <summary>
    ''' It is created in the constructor, and WithEvents connects the DoWork and RunWorkerCompleted
    ''' handlers below.
    ''' </summary>
    Private WithEvents BackgroundWorker As System.ComponentModel.BackgroundWorker

    Public Sub New(instigateur As Routine_Base)
        InitializeComponent()
        BackgroundWorker = New System.ComponentModel.BackgroundWorker
        Me.Instigateur = instigateur

        Me.Text = instigateur.TraitementDescription

    End Sub

    Public Property Text As String
        Get
            Return txtbMessage.Text
        End Get
        Set(value As String)
            txtbMessage.Text = value

        End Set
    End Property

    ''' <summary>
    ''' If the routine asks for an end dialog, the progress image is hidden and OK is shown so the
    ''' user can read the completion text. Otherwise the window closes at once.
    ''' </summary>
    Public Sub AfficherFermer()
        If Me.Instigateur.AfficherDialogueFin Then
            btnOk.Visibility = System.Windows.Visibility.Visible
            imgProgress.Visibility = System.Windows.Visibility.Collapsed
        Else
            Me.Close()
        End If
    End Sub

    Private Sub btnOk_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnOk.Click
        Me.Close()

    End Sub

    Private Sub BackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker.DoWork
        Me.Instigateur.Executer()
    End Sub

    Public Sub Executer()
        Me.imgProgress.Visibility = System.Windows.Visibility.Visible
        Me.BackgroundWorker.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' The work starts only after the window is first drawn, so the waiting message is visible
    ''' while the routine runs.
    ''' </summary>
    Private Sub Patienter_ContentRendered(sender As System.Object, e As System.EventArgs) Handles Me.ContentRendered
        Me.Executer()
    End Sub

    Private Sub BackgroundWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker.RunWorkerCompleted
        If e.Error Is Nothing Then
            ' Any other result skips Finaliser and AfficherFermer, so the window stays open
            ' without its OK button, yet TraitementComplete is still raised.
            If Me.Instigateur.Resultat = ResultatOperation.ResultatEnum.NonDefini OrElse _
                Me.Instigateur.Resultat = ResultatOperation.ResultatEnum.Success OrElse _
                Me.Instigateur.Resultat = ResultatOperation.ResultatEnum.SuccesAvecNavigationDossier OrElse _
                Me.Instigateur.Resultat = ResultatOperation.ResultatEnum.SuccesAvecNavigationOuverture OrElse _
                Me.Instigateur.Resultat = ResultatOperation.ResultatEnum.SuccesAvecImpresionDocument OrElse _
                Me.Instigateur.Resultat = ResultatOperation.ResultatEnum.SuccesAvecOuvertureDocument Then

                Me.Instigateur.Finaliser()

                Me.Text = Me.Instigateur.TraitementCompleteDescription

                Me.AfficherFermer()

            End If
        Else
            ' The routine's exception is thrown again from the completion handler, so
            ' TraitementComplete is not raised.
            Throw e.Error
        End If

        OnTraitementComplete(New TraitementCompleteArgs With {.Instigateur = Me.Instigateur})

    End Sub

    Private Sub OnTraitementComplete(e As TraitementCompleteArgs)
        RaiseEvent TraitementComplete(Me, e)
    End Sub
End Class
