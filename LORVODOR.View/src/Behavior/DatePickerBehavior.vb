' Adds an attached Text property that turns on date checking for a DatePicker. Any non-empty value
' hooks handlers that restrict typed characters and revalidate on focus loss and on selection
' change; every change of the property also revalidates immediately. Only whether the value is
' empty matters, not its content. Validation parses the box text and puts an error on the
' SelectedDate binding when the text does not parse or falls before Constantes.DATE_MINIMUM;
' otherwise it clears any error.
Imports System.Windows
Imports System.Windows.Data
Imports LORVODOR.ViewModel.Enums
Imports System.Windows.Input
Imports System.Windows.Controls

Namespace Behavior
Public Class DatePickerBehavior

    Public Shared ReadOnly Text As DependencyProperty = DependencyProperty.RegisterAttached("Text", GetType(String), GetType(DatePickerBehavior), New FrameworkPropertyMetadata(AddressOf TextChangedCallback))

    Public Shared Function GetText(ByVal obj As DependencyObject) As String
        Return CStr(obj.GetValue(Text))
    End Function

    Public Shared Sub SetText(ByVal obj As DependencyObject, ByVal value As String)
        obj.SetValue(Text, value)
    End Sub

    ''' <summary>
    ''' Handlers are removed before being added, so repeated changes never attach the same handler
    ''' twice. An empty or Nothing value leaves the picker unhooked.
    ''' </summary>
    Private Shared Sub TextChangedCallback(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)

        If TypeOf d Is DatePicker Then
            RemoveHandler TryCast(d, DatePicker).PreviewTextInput, AddressOf DatePicker_PreviewTextInput
            RemoveHandler TryCast(d, DatePicker).PreviewLostKeyboardFocus, AddressOf DatePicker_PreviewLostKeyboardFocus
            RemoveHandler TryCast(d, DatePicker).SelectedDateChanged, AddressOf DatePicker_SelectedDateChanged
        End If

        Dim picker As DatePicker = TryCast(d, DatePicker)
        If picker Is Nothing Then
            Return
        End If

        If CStr(e.NewValue) <> "" Then
            AddHandler picker.PreviewTextInput, AddressOf DatePicker_PreviewTextInput
            AddHandler picker.PreviewLostKeyboardFocus, AddressOf DatePicker_PreviewLostKeyboardFocus
            AddHandler picker.SelectedDateChanged, AddressOf DatePicker_SelectedDateChanged
        End If

        ' ValiderDate does nothing until the picker's template is applied, so a value set before
        ' the control loads gives no immediate validation.
        ValiderDate(picker, False)

    End Sub

    Private Shared Sub DatePicker_PreviewTextInput(sender As Object, e As TextCompositionEventArgs)
        Dim picker As DatePicker = TryCast(sender, DatePicker)

        Dim valid = IsSymbolValid(e.Text)
        ' Setting Handled swallows the character: "7" and "/" pass, while "a" or "." never reach
        ' the box.
        e.Handled = Not valid
    End Sub

    Private Shared Function IsSymbolValid(str As String) As Boolean
        Dim periods = {"/", "-"}

        ' Separators are accepted only as a whole composition, so a multi-character input such as
        ' "1/" is rejected, while an empty string passes because the loop never runs.
        If periods.Contains(str) Then
            Return True
        End If

        For Each c As Char In str
            If Not Char.IsDigit(c) Then
                Return False
            End If
        Next
        Return True
    End Function


    ''' <summary>
    ''' validerLeTexte picks the source text: True reads the PART_TextBox inside the picker's text
    ''' box template (the text being typed), False reads the picker's PART_TextBox Text itself.
    ''' </summary>
    Private Shared Sub ValiderDate(_this As DatePicker, ByVal validerLeTexte As Boolean)
        If TypeOf _this Is DatePicker AndAlso _this.Template IsNot Nothing Then
            Dim template = DirectCast(_this.Template.FindName("PART_TextBox", _this), TextBox)

            If template IsNot Nothing Then
                Dim zoneTexte = DirectCast(template.Template.FindName("PART_TextBox", template), TextBox)

                Dim isInError As Boolean = False
                Dim date_test As String = zoneTexte.Text
                Dim date_converted As DateTime = DateTime.MinValue

                If Not validerLeTexte Then
                    date_test = template.Text
                End If

                ' On failure TryParse leaves DateTime.MinValue, which the test below treats as
                ' invalid; parsing uses the current culture.
                DateTime.TryParse(date_test, date_converted)

                Dim texteverifie As BindingExpression = BindingOperations.GetBindingExpression(_this, DatePicker.SelectedDateProperty)
                Dim expressionBase As BindingExpressionBase = BindingOperations.GetBindingExpressionBase(_this, DatePicker.SelectedDateProperty)

                ' Empty text also fails to parse but skips the error, so a blank picker counts as
                ' valid; "abc" gets the error.
                If date_converted = DateTime.MinValue OrElse date_converted < Constantes.DATE_MINIMUM Then
                    If Not String.IsNullOrEmpty(date_test) Then
                        Dim erreurValidation = New ValidationError(New ExceptionValidationRule(), texteverifie, String.Format("Veuillez saisir une date dans le format AAAA-MM-JJ et supérieure à {0}", Constantes.DATE_MINIMUM.ToString("dd MMMM yyyy")), New ArgumentException())

                        ' The error is attached to the SelectedDate binding expression, so the
                        ' picker's error template shows the message.
                        Validation.MarkInvalid(expressionBase, erreurValidation)
                        Return
                    End If
                End If

                ' This is reached both for a valid date and for empty text, removing any earlier
                ' error.
                Validation.ClearInvalid(expressionBase)
            End If
        End If
    End Sub

    Private Shared Sub DatePicker_PreviewLostKeyboardFocus(sender As Object, e As KeyboardFocusChangedEventArgs)
        ValiderDate(TryCast(sender, DatePicker), True)
    End Sub

    Private Shared Sub DatePicker_SelectedDateChanged(sender As Object, e As SelectionChangedEventArgs)
        ValiderDate(TryCast(sender, DatePicker), False)
    End Sub

End Class
End Namespace
