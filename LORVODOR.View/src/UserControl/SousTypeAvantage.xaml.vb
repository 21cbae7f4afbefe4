' Declares a user control that exposes a flexible-pay period table and an enable flag as
' dependency properties for binding, three plain visibility properties, and an AjouterAutre event
' whose subscribers are attached straight to the btnAjouter button's Click.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.Windows
Imports System.Windows.Controls
Imports LORVODOR.Utilitaires.Constantes
Imports LORVODOR.Data.Entites

Namespace UserControl

    Public Class SousTypeAvantage

        ''' <summary>
        ''' These are plain CLR properties, unlike the two below, so they cannot be binding targets;
        ''' only this one starts Collapsed, while the other two start as Visible, the enum's zero
        ''' value.
        ''' </summary>
        Public Property TitreDescriptionVisibility As Windows.Visibility = Visibility.Collapsed
        Public Property BtnAjouterVisibility As Windows.Visibility
        Public Property TxtTitreDescription As Windows.Visibility

        Public Shared ReadOnly RemunFlexPeriodeProperty As DependencyProperty =
                              DependencyProperty.RegisterAttached("RemunFlexPeriode",
                              GetType(V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable), GetType(SousTypeAvantage),
                              New UIPropertyMetadata(CType(Nothing, PropertyChangedCallback)))
        ''' <summary>
        ''' No default is supplied in the metadata, so the flag starts as False until it is set or
        ''' bound.
        ''' </summary>
        Public Shared ReadOnly IsAjouterAutresEnabledProperty As DependencyProperty =
                                  DependencyProperty.RegisterAttached("IsAjouterAutresEnabled",
                                  GetType(Boolean), GetType(SousTypeAvantage),
                                  New UIPropertyMetadata(CType(Nothing, PropertyChangedCallback)))

        Public Property RemunFlexPeriode As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable
            Get
                Return CType(GetValue(RemunFlexPeriodeProperty), V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable)
            End Get
            Set(value As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable)

                SetValue(RemunFlexPeriodeProperty, value)
            End Set
        End Property

        Public Property IsAjouterAutresEnabled As Boolean
            Get
                Return CType(GetValue(IsAjouterAutresEnabledProperty), Boolean)
            End Get
            Set(value As Boolean)

                SetValue(IsAjouterAutresEnabledProperty, value)
            End Set
        End Property

        ''' <summary>
        ''' Subscribing or unsubscribing passes the handler directly to btnAjouter.Click, so it runs
        ''' on each click with the button as sender; the RaiseEvent block is empty, so raising the
        ''' event from code invokes nothing.
        ''' </summary>
        Public Custom Event AjouterAutre As RoutedEventHandler
            AddHandler(value As RoutedEventHandler)
                AddHandler btnAjouter.Click, value
            End AddHandler
            RemoveHandler(value As RoutedEventHandler)
                RemoveHandler btnAjouter.Click, value
            End RemoveHandler
            RaiseEvent(sender As Object, e As EventArgs)
            End RaiseEvent
        End Event
    End Class
End Namespace
