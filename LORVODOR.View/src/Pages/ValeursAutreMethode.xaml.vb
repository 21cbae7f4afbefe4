' A WPF page edits a value for the category picked in a grid, through a
' ValeursAutreMethodeViewModel created on first use from the window's data context. Selecting a
' row passes its categ_empl_ID to the view model. Enregistrer saves and shows the view model's
' Error text. Annuler resets the view model but keeps the row that was selected.
Imports LORVODOR.ViewModel
Public Class ValeursAutreMethode
    Inherits Page
    Implements ILorvodorPage

    Private _valeursAutreMethodeVM As ValeursAutreMethodeViewModel

    Public Function CreerContexte(ByVal mainContexte As LORVODOR.ViewModel.DataContext.MainWindowDataContext, ByVal etape As LORVODOR.Data.Entites.LORVODOR3.x.xml.Etape) As ViewModel.Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        ' Returns a new instance, separate from the one this page binds.
        Return New ValeursAutreMethodeViewModel(mainContexte)
    End Function

    Private ReadOnly Property ValeursAutreMethodeVM() As ValeursAutreMethodeViewModel
        Get
            ' Window.GetWindow(Me) needs the page to be hosted already, so the first read happens
            ' in Page_Loaded.
            If _valeursAutreMethodeVM Is Nothing Then
                _valeursAutreMethodeVM = New ValeursAutreMethodeViewModel(CType(Window.GetWindow(Me).DataContext, DataContext.MainWindowDataContext))
            End If
            Return _valeursAutreMethodeVM
        End Get
    End Property
    Private Sub Page_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded

        DataContext = ValeursAutreMethodeVM
        ' Zero stands for no category until the user selects a row.
        ValeursAutreMethodeVM.IDcategorieSelectionne = 0
        txtValeur.Focus()
    End Sub

    Private Sub dtgValeursAutreMethode_SelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles dtgValeursAutreMethode.SelectionChanged
        ' An empty selection sends 0, the same value that is set on load.
        Dim ID As Integer = 0
        If dtgValeursAutreMethode.SelectedItem IsNot Nothing Then
            ID = DirectCast(CType(dtgValeursAutreMethode.SelectedItem, System.Data.DataRowView)("categ_empl_ID"), Integer)
        End If
        ValeursAutreMethodeVM.IDcategorieSelectionne = ID
        ucErreur.Text = ""
        txtValeur.Focus()
    End Sub
    Private Sub btnEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnEnregistrer.Click
        ValeursAutreMethodeVM.Sauvegarder()
        ucErreur.Text = ValeursAutreMethodeVM.Error
        txtValeur.Focus()
    End Sub

    Private Sub btnAnnuler_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnAnnuler.Click
        ' The selected row is captured before the reset and rebinding, then handed back so the
        ' category stays selected afterwards.
        Dim categorie As System.Data.DataRowView = CType(dtgValeursAutreMethode.SelectedItem, System.Data.DataRowView)
        ValeursAutreMethodeVM.RemiseAZero()
        Me.DataContext = Nothing
        Me.DataContext = ValeursAutreMethodeVM
        ucErreur.Text = ""
        ValeursAutreMethodeVM.CategorieSelectionneDataRowView = categorie
        txtValeur.Focus()
    End Sub

    Public ReadOnly Property Contexte As LORVODOR.ViewModel.Base.ViewModelBase Implements LORVODOR.View.ILorvodorPage.Contexte
        Get
            Return ValeursAutreMethodeVM
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing, so this page gives no help address of its own.
    ''' </summary>
    Public Function OverrideUriCibleAidePage() As System.Uri Implements LORVODOR.View.ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function
End Class
