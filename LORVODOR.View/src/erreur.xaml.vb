Option Strict On
Option Explicit On
Option Infer Off

Imports System.IO
Imports System.Windows
Imports System.Windows.Controls
Imports LORVODOR.Utilitaires.Fichiers

''' <summary>
''' Classe gérant la présentation de la sub ShowError de l'assembly Utilitaires.
''' </summary>
Public Class erreur

    Public Property Text As String
        Get
            Return Me.txtbMessage.Text
        End Get
        Set(value As String)
            Me.txtbMessage.Text = value
        End Set
    End Property


    Public Property Erreur As Exception

    Public Property FichierLog As String

    ''' <summary>
    ''' ferme l'application
    ''' </summary>
    Private Sub btnFermer_Click(sender As Object, e As RoutedEventArgs) Handles btnFermer.Click
        ' Kill ends the process immediately, so no Closing or Exit handlers run and nothing
        ' pending is saved.
        Process.GetCurrentProcess.Kill()
    End Sub
    ''' <summary>
    ''' Ouvre le fichier contenant la trace de l'erreur 
    ''' </summary>
    Private Sub btnDetails_Click(sender As Object, e As RoutedEventArgs) Handles btnDetails.Click
        ' Opens the file with the program tied to its extension. The button is only visible when
        ' FichierLog is set, because Loaded hides it otherwise.
        Process.Start(FichierLog)
    End Sub
    ''' <summary>
    ''' Charge la fenetre des informations sur l'erreur donne le chemin du fichier 
    ''' </summary>
    Private Sub erreur_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' The icon's binding reads Erreur from the window itself, which the caller has set by now.
        Me.DataContext = Me
        ' Without an exception, the caller's message and FichierLog are kept as given.
        If Me.Erreur IsNot Nothing Then

            Me.Text = "Une erreur est survenue."

            ' The name only goes down to the second. A second error in the same second reuses it,
            ' and the StreamWriter replaces that file.
            Dim strFileName As String = String.Format("Erreur_{0}.txt", Date.Now.ToString("yyyy-MM-dd_HHmmss"))

            Using fsw As New StreamWriter(Path.Combine(RepertoiresLORVODOR.Tempo, strFileName))

                fsw.Write(Me.Erreur.ToString)
                fsw.WriteLine("")
                fsw.WriteLine("------------------------------------")
                fsw.WriteLine("Trace :")
                fsw.Write(Me.Erreur.StackTrace)

            End Using

            ' This is assigned only after the writer is disposed, so the path names a complete,
            ' closed file.
            FichierLog = Path.Combine(RepertoiresLORVODOR.Tempo, strFileName)
        End If

        If String.IsNullOrEmpty(FichierLog) Then
            btnDetails.Visibility = Visibility.Collapsed
        End If

    End Sub

End Class
