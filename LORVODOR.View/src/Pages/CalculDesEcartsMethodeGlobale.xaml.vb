' Code-behind for a page that plots the male-predominant categories as points and draws the
' global-method line from the view model's slope and intercept, then shows the line's equation and
' an R² value. The view model is built lazily from the host window's DataContext and dropped on
' Unload, so each load rebuilds it from the current data. Two shared helpers are exposed for other
' callers: one sums a category row's hourly pay components, the other formats a point label.
Imports System.Windows
Imports LORVODOR.ViewModel
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml

Imports Microsoft.Research.DynamicDataDisplay.DataSources
Imports LORVODOR.Utilitaires
Imports LORVODOR.Model
Imports LORVODOR.View.Graphique
Imports LORVODOR.ViewModel.DataContext

Partial Public Class CalculDesEcartsMethodeGlobale
    Implements ILorvodorPage
   
    ''' <summary>
    ''' Filled on each load with the least-squares result over the plotted points; as an
    ''' auto-property it raises no change notification.
    ''' </summary>
    Public Property TextR2 As String
    
    Private WithEvents _calculDesEcartsMethodeGlobaleVM As CalculDesEcartsMethodeGlobaleViewModel

    Public Sub New()
        InitializeComponent()
        ' Loaded is wired here by AddHandler, not by a Handles clause.
        AddHandler Me.Loaded, AddressOf CalculDesEcartsMethodeGlobale_Loaded
    End Sub

    Private ReadOnly Property CalculDesEcartsMethodeGlobaleVM As CalculDesEcartsMethodeGlobaleViewModel
        Get
            If _calculDesEcartsMethodeGlobaleVM Is Nothing Then
                _calculDesEcartsMethodeGlobaleVM = New CalculDesEcartsMethodeGlobaleViewModel(DirectCast(Window.GetWindow(Me).DataContext, MainWindowDataContext))
            End If
            Return _calculDesEcartsMethodeGlobaleVM
        End Get
    End Property

    Private Sub CalculDesEcartsMethodeGlobale_Unloaded(sender As Object, e As RoutedEventArgs) Handles Me.Unloaded
        ' Clearing the field makes the getter build a new view model on the next load.
        _calculDesEcartsMethodeGlobaleVM = Nothing
    End Sub

    ''' <summary>
    ''' The hourly rate is always counted, and each nullable part is skipped when null. Example:
    ''' rate 20.00, flexible pay 1.50, advantage 0.75, allowed gap 0.25 gives 20.00 + 1.50 + 0.75 −
    ''' 0.25 = 22.00.
    ''' </summary>
    Public Shared Function CalculerRemunerationGlobale(cat As V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlRow) As Decimal
        Dim remuneration As Decimal = cat.categ_taux_horaire

        If Not cat.Iscateg_remun_flexibleNull() Then
            remuneration += cat.categ_remun_flexible
        End If

        If Not cat.Isavant_pecnNull() Then
            remuneration += CDec(cat.avant_pecn)
        End If

        If Not cat.IsEcart_autoriseNull() Then
            remuneration -= cat.Ecart_autorise
        End If

        Return remuneration
    End Function

    Public Shared Function FormatterTag(nomCategorie As String, pointage As Integer, salaire As Decimal) As String
        ' Example: ("Commis", 350, 22.5) gives "Commis (350 points; 22.50 $/h)"; ToString uses the
        ' current culture's decimal separator.
        Return String.Format("{0} ({1} points; {2} $/h)", nomCategorie, pointage, salaire.ToString("0.00"))
    End Function

    ''' <summary>
    ''' Trace les catégories à prédominance masculine et la droite de la méthode globale ; l'équation et le R² (repris
    ''' par les rapports) sont affichés.
    ''' </summary>
    Private Sub CalculDesEcartsMethodeGlobale_Loaded(sender As Object, e As RoutedEventArgs)
        Me.DataContext = CalculDesEcartsMethodeGlobaleVM
        ' Prior plot elements and legend entries are removed first so that a reload does not draw
        ' them twice.
        graphCourbeSalariale.RemoveUserElements()
        Legende.Children.Clear()

        Dim serie = CourbeSalariale.PointsCategories(CalculDesEcartsMethodeGlobaleVM.CategoriesMasculine)
        CourbeSalariale.AjouterPoints(graphCourbeSalariale, Legende, serie, Brushes.SteelBlue, "Catégories à prédominance masculine")
        ' The line needs at least one point because Min and Max throw on an empty sequence; it
        ' spans from the smallest to the largest X.
        If serie.Count > 0 Then
            CourbeSalariale.AjouterDroite(graphCourbeSalariale, Legende, CalculDesEcartsMethodeGlobaleVM.TauxPente, CalculDesEcartsMethodeGlobaleVM.OrdonneOrigine, serie.Min(Function(p) p.X_value), serie.Max(Function(p) p.X_value), Brushes.SteelBlue, "Courbe salariale")
        End If

        ' Example: slope 0.0123 and intercept 15.5 display as "y = 0.0123x + 15.50".
        txtbEquationCourbe.Text = String.Format("y = {0:0.0000}x + {1:0.00}", CalculDesEcartsMethodeGlobaleVM.TauxPente, CalculDesEcartsMethodeGlobaleVM.OrdonneOrigine)
        ' R² is computed over the same points that were plotted, even when there are none.
        TextR2 = MoindreCarre.Calculer(serie.ToArray()).ToString()
        txtbR.Text = "R² = " & TextR2
    End Sub

#Region "Implémentation de l'interface ILorvodorPage"

    Public ReadOnly Property Contexte As ViewModel.Base.ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Return CalculDesEcartsMethodeGlobaleVM
        End Get
    End Property

    Public Function CreerContexte(mainContexte As MainWindowDataContext, etape As Etape) As ViewModel.Base.ViewModelBase Implements ILorvodorPage.CreerContexte
        Return New CalculDesEcartsMethodeGlobaleViewModel(mainContexte)
    End Function

    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        ' Par défaut, ne redéfinit pas l'adresse de la page d'aide.
        Return Nothing
    End Function
#End Region

End Class
