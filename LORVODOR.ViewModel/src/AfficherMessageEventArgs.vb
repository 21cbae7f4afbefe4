' Carries a message and the MessageBoxButton set to show; resultat keeps its default value until a
' handler assigns it.
Imports System.Windows

Public Class AfficherMessageEventArgs
    Inherits EventArgs

    Public message As String
    Public messageBoutons As MessageBoxButton
    Public resultat As MessageBoxResult

    Public Sub New(ByVal message As String, ByVal messageBoutons As MessageBoxButton)
        Me.messageBoutons = messageBoutons
        Me.message = message
    End Sub
End Class
