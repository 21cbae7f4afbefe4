' Code-behind for a WPF page that edits grid data through a lazily created
' PredominanceSexuelleViewModel used as its DataContext. Loaded binds the view model outside the
' designer and focuses the grid. Cancel resets the view model, rebinds it, clears the error text
' and restores the grid selection. Save calls Sauvegarder and shows the view model's Error text.
' The view model is built from the hosting window's MainWindowDataContext, so it must first be
' read once the page sits in a window.
Imports System.ComponentModel
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.DataContext

Public Class PredominanceSexuelle
	Implements ILorvodorPage


#Region "Variables"
	Private _predominanceSexuelleVM As PredominanceSexuelleViewModel
#End Region

#Region "Propriétés"
	Private ReadOnly Property PredominanceSexuelleVM As PredominanceSexuelleViewModel
		Get
			If _predominanceSexuelleVM Is Nothing Then
				' Window.GetWindow returns Nothing until the page is hosted, so reading this
				' property before Loaded would fail here.
				_predominanceSexuelleVM = New PredominanceSexuelleViewModel(CType(Window.GetWindow(Me).DataContext, MainWindowDataContext))
			End If
			Return _predominanceSexuelleVM
		End Get
	End Property
#End Region

#Region "Méthodes Evènements"
	Private Sub Page_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
		If Not DesignerProperties.GetIsInDesignMode(Me) Then
			DataContext = PredominanceSexuelleVM
		End If
		dtgPredominanceSexuelle.Focus()
	End Sub

	Private Sub btnAnnuler_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnAnnuler.Click
		' The current row is captured before the reset and reassigned at the end, so the same
		' category stays selected after the rebind.
		Dim categorieEmploisSelectionneDataRowView As System.Data.DataRowView = CType(dtgPredominanceSexuelle.SelectedItem, System.Data.DataRowView)

		PredominanceSexuelleVM.RemiseAZero()
		' Assigning the same instance again would not raise a DataContext change, so clearing it
		' first makes every binding re-read the reset values.
		DataContext = Nothing
		DataContext = PredominanceSexuelleVM
		txtbErreur.Text = ""

		PredominanceSexuelleVM.CategorieEmploisSelectionneDataRowView = categorieEmploisSelectionneDataRowView
	End Sub

	Private Sub btnEnregistrer_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnEnregistrer.Click
		PredominanceSexuelleVM.Sauvegarder()
		txtbErreur.Text = PredominanceSexuelleVM.Error
	End Sub
#End Region

#Region "Interface ILorvodorPage"
	Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As Base.ViewModelBase Implements ILorvodorPage.CreerContexte
		' Builds a separate view model from the given context; it is not the cached instance that
		' Contexte returns.
		Return New PredominanceSexuelleViewModel(mainContexte)
	End Function

	Public ReadOnly Property Contexte As Base.ViewModelBase Implements ILorvodorPage.Contexte
		Get
			Return PredominanceSexuelleVM
		End Get
	End Property

	Public Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function
#End Region

End Class
