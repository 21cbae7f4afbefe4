' Binds the page to an EmploisViewModel built from the host window's MainWindowDataContext and
' keeps it in step with the dtgEmplois grid. The selected row is passed to EmploisSelectionne, and
' the save, cancel and delete buttons call Sauvegarder, RemiseAZero and Supprimer. Errors from a
' save show in txtbErreur, and focus goes back to txtNomEmploi after each action.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Markup
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites

Partial Public Class Emplois
    Implements ILorvodorPage

#Region "Propriétés et objets permettant la transition entre la Vue et le Viewmodel"

    ''' <summary>
    ''' Raised by the Loaded handler so the next read of EmploisVM rebuilds the view model, then
    ''' cleared by that read.
    ''' </summary>
    Private estDeclencheParLoad As Boolean = False

    Private ReadOnly Property MainWindow() As MainWindow
        Get
            Return CType(Window.GetWindow(Me), MainWindow)
        End Get
    End Property

    Private _emploisVM As EmploisViewModel
    Private ReadOnly Property EmploisVM() As EmploisViewModel
        Get
            If _emploisVM Is Nothing Or estDeclencheParLoad Then
                _emploisVM = New EmploisViewModel(CType(Window.GetWindow(Me).DataContext, MainWindowDataContext))
            End If

            estDeclencheParLoad = False
            Return _emploisVM
        End Get
    End Property

#End Region

#Region "Gestion des évènements"

    Private Sub emplois_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        estDeclencheParLoad = True
        Me.DataContext = EmploisVM
        ' Selection is cleared after binding so the page opens with no row chosen.
        dtgEmplois.SelectedItem = Nothing

        txtNomEmploi.Focus()
    End Sub

#Region "Procédures / Fonctions"

    ''' <summary>
    ''' Grid rows are DataRowView wrappers, so the typed EmploisRow is taken from Row; with no
    ''' selection the view model receives Nothing.
    ''' </summary>
    Private Sub dtgEmplois_SelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles dtgEmplois.SelectionChanged
        Dim emploisRow As EmploisDataSet.EmploisRow = Nothing
        If dtgEmplois.SelectedItem IsNot Nothing Then
            emploisRow = CType(CType(dtgEmplois.SelectedItem, DataRowView).Row, EmploisDataSet.EmploisRow)
        End If

        EmploisVM.EmploisSelectionne = emploisRow
    End Sub

    Private Sub btnEnregistrer_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnEnregistrer.Click
        Me.EmploisVM.Sauvegarder()

        txtbErreur.Text = Me.EmploisVM.Error

        ' Only an empty Error clears the selection and scrolls to the last grid row; on failure
        ' the selection stays as it was.
        If txtbErreur.Text = "" Then
            dtgEmplois.SelectedItem = Nothing
            EmploisVM.EmploisSelectionne = Nothing
            dtgEmplois.ScrollIntoView(dtgEmplois.Items.Item(dtgEmplois.Items.Count - 1))
        End If

        txtNomEmploi.Focus()
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnAnnuler.Click
        Me.EmploisVM.RemiseAZero()
        ' Resetting DataContext forces the bindings to re-read the values reset by RemiseAZero.
        Me.DataContext = Nothing
        Me.DataContext = EmploisVM
        txtbErreur.Text = ""
        txtNomEmploi.Focus()
    End Sub

    Private Sub btnSupprimer_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnSupprimer.Click
        ' Supprimer runs only when the user confirms with OK in the message looked up under this
        ' code; Cancel skips it.
        If Me.MainWindow.AfficherMessage(Me.EmploisVM.GetDomaineValeurMessage("OUV-000300"), MessageBoxButton.OKCancel) = MessageBoxResult.OK Then
            Me.EmploisVM.Supprimer()
        End If

        txtNomEmploi.Focus()
    End Sub

#End Region

#End Region

#Region "Navigation - Propriétés et methodes pour l'implantation de l'interface ICESPAGE"

    Public Function CreerContexte(ByVal mainContexte As LORVODOR.ViewModel.DataContext.MainWindowDataContext, ByVal etape As LORVODOR.Data.Entites.LORVODOR3.x.xml.Etape) As LORVODOR.ViewModel.Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        ' Builds a separate view model from the given context; etape is not used.
        Return New EmploisViewModel(mainContexte)
    End Function

    Public ReadOnly Property Contexte() As LORVODOR.ViewModel.Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return EmploisVM
        End Get
    End Property

    Public Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

#End Region


End Class
