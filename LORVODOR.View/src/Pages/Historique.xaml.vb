' Shows the history of a sub-dossier and lets the user consult or print its reports. The page
' lazily builds a HistoriqueViewModel from the hosting MainWindow's data context and binds it on
' Loaded, then disposes it on Unloaded. Picking a row in dtgSousDossier sets the view model's
' selected sub-dossier and resets two checkbox groups: standard reports and the flat-sum tool
' reports. Each group is kept in step with the "all reports" box. The consult and print buttons
' fill a GenererRapport routine with the selection and an R² text computed from the male
' categories, then hand it to MainWindow.ExecuterRoutine.
Imports System.ComponentModel
Imports System.IO
Imports System.Windows
Imports System.Windows.Controls
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.V_categ_reslt_renmr_globlDataSet
Imports LORVODOR.Utilitaires
Imports LORVODOR.View.Graphique
Imports LORVODOR.View.Utilitaires.Chart
Imports System.Collections.ObjectModel
Imports LORVODOR.Data.Entites.LORVODOR3.x

''' <summary>
''' Logique d'interaction pour Historique.xaml
''' </summary>
''' <remarks></remarks>
Partial Public Class Historique
    Inherits Page
    Implements ILorvodorPage

#Region "Properties/Variables"

    ''' <summary>
    ''' WithEvents lets _historiqueVM_PropertyChanged follow the view model; the field is reset to
    ''' Nothing on Unloaded and rebuilt by HistoriqueVM on the next read.
    ''' </summary>
    Private WithEvents _historiqueVM As ViewModel.HistoriqueViewModel

    ''' <summary>
    ''' Read this only once the page sits in a MainWindow: building the view model goes through
    ''' MainWindowContext, which needs Window.GetWindow to find the host.
    ''' </summary>
    Private ReadOnly Property HistoriqueVM As ViewModel.HistoriqueViewModel
        Get
            If _historiqueVM Is Nothing Then
                _historiqueVM = New ViewModel.HistoriqueViewModel(MainWindowContext, MainWindowContext.SousDossierID)
            End If

            Return _historiqueVM
        End Get
    End Property

    Public ReadOnly Property MainWindowContext As ViewModel.DataContext.MainWindowDataContext
        Get
            Return DirectCast(MainWindow.DataContext, ViewModel.DataContext.MainWindowDataContext)
        End Get
    End Property

    Private ReadOnly Property MainWindow As MainWindow
        Get
            ' DirectCast throws if the hosting window is not a MainWindow; before the page is
            ' attached, GetWindow yields Nothing.
            Return DirectCast(Window.GetWindow(Me), MainWindow)
        End Get
    End Property

#End Region

