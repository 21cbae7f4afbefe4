' Wait window that runs the supplied delegate on a BackgroundWorker as soon as its content is
' rendered, showing a progress image meanwhile. When the work ends the window closes itself, and
' if the delegate threw, the exception message is shown in a message box titled with the window
' title. The delegate runs off the UI thread.
Imports System.ComponentModel

Public Class Patienter

#Region "Propriétés"

    Private WithEvents BackgroundWorker As BackgroundWorker
    Private _action As ActionExecuter

    Public Property Text As String
        Get
            Return txtbMessage.Text
        End Get
        Set(value As String)
            txtbMessage.Text = value
        End Set
    End Property

#End Region

#Region "Construction"

    Public Sub New(action As ActionExecuter)
        InitializeComponent()
        Me._action = action
        BackgroundWorker = New BackgroundWorker()
    End Sub

#End Region

#Region " Méthodes "

    ''' <summary>
    ''' ContentRendered already calls this; a second call while the worker is busy makes
    ''' RunWorkerAsync throw InvalidOperationException.
    ''' </summary>
    Public Sub Executer()
        imgProgress.Visibility = System.Windows.Visibility.Visible
        BackgroundWorker.RunWorkerAsync()
    End Sub

#End Region

#Region "Evènements"

    Private Sub Patienter_ContentRendered(sender As Object, e As System.EventArgs) Handles Me.ContentRendered
        Executer()
    End Sub

    Private Sub BackgroundWorker_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker.DoWork
        ' Runs on a background thread. An exception thrown here is captured into e.Error instead
        ' of reaching the UI.
        Me._action.Invoke()
    End Sub

    Private Sub BackgroundWorker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker.RunWorkerCompleted
        ' The window closes first, then any error is reported using its title.
        Me.Close()
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message, Me.Title, MessageBoxButton.OK, MessageBoxImage.Error)
        End If
    End Sub

#End Region

#Region "Délégué"

    ''' <summary>
    ''' Parameterless and without a result, so the work reports back only by completing or throwing.
    ''' </summary>
    Public Delegate Sub ActionExecuter()

#End Region

End Class
