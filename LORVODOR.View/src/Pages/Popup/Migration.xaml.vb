' Migration yes/no dialog with two display modes: a first request, or a request after a failed
' migration. The answer is kept in Resultat as well as DialogResult. Each Demander function
' creates a fresh instance that carries this instance's ProcessusDistinct, sets the mode before
' showing it, and returns Resultat once ShowDialog ends. The Loaded handler uses the mode to
' collapse the message panel that doesn't apply.
Imports System.Windows

Public Class Migration

    ''' <summary>
    ''' Matches the signature of DemanderMigrationPremierEssai and DemanderMigrationEchec.
    ''' </summary>
    Public Delegate Function DemanderMigration() As Boolean?
    Public Enum TypeModeAffichage
        Migration = 0
        MigrationEchoue
    End Enum
    Public Property ProcessusDistinct As Boolean
    ''' <summary>
    ''' Stays Nothing when the window is closed without pressing Oui or Non, for example through the
    ''' title bar.
    ''' </summary>
    Public Property Resultat As Boolean?
    Public Property ModeAffichage As TypeModeAffichage

    Private Sub btnOui_Click(sender As Object, e As RoutedEventArgs) Handles btnOui.Click
        Me.DialogResult = True
        Me.Resultat = True
        Me.Close()
    End Sub

    Private Sub btnNon_Click(sender As Object, e As RoutedEventArgs) Handles btnNon.Click
        Me.DialogResult = False
        Me.Resultat = False
        Me.Close()
    End Sub

    Private Sub chkNeplusDemander_Checked(sender As Object, e As RoutedEventArgs) Handles chkNeplusDemander.Checked
        ' Only Checked is handled, so the setting is written as True and saved at once. Unchecking
        ' afterwards leaves it unchanged.
        My.Settings.NePlusDemanderMigration = chkNeplusDemander.IsChecked.HasValue AndAlso chkNeplusDemander.IsChecked.Value
        My.Settings.Save()
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub New(processusDistinct As Boolean)
        InitializeComponent()
        Me.ProcessusDistinct = processusDistinct
    End Sub

    Private Sub Migration_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Closing is cancelled and the window is hidden instead, so the instance survives. Hiding
        ' a modal window still ends ShowDialog.
        If Me.ProcessusDistinct Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
    Private Sub Migration_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Select Case ModeAffichage
            Case TypeModeAffichage.Migration
                pnlMsgMigrationEchoue.Visibility = Windows.Visibility.Collapsed
            Case TypeModeAffichage.MigrationEchoue
                pnlMsgMigration.Visibility = Windows.Visibility.Collapsed
        End Select
    End Sub
    ''' <summary>
    ''' The instance this is called on only supplies ProcessusDistinct. The dialog shown is a new
    ''' one.
    ''' </summary>
    Public Function DemanderMigrationPremierEssai() As Boolean?
        Dim boite = New Migration(ProcessusDistinct)
        boite.ModeAffichage = TypeModeAffichage.Migration
        boite.ShowDialog()
        Return boite.Resultat
    End Function

    Public Function DemanderMigrationEchec() As Boolean?
        Dim boite = New Migration(ProcessusDistinct)
        boite.ModeAffichage = TypeModeAffichage.MigrationEchoue
        boite.ShowDialog()
        Return boite.Resultat
    End Function
End Class
