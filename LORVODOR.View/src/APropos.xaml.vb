' Shows the about window: on load it fills the version label from the host's data context, lists
' each referenced assembly with its version, shows the data and documents folders, and mirrors a
' saved migration-prompt setting in a check box that writes changes straight back to user
' settings.
Option Strict On
Option Explicit On
Option Infer Off

Imports System
Imports System.Reflection
Imports LORVODOR.Utilitaires
Imports LORVODOR.Utilitaires.Fichiers

''' <summary>
''' Classe représentant la fentre A propos de l'application
''' </summary>
Public Class APropos

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub

    Public Property UrlTelechargement As String

    ''' <summary>
    ''' Charge l'application les dépendences sur lequelles elle fonction principalement le framework.
    ''' </summary>
    Private Sub APropos_Loaded(sender As Object, e As Windows.RoutedEventArgs) Handles Me.Loaded

        ' The data context must already be a MainWindowDataContext when the window loads;
        ' otherwise this cast throws.
        Me.lblVersion.Content = CType(Me.DataContext, ViewModel.DataContext.MainWindowDataContext).Version

        ' The download panel is hidden when the caller left UrlTelechargement null or empty.
        If String.IsNullOrEmpty(UrlTelechargement) Then

            stkVersionDisponible.Visibility = Windows.Visibility.Collapsed

        End If

        Try
            Dim itmDetail As Windows.Controls.TreeViewItem

            ' One tree node per assembly referenced by the running assembly, each headed by its
            ' name, a dash, then its version.
            For Each itm As AssemblyName In [Assembly].GetExecutingAssembly().GetReferencedAssemblies()

                itmDetail = New Windows.Controls.TreeViewItem
                itmDetail.Header = String.Format("{0} - {1}", itm.Name, itm.Version.ToString)

                Me.trvItmDetail.Items.Add(itmDetail)

            Next

            txtEmplacementBD.Text = Fichiers.RepertoiresLORVODOR.Dossiers
            txtEmplacementMesDoc.Text = Fichiers.RepertoiresLORVODOR.RacineDocuments


            ' Assigning True here raises the Checked handler, which saves the same value again.
            Me.chkNeplusDemanderMigration.IsChecked = My.Settings.NePlusDemanderMigration
        Catch ex As System.UnauthorizedAccessException
            ' An access denial anywhere in the block skips every remaining step, so the folders
            ' and check box stay unfilled, and the versions tree is hidden.
            Me.trvVersions.Visibility = Visibility.Collapsed
        End Try
    End Sub

    Private Sub btnLienTelechargement_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnLienTelechargement.Click
        System.Diagnostics.Process.Start(UrlTelechargement)
    End Sub

    Private Sub btnOk_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnOk.Click
        Me.Close()
    End Sub

    Private Sub chkNeplusDemanderMigration_Checked(sender As Object, e As Windows.RoutedEventArgs) Handles chkNeplusDemanderMigration.Checked
        ' A null IsChecked counts as False; both handlers use this same expression, so either
        ' change stores the box's current state and saves at once.
        My.Settings.NePlusDemanderMigration = Me.chkNeplusDemanderMigration.IsChecked.HasValue AndAlso Me.chkNeplusDemanderMigration.IsChecked.Value
        My.Settings.Save()
    End Sub

    Private Sub chkNeplusDemanderMigration_Unchecked(sender As Object, e As Windows.RoutedEventArgs) Handles chkNeplusDemanderMigration.Unchecked
        My.Settings.NePlusDemanderMigration = Me.chkNeplusDemanderMigration.IsChecked.HasValue AndAlso Me.chkNeplusDemanderMigration.IsChecked.Value
        My.Settings.Save()
    End Sub
End Class
