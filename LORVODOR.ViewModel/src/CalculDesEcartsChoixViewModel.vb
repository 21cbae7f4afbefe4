' Lets the user pick how gaps are estimated for the current sub-file (MethodeEstimation, with
' values 1 and 2 handled on save). On save it stores that choice on the sub-file and writes each
' category's gap into the employment category rows, both in dollars and as a fraction of global
' pay. The dollar gap comes from the result rows in Categories: the global gap for method 1, or
' for method 2 the gap matching each category's chosen modality, with a paired category forced to
' modality 3. The choice is loaded from the sub-file row in AssignerProprietesSpecifique, checked
' by Validation, and guarded by a confirmation prompt in MettreAjour before anything is written.
Imports System.ComponentModel
Imports System.Windows
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Model

Public Class CalculDesEcartsChoixViewModel
    Inherits ViewModelBase

#Region " Constructeurs "

    Public Sub New(ByVal mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

#End Region

#Region " Propriétés protegées "

    Protected Overrides Sub AmorcerProprietes()
        ' Clearing both caches makes the next AssignerProprietesSpecifique reread the sub-file row
        ' from the data source instead of reusing the row cached earlier.
        _methodeEstimation = Nothing
        _sousDossier = Nothing

    End Sub

    Private _sousDossier As Data.Entites.Sous_dossierDataSet.Sous_dossierRow
    Public ReadOnly Property SousDossier As Data.Entites.Sous_dossierDataSet.Sous_dossierRow
        Get
            ' The row is loaded once per cache lifetime. When no row matches
            ' MainContext.SousDossierID, FirstOrDefault leaves Nothing, so the next read queries
            ' again.
            If (_sousDossier Is Nothing) Then
                Dim model As New Sous_dossier(MainContext.DossiersID)
                _sousDossier = model.GetData(New Data.Entites.Sous_dossierCritere With {
                    .Sous_dossierID = MainContext.SousDossierID}).FirstOrDefault

            End If

            Return _sousDossier
        End Get
    End Property

    Protected Overrides Sub AssignerProprietesSpecifique()
        ' A null stored method leaves _methodeEstimation unchanged, which after AmorcerProprietes
        ' means Nothing. The notification is raised either way so the view refreshes.
        If (Not SousDossier.Issdoss_methode_estimationNull) Then
            _methodeEstimation = SousDossier.sdoss_methode_estimation

        End If

        OnPropertyChanged(New PropertyChangedEventArgs("MethodeEstimation"))
    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "CalculDesEcartsChoix"
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()
        ' Drops the cached results, and the notification makes bound views read Categories again,
        ' which reloads the rows for the new step.
        _categories = Nothing
        OnPropertyChanged(New PropertyChangedEventArgs("Categories"))
    End Sub

    Protected Overrides Sub InitierClasse()
        Dim model As New V_categ_Reslt(MainContext.DossiersID)
        model.GetData(New Data.Entites.V_categ_ResltCritere With {
            .Sous_dossierID = MainContext.SousDossierID})
    End Sub

    Private _estMethodeGlobaleDispo As Boolean?
    Public ReadOnly Property EstMethodeGlobaleDispo As Boolean
        Get
            ' The value is cached after the first query, and the lookup uses the ID of the row
            ' loaded by SousDossier rather than MainContext.SousDossierID.
            If Not _estMethodeGlobaleDispo.HasValue Then
                Dim model As New Categ_reslt_calcl(MainContext.DossiersID)
                _estMethodeGlobaleDispo = model.GetIsMethodeGlobaleDispo(SousDossier.Sous_dossierID)
            End If

            Return _estMethodeGlobaleDispo
        End Get
    End Property

    Public Sub AssignerMethodeEstimation()
        ' Public entry point to the base class's AssignerProprietes, so the view can reload
        ' MethodeEstimation from the stored sub-file on demand.
        AssignerProprietes()
    End Sub

    Protected Overrides Function MettreAjour() As Boolean
        Dim reussi As Boolean = True
        Dim avertir As Boolean = True

        ' A prompt is possible only while the application state is Creation or
        ' InformationsGenerales. In any other state the save goes ahead without asking.
        If Not MainContext.EtatApplication = Data.Entites.EnumEtatApplication.Creation AndAlso Not MainContext.EtatApplication = Data.Entites.EnumEtatApplication.InformationsGenerales Then
            avertir = False
        End If

        ' No prompt is shown either when a method is chosen and the stored one is null or
        ' identical. So in the prompting states, a question appears only when a different stored
        ' method would be overwritten, or when MethodeEstimation is Nothing.
        If MethodeEstimation IsNot Nothing AndAlso 
            (MainContext.SousDossier.Issdoss_methode_estimationNull OrElse MainContext.SousDossier.sdoss_methode_estimation = MethodeEstimation) Then
            avertir = False

        End If

        ' Any answer other than Yes cancels the whole save: nothing is written and MettreAjour
        ' returns False.
        If avertir _
            AndAlso AfficherMessageView(GetDomaineValeurMessage("NAV-000117"), MessageBoxButton.YesNo) _
                                <> MessageBoxResult.Yes Then

            reussi = False
        End If

        If reussi Then
            Dim sousDossierModel As New Model.Sous_dossier(MainContext.DossiersID)
            ' The method is written before the category loop because the branches below test the
            ' stored value, not MethodeEstimation.
            MainContext.SousDossier.sdoss_methode_estimation = MethodeEstimation
            sousDossierModel.Update(MainContext.SousDossier)

            Dim categModelCalculCapital As New Categorie_Emploi(MainContext.DossiersID)
            ' All employment categories of the sub-file are loaded once, then matched to each
            ' result row by categ_empl_ID inside the loops.
            Dim categCalculCapital As Data.Entites.Categorie_EmploiDataSet. _
                Categorie_EmploiDataTable = categModelCalculCapital.GetData(New Data.Entites.Categorie_EmploiCritere With {
                                                                            .Sous_dossierID = MainContext.SousDossierID})
            Dim categCalculDetail As Data.Entites.Categorie_EmploiDataSet. _
                    Categorie_EmploiRow
            Dim resultatCateg As Data.Entites.V_categ_ResltDataSet.  _
                                    V_categ_ResltRow

            ' Method 1 stores the global-method gap and divides it by Renum_glob for the fraction.
            ' For example, Ecart_methd_globl 2000 with Renum_glob 40000 stores 2000 and 0.05.
            If MainContext.SousDossier.sdoss_methode_estimation = 1 Then
                For Each resultatCateg In Categories
                    categCalculDetail = categCalculCapital.Where(Function(r)
                                                                     Return r.categ_empl_ID = resultatCateg.categ_empl_ID
                                                                 End Function).
                                                       FirstOrDefault
                    ' A result row with a Paire value sets the category's modality to 3 in both
                    ' branches.
                    If Not resultatCateg.IsPaireNull Then
                        categCalculDetail.categ_choix_mod_ind = 3
                    End If
                    categCalculDetail.categ_ecart_calc_dollar = resultatCateg.Ecart_methd_globl
                    categCalculDetail.categ_ecart_calc_pourcen =
                        CalculEcartPourcen(resultatCateg.Ecart_methd_globl, resultatCateg.Renum_glob)

                    categModelCalculCapital.Update(categCalculDetail)
                Next

            ElseIf MainContext.SousDossier.sdoss_methode_estimation = 2 Then
                ' Method 2 takes the gap from the column matching categ_choix_mod_ind. The
                ' modality is read after the pair override, so a paired category always uses
                ' Ecart_methd_inv_paire.
                For Each resultatCateg In Categories
                    categCalculDetail = categCalculCapital.Where(Function(r)
                                                                     Return r.categ_empl_ID = resultatCateg.categ_empl_ID
                                                                 End Function).
                                                       FirstOrDefault
                    If Not resultatCateg.IsPaireNull Then
                        categCalculDetail.categ_choix_mod_ind = 3
                    End If
                    Dim ecart As Decimal? = Nothing
                    Select Case categCalculDetail.categ_choix_mod_ind
                        Case 1
                            ecart = resultatCateg.Ecart_methd_inv_valPoint
                        Case 2
                            ecart = resultatCateg.Ecart_methd_inv_RegTrois
                        Case 3
                            ecart = resultatCateg.Ecart_methd_inv_paire
                    End Select
                    categCalculDetail.categ_ecart_calc_dollar = ecart
                    categCalculDetail.categ_ecart_calc_pourcen =
                        CalculEcartPourcen(CDec(ecart), resultatCateg.Renum_glob)

                    categModelCalculCapital.Update(categCalculDetail)
                Next
            End If

        End If

        Return reussi
    End Function

    ''' <summary>
    ''' The result is a fraction, not a percent: a gap of 5000 on global pay of 50000 gives 0.1.
    ''' A zero remunGlobale gives 0.
    ''' </summary>
    Private Function CalculEcartPourcen(ecart As Decimal, remunGlobale As Decimal) As Decimal
        If remunGlobale = 0D Then
            Return 0D
        End If
        Return ecart / remunGlobale
    End Function

    Protected Overrides ReadOnly Property ProprietesListe As System.Collections.Generic.List(Of String)
        Get
            ' Validation reacts only to MethodeEstimation, so the empty-string entry always gets a
            ' Nothing message.
            Dim lstProperty As New List(Of String)
            lstProperty.Add("MethodeEstimation")
            lstProperty.Add("")

            Return lstProperty
        End Get
    End Property

    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    Public Function VerifierModeIndividuel() As String
        Dim message As String = String.Empty

        Dim modelValeurPontCalc As New Categorie_Emploi(MainContext.DossiersID)
        ' A count of categories with a null modality above zero yields the NAV-360000 message.
        ' Otherwise the result stays String.Empty, which callers can test for.
        If modelValeurPontCalc.GetNbCategorieChoixModaliteNulle(MainContext.SousDossierID) > 0 Then
            message = GetDomaineValeurMessage("NAV-360000")
        End If

        Return message
    End Function


#End Region

#Region " Fonction(s) Publique(s) "

    Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Dim msg As String = Nothing
            Dim col As String = columnName

            Select Case col
                Case "MethodeEstimation"
                    ' Nothing yields COM-000009. Method 2 also requires every result row to have a
                    ' chosen modality or a pair, the same inputs MettreAjour uses to pick a gap,
                    ' and otherwise yields COM-001101. Method 1 has no further check.
                    If MethodeEstimation Is Nothing Then
                        msg = Me.GetDomaineValeurMessage("COM-000009")
                    ElseIf MethodeEstimation = 2 Then
                        Dim nbCategNonCalcul As Integer _
                            = Categories.Where(Function(c) c.Iscateg_choix_mod_indNull AndAlso c.IsPaireNull).Count

                        If nbCategNonCalcul > 0 Then
                            msg = GetDomaineValeurMessage("COM-001101")

                        End If

                    End If

            End Select


            Return msg

        End Get
    End Property

    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Dim propertyException As PropertyExceptionArgs = Nothing

        ' RMU_15 runs first and any failure it returns is passed back as is. RMU_00 is evaluated
        ' only when RMU_15 passes.
        propertyException = RMU_15_ValiderMethodeEvaluation(args)
        If propertyException IsNot Nothing Then
            Return propertyException
        End If

        Return RMU_00_ValiderAccesPage()
    End Function


#End Region

#Region " Propriétés publiques "

    Private _categories As Data.Entites.V_categ_ResltDataSet. _
                            V_categ_ResltDataTable
    ''' <summary>
    ''' MettreAjour iterates whatever table is cached here, so a table assigned through the setter
    ''' replaces the rows it saves from.
    ''' </summary>
    Public Property Categories As Data.Entites.V_categ_ResltDataSet. _
                            V_categ_ResltDataTable
        Get
            If _categories Is Nothing Then
                Dim model As New V_categ_Reslt(MainContext.DossiersID)
                _categories = model.GetData(New Data.Entites.V_categ_ResltCritere With {
                                                                        .Sous_dossierID = MainContext.SousDossierID
                                                                        })
            End If
            Return _categories
        End Get
        Set(value As Data.Entites.V_categ_ResltDataSet. _
                                V_categ_ResltDataTable)
            _categories = value
            OnPropertyChanged(New PropertyChangedEventArgs("Categories"))
        End Set
    End Property

    Private _methodeEstimation As Integer?
    Public Property MethodeEstimation As Integer?
        Get
            Return _methodeEstimation
        End Get
        Set(ByVal value As Integer?)
            _methodeEstimation = value
            OnPropertyChanged(New PropertyChangedEventArgs("MethodeEstimation"))
        End Set
    End Property

    Public Overrides ReadOnly Property EstEtapeSuivanteDisponible As Boolean
        Get
            ' The next step opens only once a method other than 0 is stored on
            ' MainContext.SousDossier, so picking a method without saving does not enable it.
            If MainContext.SousDossier.Issdoss_methode_estimationNull _
                    OrElse
                MainContext.SousDossier.sdoss_methode_estimation.Equals(0) Then

                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property EstEvenementEcartPresent As Boolean
        Get
            Return MainContext.EstEvenementEcartPresent
        End Get
    End Property

#End Region

End Class
