' Supplies read-only data for a step that shows the global gap method's results for the current
' sub-file. It exposes the category results, the result rows filtered on predominance "M", the
' calculated result rows, and two coefficients read from those rows. Each table is queried on
' first read and then kept for the object's lifetime, since none of these properties has a setter
' or reset. The editing hooks do nothing, saving and deletion return False, and Domaine,
' ProprietesListe and Validation return Nothing. Only ValiderEtape applies checks, running RMU_15
' and then RMU_00.
Imports LORVODOR.ViewModel.Base, LORVODOR.ViewModel.DataContext, System.ComponentModel
Imports LORVODOR.Model

Public Class CalculDesEcartsMethodeGlobaleViewModel
    Inherits ViewModelBase

#Region " constructeur "

    Public Sub New(mainContext As MainWindowDataContext)
        MyBase.new(mainContext)
    End Sub

#End Region

#Region " Propriétés protegées "

    Protected Overrides Sub AmorcerProprietes()

    End Sub

    Protected Overrides Sub AssignerProprietesSpecifique()

    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return Nothing

        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()

    End Sub


    Protected Overrides Sub InitierClasse()
    End Sub

    Protected Overrides Function MettreAjour() As Boolean
        ' Saving reports False without writing anything.
        Return False
    End Function

    Protected Overrides ReadOnly Property ProprietesListe As System.Collections. _
                                                                Generic.List(Of String)
        Get
            Return Nothing
        End Get
    End Property

    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Return Nothing

        End Get
    End Property

#End Region

#Region " Fonction(s) Publique(s) "

    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Dim propertyException As PropertyExceptionArgs = Nothing

        ' The first failure is returned as is, and RMU_00 runs only when RMU_15 passes.
        propertyException = RMU_15_ValiderMethodeEvaluation(args)
        If propertyException IsNot Nothing Then
            Return propertyException
        End If

        Return RMU_00_ValiderAccesPage()
    End Function


#End Region

#Region " Propriétés publiques "

    Private _categories As Data.Entites.V_categ_ResltDataSet.V_categ_ResltDataTable
    Public ReadOnly Property Categories As Data.Entites.V_categ_ResltDataSet.V_categ_ResltDataTable
        Get
            ' EtapeIDChanged is empty here and the property has no setter, so a change of step
            ' keeps the rows loaded first.
            If _categories Is Nothing Then
                Dim model As New V_categ_Reslt(MainContext.DossiersID)
                _categories = model.GetData(New Data.Entites.V_categ_ResltCritere With {
                                            .Sous_dossierID = MainContext.SousDossierID})
            End If

            Return _categories
        End Get

    End Property

    Private _categoriesMasculine As Data.Entites.V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlDataTable
    Public ReadOnly Property CategoriesMasculine As Data.Entites.V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlDataTable
        Get
            If _categoriesMasculine Is Nothing Then
                Dim modelMasculine As New V_categ_reslt_renmr_globl(MainContext.DossiersID)
                ' Besides the sub-file filter, only rows whose Categ_decis_predomin is "M" are
                ' requested.
                _categoriesMasculine = modelMasculine.GetData(New Data.Entites.V_categ_reslt_renmr_globlCritere With {
                                                              .Sous_dossierID = MainContext.SousDossierID,
                                                              .Categ_decis_predomin = "M"})
            End If

            Return _categoriesMasculine
        End Get

    End Property

    Private _resultatsCategories As Data.Entites.Categ_reslt_calclDataSet.categ_reslt_calclDataTable
    Public ReadOnly Property ResultatsCategories As Data.Entites.Categ_reslt_calclDataSet.categ_reslt_calclDataTable
        Get
            If _resultatsCategories Is Nothing Then
                Dim model As New Categ_reslt_calcl(MainContext.DossiersID)
                ' TauxPente and OrdonneOrigine both scan this table, so reading either one
                ' triggers this load.
                _resultatsCategories = model.GetData(New Data.Entites.Categ_reslt_calclCritere With {
                                                     .Sous_dossierID = MainContext.SousDossierID})
            End If

            Return _resultatsCategories
        End Get

    End Property

    Private _estMethodeGlobaleDispo As Boolean?
    Public ReadOnly Property EstMethodeGlobaleDispo As Boolean
        Get
            If Not _estMethodeGlobaleDispo.HasValue Then
                Dim model As New Categ_reslt_calcl(MainContext.DossiersID)
                ' If the query gives no value, the cache stays empty and the query repeats on
                ' every read. A missing value is reported as False, the same as a False result.
                _estMethodeGlobaleDispo = model.GetIsMethodeGlobaleDispo(MainContext.SousDossierID)
            End If

            If Not _estMethodeGlobaleDispo.HasValue OrElse Not _estMethodeGlobaleDispo.Value Then
                Return False
            End If

            Return True
        End Get
    End Property

    Public ReadOnly Property TauxPente As Double
        Get
            ' Takes methd_globl_m from the first row where it is not null. With no such row, or an
            ' empty table, FirstOrDefault returns 0.
            Return (From r In ResultatsCategories
                    Where Not r.Ismethd_globl_mNull
                    Select r.methd_globl_m).FirstOrDefault
        End Get
    End Property

    Public ReadOnly Property OrdonneOrigine As Double
        Get
            ' Follows the same rule as TauxPente for methd_globl_b: the first non-null value, or 0
            ' when none exists.
            Return (From r In ResultatsCategories
                    Where Not r.Ismethd_globl_bNull
                    Select r.methd_globl_b).FirstOrDefault
        End Get
    End Property

    Public ReadOnly Property EstEvenementEcartPresent As Boolean
        Get
            Return MainContext.EstEvenementEcartPresent
        End Get
    End Property

#End Region

End Class
