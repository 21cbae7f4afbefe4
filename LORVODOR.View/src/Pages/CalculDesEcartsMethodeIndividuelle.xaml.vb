' Code-behind of a WPF page that shows a grid of categories for the individual gap calculation and
' a salary chart beside it. Its view model is built lazily from the host window's
' MainWindowDataContext, used as the page's DataContext on load, and released on unload. Loading
' relabels the grid columns and text blocks according to the view model's EstEvenementEcartPresent
' flag, selects a default category and draws the chart. Each later change to CategorieSelectionne
' redraws the chart and shows or hides the details panel, while the buttons delegate saving to the
' view model or refresh the current selection.
Imports Microsoft.Research.DynamicDataDisplay.Charts.Navigation
Imports Microsoft.Research.DynamicDataDisplay
Imports System.Collections.ObjectModel
Imports Microsoft.Research.DynamicDataDisplay.DataSources
Imports System.ComponentModel
Imports System.Windows
Imports LORVODOR.ViewModel
Imports System.Windows.Controls
Imports LORVODOR.Utilitaires
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.View.Graphique
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml

Partial Public Class CalculDesEcartsMethodeIndividuelle
    Implements ILorvodorPage

    ''' <summary>
    ''' Declared WithEvents so the PropertyChanged handler below follows whatever instance the field
    ''' holds, including one recreated after Unloaded has cleared it.
    ''' </summary>
    Private WithEvents _calculDesEcartsMethodeIndividuelleVM As CalculDesEcartsMethodeIndividuelleViewModel

#Region "Constructeur"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Implémentation d'interface"
    Public ReadOnly Property Contexte() As ViewModel.Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return CalculDesEcartsMethodeIndividuelleVM
        End Get
    End Property

    ''' <summary>
    ''' The etape argument is ignored, and the returned view model is not stored in the field, so it
    ''' is a separate instance from the one this page binds to.
    ''' </summary>
    Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New CalculDesEcartsMethodeIndividuelleViewModel(mainContexte)
    End Function
#End Region

#Region "Propriétés"

    Private ReadOnly Property CalculDesEcartsMethodeIndividuelleVM() As CalculDesEcartsMethodeIndividuelleViewModel
        Get
            ' Requires the page to already be inside a window whose DataContext is a
            ' MainWindowDataContext; otherwise GetWindow returns Nothing or the DirectCast fails,
            ' and the first access throws.
            If _calculDesEcartsMethodeIndividuelleVM Is Nothing Then
                _calculDesEcartsMethodeIndividuelleVM = New CalculDesEcartsMethodeIndividuelleViewModel(DirectCast(Window.GetWindow(Me).DataContext, MainWindowDataContext))
            End If

            Return _calculDesEcartsMethodeIndividuelleVM
        End Get
    End Property

#End Region

