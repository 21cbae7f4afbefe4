Option Strict On
Option Explicit On
Option Infer Off

Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports LORVODOR.Utilitaires
Imports LORVODOR.Utilitaires.Constantes
Imports LORVODOR.Data.Entites
Imports System.Windows.Data.CollectionViewSource

Namespace UserControl

    Partial Public Class RemunerationFlexible


        ''' <summary>
        ''' Nothing means no value. It is also the starting value, because the metadata gives no
        ''' default.
        ''' </summary>
        Public Property RemunNbrPeriod As Nullable(Of Integer)
            Get
                Return CType(GetValue(RemunNbrPeriodProperty), Nullable(Of Integer))
            End Get
            Set(value As Nullable(Of Integer))
                SetValue(RemunNbrPeriodProperty, value)
            End Set
        End Property
        ''' <summary>
        ''' Property Attached permettant de définir / récupérer les types de pas de paye disponible pour l'usage de la rémunération flexible
        ''' </summary>
        Public Property TypesPeriodes As V_type_periode_renumDataSet.V_type_periode_renumDataTable
            Get
                ' The combo box reads this table through a OneWay binding, so the table the host
                ' binds here after construction still reaches its list.
                Return CType(GetValue(TypesPeriodesProperty), V_type_periode_renumDataSet.V_type_periode_renumDataTable)
            End Get
            Set(value As V_type_periode_renumDataSet.V_type_periode_renumDataTable)
                SetValue(TypesPeriodesProperty, value)
            End Set
        End Property
        ''' <summary>
        ''' Property Attached définissant / récupérant le type de pas de paye sélectionné pour l'usage de la rémunération flexible
        ''' </summary>
        Public Property TypesPeriodesSelectionne As V_type_periode_renumDataSet.V_type_periode_renumRow
            Get
                ' The combo box's TwoWay SelectedItem binding writes the chosen row back here. The
                ' value stays Nothing until a row is chosen or set.
                Return CType(GetValue(TypesPeriodesSelectionneProperty), V_type_periode_renumDataSet.V_type_periode_renumRow)
            End Get
            Set(value As V_type_periode_renumDataSet.V_type_periode_renumRow)
                SetValue(TypesPeriodesSelectionneProperty, value)
            End Set
        End Property

        ''' <summary>
        ''' Proprty permettant la présentation, calcul et stockage des informations concernant la rémunération flexible sur différent type de période de paye
        ''' </summary>
        Public Property RemunFlexPeriode As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable
            Get
                Return CType(GetValue(RemunFlexPeriodeProperty), V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable)
            End Get
            Set(value As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable)
                SetValue(RemunFlexPeriodeProperty, value)
            End Set
        End Property
        ''' <summary>
        ''' The metadata gives no default, so the total starts at 0, the Decimal zero. TotalAnnuel
        ''' behaves the same way.
        ''' </summary>
        Public Property TotalPeriode As Decimal
            Get
                Return CType(GetValue(TotalPeriodeProperty), Decimal)
            End Get
            Set(value As Decimal)
                SetValue(TotalPeriodeProperty, value)
            End Set
        End Property
        Public Property TotalAnnuel As Decimal
            Get
                Return CType(GetValue(TotalAnnuelProperty), Decimal)
            End Get
            Set(value As Decimal)
                SetValue(TotalAnnuelProperty, value)
            End Set
        End Property
        ''' <summary>
        ''' Each registered name must match its wrapper property, because XAML bindings look up the
        ''' name, while the wrappers only forward to GetValue and SetValue. No change callback is
        ''' given, so setting a value only stores it.
        ''' </summary>
        Public Shared ReadOnly RemunNbrPeriodProperty As DependencyProperty =
                               DependencyProperty.RegisterAttached("RemunNbrPeriod",
                               GetType(Nullable(Of Integer)), GetType(RemunerationFlexible),
                               New UIPropertyMetadata(CType(Nothing, PropertyChangedCallback)))
        ''' <summary>
        ''' Identificateur de la propriétée attachéecontenant les types de périodes de paye disponibles pour la rémunération flexible
        ''' </summary>
        Public Shared ReadOnly TypesPeriodesProperty As DependencyProperty =
                               DependencyProperty.RegisterAttached("TypesPeriodes",
                               GetType(V_type_periode_renumDataSet.V_type_periode_renumDataTable), GetType(RemunerationFlexible),
                               New UIPropertyMetadata(CType(Nothing, PropertyChangedCallback)))
        ''' <summary>
        ''' Identificateur de la propriété attachée stockant le type de période de paye sélectionné pour la rémunération flexible
        ''' </summary>
        Public Shared ReadOnly TypesPeriodesSelectionneProperty As DependencyProperty =
                               DependencyProperty.RegisterAttached("TypesPeriodesSelectionne",
                               GetType(V_type_periode_renumDataSet.V_type_periode_renumRow), GetType(RemunerationFlexible),
                               New UIPropertyMetadata(CType(Nothing, PropertyChangedCallback)))

        Public Shared ReadOnly RemunFlexPeriodeProperty As DependencyProperty =
                               DependencyProperty.RegisterAttached("RemunFlexPeriode",
                               GetType(V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable), GetType(RemunerationFlexible),
                               New UIPropertyMetadata(CType(Nothing, PropertyChangedCallback)))

        Public Shared ReadOnly TotalPeriodeProperty As DependencyProperty =
                               DependencyProperty.RegisterAttached("TotalPeriode",
                               GetType(Decimal), GetType(RemunerationFlexible),
                               New UIPropertyMetadata(CType(Nothing, PropertyChangedCallback)))

        Public Shared ReadOnly TotalAnnuelProperty As DependencyProperty =
                     DependencyProperty.RegisterAttached("TotalAnnuel",
                     GetType(Decimal), GetType(RemunerationFlexible),
                     New UIPropertyMetadata(CType(Nothing, PropertyChangedCallback)))

        ''' <summary>
        ''' Marque comme traité le changement de sélection dans la liste déroulante des types de pas de paye.
        ''' </summary>
        Private Sub cboTypePeriode_SelectionChanged(sender As System.Object, e As System.Windows.Controls.SelectionChangedEventArgs) Handles cboTypePeriode.SelectionChanged

            ' SelectionChanged bubbles up the tree. Marking it handled keeps ancestors that handle
            ' SelectionChanged from reacting to this combo box, unless they listen with
            ' handledEventsToo. The chosen row still reaches TypesPeriodesSelectionne through the
            ' binding.
            e.Handled = True

        End Sub
    End Class
End Namespace
