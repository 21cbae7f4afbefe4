' Code-behind for two WPF pages that plug into the main window through ILorvodorPage. Rapport lets
' the user pick reports. It computes a least-squares R2 over the male categories, with points on
' one axis and global hourly pay on the other, and passes both to a GenererRapport routine to view
' or print. ReculerSousDossier shows yes/no confirmations before running routines that step back
' or delete a sub-folder. Each page builds its view model lazily from the host window's
' DataContext on first access and sets it as its own DataContext when Loaded.
Imports System.Collections.ObjectModel
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Routine
Imports System.Windows
Imports System.Windows.Controls
Imports System.ComponentModel

Partial Public Class Rapport
    Inherits Page
    Implements ILorvodorPage

    ''' <summary>
    ''' Calcule le R2 de la distribution des données
    ''' </summary>
    Public Function CalculerR2() As String
        ' One point per male category: x is the category's points and y is its global pay. The tag
        ' is the label shown for that point on the chart.
        Dim listeDeDatas As New ObservableCollection(Of Graphique.IntegerDecimalDataPoint)
        Dim result As String = Nothing

        For Each cat In RapportVM.CategoriesMasculine
            Dim pointage As Integer = 0
            Dim salaire As Decimal = CalculerRemunerationGlobale(cat)

            ' A category with no points value is still plotted, at x = 0, rather than being
            ' skipped.
            If Not cat.Iscateg_valeur_pontgNull Then
                pointage = cat.categ_valeur_pontg
            End If

            listeDeDatas.Add(New Graphique.IntegerDecimalDataPoint(pointage, salaire, FormatterTag(cat.categ_nom, pointage, salaire)))
        Next

        ' The fit result is turned into text here, so the check below works on that text.
        result = Graphique.MoindreCarre.Calculer(listeDeDatas.ToArray).ToString

        Dim r2 As Decimal
        ' Only text that parses as a Decimal under the current culture is returned. Anything else
        ' becomes an empty string, so callers get either a number or nothing.
        If Decimal.TryParse(result, r2) Then
            Return result
        End If

        Return String.Empty

    End Function

    ''' <summary>
    ''' Global pay is the hourly rate plus flexible pay plus avant_pecn, minus the authorised gap,
    ''' with each optional part skipped when null. Example: 20.00 + 1.50 + 0.75 − 0.25 = 22.00.
    ''' </summary>
    Public Shared Function CalculerRemunerationGlobale(cat As Data.Entites.V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlRow) As Decimal
        ' The hourly rate is read without a null check, so it is the required base of the sum.
        Dim salaire As Decimal = cat.categ_taux_horaire

        If Not cat.Iscateg_remun_flexibleNull Then
            salaire += cat.categ_remun_flexible
        End If

        If Not cat.Isavant_pecnNull Then
            salaire += cat.avant_pecn
        End If

        If Not cat.IsEcart_autoriseNull Then
            salaire -= cat.Ecart_autorise
        End If

        Return salaire
    End Function

    ''' <summary>
    ''' Retourne le Tag pour le point dans le graphique r2 de la distribution salariale
    ''' </summary>
    ''' <param name="nomCategorie"></param>
    ''' <param name="pointage"></param>
    ''' <param name="salaire"></param>
    ''' <returns></returns>
    Public Shared Function FormatterTag(nomCategorie As String, pointage As Integer, salaire As Decimal) As String
        ' Example: ("Cat A", 120, 22.5) gives "Cat A (120 points; 22.50 $/h)". The separator in
        ' the amount follows the current culture.
        Return String.Format("{0} ({1} points; {2} $/h)", nomCategorie, pointage, salaire.ToString("0.00"))
    End Function

    ''' <summary>
    ''' Created on demand by RapportVM and disposed and cleared in Rapport_Unloaded, so the next
    ''' access after a reload builds a fresh instance.
    ''' </summary>
    Private WithEvents _rapportVM As RapportViewModel

    Private ReadOnly Property RapportVM As RapportViewModel
        Get
            If _rapportVM Is Nothing Then
                ' Window.GetWindow needs the page to be inside a window, so this must not run
                ' before the page is hosted.
                _rapportVM = New RapportViewModel(Window.GetWindow(Me).DataContext)
            End If
            Return _rapportVM
        End Get
    End Property

    Private ReadOnly Property MainWindow() As MainWindow
        Get
            ' The host window is expected to be a MainWindow, since the Window result is returned
            ' as one.
            Return Window.GetWindow(Me)
        End Get
    End Property

    ''' <summary>
    ''' Reading RapportVM here triggers the lazy creation once the page is in its window.
    ''' </summary>
    Private Sub Historique_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        'Assigne le datacontext
        DataContext = RapportVM
    End Sub

    Private Sub btnConsulter_Click(sender As Object, e As RoutedEventArgs) Handles btnConsulter.Click
        txtbErreur.Text = ""
        Dim nbRapportSelectionnes = RapportVM.RapportSelectionnes.Count

        ' Viewing needs exactly one selected report. Zero or several selections show the message
        ' instead.
        If nbRapportSelectionnes = 1 Then

            ' CalculerR2 runs at click time, so the R2 text reflects the categories as they are
            ' now.
            MainWindow.ExecuterRoutine(New GenererRapport(MainWindow.DataContext) With {.ListeRapport = RapportVM.RapportSelectionnes, .TextR2 = CalculerR2})
        Else
            txtbErreur.Text = RapportVM.GetDomaineValeurMessage("NAV-000001")
        End If

    End Sub

    Private Sub btnImprimer_Click(sender As Object, e As RoutedEventArgs) Handles btnImprimer.Click
        txtbErreur.Text = ""
        ' Printing passes the current selection without a count check and sets ExecuterImpression
        ' to True.
        MainWindow.ExecuterRoutine(New GenererRapport(MainWindow.DataContext) With {.ListeRapport = RapportVM.RapportSelectionnes, .ExecuterImpression = True, .TextR2 = CalculerR2})
    End Sub

    Private Sub btnFermer_Click(sender As Object, e As RoutedEventArgs) Handles btnFermer.Click
        MainWindow.AfficherEtapeCourante()
    End Sub

    Private Sub CheckBox_Click(sender As Object, e As RoutedEventArgs)
        ' Keeps the "all reports" box in step after a single report box changes.
        chkTousLesRapports.IsChecked = RapportVM.EstTouslesRapportsSelectionnees
    End Sub

    Private Sub CheckBoxSommeForfaitaire_Click(sender As Object, e As RoutedEventArgs)
        chkTousLesRapports.IsChecked = RapportVM.EstTouslesRapportsSelectionnees
        ' A lump-sum report box updates both the global box and the detailed lump-sum box.
        cbxCalculSommeForfaitaireDetaillee.IsChecked = RapportVM.EstTouslesRapportsSommeForfaitaireSelectionnes
    End Sub

    ''' <summary>
    ''' Builds a separate view model that is not stored in _rapportVM, and the etape argument is not
    ''' used.
    ''' </summary>
    Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New RapportViewModel(mainContexte)
    End Function

    Public ReadOnly Property Contexte As Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return RapportVM
        End Get
    End Property

    Private Sub chkTousLesRapports_Click(sender As Object, e As RoutedEventArgs) Handles chkTousLesRapports.Click

        ' The box's Nullable Boolean state is copied to every report in the main list.
        For Each item As RapportViewModel.RapportVisualisation In lstRapports.Items
            item.EstSelectionne = chkTousLesRapports.IsChecked
        Next

        ' The lump-sum list is only touched when the view model says it is shown, and its group
        ' box mirrors the global box.
        If RapportVM.AfficherRapportsOutilCalculSommeForfaitaire Then
            cbxCalculSommeForfaitaireDetaillee.IsChecked = chkTousLesRapports.IsChecked
            For Each item As RapportViewModel.RapportVisualisation In lstRapportsOutilCalculSommeForfaitaire.Items
                item.EstSelectionne = chkTousLesRapports.IsChecked
            Next
        End If

    End Sub

    Private Sub CheckBoxCalculSommeForfaitaireDetaillee_Click(sender As Object, e As RoutedEventArgs) Handles cbxCalculSommeForfaitaireDetaillee.Click
        For Each item As RapportViewModel.RapportVisualisation In lstRapportsOutilCalculSommeForfaitaire.Items
            item.EstSelectionne = cbxCalculSommeForfaitaireDetaillee.IsChecked
        Next

        ' After the lump-sum items change, the global box is recomputed from the view model.
        chkTousLesRapports.IsChecked = RapportVM.EstTouslesRapportsSelectionnees
    End Sub

    Private Sub Rapport_Unloaded(sender As Object, e As RoutedEventArgs) Handles Me.Unloaded
        ' Clearing the field lets RapportVM create a new view model if the page is loaded again.
        _rapportVM.Dispose()
        _rapportVM = Nothing
    End Sub

    ''' <summary>
    ''' Returning Nothing leaves the page's help target unchanged.
    ''' </summary>
    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

