Imports System.Collections.ObjectModel
Imports LORVODOR.Data.Entites
Imports Microsoft.Research.DynamicDataDisplay
Imports Microsoft.Research.DynamicDataDisplay.DataSources

Namespace Graphique
''' <summary>
''' Tracé, sur le graphique des pages de calcul des écarts, des catégories (valeur en points, rémunération
''' globale) et d'une droite, chaque série ayant sa ligne dans la légende de la page.
''' </summary>
Public Class CourbeSalariale

    ''' <summary>
    ''' Un point par catégorie : pointage (0 s'il est nul) et rémunération globale.
    ''' </summary>
    Public Shared Function PointsCategories(ByVal categories As IEnumerable(Of V_categ_reslt_renmr_globlDataSet.V_categ_reslt_renmr_globlRow)) As ObservableCollection(Of IntegerDecimalDataPoint)
        Dim points As New ObservableCollection(Of IntegerDecimalDataPoint)
        For Each cat In categories
            Dim pointage As Integer = If(cat.Iscateg_valeur_pontgNull, 0, cat.categ_valeur_pontg)
            Dim salaire As Decimal = CalculDesEcartsMethodeGlobale.CalculerRemunerationGlobale(cat)
            points.Add(New IntegerDecimalDataPoint(pointage, salaire, CalculDesEcartsMethodeGlobale.FormatterTag(cat.categ_nom, pointage, salaire)))
        Next
        Return points
    End Function

    ''' <summary>
    ''' Pente (Item1) et ordonnée à l'origine (Item2) de la droite des moindres carrés ; Nothing sans deux
    ''' abscisses distinctes.
    ''' </summary>
    Public Shared Function DroiteMoindresCarres(ByVal points As IList(Of IntegerDecimalDataPoint)) As Tuple(Of Double, Double)
        Dim n As Integer = points.Count
        Dim sx = points.Sum(Function(p) CDbl(p.X_value)), sy = points.Sum(Function(p) CDbl(p.Y_value))
        Dim sxx = points.Sum(Function(p) CDbl(p.X_value) * p.X_value), sxy = points.Sum(Function(p) p.X_value * CDbl(p.Y_value))
        Dim denominateur = n * sxx - sx * sx
        If n < 2 OrElse denominateur = 0 Then Return Nothing
        Dim pente = (n * sxy - sx * sy) / denominateur
        Return Tuple.Create(pente, (sy - pente * sx) / n)
    End Function

    Public Shared Sub AjouterPoints(ByVal graphique As ChartPlotter, ByVal legende As Panel, ByVal points As IEnumerable(Of IntegerDecimalDataPoint), ByVal couleur As Brush, ByVal libelle As String)
        Dim source As New EnumerableDataSource(Of IntegerDecimalDataPoint)(points)
        source.SetXMapping(Function(p) p.X_value)
        source.SetYMapping(Function(p) CDbl(p.Y_value))
        graphique.AddLineGraph(source, Nothing, New CirclePointMarker With {.Fill = couleur, .Size = 8}, libelle)
        AjouterLegende(legende, couleur, libelle)
    End Sub

    ''' <summary>
    ''' Droite y = pente·x + ordonnee tracée de xMin à xMax.
    ''' </summary>
    Public Shared Sub AjouterDroite(ByVal graphique As ChartPlotter, ByVal legende As Panel, ByVal pente As Double, ByVal ordonnee As Double, ByVal xMin As Double, ByVal xMax As Double, ByVal couleur As Brush, ByVal libelle As String)
        Dim source As New EnumerableDataSource(Of Double)({xMin, xMax})
        source.SetXMapping(Function(x) x)
        source.SetYMapping(Function(x) pente * x + ordonnee)
        graphique.AddLineGraph(source, New Pen(couleur, 2), Nothing, libelle)
        AjouterLegende(legende, couleur, libelle)
    End Sub

    Private Shared Sub AjouterLegende(ByVal legende As Panel, ByVal couleur As Brush, ByVal libelle As String)
        Dim ligne As New StackPanel With {.Orientation = Orientation.Horizontal, .Margin = New Thickness(0, 2, 10, 2)}
        ligne.Children.Add(New Rectangle With {.Width = 10, .Height = 10, .Fill = couleur, .Margin = New Thickness(0, 0, 5, 0)})
        ligne.Children.Add(New TextBlock With {.Text = libelle})
        legende.Children.Add(ligne)
    End Sub

End Class
End Namespace
