' Stand-in for GrapeCity ActiveReports (GrapeCity.ActiveReports.SectionReportModel): sections and the controls
' they hold. Positions and sizes are in inches, as in the layout file (README.md).
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports GrapeCity.ActiveReports.Document.Section

Namespace SectionReportModel

    ''' <summary>Une section du rapport; Type est celui du fichier de mise en page (PageHeader, Detail ...).</summary>
    Public Class Section
        Public Property Name As String
        Public Property Height As Single
        Public ReadOnly Property Controls As New ControlCollection()
        Friend Property Type As String = ""

        Public Event Format As EventHandler

        Friend Sub DeclencherFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class Detail
        Inherits Section
    End Class

    Public Class SectionCollection
        Inherits Collection(Of Section)

        ''' <summary>La section de ce nom, ou Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(nom As String) As Section
            Get
                Return Me.FirstOrDefault(Function(s) String.Equals(s.Name, nom, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class ARControl
        Public Property Name As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Visible As Boolean = True
    End Class

    Public Class ControlCollection
        Inherits Collection(Of ARControl)

        ''' <summary>Le contrôle de ce nom, ou Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(nom As String) As ARControl
            Get
                Return Me.FirstOrDefault(Function(c) String.Equals(c.Name, nom, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    ''' <summary>Un texte fixe.</summary>
    Public Class Label
        Inherits ARControl
        Public Property Text As String
        Public Property Font As Font
        Public Property LineSpacing As Single
        Public Property Alignment As TextAlignment
        Public Property VerticalAlignment As VerticalTextAlignment

        Friend Overridable Function TexteAffiche(rapport As SectionReport) As String
            Return Text
        End Function
    End Class

    ''' <summary>Un champ : la valeur du champ DataField (mise en forme par OutputFormat), sinon Text.</summary>
    Public Class TextBox
        Inherits Label
        Public Property DataField As String
        Public Property OutputFormat As String

        Friend Overrides Function TexteAffiche(rapport As SectionReport) As String
            If String.IsNullOrEmpty(DataField) Then
                Return Text
            End If
            Dim champ As Data.Field = rapport.Fields(DataField)
            Dim valeur As Object = If(champ Is Nothing, Nothing, champ.Value)
            If valeur Is Nothing OrElse IsDBNull(valeur) Then
                Return ""
            End If
            If Not String.IsNullOrEmpty(OutputFormat) AndAlso TypeOf valeur Is IFormattable Then
                Return DirectCast(valeur, IFormattable).ToString(OutputFormat, Globalization.CultureInfo.CurrentCulture)
            End If
            Return Convert.ToString(valeur)
        End Function
    End Class

    ''' <summary>Un sous-rapport, imprimé en entier à sa place dans la section.</summary>
    Public Class SubReport
        Inherits ARControl
        Public Property Report As SectionReport
    End Class

    ''' <summary>Un graphique : il garde ses données mais ne dessine rien (le rendu est en texte seulement).</summary>
    Public Class ChartControl
        Inherits ARControl
        Public Property DataSource As Object
    End Class

End Namespace