End Class


Partial Public Class ReculerSousDossier
    Inherits Page
    Implements ILorvodorPage

    Private WithEvents _reculerSousDossierVM As ReculerSousDossierViewModel

    Private ReadOnly Property ReculerSousDossierVM() As ReculerSousDossierViewModel
        Get
            If _reculerSousDossierVM Is Nothing Then
                ' Created on first access from the host window's data context and reused after
                ' that.
                _reculerSousDossierVM = New ReculerSousDossierViewModel(MainWindowContext)
            End If
            Return _reculerSousDossierVM
        End Get
    End Property

    Public ReadOnly Property MainWindowContext() As MainWindowDataContext
        Get
            ' Fails if the host window's DataContext is not a MainWindowDataContext.
            Return DirectCast(MainWindow.DataContext, MainWindowDataContext)
        End Get
    End Property

    Private ReadOnly Property MainWindow() As MainWindow
        Get
            Return Window.GetWindow(Me)
        End Get
    End Property

    Private Sub btnReculer_Click(sender As Object, e As RoutedEventArgs) Handles btnReculer.Click
        ' The routine runs only when the user answers Yes.
        Dim resultat As MessageBoxResult = MainWindow.AfficherMessage(ReculerSousDossierVM.GetDomaineValeurMessage("NAV-320000"), MessageBoxButton.YesNo)
        If resultat = MessageBoxResult.Yes Then
            MainWindow.ExecuterRoutine(New ViewModel.Routine.ReculerSousDossier(MainWindow.MainWindowDataContext))
        End If
    End Sub

    Private Sub btnFermer_Click(sender As Object, e As RoutedEventArgs) Handles btnFermer.Click
        MainWindow.AfficherEtapeCourante()
    End Sub

    Private Sub ReculerSousDossier_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        DataContext = ReculerSousDossierVM
    End Sub

    Private Sub btnSupprimer_Click(sender As Object, e As RoutedEventArgs) Handles btnSupprimer.Click
        ' The message template gets the description of the previous sub-folder's type, so
        ' SousDossierPrecedent must be set before this runs.
        Dim message = String.Format(ReculerSousDossierVM.GetDomaineValeurMessage("NAV-310000"), Enums.TypeSousDossier.DescriptionSousDossier(ReculerSousDossierVM.SousDossierPrecedent.sdoss_type, MainWindowContext, False))
        Dim resultat As MessageBoxResult = MainWindow.AfficherMessage(message, MessageBoxButton.YesNo)
        If resultat = MessageBoxResult.Yes Then
            MainWindow.ExecuterRoutine(New SupprimerSousDossier(MainWindow.MainWindowDataContext))
        End If
    End Sub

    ''' <summary>
    ''' Returns a new instance that is not stored in _reculerSousDossierVM, and etape is ignored.
    ''' </summary>
    Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New ReculerSousDossierViewModel(mainContexte)
    End Function

    Public ReadOnly Property Contexte As Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return ReculerSousDossierVM
        End Get
    End Property

    ''' <summary>
    ''' Any selection is cleared at once, so the grid never keeps a selected row.
    ''' </summary>
    Private Sub dtgSousDossier_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles dtgSousDossier.SelectionChanged
        dtgSousDossier.UnselectAll()
    End Sub

    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function
End Class
