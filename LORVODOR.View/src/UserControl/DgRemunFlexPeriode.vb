Imports System.Windows
Imports System.Windows.Controls

' Grille que SousTypeAvantage.xaml nomme sous LORVODOR.Utilitaires.ControleUtilisateur.
Namespace Global.LORVODOR.Utilitaires.ControleUtilisateur

    ''' <summary>
    ''' Grille des périodes de rémunération flexible : affiche la table RemunFlexPeriode, triée par la
    ''' colonne SortDescriptions quand la table la contient.
    ''' </summary>
    Public Class DgRemunFlexPeriode
        Inherits DataGrid

        ''' <summary>
        ''' Binds two ways by default; each change of value runs RemunFlexPeriodeChanged, which
        ''' rebuilds the grid's rows.
        ''' </summary>
        Public Shared ReadOnly RemunFlexPeriodeProperty As DependencyProperty =
            DependencyProperty.Register("RemunFlexPeriode", GetType(DataTable), GetType(DgRemunFlexPeriode),
                                        New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.BindsTwoWayByDefault, AddressOf RemunFlexPeriodeChanged))

        ''' <summary>
        ''' Read only when RemunFlexPeriode changes, so setting it afterwards does not re-sort a
        ''' table already shown.
        ''' </summary>
        Public Property SortDescriptions As String

        Public Property RemunFlexPeriode As DataTable
            Get
                Return CType(GetValue(RemunFlexPeriodeProperty), DataTable)
            End Get
            Set(value As DataTable)
                SetValue(RemunFlexPeriodeProperty, value)
            End Set
        End Property

        Private Shared Sub RemunFlexPeriodeChanged(d As DependencyObject, e As DependencyPropertyChangedEventArgs)
            Dim grille = DirectCast(d, DgRemunFlexPeriode)
            Dim table = TryCast(e.NewValue, DataTable)
            ' The whole string must be a column name: "debut" sorts, but "debut DESC" fails
            ' Columns.Contains and leaves the view's sort as it was.
            If table IsNot Nothing AndAlso Not String.IsNullOrEmpty(grille.SortDescriptions) AndAlso table.Columns.Contains(grille.SortDescriptions) Then
                ' DefaultView belongs to the table, so any other binding to that view sees this
                ' order too.
                table.DefaultView.Sort = grille.SortDescriptions
            End If
            ' A Nothing table clears the grid instead of keeping the previous rows.
            grille.ItemsSource = If(table Is Nothing, Nothing, table.DefaultView)
        End Sub

    End Class

End Namespace
