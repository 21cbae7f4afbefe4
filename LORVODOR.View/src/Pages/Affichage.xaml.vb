' Edits the Affichage data of the current sub-file through an AffichageViewModel that is created
' lazily, and turns button clicks into save, reset, validation and report actions. The view model
' is built on first use from the hosting MainWindow's data context. It receives two callbacks: one
' shows Yes/No confirmations that can cancel a process change, and one runs a FermerDossier
' routine. Report buttons first write the view model's validation message into txtbErreur, and the
' printing methods only go ahead when that text is empty. Printing fills an in-memory DataSet from
' the on-screen controls and the view model, then passes it with the report definition to a
' GenererRapport routine run by the main window.
Imports System.Windows
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.UserControl
Imports LORVODOR.Data.Entites
Imports LORVODOR.View.UserControl
Imports LORVODOR.View.UserControl.ContentControl.ThreePartsTemplates
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Routine

Public Class Affichage
    Inherits System.Windows.Controls.Page
    Implements ILorvodorPage

    ''' <summary>
    ''' Backing field for AffichageVM; it stays Nothing until the property is first read, and after
    ''' that the same instance is reused for the page's lifetime.
    ''' </summary>
    Private _affichageVM As AffichageViewModel

    ''' <summary>
    ''' Creates the view model on first access, so it must not be read before the page sits inside a
    ''' MainWindow. Otherwise Me.MainWindow is Nothing and reading its DataContext throws. The two
    ''' handlers are attached once, here, so dialogs and the closing routine raised by the view
    ''' model come back to this page.
    ''' </summary>
    Private ReadOnly Property AffichageVM() As AffichageViewModel
        Get
            If _affichageVM Is Nothing Then
                _affichageVM = New AffichageViewModel(CType(Me.MainWindow.DataContext, ViewModel.DataContext.MainWindowDataContext))
                _affichageVM.PreviewPropertyChangedHandler = AddressOf AffichageVM_PreviewPropertyChanged
                _affichageVM.FermerSousDossierHandler = AddressOf FermerSousDossier
            End If
            Return _affichageVM
        End Get
    End Property

    Private ReadOnly Property MainWindow() As MainWindow
        Get
            ' Window.GetWindow returns Nothing when the page is not yet hosted in a window, and
            ' the CType throws if the host window is not a MainWindow.
            Return CType(Window.GetWindow(Me), MainWindow)
        End Get
    End Property

    ''' <summary>
    ''' Always builds a new AffichageViewModel from the given context. This object is separate from
    ''' the cached instance that Contexte returns and that the page binds to.
    ''' </summary>
    Public Function CreerContexte(mainContexte As ViewModel.DataContext.MainWindowDataContext, etape As LORVODOR.Data.Entites.LORVODOR3.x.xml.Etape) As ViewModel.Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New AffichageViewModel(mainContexte)
    End Function

    ''' <summary>
    ''' Returns the lazily cached instance, so callers get the same object that Affichage_Loaded
    ''' binds as DataContext.
    ''' </summary>
    Public ReadOnly Property Contexte As ViewModel.Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return Me.AffichageVM
        End Get
    End Property

    ''' <summary>
    ''' The error text shown is whatever the view model's Error holds after Sauvegarder. Navigation
    ''' to the opening step happens only when that text is empty, a host window exists and the view
    ''' model allows it.
    ''' </summary>
    Private Sub btnEnregistrer_Click(sender As Object, e As RoutedEventArgs) Handles btnEnregistrer.Click
        Me.AffichageVM.Sauvegarder()
        Me.txtbErreur.Text = Me.AffichageVM.Error

        ' AndAlso short-circuits, so MainWindow is tested for Nothing before
        ' NaviguerAEtapeOuverture is called on it.
        If String.IsNullOrEmpty(Me.txtbErreur.Text) AndAlso Me.MainWindow IsNot Nothing AndAlso Me.AffichageVM.PeutNaviguerAEtapeOuverture Then
            Me.MainWindow.MainWindowDataContext.NaviguerAEtapeOuverture()
        End If
    End Sub

    ''' <summary>
    ''' Restores the view model's values, then forces the bindings to refresh and clears any earlier
    ''' message.
    ''' </summary>
    Private Sub btnAnnuler_Click(sender As Object, e As RoutedEventArgs) Handles btnAnnuler.Click
        Me.AffichageVM.RemiseAZero()

        'Pour rafraichir le contexte
        Me.DataContext = Nothing
        ' Assigning the same instance again would not count as a property change in WPF. Clearing
        ' it first makes every binding re-read the reset values.
        Me.DataContext = Me.AffichageVM

        ' The printing methods refuse to run while txtbErreur holds text, so a stale message is
        ' removed here as well.
        Me.txtbErreur.Text = ""
    End Sub

    ''' <summary>
    ''' Binds the page to the view model, then sets control states. The four modification controls
    ''' start collapsed. Only the label and option panel are shown, and only when this is not the
    ''' first Affichage and the mode is Emploi_maintien or Nouvel_affichage. The two precision
    ''' controls stay collapsed here.
    ''' </summary>
    Private Sub Affichage_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

        Me.DataContext = Me.AffichageVM

        'Visibilite des elements de modification d'affichage sp
        Me.txtbModificationEtp1Et2.Visibility = Visibility.Collapsed
        Me.stkModifcationEtp1Et2.Visibility = Visibility.Collapsed
        Me.txtbPrecisionModification.Visibility = Visibility.Collapsed
        Me.txtPrecisionModifEtape.Visibility = Visibility.Collapsed

        If Not Me.AffichageVM.EstPremierAffichage Then
            If Me.AffichageVM.AffichageCourant = AffichageViewModel.ModeAffichage.Emploi_maintien OrElse Me.AffichageVM.AffichageCourant = AffichageViewModel.ModeAffichage.Nouvel_affichage Then
                Me.txtbModificationEtp1Et2.Visibility = Visibility.Visible
                Me.stkModifcationEtp1Et2.Visibility = Visibility.Visible
            End If
        End If

        ' The tooltip is set only when InfoBulleAsso is true; otherwise the control keeps whatever
        ' tooltip it already has.
        If Me.AffichageVM.InfoBulleAsso Then
            Me.txtAssoInfoBulle.ToolTip = "Vous devez mettre en place un processus de participation lorsque vous réalisez l'évaluation du maintien seul si, il y a au moins une association accréditée visée par l'évaluation du maintien."
        End If

        ' The button text changes for sub-files whose ContexteHistorique state is COMPL_2014. The
        ' click handler uses the same test to choose a different report.
        If New ContexteHistorique(Me.MainWindow.MainWindowDataContext.SousDossier).EtatApplication = LORVODOR.Data.Entites.EnumEtatApplication.COMPL_2014 Then
            Me.btnRptModificationsNouvelAffichage.Content = "Visualiser les modifications faites depuis les derniers travaux d'équité salariale"
        End If

        Me.MainWindow.AfficherAide(Nothing)

    End Sub

    ''' <summary>
    ''' The validation message is stored before printing, so a non-empty message makes
    ''' ImprimerRapport do nothing and leaves the message on screen.
    ''' </summary>
    Private Sub btnGenererAffichage_Click(sender As Object, e As RoutedEventArgs) Handles btnGenererAffichage.Click
        Me.txtbErreur.Text = Me.AffichageVM.ValiderAffichage()
        Me.ImprimerRapport(Me.AffichageVM.GetRapportDefAffichage(), Me.AffichageVM.RapportAffichageSousDossierID)
    End Sub

    ''' <summary>
    ''' For COMPL_2014 sub-files, Journaliser runs even when validation returned a message, and then
    ''' the "RapportDesModifications" report is requested for the view model's own sub-file id. In
    ''' every other state, a comparison report is requested for RapportNouvelAffichageSousDossierID.
    ''' Both paths produce nothing while txtbErreur is non-empty.
    ''' </summary>
    Private Sub btnRptModificationsNouvelAffichage_Click(sender As Object, e As RoutedEventArgs) Handles btnRptModificationsNouvelAffichage.Click

        Dim message As String

        message = Me.AffichageVM.ValiderAffichage()
        Me.txtbErreur.Text = message
        If New ContexteHistorique(Me.MainWindow.MainWindowDataContext.SousDossier).EtatApplication = LORVODOR.Data.Entites.EnumEtatApplication.COMPL_2014 Then
            Me.AffichageVM.Journaliser()
            Me.ImprimerRapport("RapportDesModifications", Me.AffichageVM.SousDossier.Sous_dossierID)
        Else
            Me.AfficherRapportComparaisonAffichageNouvelAffichage(Me.AffichageVM.ObtenirRapportDefinitionEcartsSalariauxNouvelAffichage(), Me.AffichageVM.RapportNouvelAffichageSousDossierID)
        End If

    End Sub

    ''' <summary>
    ''' Unlike ImprimerRapport, no DataSet is supplied and ValiderAvecHistorique is False, so the
    ''' routine works only from the report definition and the given sub-file id.
    ''' </summary>
    Private Sub AfficherRapportComparaisonAffichageNouvelAffichage(rapport As LORVODOR.Data.Entites.LORVODOR3.x.xml.Rapport, sousDossierIDSource As Integer)
        If String.IsNullOrEmpty(Me.txtbErreur.Text) Then
            Dim creationVueEcartsNouvelAffichage As New GenererRapport(Me.MainWindow.MainWindowDataContext)
            Dim listRapport As New List(Of LORVODOR.Data.Entites.LORVODOR3.x.xml.Rapport)
            listRapport.Add(rapport)
            creationVueEcartsNouvelAffichage.ListeRapport = listRapport.ToArray()
            creationVueEcartsNouvelAffichage.ValiderAvecHistorique = False
            creationVueEcartsNouvelAffichage.SousDossierID = sousDossierIDSource

            'Lance la routine
            Me.MainWindow.ExecuterRoutine(creationVueEcartsNouvelAffichage)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as btnGenererAffichage_Click, but uses the nouvel affichage validation, report
    ''' definition and sub-file id.
    ''' </summary>
    Private Sub btnRptNouvelAffichage_Click(sender As Object, e As RoutedEventArgs) Handles btnRptNouvelAffichage.Click
        Me.txtbErreur.Text = Me.AffichageVM.ValiderNouvelAffichage()
        Me.ImprimerRapport(Me.AffichageVM.GetRapportDefNouvelAffichage(), Me.AffichageVM.RapportNouvelAffichageSousDossierID)
    End Sub

    ''' <summary>
    ''' Turns a report identifier into a Rapport definition using the main context's ConfigXML, then
    ''' hands it to the overload that builds the data.
    ''' </summary>
    Private Sub ImprimerRapport(rapportID As String, sousDossierIDSource As Integer)
        Me.ImprimerRapport(New LORVODOR.Data.Entites.LORVODOR3.x.xml.Rapport(rapportID, Me.MainWindow.MainWindowDataContext.ConfigXML), sousDossierIDSource)
    End Sub

    ''' <summary>
    ''' Builds only the tables that the report or one of its sub-reports names as DataSource. The
    ''' Affichage table gets exactly one row, and the committee table gets one row per view model
    ''' Comite entry. A report using neither source is still run, with an empty DataSet.
    ''' </summary>
    Private Sub ImprimerRapport(rapport As LORVODOR.Data.Entites.LORVODOR3.x.xml.Rapport, sousDossierIDSource As Integer)
        If String.IsNullOrEmpty(Me.txtbErreur.Text) Then

            Dim generationRapport As New GenererRapport(Me.MainWindow.MainWindowDataContext)
            Dim ds As New System.Data.DataSet()

            'Table GetV_AffichageSousdossier
            If rapport.DataSource = "GetV_AffichageSousDossier" OrElse rapport.SousRapport.Where(Function(rpt) rpt.DataSource = "GetV_AffichageSousDossier").Select(Function(rpt) rpt).Count > 0 Then
                Dim tableAffichageSouDossier As System.Data.DataTable = ds.Tables.Add("GetV_AffichageSousDossier")
                ' Columns are added without a type, so each one is a String column and every value
                ' assigned below, including dates and Booleans, is stored as its text form.
                tableAffichageSouDossier.Columns.Add("Sous_dossierID")
                tableAffichageSouDossier.Columns.Add("doss_nom_entreprise")
                tableAffichageSouDossier.Columns.Add("doss_nom_groupe")
                tableAffichageSouDossier.Columns.Add("sdoss_date_affich")
                tableAffichageSouDossier.Columns.Add("sdoss_date_avis_affich")
                tableAffichageSouDossier.Columns.Add("sdoss_moyens_avis_affich")
                tableAffichageSouDossier.Columns.Add("sdoss_date_nouv_affich")
                tableAffichageSouDossier.Columns.Add("sdoss_description_affich_10_49")
                tableAffichageSouDossier.Columns.Add("sdoss_description_affich_prog")
                tableAffichageSouDossier.Columns.Add("sdoss_description_affich_prog_autre")
                tableAffichageSouDossier.Columns.Add("sdoss_description_affich_maintien")
                tableAffichageSouDossier.Columns.Add("sdoss_date_donnee")
                tableAffichageSouDossier.Columns.Add("sdoss_date_donnee_fin")
                tableAffichageSouDossier.Columns.Add("sdoss_repond_affich")
                tableAffichageSouDossier.Columns.Add("Sdoss_modif_étapes")
                tableAffichageSouDossier.Columns.Add("Sdoss_precision_modif_etape")
                tableAffichageSouDossier.Columns.Add("sdoss_maintien_affich_liste")
                ''<SP>
                tableAffichageSouDossier.Columns.Add("Sdoss_nom_assoc_accredite")
                tableAffichageSouDossier.Columns.Add("sdoss_modif_nouv_affich")
                tableAffichageSouDossier.Columns.Add("sdoss_precis_modif_nouv_affich")
                ''</SP>
                tableAffichageSouDossier.Columns.Add("DateAffichagePlus90")
                tableAffichageSouDossier.Columns.Add("DateAffichagePlus60")
                tableAffichageSouDossier.Columns.Add("Sdoss_presence_assoc")
                tableAffichageSouDossier.Columns.Add("DateAffichageSousDossierPrecedent")
                tableAffichageSouDossier.Columns.Add("sdoss_date_premier_versement")
                tableAffichageSouDossier.Columns.Add("sdoss_date_premier_versement_Format")
                tableAffichageSouDossier.Columns.Add("sdoss_infos_proces_parti")
                tableAffichageSouDossier.Columns.Add("sdoss_type")
                tableAffichageSouDossier.Columns.Add("sdoss_taille_entreprise")
                tableAffichageSouDossier.Columns.Add("Sdoss_nbr_membre_comite")
                tableAffichageSouDossier.Columns.Add("sdoss_maintien_realise_par")
                tableAffichageSouDossier.Columns.Add("sdoss_date_delai_real")

                'SP
                tableAffichageSouDossier.Columns.Add("sdoss_proces_parti")
                tableAffichageSouDossier.Columns.Add("sdoss_obsv_proces_parti")
                tableAffichageSouDossier.Columns.Add("sdoss_affich_rens_addi")
                tableAffichageSouDossier.Columns.Add("sdoss_obsv_rens_addi")

                Dim ligneAffichageSouDossier As System.Data.DataRow
                ligneAffichageSouDossier = tableAffichageSouDossier.NewRow()
                ' Most values come straight from the page's controls rather than the saved view
                ' model, so the report shows unsaved edits currently on screen.
                ligneAffichageSouDossier("Sous_dossierID") = Me.AffichageVM.SousDossier.Sous_dossierID
                ligneAffichageSouDossier("doss_nom_entreprise") = Me.MainWindow.MainWindowDataContext.Dossier.doss_nom_entreprise
                If Not Me.MainWindow.MainWindowDataContext.Dossier.Isdoss_nom_groupeNull Then
                    ligneAffichageSouDossier("doss_nom_groupe") = Me.MainWindow.MainWindowDataContext.Dossier.doss_nom_groupe
                Else
                    ligneAffichageSouDossier("doss_nom_groupe") = ""
                End If
                ligneAffichageSouDossier("sdoss_date_affich") = Me.dtpAffichage.SelectedDate
                ligneAffichageSouDossier("sdoss_date_nouv_affich") = Me.dtpNouvelAffichage.SelectedDate
                ' The same txtDemarche text fills all four description columns, whichever one the
                ' report reads.
                ligneAffichageSouDossier("sdoss_description_affich_10_49") = Me.txtDemarche.Text
                ligneAffichageSouDossier("sdoss_description_affich_prog") = Me.txtDemarche.Text
                ligneAffichageSouDossier("sdoss_description_affich_prog_autre") = Me.txtDemarche.Text
                ligneAffichageSouDossier("sdoss_description_affich_maintien") = Me.txtDemarche.Text
                ligneAffichageSouDossier("sdoss_date_donnee") = Me.dtpDateDonneeExercice.SelectedDate
                ligneAffichageSouDossier("sdoss_date_donnee_fin") = Me.dtpDateDonneeFinExercice.SelectedDate
                ligneAffichageSouDossier("sdoss_repond_affich") = Me.txtRepondant.Text
                ligneAffichageSouDossier("Sdoss_modif_étapes") = Me.rdoModifEtape1Et2_oui.IsChecked
                ligneAffichageSouDossier("Sdoss_precision_modif_etape") = Me.txtPrecisionModifEtape.Text
                ''<SP>
                ligneAffichageSouDossier("Sdoss_nom_assoc_accredite") = Me.txtNomAssociationAccredite.Text
                ligneAffichageSouDossier("sdoss_precis_modif_nouv_affich") = Me.txtDescModifNouvelAffichage.Text
                ligneAffichageSouDossier("sdoss_modif_nouv_affich") = Me.btnEstModifNouvelAffichage.IsChecked
                ''</SP>
                If Me.dtpAffichage.SelectedDate.HasValue Then
                    ligneAffichageSouDossier("DateAffichagePlus90") = Me.dtpAffichage.SelectedDate.Value.AddDays(90)
                    ligneAffichageSouDossier("DateAffichagePlus60") = Me.dtpAffichage.SelectedDate.Value.AddDays(60)
                End If
                ' GetValueOrDefault treats an unchecked or indeterminate option (IsChecked
                ' Nothing) as False, so the column is always the text "True" or "False".
                If Me.rdoOuiAssocitationRepPers.IsChecked.GetValueOrDefault Then
                    ligneAffichageSouDossier("Sdoss_presence_assoc") = "True"
                Else
                    ligneAffichageSouDossier("Sdoss_presence_assoc") = "False"
                End If
                ' With no earlier sub-file date, the column is left null instead of being given a
                ' default date.
                If Me.AffichageVM.DateAffichageSousDossierPrecedent.HasValue Then
                    ligneAffichageSouDossier("DateAffichageSousDossierPrecedent") = Me.AffichageVM.DateAffichageSousDossierPrecedent.Value
                End If
                ligneAffichageSouDossier("sdoss_date_premier_versement") = Me.AffichageVM.DatePremierVersement
                ligneAffichageSouDossier("sdoss_date_premier_versement_Format") = Me.AffichageVM.DatePremierVersementFormat
                ligneAffichageSouDossier("sdoss_type") = Me.AffichageVM.SousDossier.sdoss_type
                ligneAffichageSouDossier("sdoss_taille_entreprise") = Me.AffichageVM.SousDossier.sdoss_taille_entreprise
                ligneAffichageSouDossier("Sdoss_nbr_membre_comite") = Me.AffichageVM.NbMembreComite
                ligneAffichageSouDossier("sdoss_date_delai_real") = Me.AffichageVM.SousDossier.sdoss_date_delai_real

                ligneAffichageSouDossier("sdoss_infos_proces_parti") = txtDateProcessParti.Text
                'SP
                ligneAffichageSouDossier("sdoss_proces_parti") = Me.rdoOuiProcPartComplete.IsChecked.ToString
                ligneAffichageSouDossier("sdoss_obsv_proces_parti") = Me.txtQuestionsObservations.Text
                ligneAffichageSouDossier("sdoss_affich_rens_addi") = Me.rdoOuiDemRensAddi.IsChecked.ToString
                ligneAffichageSouDossier("sdoss_obsv_rens_addi") = Me.tbxRenseignementsAdditionnels.Text

                ' When the value is nonDefini the column stays null. Any other value is stored as
                ' the integer that RealisationMaintient.ToInteger maps it to.
                If Me.AffichageVM.MaintientRealisePar <> RealisationMaintient.RealisationMaintienLACEtat.nonDefini Then
                    ligneAffichageSouDossier("sdoss_maintien_realise_par") = RealisationMaintient.ToInteger(Me.AffichageVM.MaintientRealisePar)
                End If

                ' The row is added only after every field is set, so the table never holds a
                ' half-filled row.
                tableAffichageSouDossier.Rows.Add(ligneAffichageSouDossier)
            End If

            'Table GetV_Comite
            If rapport.DataSource = "GetV_Comite" OrElse rapport.SousRapport.Where(Function(rpt) rpt.DataSource = "GetV_Comite").Select(Function(rpt) rpt).Count > 0 Then
                Dim tableComite As System.Data.DataTable = ds.Tables.Add("GetV_Comite")
                tableComite.Columns.Add("Sous_dossierID")
                tableComite.Columns.Add("ComiteNomMembre")
                tableComite.Columns.Add("ComiteRepresentant")
                Dim ligneComite As System.Data.DataRow
                For Each comiteEmploye In Me.AffichageVM.Comite
                    ligneComite = tableComite.NewRow()
                    ligneComite("Sous_dossierID") = Me.AffichageVM.SousDossier.Sous_dossierID
                    ' Null fields are skipped with IsNull, because reading the typed property of a
                    ' null column on a generated DataSet row throws. The new row's column then
                    ' simply stays null.
                    If Not comiteEmploye.IsNull("ComiteNomMembre") Then ligneComite("ComiteNomMembre") = comiteEmploye.ComiteNomMembre
                    If Not comiteEmploye.IsNull("ComiteRepresentant") Then ligneComite("ComiteRepresentant") = comiteEmploye.ComiteRepresentant
                    tableComite.Rows.Add(ligneComite)
                Next
            End If

            ' The report runs with ValiderAvecHistorique True and the id passed in by the caller.
            ' That id may differ from the view model's own sub-file id, as it does for the nouvel
            ' affichage report.
            Dim listRapport As New List(Of LORVODOR.Data.Entites.LORVODOR3.x.xml.Rapport)
            listRapport.Add(rapport)
            generationRapport.ListeRapport = listRapport.ToArray()
            generationRapport.ProviderDataSource = ds
            generationRapport.ValiderAvecHistorique = True
            generationRapport.SousDossierID = sousDossierIDSource

            Me.MainWindow.ExecuterRoutine(generationRapport)
        End If
    End Sub

    ''' <summary>
    ''' Callback handed to the view model in AffichageVM. It wraps the sub-file and the previous
    ''' process name in a FermerDossier routine and runs it through the main window.
    ''' </summary>
    Private Sub FermerSousDossier(ByRef sousDossier As LORVODOR.Data.Entites.Sous_dossierDataSet.Sous_dossierRow, nomProcessusPrecedent As String)
        Dim fermerDossier As New FermerDossier(CType(Me.MainWindow.DataContext, ViewModel.DataContext.MainWindowDataContext), sousDossier, nomProcessusPrecedent)
        Me.MainWindow.ExecuterRoutine(fermerDossier)
    End Sub

    ''' <summary>
    ''' Lets the user veto a pending change that the view model announces. Args(0) and Args(1) fill
    ''' the message placeholders {0} and {1}, CRLF fills {2}, Args(2) is the sub-file type code and
    ''' Args(3) is compared with the text "False". Answering No sets e.Cancel to True.
    ''' </summary>
    Private Sub AffichageVM_PreviewPropertyChanged(sender As Object, e As PreviewPropertyChangedEventArgs)
        Select Case e.PropertyName
            Case "terminerProcessus"
                If e.Args(3) = "False" Then 'Que la demande est fermée

                    ' Each type code chooses its own message key. A code not listed leaves
                    ' e.Cancel unchanged, so the change proceeds without a prompt.
                    Select Case e.Args(2)
                        Case "EA", "EA2"
                            e.Cancel = (Me.MainWindow.AfficherMessage(
                                String.Format(Me.AffichageVM.GetDomaineValeurMessage("AFF-000020"), e.Args(0), e.Args(1), Chr(13) & Chr(10)),
                                MessageBoxButton.YesNo) = MessageBoxResult.No)
                        Case "ENA", "ENA1", "ENA2"
                            e.Cancel = (Me.MainWindow.AfficherMessage(
                                String.Format(Me.AffichageVM.GetDomaineValeurMessage("AFF-000021"), e.Args(0), e.Args(1), Chr(13) & Chr(10)),
                                MessageBoxButton.YesNo) = MessageBoxResult.No)
                        Case "EA1"
                            e.Cancel = (Me.MainWindow.AfficherMessage(
                                  String.Format(Me.AffichageVM.GetDomaineValeurMessage("AFF-000022"), e.Args(0), e.Args(1), Chr(13) & Chr(10)),
                                  MessageBoxButton.YesNo) = MessageBoxResult.No)
                    End Select
                ElseIf TypeSousDossier.EstDossierMaintientNouvelleAffichage(e.Args(2)) Then
                    e.Cancel = (Me.MainWindow.AfficherMessage(
                        String.Format(Me.AffichageVM.GetDomaineValeurMessage("AFF-000021"), e.Args(0), e.Args(1), Chr(13) & Chr(10)),
                        MessageBoxButton.YesNo) = MessageBoxResult.No)
                Else
                    e.Cancel = (Me.MainWindow.AfficherMessage(
                                  String.Format(Me.AffichageVM.GetDomaineValeurMessage("AFF-000023"), e.Args(0), e.Args(1), Chr(13) & Chr(10)),
                                  MessageBoxButton.YesNo) = MessageBoxResult.No)
                End If

            ' Information only: the OK result is ignored and e.Cancel is not touched, so the
            ' closing continues.
            Case "fermetureProcessus"
                Me.MainWindow.AfficherMessage(String.Format(Me.AffichageVM.GetDomaineValeurMessage("AFF-020000"), e.Args(0)), MessageBoxButton.OK)
        End Select

    End Sub

    'Retourne Nothing pour accèder à l'aide contextuelle de la page de base "Pages/Affichage.htm"
    Public Function OverrideUriCibleAidePage() As System.Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function

End Class