#Region "Events"
    Private Sub Historique_Loaded(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded

        ' The first read of HistoriqueVM happens here, when the host window is reachable, so the
        ' view model gets the main context and its SousDossierID.
        Me.DataContext = HistoriqueVM

    End Sub

    Private Sub btnConsulter_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnConsulter.Click

        ' Clears any earlier message so that only the outcome of this click is shown.
        txtbErreur.Text = ""
        ' Si le validateur est activé, va valider le rapport choisit avant d'ouvrir le lien
        If HistoriqueVM.RapportSelectionnes IsNot Nothing AndAlso HistoriqueVM.RapportSelectionnes.Count = 1 Then
            ' Consultation needs exactly one selected report; zero or several selected reports
            ' show the NAV-000001 message instead.
            Dim aGenRapport As New ViewModel.Routine.GenererRapport(MainWindow.DataContext)
            aGenRapport.ListeRapport = HistoriqueVM.RapportSelectionnes
            aGenRapport.SousDossierID = HistoriqueVM.SousDossierSelectionne.Sous_dossierID
            aGenRapport.SousDossier = HistoriqueVM.SousDossierSelectionne
            aGenRapport.ValiderAvecHistorique = True
            ' CalculerR2 is recomputed on each click from the view model's current categories.
            aGenRapport.TextR2 = CalculerR2()
            MainWindow.ExecuterRoutine(aGenRapport)
        Else
            'toujours rester centré sur la tâche à réaliser
            txtbErreur.Text = HistoriqueVM.GetDomaineValeurMessage("NAV-000001")
        End If

    End Sub

    Private Sub btnImprimer_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnImprimer.Click
        txtbErreur.Text = ""
        ' Same setup as consultation plus ExecuterImpression; the selected report list is passed
        ' whatever its count.
        Dim aGenRapport As New ViewModel.Routine.GenererRapport(MainWindow.DataContext)
        aGenRapport.ListeRapport = HistoriqueVM.RapportSelectionnes
        aGenRapport.SousDossierID = HistoriqueVM.SousDossierSelectionne.Sous_dossierID
        aGenRapport.SousDossier = HistoriqueVM.SousDossierSelectionne
        aGenRapport.ExecuterImpression = True
        aGenRapport.ValiderAvecHistorique = True
        aGenRapport.TextR2 = CalculerR2()
        MainWindow.ExecuterRoutine(aGenRapport)

    End Sub

    Private Sub btnFermer_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnFermer.Click
        MainWindow.AfficherEtapeCourante()
    End Sub

    ''' <summary>
    ''' After one report is toggled, the master box shows whether the view model now sees every
    ''' report as selected.
    ''' </summary>
    Private Sub CheckBox_Click(sender As System.Object, e As System.Windows.RoutedEventArgs)
        Me.chkTousLesRapports.IsChecked = HistoriqueVM.EstTouslesRapportsSelectionnees
    End Sub

    ''' <summary>
    ''' Same as CheckBox_Click, and also syncs the flat-sum group box with its own reports.
    ''' </summary>
    Private Sub CheckBoxSommeForfaitaire_Click(sender As System.Object, e As System.Windows.RoutedEventArgs)
        Me.chkTousLesRapports.IsChecked = HistoriqueVM.EstTouslesRapportsSelectionnees
        Me.cbxCalculSommeForfaitaireDetaillee.IsChecked = HistoriqueVM.EstTouslesRapportsSommeForfaitaireSelectionnes
    End Sub

#End Region

#Region "Implémentation de l'interface ILorvodorPage"

    Public Function CreerContexte(ByVal mainContexte As ViewModel.DataContext.MainWindowDataContext, ByVal etape As LORVODOR.Data.Entites.LORVODOR3.x.xml.Etape) As ViewModel.Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        ' Returns a new view model with Nothing as sub-dossier ID; it is separate from the
        ' instance the page builds lazily in HistoriqueVM.
        Return New ViewModel.HistoriqueViewModel(mainContexte, Nothing)
    End Function

    Public ReadOnly Property Contexte As ViewModel.Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return HistoriqueVM
        End Get
    End Property

#End Region

#Region "Méthodes"

    ''' <summary>
    ''' Méthode de selection de tous les rapports
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkTousLesRapports_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles chkTousLesRapports.Click

        ' Pushes the master box state onto every standard report item.
        For Each rapport As ViewModel.HistoriqueViewModel.RapportHistorique In Me.lstRapports.Items

            rapport.EstSelectionne = Me.chkTousLesRapports.IsChecked

        Next

        ' The flat-sum tool reports follow the master box only when the view model shows them.
        If HistoriqueVM.AfficherRapportsOutilCalculSommeForfaitaire Then
            Me.cbxCalculSommeForfaitaireDetaillee.IsChecked = Me.chkTousLesRapports.IsChecked

            For Each rapport As ViewModel.HistoriqueViewModel.RapportHistorique In Me.lstRapportsOutilCalculSommeForfaitaire.Items
                rapport.EstSelectionne = Me.chkTousLesRapports.IsChecked
            Next
        End If

    End Sub

    Private Sub CheckBoxCalculSommeForfaitaireDetaillee_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles cbxCalculSommeForfaitaireDetaillee.Click

        ' Applies the group box to each flat-sum report, then recomputes the master box from the
        ' full selection.
        For Each rapport As ViewModel.HistoriqueViewModel.RapportHistorique In Me.lstRapportsOutilCalculSommeForfaitaire.Items
            rapport.EstSelectionne = Me.cbxCalculSommeForfaitaireDetaillee.IsChecked
        Next

        Me.chkTousLesRapports.IsChecked = HistoriqueVM.EstTouslesRapportsSelectionnees
    End Sub

    Private Sub _historiqueVM_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Handles _historiqueVM.PropertyChanged
        ' A new Rapports list starts with nothing checked, so the master box is cleared to match.
        If e.PropertyName = "Rapports" Then
            Me.chkTousLesRapports.IsChecked = False
        End If
    End Sub

    Private Sub Historique_Unloaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Unloaded
        ' Dispose, then clear the field, so that a later Loaded gets a fresh view model through
        ' HistoriqueVM.
        _historiqueVM.Dispose()
        _historiqueVM = Nothing
    End Sub

    Private Sub dtgSousDossier_SelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles dtgSousDossier.SelectionChanged
        If dtgSousDossier.SelectedItem IsNot Nothing Then
            ' The grid rows are DataRowView objects; the inner Row is cast to the typed
            ' V_historiqueRow that the view model expects.
            HistoriqueVM.SousDossierSelectionne = DirectCast(DirectCast(dtgSousDossier.SelectedItem, System.Data.DataRowView).Row, Data.Entites.V_historiqueDataSet.V_historiqueRow)

            'Lister le/les rapports qui ont été sélectionnés.
            InitialiserEtatCheckBoxRapports()
            InitialiserCheckBoxRapportsSommeForfaitaire()

            ' Every report was just deselected, so both master boxes are enabled and unchecked to
            ' match.
            Me.chkTousLesRapports.IsEnabled = True
            Me.cbxCalculSommeForfaitaireDetaillee.IsEnabled = True

            Me.chkTousLesRapports.IsChecked = False
            Me.cbxCalculSommeForfaitaireDetaillee.IsChecked = False
        Else
            HistoriqueVM.SousDossierSelectionne = Nothing
        End If
    End Sub

    Private Sub InitialiserEtatCheckBoxRapports()
        For Each rapport As ViewModel.HistoriqueViewModel.RapportHistorique In Me.lstRapports.Items
            ' Only standard reports are checked on disk. For example, a standard report whose Path
            ' does not exist gets " (Manquant)" appended to its label and is disabled; other
            ' report types stay active.
            If rapport.TypeRapport = ViewModel.HistoriqueViewModel.TypeRapport.Standard AndAlso Not File.Exists(rapport.Path) Then
                rapport.Libelle += " (Manquant)"
                rapport.EstActif = False
            Else
                rapport.EstActif = True
            End If

            ' Every report starts unselected, active or not.
            rapport.EstSelectionne = False
        Next
    End Sub

    Private Sub InitialiserCheckBoxRapportsSommeForfaitaire()
        For Each rapportSommeForfaitaire As ViewModel.HistoriqueViewModel.RapportHistorique In Me.lstRapportsOutilCalculSommeForfaitaire.Items
            ' Flat-sum reports get no file check: they are always made active and unselected.
            rapportSommeForfaitaire.EstActif = True
            rapportSommeForfaitaire.EstSelectionne = False
        Next
    End Sub

#End Region

    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds one point per male category: a null score counts as 0, and the remuneration comes
    ''' from CalculerRemunerationGlobale. The tag text comes from FormatterTag. The points are
    ''' passed to MoindreCarre.Calculer, and the result's text is returned.
    ''' </summary>
    Public Function CalculerR2() As String
        Dim categorieMasculine As V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlRow
        Dim remunerationGlobale As Decimal
        Dim pointage As Integer
        Dim r2 As String = Nothing
        Dim donneesEquationDroite = New ObservableCollection(Of IntegerDecimalDataPoint)
        For Each categorieMasculine In HistoriqueVM.CategoriesMasculine
            pointage = 0
            remunerationGlobale = CalculerRemunerationGlobale(categorieMasculine)

            If Not categorieMasculine.Iscateg_valeur_pontgNull Then
                pointage = categorieMasculine.categ_valeur_pontg
            End If

            donneesEquationDroite.Add(New IntegerDecimalDataPoint(pointage, remunerationGlobale, FormatterTag(categorieMasculine.categ_nom, pointage, remunerationGlobale)))
        Next

        r2 = LORVODOR.View.Graphique.MoindreCarre.Calculer(donneesEquationDroite.ToArray()).ToString()

        Dim valeurR2 As Decimal
        ' ToString and TryParse both use the current culture, so a numeric result round-trips; any
        ' non-numeric text yields String.Empty.
        If Decimal.TryParse(r2, valeurR2) Then
            Return r2
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Hourly rate, plus flexible pay and the benefit amount, minus the allowed gap, with each null
    ''' field skipped. For example, 20.00 + 1.50 + 0.75 − 0.25 = 22.00.
    ''' </summary>
    Public Shared Function CalculerRemunerationGlobale(ByVal cat As V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlRow) As Decimal
        Dim remunerationGlobale As Decimal = cat.categ_taux_horaire
        If Not cat.Iscateg_remun_flexibleNull Then
            remunerationGlobale += cat.categ_remun_flexible
        End If
        If Not cat.Isavant_pecnNull Then
            remunerationGlobale += cat.avant_pecn
        End If
        If Not cat.IsEcart_autoriseNull Then
            remunerationGlobale -= cat.Ecart_autorise
        End If

        Return remunerationGlobale
    End Function

    Public Shared Function FormatterTag(ByVal nomCategorie As String, ByVal pointage As Integer, ByVal salaire As Decimal) As String
        ' For example, ("Cat A", 450, 22.5D) gives "Cat A (450 points; 22.50 $/h)". The decimal
        ' separator follows the current culture.
        Return String.Format("{0} ({1} points; {2} $/h)", nomCategorie, pointage, salaire.ToString("0.00"))
    End Function

End Class
