' Code-behind for a WPF page with a grid of job categories crossed with evaluation sub-factors,
' kept in step with an EvaluationCategoriesViewModel. Two combo boxes pick one of three selection
' modes, and that mode sets how the grid selects and which selection steps run.
' EffectuerSelectionDataGrid pushes the view model's selected category and criterion into the
' grid. PrendreValeursDataGrid does the reverse, reading the grid's current cell back into the
' view model. The flags EstEnSelectionRapide and ClearSelection mute these handlers while the code
' changes the selection itself. In Assistant mode, a pending user edit is saved automatically when
' the current cell moves.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports LORVODOR.View.UserControl
Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.EvaluationCategoriesViewModel
Imports LORVODOR.ViewModel.Enums.SousFacteurCritereJustification


#Disable Warning IDE1006 ' Naming Styles

Partial Public Class EvaluationCategories : Inherits System.Windows.Controls.Page : Implements ILorvodorPage, System.ComponentModel.INotifyPropertyChanged


    ''' <summary>
    ''' Declared WithEvents so _evaluationCategoriesVM_PropertyChanged receives its notifications;
    ''' it is only filled in lazily by EvaluationCategoriesVM.
    ''' </summary>
    Private WithEvents _evaluationCategoriesVM As EvaluationCategoriesViewModel

    ''' <summary>
    ''' Évènement PropertyChanged
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Window.GetWindow gives Nothing until the page is attached to a window.
    ''' </summary>
    Private ReadOnly Property MainWindow() As MainWindow
        Get
            Return Window.GetWindow(Me)
        End Get
    End Property

    ''' <summary>
    ''' Reading this creates the view model on first use, so it carries the same window precondition
    ''' as EvaluationCategoriesVM.
    ''' </summary>
    Public ReadOnly Property NivFormation As EvaluationCategoriesViewModel.NiveauFormation()
        Get
            Return EvaluationCategoriesVM.NiveauxFormation
        End Get
    End Property


    ''' <summary>
    ''' Set while code adds cells or moves the current cell, so PrendreValeursDataGrid ignores the
    ''' selection events this raises.
    ''' </summary>
    Private Property EstEnSelectionRapide() As Boolean = False
    ''' <summary>
    ''' Set while EffectuerSelectionDataGrid clears the grid, so SelectedCellsChanged does not
    ''' reselect a column in the middle of the clear.
    ''' </summary>
    Private Property ClearSelection() As Boolean = False

    Private Enum enumModeSelection
        RapideParSousFacteur
        RapideParCategorie
        Assistant
    End Enum

    ''' <summary>
    ''' Only cboModeSaisie index 1 gives a rapid mode, and cboDispSaisie then picks which one: (1,0)
    ''' is by sub-factor and (1,1) is by category. Any other pair, including cboModeSaisie at 0 or
    ''' -1, falls through to Assistant.
    ''' </summary>
    Private ReadOnly Property ModeSelection() As enumModeSelection
        Get
            If cboModeSaisie.SelectedIndex = 1 AndAlso cboDispSaisie.SelectedIndex = 0 Then
                Return enumModeSelection.RapideParSousFacteur
            ElseIf cboModeSaisie.SelectedIndex = 1 AndAlso cboDispSaisie.SelectedIndex = 1 Then
                Return enumModeSelection.RapideParCategorie
            End If

            Return enumModeSelection.Assistant
        End Get
    End Property


    ''' <summary>
    ''' Utilisé pour Binding avec dtgEvaluationCategories
    ''' </summary>
    Public ReadOnly Property dtgEvaluationCategoriesSelectionUnit() As System.Windows.Controls.DataGridSelectionUnit
        Get
            ' By-category mode selects whole rows; the other two modes work on single cells.
            Select Case ModeSelection
                Case enumModeSelection.RapideParCategorie
                    Return System.Windows.Controls.DataGridSelectionUnit.FullRow
                Case Else
                    Return System.Windows.Controls.DataGridSelectionUnit.Cell
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Utilisé pour Binding avec dtgEvaluationCategories
    ''' </summary>
    Public ReadOnly Property dtgEvaluationCategoriesSelectionMode() As System.Windows.Controls.DataGridSelectionMode
        Get
            ' Only by-sub-factor mode allows several cells at once, so that a whole criterion
            ' column can be selected.
            Select Case ModeSelection
                Case enumModeSelection.RapideParSousFacteur
                    Return System.Windows.Controls.DataGridSelectionMode.Extended
                Case Else
                    Return System.Windows.Controls.DataGridSelectionMode.Single
            End Select
        End Get
    End Property

    Private ReadOnly Property EvaluationCategoriesVM() As EvaluationCategoriesViewModel
        Get
            ' Built on first access from the hosting window's DataContext, which must be a
            ' MainWindowDataContext. Accessing it before the page is in a window fails, because
            ' GetWindow returns Nothing.
            If _evaluationCategoriesVM Is Nothing Then
                _evaluationCategoriesVM =
                    New EvaluationCategoriesViewModel(
                        DirectCast(Window.GetWindow(Me).DataContext, ViewModel.DataContext.MainWindowDataContext))
            End If

            Return _evaluationCategoriesVM
        End Get
    End Property


    Private Sub emplois_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' Setting DataContext here also creates the view model, so the window exists by this
        ' point. The grid is then synced to the view model's saved selection.
        DataContext = EvaluationCategoriesVM

        EffectuerSelectionDataGrid()
    End Sub

    Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click
        Sauvegarder()
    End Sub

    Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click
        ' The error text is cleared as well, since it only mirrors the last save.
        EvaluationCategoriesVM.RemiseAZero()
        Me.txtbErreur.Text = ""
    End Sub

    Private Sub dtgEvaluationCategories_Loaded(sender As Object, e As RoutedEventArgs) Handles dtgEvaluationCategories.Loaded
        EffectuerSelectionDataGrid()

        ' Forces a redraw after the selection set during loading.
        dtgEvaluationCategories.InvalidateVisual()
    End Sub

    Private Sub dtgEvaluationCategories_SelectedCellsChanged(sender As Object, e As System.Windows.Controls.SelectedCellsChangedEventArgs) Handles dtgEvaluationCategories.SelectedCellsChanged
        ' ClearSelection is raised only around UnselectAllCells in by-sub-factor mode.
        If ClearSelection = True Then
            Exit Sub
        End If

        SelectionnerColonneDataGrid()
    End Sub


    ''' <summary>
    ''' Returns a new view model, separate from the page's own lazily created instance; the etape
    ''' argument is not read.
    ''' </summary>
    Public Function CreerContexte(
                                 ByVal mainContexte As ViewModel.DataContext.MainWindowDataContext,
                                 ByVal etape As Data.Entites.LORVODOR3.x.xml.Etape) as ViewModel.Base.ViewModelBase Implements ILorvodorPage.CreerContexte

        Return New ViewModel.EvaluationCategoriesViewModel(mainContexte)
    End Function


    Private Sub cboModeSaisie_SelectionChanged(sender As System.Object, e As SelectionChangedEventArgs) _
        Handles cboModeSaisie.SelectionChanged

        ' Both notifications make the grid bindings reread ModeSelection.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("dtgEvaluationCategoriesSelectionUnit"))

        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("dtgEvaluationCategoriesSelectionMode"))

        ' Cells are cleared before reselecting because the selection unit may have just switched
        ' between Cell and FullRow.
        dtgEvaluationCategories.UnselectAllCells()
        EffectuerSelectionDataGrid()
    End Sub

    Private Sub cboDispSaisie_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs) _
        Handles cboDispSaisie.SelectionChanged

        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("dtgEvaluationCategoriesSelectionUnit"))

        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs("dtgEvaluationCategoriesSelectionMode"))

        ' Unlike the mode combo, this handler does not clear the existing selection before
        ' syncing.
        EffectuerSelectionDataGrid()
    End Sub

    Private Sub dtgEvaluationCategories_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs) _
        Handles dtgEvaluationCategories.SelectionChanged

        ' The pending edit is checked and possibly saved before PrendreValeursDataGrid overwrites
        ' the view model's selected category and criterion.
        dtgEvaluationCategories_SelectionChanged()
        PrendreValeursDataGrid()
    End Sub

    Private Sub dtgEvaluationCategories_CurrentCellChanged(sender As Object, e As EventArgs) Handles dtgEvaluationCategories.CurrentCellChanged
        dtgEvaluationCategories_SelectionChanged()
        PrendreValeursDataGrid()

        ' Refreshes the criteria list except in by-category mode.
        If ModeSelection = enumModeSelection.RapideParSousFacteur OrElse ModeSelection = enumModeSelection.Assistant Then
            EvaluationCategoriesVM.SetCriteresJustification()
        End If
    End Sub


    ''' <summary>
    ''' Maps each criterion to its grid column. The value serves both as an index into Columns and
    ''' as a DisplayIndex; columns 0 and 1 hold no criterion. Example: Experience maps to 3, so that
    ''' criterion lives in the fourth column.
    ''' </summary>
    Private ReadOnly Property Colonnes() As System.Collections.Generic.Dictionary(Of SousFacteurCritereJustificationValeur, Integer)
        Get
            If _colonnes Is Nothing Then
                _colonnes = New Dictionary(Of SousFacteurCritereJustificationValeur, Integer)
                _colonnes.Add(SousFacteurCritereJustificationValeur.Formation, 2)
                _colonnes.Add(SousFacteurCritereJustificationValeur.Experience, 3)
                _colonnes.Add(SousFacteurCritereJustificationValeur.Dexterite, 4)
                _colonnes.Add(SousFacteurCritereJustificationValeur.Imputabilite, 5)
                _colonnes.Add(SousFacteurCritereJustificationValeur.Communication, 6)
                _colonnes.Add(SousFacteurCritereJustificationValeur.Supervision, 7)
                _colonnes.Add(SousFacteurCritereJustificationValeur.EffortIntellectuel, 8)
                _colonnes.Add(SousFacteurCritereJustificationValeur.Concentration, 9)
                _colonnes.Add(SousFacteurCritereJustificationValeur.EffortPhysique, 10)
                _colonnes.Add(SousFacteurCritereJustificationValeur.Inconvenient, 11)
            End If
            Return _colonnes
        End Get
    End Property
    Private _colonnes As Dictionary(Of SousFacteurCritereJustificationValeur, Integer)

    Private ReadOnly Property ColonneSelectionne() As Integer
        Get
            ' Throws KeyNotFoundException if the view model's criterion is not one of the ten
            ' mapped values.
            Return Colonnes(EvaluationCategoriesVM.CriterJustIdSelectionne)
        End Get
    End Property

    Private Function GetCritereIDByColonneIdx(ByVal colonneIdx As Integer) As SousFacteurCritereJustificationValeur
        ' Reverse lookup of Colonnes. For an unmapped index such as 0 or 1, FirstOrDefault yields
        ' the enum's zero value.
        Return (From k In Colonnes Where k.Value = colonneIdx Select k.Key).FirstOrDefault
    End Function

    Private Sub PrendreValeursDataGrid()
        ' Skipped while code is changing the selection, so the view model is not overwritten by
        ' intermediate cells.
        If EstEnSelectionRapide Then
            Return
        End If

        If dtgEvaluationCategories.CurrentCell.Item Is Nothing Then
            Return
        End If

        ' The grid can report UnsetValue as the item instead of a real row; there is nothing to
        ' read then.
        If dtgEvaluationCategories.CurrentCell.Item Is DependencyProperty.UnsetValue Then
            Return
        End If

        Dim categSelectionne As VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabRow = Nothing
        ' Assumes every grid item is a DataRowView over a cross-tab row; any other item makes the
        ' cast throw.
        categSelectionne = DirectCast(DirectCast(dtgEvaluationCategories.CurrentCell.Item, DataRowView).Row, VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabRow)

        dtgEvaluationCategories.ScrollIntoView(dtgEvaluationCategories.CurrentCell.Item)

        ' Uses DisplayIndex, so if the columns are reordered, the criterion follows the visual
        ' position.
        EvaluationCategoriesVM.CriterJustIdSelectionne = GetCritereIDByColonneIdx(dtgEvaluationCategories.CurrentCell.Column.DisplayIndex)


        ' The category is assigned after the criterion.
        EvaluationCategoriesVM.CategorieSelectionne = categSelectionne
    End Sub

    Private Sub SelectionnerColonneDataGrid(ByVal appelerPrendreValeursDataGrid As Boolean)
        'Sélectionner toutes les cellules reliées au même sous-facteur

        If ModeSelection <> enumModeSelection.RapideParSousFacteur Then
            Return
        End If

        ' Guards the loop below; each Add can raise selection events that would otherwise reach
        ' PrendreValeursDataGrid.
        EstEnSelectionRapide = True

        Dim cellInfo As DataGridCellInfo
        Dim e As Object

        For Each e In dtgEvaluationCategories.Items
            cellInfo = New DataGridCellInfo(e, dtgEvaluationCategories.Columns(ColonneSelectionne))
            ' The Contains check avoids adding duplicates when part of the column is already
            ' selected.
            If Not dtgEvaluationCategories.SelectedCells.Contains(cellInfo) Then
                dtgEvaluationCategories.SelectedCells.Add(cellInfo)
            End If
        Next

        EstEnSelectionRapide = False

        ' EffectuerSelectionDataGrid passes False because it already took the selection from the
        ' view model and must not read it back.
        If appelerPrendreValeursDataGrid Then
            PrendreValeursDataGrid()
        End If
    End Sub

    Private Sub SelectionnerColonneDataGrid()
        SelectionnerColonneDataGrid(True)
    End Sub

    Public ReadOnly Property Contexte() As ViewModel.Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return Me.EvaluationCategoriesVM
        End Get
    End Property


    Private Sub _evaluationCategoriesVM_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles _evaluationCategoriesVM.PropertyChanged
        ' Only a criterion change resyncs the grid; other view model properties are ignored here.
        If e.PropertyName = "CriterJustIdSelectionne" Then
            EffectuerSelectionDataGrid()
        End If
    End Sub

    Private Sub EffectuerSelectionDataGrid()
        ' Focus comes first so the cells selected below show as active.
        dtgEvaluationCategories.Focus()

        ' Must not be Nothing, because its Table is read right away.
        Dim categSelectionne As VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabRow = EvaluationCategoriesVM.CategorieSelectionne

        '==== no de rangee selectionne
        Dim index As Integer = 0
        ' Finds the row's position in the sorted or filtered DefaultView by categ_empl_ID. If no
        ' row matches, index stays 0 and the first visible row is used. An empty view makes
        ' DefaultView(index) fail.
        For i As Integer = 0 To categSelectionne.Table.DefaultView.Count - 1
            If DirectCast(categSelectionne.Table.DefaultView(i).Row, VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.vueCategorieEmplois_Evaluation_JustificationCrossTabRow).categ_empl_ID = categSelectionne.categ_empl_ID Then
                index = i
                Exit For
            End If
        Next

        Dim rv = categSelectionne.Table.DefaultView(index)
        If ModeSelection = enumModeSelection.Assistant Then
            ' Assistant mode targets a single cell at the selected row and criterion column.
            Dim cell As DataGridCellInfo = New DataGridCellInfo(rv, dtgEvaluationCategories.Columns(ColonneSelectionne))

            EstEnSelectionRapide = True ' anti boucle

            Dim trouve As Boolean = False
            ' Nothing is added if any cell on that row is already selected, even one in another
            ' column.
            For Each cell2 In dtgEvaluationCategories.SelectedCells
                If cell2.Item Is rv Then
                    trouve = True
                    Exit For
                End If
            Next

            If trouve = False Then
                If Not dtgEvaluationCategories.SelectedCells.Contains(cell) Then
                    dtgEvaluationCategories.SelectedCells.Add(cell)
                    ' Setting CurrentCell raises CurrentCellChanged while the flag is still set,
                    ' so PrendreValeursDataGrid returns early there.
                    dtgEvaluationCategories.CurrentCell = cell

                End If
            End If

            EstEnSelectionRapide = False

            ' After the flag drops, the current cell is read back into the view model.
            PrendreValeursDataGrid()
            SelectionnerColonneDataGrid()
        ElseIf ModeSelection = enumModeSelection.RapideParSousFacteur Then
            ' By-sub-factor mode: clear all cells while muting SelectedCellsChanged, then select
            ' the whole criterion column without reading values back.
            ClearSelection = True
            dtgEvaluationCategories.UnselectAllCells()
            SelectionnerColonneDataGrid(False)

            ClearSelection = False

        Else
            ' By-category mode selects the full row and scrolls it into view.
            dtgEvaluationCategories.SelectedItem = rv
            dtgEvaluationCategories.ScrollIntoView(dtgEvaluationCategories.SelectedItem)
        End If
    End Sub

    Private Sub dtgEvaluationCategories_Sorting(sender As System.Object, e As System.Windows.Controls.DataGridSortingEventArgs) Handles dtgEvaluationCategories.Sorting
        '=== cntrl pour le mode rapide (poser sur sous-facteur selectionné)
        If ModeSelection = enumModeSelection.RapideParSousFacteur AndAlso e.Column.DisplayIndex > 1 Then
            EvaluationCategoriesVM.CriterJustIdSelectionne = GetCritereIDByColonneIdx(e.Column.DisplayIndex)
        End If

        Dim direction As ComponentModel.ListSortDirection = ComponentModel.ListSortDirection.Ascending
        ' Next direction: no current sort gives Ascending, Ascending gives Descending, and
        ' Descending gives Ascending.
        If e.Column.SortDirection.HasValue Then
            direction = If(e.Column.SortDirection = ComponentModel.ListSortDirection.Ascending, ComponentModel.ListSortDirection.Descending, ComponentModel.ListSortDirection.Ascending)
        End If

        Dim sort As ComponentModel.SortDescription
        sort.Direction = direction
        sort.PropertyName = e.Column.SortMemberPath

        ' The sort is handed to the view model, which owns the ordering of the rows.
        EvaluationCategoriesVM.TriCategorieSousFacteur = sort
    End Sub

    Private Sub btnAideEffortPhysique_Click(sender As Object, e As RoutedEventArgs) Handles btnAideEffortPhysique.Click
        ' The PDF path is relative to the application directory.
        System.Diagnostics.Process.Start(IO.Path.Combine(Utilitaires.Fichiers.RepertoiresLORVODOR.AppPath, "AideContextuelle/sfeffortsphysique.pdf"))
    End Sub

    Private Sub btnAideInconvenient_Click(sender As Object, e As RoutedEventArgs) Handles btnAideInconvenient.Click
        System.Diagnostics.Process.Start(IO.Path.Combine(Utilitaires.Fichiers.RepertoiresLORVODOR.AppPath, "AideContextuelle/sfinconvenientsrisques.pdf"))
    End Sub

    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        ' Nothing means the page supplies no help target of its own.
        Return Nothing
    End Function

    Private Sub dtgEvaluationCategories_PreviewKeyDown(sender As Object, e As KeyEventArgs) Handles dtgEvaluationCategories.PreviewKeyDown
        If e.Key = Key.Tab OrElse
           e.Key = Key.Left OrElse
           e.Key = Key.Right OrElse
           e.Key = Key.Up OrElse
           e.Key = Key.Down Then

            ' Tab and arrow keys are swallowed, so the current cell moves only by mouse or by
            ' code.
            e.Handled = True
        End If
    End Sub


    Private Function ValiderChangement() As Boolean
        Dim retour = True

        ' Rapid modes always return False, so edits there are never auto-saved. In Assistant mode
        ' the result is True whether or not EstEtatChange is set.
        If ModeSelection <> enumModeSelection.Assistant Then
            retour = False
        Else
            If Contexte.EstEtatChange Then
                retour = True
            End If
        End If

        Return retour
    End Function

    Private Sub Sauvegarder()
        ' After saving, the view model's Error is shown and the grid is resynced, since saving can
        ' change the current selection.
        EvaluationCategoriesVM.Sauvegarder()

        txtbErreur.Text = EvaluationCategoriesVM.Error

        EffectuerSelectionDataGrid()
    End Sub

    Private Sub dtgEvaluationCategories_SelectionChanged()
        If ValiderChangement() Then
            ' The flag is cleared before saving so that selection events raised during the save do
            ' not trigger a second save. It is cleared again afterwards, because the resync can
            ' set it once more.
            If EvaluationCategoriesVM.EstValeurChangeeParUtilisateur Then
                EvaluationCategoriesVM.EstValeurChangeeParUtilisateur = False
                Sauvegarder()


                EvaluationCategoriesVM.EstValeurChangeeParUtilisateur = False
            End If
        Else
            ' Outside Assistant mode a pending edit is dropped, not saved.
            EvaluationCategoriesVM.EstValeurChangeeParUtilisateur = False
        End If
    End Sub

    ''' <summary>
    ''' Wired from markup. The combo's Tag holds the category id and cmbCriteresJustification holds
    ''' the criterion. Example: stored value 2 and chosen value 3 set the flag; choosing 2 again
    ''' leaves it untouched. No flag is set if no evaluation exists.
    ''' </summary>
    Private Sub cboNivFormation_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)
        Dim cbo = DirectCast(sender, ComboBox)

        Dim ev = (From j In EvaluationCategoriesVM.GetEvaluationJustificationByCategEmploIDCriterJustID(CInt(cbo.Tag), CInt(cmbCriteresJustification.SelectedValue))).FirstOrDefault

        If ev IsNot Nothing Then
            If ev.evaluation_just_valeur <> CInt(cbo.SelectedValue) Then
                'dessous: pour resynchroniser le textbox de justification
                EvaluationCategoriesVM.EstValeurChangeeParUtilisateur = True
            End If
        End If
    End Sub

    Private Sub TextBoxEvaluation_just_texte_TextChanged(sender As Object, e As TextChangedEventArgs)
        ' Every text change sets the flag, whatever its source, so the next cell move in Assistant
        ' mode saves.
        EvaluationCategoriesVM.EstValeurChangeeParUtilisateur = True
    End Sub

End Class

#Enable Warning IDE1006 ' Naming Styles