#Region "Methodes"


    Private Sub CalculDesEcartsMethodeIndividuelle_Loaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Loaded

        ' Setting the DataContext before the rest of the handler means the grid bindings and the
        ' steps below all use the same lazily created instance.
        Me.DataContext = CalculDesEcartsMethodeIndividuelleVM

        'Changer le header de l'affichage du tableau
        If CalculDesEcartsMethodeIndividuelleVM.EstEvenementEcartPresent Then
            ' Columns 3 and 5 are indexed by position, so these labels depend on the column order
            ' declared in the XAML.
            dtgCalculDesEcartsMethodeIndividuelle.Columns(3).Header = "Taux de comparaison ($/h)"
            dtgCalculDesEcartsMethodeIndividuelle.Columns(5).Header = "Taux comparateur selon la modalité choisie"
            txtTauxComp.Text = "Taux selon la valeur d'un point d'évaluation"
            txtTauxCateg.Text = "Taux de comparaison"
            txtRegleTroisComp.Text = "Taux selon la règle de trois"
            txtRegleTroisTauxCateg.Text = "Taux de comparaison"
        Else
            dtgCalculDesEcartsMethodeIndividuelle.Columns(3).Header = "Rémunération globale ($/h)"
            dtgCalculDesEcartsMethodeIndividuelle.Columns(5).Header = "Taux de comparaison ($/h)"
            txtTauxComp.Text = "Taux de comparaison"
            txtTauxCateg.Text = "Taux de la catégorie"
            txtRegleTroisComp.Text = "Taux de comparaison"
            txtRegleTroisTauxCateg.Text = "Taux de la catégorie"
        End If

        'Sélectionner la catégorie par défaut
        CalculDesEcartsMethodeIndividuelleVM.SelectionnerCategorie()

        ' The chart is drawn after the default selection so that the selected category's point can
        ' be included.
        AfficherGraphique()

    End Sub

    Private Sub btnEnregistrer_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnEnregistrer.Click

        CalculDesEcartsMethodeIndividuelleVM.Sauvegarder()
        ' Whatever the view model holds in Error after saving is shown in the error control.
        ucErreur.Text = CalculDesEcartsMethodeIndividuelleVM.Error

    End Sub

    Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click
        ' Clearing the selection and then restoring the same item makes the grid raise selection
        ' changes, so anything bound to SelectedItem is refreshed from that item; nothing happens
        ' when no row is selected.
        If dtgCalculDesEcartsMethodeIndividuelle.SelectedItem IsNot Nothing Then
            Dim objSelec As Object = dtgCalculDesEcartsMethodeIndividuelle.SelectedItem
            dtgCalculDesEcartsMethodeIndividuelle.SelectedItem = Nothing
            dtgCalculDesEcartsMethodeIndividuelle.SelectedItem = objSelec
        End If
    End Sub

    Private Sub CalculDesEcartsMethodeIndividuelle_Unloaded(sender As Object, e As RoutedEventArgs) Handles MyBase.Unloaded

        ' Dropping the instance makes the next access, for example on a later Loaded, build a
        ' fresh view model from the window's current context.
        _calculDesEcartsMethodeIndividuelleVM = Nothing

    End Sub

    Private Sub _calculDesEcartsMethodeIndividuelleVM_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles _calculDesEcartsMethodeIndividuelleVM.PropertyChanged
        ' Notifications for any other property are ignored here.
        If e.PropertyName = "CategorieSelectionne" Then
            AfficherGraphique()

            'Rendre les détails visible ou invisible
            If Not CalculDesEcartsMethodeIndividuelleVM.EstMethodeValeurUnPointDisponible Then
                stkDetails.Visibility = Windows.Visibility.Collapsed
            Else
                stkDetails.Visibility = Windows.Visibility.Visible
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fonction qui nettoie l'affichage du graphique en regroupant les points de même abscisse.
    ''' </summary>
    Private Sub AjusterSerie(ByRef serie As ObservableCollection(Of LORVODOR.View.Graphique.IntegerDecimalDataPoint))
        ' Nothing happens for a Nothing or empty series.
        If Not serie Is Nothing AndAlso serie.Count > 0 Then
            Dim tempData(0 To serie.Count - 1) As IntegerDecimalDataPoint
            ' The loop runs over a snapshot because the series itself is changed inside it, which
            ' would break a For Each over the live collection.
            serie.CopyTo(tempData, 0)
            For Each pt As LORVODOR.View.Graphique.IntegerDecimalDataPoint In tempData
                'Trouver les points ayant la même abscisse
                Dim data() = (From r3pt In serie
                   Where r3pt.X_value = pt.X_value
                   Select r3pt).ToArray

                'S'il y a plusieurs éléments dans la liste, calculer la moyenne et remplacer les valeurs par un seul point
                If data.Count > 1 Then
                    ' Example: with points (10,5), (10,7) and (20,3), the snapshot point (10,5)
                    ' finds two matches, so (10,6) is appended with that point's Tag and both
                    ' originals are removed. When the loop reaches (10,7), only (10,6) matches, so
                    ' nothing changes.
                    Dim newVal = Aggregate r3pt In data Into Average(r3pt.Y_value)
                    serie.Add(New IntegerDecimalDataPoint(pt.X_value, newVal, pt.Tag))
                    For Each p In data
                        serie.Remove(p)
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Trace les catégories à prédominance masculine (valeur en points, rémunération globale), leur droite des
    ''' moindres carrés et la catégorie sélectionnée.
    ''' </summary>
    Private Sub AfficherGraphique()
        ' Earlier plot elements and legend entries are removed so that repeated redraws do not
        ' stack on top of one another.
        graphCourbeSalariale.RemoveUserElements()
        Legende.Children.Clear()

        Dim serie = CourbeSalariale.PointsCategories(CalculDesEcartsMethodeIndividuelleVM.CategoriesMasculine)
        AjusterSerie(serie)
        CourbeSalariale.AjouterPoints(graphCourbeSalariale, Legende, serie, Brushes.SteelBlue, "Catégories à prédominance masculine")

        ' When no line can be fitted, DroiteMoindresCarres returns Nothing and only the points are
        ' drawn; otherwise the line spans the smallest to largest X of the merged series.
        Dim droite = CourbeSalariale.DroiteMoindresCarres(serie)
        If droite IsNot Nothing Then
            CourbeSalariale.AjouterDroite(graphCourbeSalariale, Legende, droite.Item1, droite.Item2, serie.Min(Function(p) p.X_value), serie.Max(Function(p) p.X_value), Brushes.SteelBlue, "Droite des moindres carrés")
        End If

        Dim categorie = CalculDesEcartsMethodeIndividuelleVM.CategorieSelectionne
        ' The selected category is plotted at (categ_valeur_pontg, Renum_glob), and only when both
        ' values are set.
        If categorie IsNot Nothing AndAlso Not categorie.Iscateg_valeur_pontgNull AndAlso Not categorie.IsRenum_globNull Then
            CourbeSalariale.AjouterPoints(graphCourbeSalariale, Legende, {New IntegerDecimalDataPoint(categorie.categ_valeur_pontg, categorie.Renum_glob)}, Brushes.OrangeRed, categorie.categ_nom)
        End If
    End Sub

    ''' <summary>
    ''' Fonction permettant de spécifier une page Uri cible différente pour l'aide à l'affichage d'aide pour la page courante
    ''' </summary>
    ''' <returns>Uri cible différent ou nothing si ce n'est pas surchargé</returns>
    ''' <remarks>N'est pas requis pour la page courante.</remarks>
    Public Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        ' Returning Nothing keeps the default help page for this page.
        Return Nothing
    End Function

#End Region

End Class
