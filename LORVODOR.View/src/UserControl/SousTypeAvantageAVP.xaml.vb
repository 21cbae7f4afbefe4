Option Strict On
Option Explicit On
Option Infer Off

Imports System.Windows
Imports System.Windows.Controls
Imports LORVODOR.Utilitaires.Constantes
Imports LORVODOR.Data.Entites

Namespace UserControl
    ''' <summary>
    ''' A grid of lines with description, amount, taxable and contributory columns, plus an add
    ''' button exposed as AjouterAutre.
    ''' </summary>
    Public Class SousTypeAvantageAVP

        ''' <summary>
        ''' The metadata gives no default, so the value starts at Visible, the Visibility enum's
        ''' zero value.
        ''' </summary>
        Public Shared ReadOnly BtnAjouterVisibilityProperty As DependencyProperty =
                               DependencyProperty.RegisterAttached("BtnAjouterVisibility",
                               GetType(Visibility), GetType(SousTypeAvantageAVP),
                               New UIPropertyMetadata(CType(Nothing, PropertyChangedCallback)))
        ''' <summary>
        ''' Propirété attachée donnant la visibilité du bouton ajouter de l'interface
        ''' La visibilité dépend du type de cadre et son droit affecte le droit de modification sur les différents  avantages malus.
        ''' </summary>
        Public Property BtnAjouterVisibility As Visibility
            Get
                Return CType(GetValue(BtnAjouterVisibilityProperty), Visibility)
            End Get
            Set(value As Visibility)
                SetValue(BtnAjouterVisibilityProperty, value)
            End Set
        End Property

        ''' <summary>
        ''' The value starts as Nothing until a table is assigned or bound.
        ''' </summary>
        Public Shared ReadOnly AvantageValPecuniaireProperty As DependencyProperty =
                        DependencyProperty.RegisterAttached("AvantageValPecuniaire",
                        GetType(V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable), GetType(SousTypeAvantageAVP),
                        New UIPropertyMetadata(CType(Nothing, PropertyChangedCallback)))

        ''' <summary>
        ''' The metadata gives no default, so the value starts False.
        ''' </summary>
        Public Shared ReadOnly IsAjouterAutresEnabledProperty As DependencyProperty = _
                            DependencyProperty.RegisterAttached("IsAjouterAutresEnabled", _
                            GetType(Boolean), GetType(SousTypeAvantageAVP), _
                            New UIPropertyMetadata(CType(Nothing, PropertyChangedCallback)))

        Public Property AvantageValPecuniaire As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable
            Get
                Return CType(GetValue(AvantageValPecuniaireProperty), V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable)
            End Get
            Set(value As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable)

                SetValue(AvantageValPecuniaireProperty, value)
            End Set
        End Property
        ''' <summary>
        ''' chaque avantage du contrat se voit associer en standard un "avantage malus" dans lequel l'utilisateur va ajouter les déductions liées au bénéfice de l'avantage correspondant.
        ''' </summary>
        Public Custom Event AjouterAutre As RoutedEventHandler
            AddHandler(value As RoutedEventHandler)
                ' Subscribing attaches directly to btnAjouter.Click, so the button is the sender
                ' and only a click invokes handlers; RaiseEvent does nothing. The button must
                ' exist when a handler is added.
                AddHandler btnAjouter.Click, value
            End AddHandler
            RemoveHandler(value As RoutedEventHandler)
                ' The same delegate that was added must be passed here, or the handler stays on
                ' the button.
                RemoveHandler btnAjouter.Click, value
            End RemoveHandler
            RaiseEvent(sender As Object, e As EventArgs)
            End RaiseEvent
        End Event

        ''' <summary>
        ''' propriété permettant de gérer l'accesibilité du bouton ajouter situé dans le bas du tableau des avantages, le bouton ajouter situé dans le coin inférieur droit du tableau 
        ''' </summary>
        Public Property IsAjouterAutresEnabled As Boolean
            Get
                Return CType(GetValue(IsAjouterAutresEnabledProperty), Boolean)
            End Get
            Set(value As Boolean)

                SetValue(IsAjouterAutresEnabledProperty, value)
            End Set
        End Property
    End Class
End Namespace
