Imports LORVODOR.AssistantRecuperationBD.AssistantRecuperation

''' <summary>
''' Fenêtre de l'assistant : une page par étape, Suivant lance la recherche puis la récupération.
''' </summary>
Public Class MainWindow

    ''' <summary>
    ''' Assistant is both the window's DataContext and the source of EtapeChanged, so the shown page
    ''' follows EtapeEnCours whichever code changes it.
    ''' </summary>
    Private WithEvents Assistant As New AssistantRecuperation

    Public Sub New()
        InitializeComponent()
        Me.DataContext = Me.Assistant
    End Sub

    ''' <summary>
    ''' Fait le travail dans la fenêtre d'attente, qui se ferme à la fin.
    ''' </summary>
    Private Sub Executer(action As Patienter.ActionExecuter, message As String)
        ' ShowDialog blocks until Patienter closes itself when the worker completes, so Executer
        ' returns only after the action has finished and later lines see its results.
        Dim attente As New Patienter(action) With {.Owner = Me, .Text = message}
        attente.ShowDialog()
    End Sub

    Private Sub btnSuivant_Click(sender As Object, e As RoutedEventArgs) Handles btnSuivant.Click
        ' Each click either moves EtapeEnCours forward one step or leaves it unchanged when a
        ' check fails. At Fin, the click closes the window instead.
        Select Case Assistant.EtapeEnCours
            Case TypeEtapeEnCours.Acceuil
                Executer(AddressOf Assistant.Rechercher, "Recherche des fichiers ...")
                ' The list is filled after its binding was last refreshed.
                lstFichiers.Items.Refresh()
                Assistant.EtapeEnCours = TypeEtapeEnCours.Recherche
            Case TypeEtapeEnCours.Recherche
                If Assistant.FichierSelection IsNot Nothing Then Assistant.EtapeEnCours = TypeEtapeEnCours.CompleterInformations
            Case TypeEtapeEnCours.CompleterInformations
                If Assistant.EstFichierSelectionComplet() Then
                    Assistant.EtapeEnCours = TypeEtapeEnCours.Destination
                Else
                    MessageBox.Show("Le nom de l'entreprise est requis.", Title)
                End If
            Case TypeEtapeEnCours.Destination
                ' The duplicate name and group check applies only to the InstanceProgiciel
                ' destination. Returning here keeps the wizard on Destination.
                If Assistant.FormatDestination = TypeDestination.InstanceProgiciel AndAlso Not Assistant.ValiderNomEntreprise() Then
                    MessageBox.Show("Un dossier du progiciel porte déjà ce nom d'entreprise et de groupe.", Title)
                    Return
                End If
                Dim erreur As String = Nothing
                ' The exception is caught inside the action, so Patienter sees no error and shows
                ' no box of its own. The message leaves the worker thread through erreur, which is
                ' read only after ShowDialog returns.
                Executer(Sub()
                             Try
                                 Assistant.Recuperer()
                             Catch ex As Exception
                                 erreur = ex.Message
                             End Try
                         End Sub, "Récupération du fichier ...")
                txtbFin.Text = If(erreur Is Nothing, "La récupération est terminée.", "La récupération a échoué : " & erreur)
                ' Fin is reached on success and on failure alike, and txtbFin tells the two apart.
                Assistant.EtapeEnCours = TypeEtapeEnCours.Fin
            Case TypeEtapeEnCours.Fin
                Close()
        End Select
    End Sub

    Private Sub btnPrecedent_Click(sender As Object, e As RoutedEventArgs) Handles btnPrecedent.Click
        Assistant.EtapeEnCours = CType(Assistant.EtapeEnCours - 1, TypeEtapeEnCours)
    End Sub

    Private Sub Assistant_EtapeChanged(sender As Object, e As EventArgs) Handles Assistant.EtapeChanged
        ' The tab index is the step's integer value, so the tabs must be ordered like
        ' TypeEtapeEnCours.
        tabEtapes.SelectedIndex = Assistant.EtapeEnCours
        btnPrecedent.IsEnabled = Assistant.EtapeEnCours > TypeEtapeEnCours.Acceuil AndAlso Assistant.EtapeEnCours < TypeEtapeEnCours.Fin
        btnSuivant.Content = If(Assistant.EtapeEnCours = TypeEtapeEnCours.Fin, "Fermer", "Suivant >")
    End Sub

End Class
