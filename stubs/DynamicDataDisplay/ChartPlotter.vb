' Stand-in for Microsoft Research DynamicDataDisplay (D3): ChartPlotter and the members the View calls.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Media
Imports Microsoft.Research.DynamicDataDisplay.DataSources

<Assembly: System.Windows.Markup.XmlnsDefinition("http://research.microsoft.com/DynamicDataDisplay/1.0", "Microsoft.Research.DynamicDataDisplay")>

Namespace Global.Microsoft.Research.DynamicDataDisplay

    ''' <summary>
    ''' Graphique 2D : chaque série ajoutée est tracée dans la même échelle (x et y de toutes les séries).
    ''' </summary>
    Public Class ChartPlotter
        Inherits FrameworkElement

        Private Const MARGE As Double = 40
        Private ReadOnly _series As New List(Of Tuple(Of Point(), Pen, CirclePointMarker))

        ''' <summary>
        ''' Trace une série (description : son libellé, montré par la légende de la page) : ligne entre les points (linePen, Nothing = sans ligne) et un marqueur par point (marker, Nothing = sans marqueur).
        ''' </summary>
        Public Sub AddLineGraph(source As IPointDataSource, linePen As Pen, marker As CirclePointMarker, description As String)
            _series.Add(Tuple.Create(source.GetPoints().ToArray(), linePen, marker))
            InvalidateVisual()
        End Sub

        ''' <summary>
        ''' Retire toutes les séries ajoutées.
        ''' </summary>
        Public Sub RemoveUserElements()
            _series.Clear()
            InvalidateVisual()
        End Sub

        Protected Overrides Sub OnRender(dc As DrawingContext)
            Dim tous = _series.SelectMany(Function(s) s.Item1).ToArray()
            Dim largeur = ActualWidth - 2 * MARGE, hauteur = ActualHeight - 2 * MARGE
            Dim axe As New Pen(Brushes.Black, 1)
            dc.DrawRectangle(Brushes.White, Nothing, New Rect(0, 0, ActualWidth, ActualHeight))
            If largeur <= 0 OrElse hauteur <= 0 Then Return
            dc.DrawLine(axe, New Point(MARGE, MARGE), New Point(MARGE, MARGE + hauteur))
            dc.DrawLine(axe, New Point(MARGE, MARGE + hauteur), New Point(MARGE + largeur, MARGE + hauteur))
            If tous.Length = 0 Then Return

            Dim xMin = tous.Min(Function(p) p.X), xMax = tous.Max(Function(p) p.X)
            Dim yMin = tous.Min(Function(p) p.Y), yMax = tous.Max(Function(p) p.Y)
            If xMax = xMin Then xMax = xMin + 1
            If yMax = yMin Then yMax = yMin + 1
            Dim ecran = Function(p As Point) New Point(MARGE + (p.X - xMin) / (xMax - xMin) * largeur, MARGE + hauteur - (p.Y - yMin) / (yMax - yMin) * hauteur)

            Dim texte = Function(v As Double) New FormattedText(v.ToString("0.##", CultureInfo.CurrentCulture), CultureInfo.CurrentCulture, FlowDirection.LeftToRight, New Typeface("Segoe UI"), 10, Brushes.Black)
            dc.DrawText(texte(yMax), New Point(2, MARGE - 6))
            dc.DrawText(texte(yMin), New Point(2, MARGE + hauteur - 6))
            dc.DrawText(texte(xMin), New Point(MARGE, MARGE + hauteur + 4))
            dc.DrawText(texte(xMax), New Point(MARGE + largeur - 20, MARGE + hauteur + 4))

            For Each serie In _series
                Dim points = serie.Item1.Select(ecran).ToArray()
                If serie.Item2 IsNot Nothing Then
                    For i = 1 To points.Length - 1
                        dc.DrawLine(serie.Item2, points(i - 1), points(i))
                    Next
                End If
                If serie.Item3 IsNot Nothing Then
                    For Each p In points
                        dc.DrawEllipse(serie.Item3.Fill, serie.Item3.Pen, p, serie.Item3.Size / 2, serie.Item3.Size / 2)
                    Next
                End If
            Next
        End Sub

    End Class

    ''' <summary>
    ''' Marqueur rond dessiné à chaque point d'une série.
    ''' </summary>
    Public Class CirclePointMarker
        Public Property Size As Double = 6
        Public Property Fill As Brush = Brushes.Black
        Public Property Pen As Pen
    End Class


End Namespace

Namespace Global.Microsoft.Research.DynamicDataDisplay.DataSources

    Public Interface IPointDataSource
        Function GetPoints() As IEnumerable(Of Point)
    End Interface

    ''' <summary>
    ''' Source de points prise dans une collection ; SetXMapping et SetYMapping donnent x et y de chaque élément.
    ''' </summary>
    Public Class EnumerableDataSource(Of T)
        Implements IPointDataSource

        Private ReadOnly _donnees As IEnumerable(Of T)
        Private _x As Func(Of T, Double)
        Private _y As Func(Of T, Double)

        Public Sub New(donnees As IEnumerable(Of T))
            _donnees = donnees
        End Sub

        Public Sub SetXMapping(mapping As Func(Of T, Double))
            _x = mapping
        End Sub

        Public Sub SetYMapping(mapping As Func(Of T, Double))
            _y = mapping
        End Sub

        Public Function GetPoints() As IEnumerable(Of Point) Implements IPointDataSource.GetPoints
            Return _donnees.Select(Function(d) New Point(_x(d), _y(d)))
        End Function
    End Class

End Namespace
