' Attached properties that make a TextBox accept only integer or decimal input. A Mask other than
' Any hooks typing, text-change and focus handlers, plus a paste handler when ValidateRange is
' already true. Each keystroke is filtered and spliced into the text at the selection. Each text
' change strips illegal characters, turns "." and "," into the culture's decimal separator and
' clamps the number to MinimumValue/MaximumValue. Leaving the box fills an empty value with "0" or
' blanks a lone "0", depending on ZeroSignificatif. ValidateRange is read only when Mask changes,
' so it must already be set for pasting to be intercepted.
Imports System.Windows.Input
Imports System.Windows
Imports System.Windows.Controls
Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace Behavior
Public Class TextBoxMaskBehavior

    #Region "Minimum Value Property"

    ''' <summary>
    ''' The default NaN means no lower limit, because ValidateLimits skips a NaN bound.
    ''' </summary>
    Public Shared ReadOnly MinimumValueProperty As DependencyProperty =
        DependencyProperty.RegisterAttached("MinimumValue", GetType(Double),
        GetType(TextBoxMaskBehavior),
        New FrameworkPropertyMetadata(Double.NaN, New PropertyChangedCallback(AddressOf MinimumValueChangedCallback)))

    Public Shared Function GetMinimumValue(ByVal obj As DependencyObject) As Double
        Return CDbl(obj.GetValue(MinimumValueProperty))
    End Function

    Public Shared Sub SetMinimumValue(ByVal obj As DependencyObject, ByVal value As Double)
        obj.SetValue(MinimumValueProperty, value)
    End Sub

    Private Shared Sub MinimumValueChangedCallback(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Dim txt As TextBox = TryCast(d, TextBox)

        Dim allowInputOutOfRange = GetValidateRange(txt)
    End Sub

    #End Region

    #Region "ZeroSignificatif Property"

    ''' <summary>
    ''' True treats zero as a real value: a blank box becomes "0" on focus loss. False shows a lone
    ''' "0" as empty whenever the box is not focused.
    ''' </summary>
    Public Shared ReadOnly ZeroSignificatifProperty As DependencyProperty =
        DependencyProperty.RegisterAttached("ZeroSignificatif", GetType(Boolean),
        GetType(TextBoxMaskBehavior),
        New FrameworkPropertyMetadata(False, New PropertyChangedCallback(AddressOf ZeroSignificatifChangedCallback)))

    Public Shared Function GetZeroSignificatif(ByVal obj As DependencyObject) As Boolean
        Return CBool(obj.GetValue(ZeroSignificatifProperty))
    End Function

    Public Shared Sub SetZeroSignificatif(ByVal obj As DependencyObject, ByVal value As Boolean)
        obj.SetValue(ZeroSignificatifProperty, value)
    End Sub

    Private Shared Sub ZeroSignificatifChangedCallback(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)

    End Sub

    #End Region

    #Region "Maximum Value Property"

    Public Shared ReadOnly MaximumValueProperty As DependencyProperty =
        DependencyProperty.RegisterAttached("MaximumValue", GetType(Double),
        GetType(TextBoxMaskBehavior),
        New FrameworkPropertyMetadata(Double.NaN, New PropertyChangedCallback(AddressOf MaximumValueChangedCallback)))

    Public Shared Function GetMaximumValue(ByVal obj As DependencyObject) As Double
        Return CDbl(obj.GetValue(MaximumValueProperty))
    End Function

    Public Shared Sub SetMaximumValue(ByVal obj As DependencyObject, ByVal value As Double)
        obj.SetValue(MaximumValueProperty, value)
    End Sub

    Private Shared Sub MaximumValueChangedCallback(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Dim txt As TextBox = TryCast(d, TextBox)

        Dim allowInputOutOfRange = GetValidateRange(txt)
    End Sub

    #End Region

    #Region "Validate Range Property"
    ''' <summary>
    ''' This has no change callback and is only read in MaskChangedCallback, so changing it later
    ''' takes effect only when Mask changes again.
    ''' </summary>
    Public Shared ReadOnly ValidateRangeProperty As DependencyProperty =
        DependencyProperty.RegisterAttached("ValidateRangeValue", GetType(Boolean),
        GetType(TextBoxMaskBehavior),
        New FrameworkPropertyMetadata(False, FrameworkPropertyMetadataOptions.None))


    Public Shared Function GetValidateRange(ByVal obj As DependencyObject) As Boolean
        Return CBool(obj.GetValue(ValidateRangeProperty))
    End Function

    Public Shared Sub SetValidateRange(ByVal obj As DependencyObject, ByVal value As Boolean)
        obj.SetValue(ValidateRangeProperty, value)
    End Sub

    #End Region

    #Region "Mask Property"

    Public Shared ReadOnly MaskProperty As DependencyProperty =
        DependencyProperty.RegisterAttached("Mask", GetType(MaskType),
        GetType(TextBoxMaskBehavior),
        New FrameworkPropertyMetadata(AddressOf MaskChangedCallback))

    Public Shared Function GetMask(ByVal obj As DependencyObject) As MaskType
        Return CType(obj.GetValue(MaskProperty), MaskType)
    End Function

    Public Shared Sub SetMask(ByVal obj As DependencyObject, ByVal value As MaskType)
        obj.SetValue(MaskProperty, value)
    End Sub

    ''' <summary>
    ''' This uses the same remove-then-add pattern as the other behaviors. Setting Mask to Any
    ''' leaves the box with no handlers, so it accepts any input.
    ''' </summary>
    Private Shared Sub MaskChangedCallback(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)

        If TypeOf d Is TextBox Then
            RemoveHandler TryCast(d, TextBox).PreviewTextInput, AddressOf TextBox_PreviewTextInput
            RemoveHandler TryCast(d, TextBox).TextChanged, AddressOf TextBox_TextChanged
            RemoveHandler TryCast(d, TextBox).LostFocus, AddressOf TextBox_LostFocus
            RemoveHandler TryCast(d, TextBox).GotFocus, AddressOf TextBox_GotFocus
            DataObject.RemovePastingHandler(TryCast(d, TextBox), AddressOf TextBoxPastingEventHandler)
        End If

        Dim tb As TextBox = TryCast(d, TextBox)

        If tb Is Nothing Then
            Return
        End If

        If DirectCast(e.NewValue, MaskType) <> MaskType.Any Then
            AddHandler tb.PreviewTextInput, AddressOf TextBox_PreviewTextInput
            AddHandler tb.TextChanged, AddressOf TextBox_TextChanged
            AddHandler tb.LostFocus, AddressOf TextBox_LostFocus
            AddHandler tb.GotFocus, AddressOf TextBox_GotFocus

            Dim allowInputOutOfRange = GetValidateRange(tb)
            If allowInputOutOfRange Then
                DataObject.AddPastingHandler(tb, AddressOf TextBoxPastingEventHandler)
            End If

        End If

        Dim avoidUpDown = GetValidateRange(tb)

    End Sub

    ''' <summary>
    ''' The regex matches the characters to delete: "(?!)" never matches, so Any keeps everything;
    ''' Decimal keeps digits, ".", "," and "-"; Integer keeps digits and "-"; any other mask throws.
    ''' </summary>
    Private Shared Function RegexValidator(ByVal maskType As MaskType) As Regex
        Select Case maskType
            Case MaskType.Any
                Return New Regex("(?!)")
            Case MaskType.Decimal
                Return New Regex("[^0-9.,-]+")
            Case MaskType.Integer
                Return New Regex("[^0-9-]+")
            Case Else
                Throw New ArgumentOutOfRangeException()
        End Select
    End Function

    ''' <summary>
    ''' Pasted text is trimmed and checked; for Integer, " 42 " replaces the whole text with "42"
    ''' rather than being inserted at the caret, while "4x" pastes nothing. The default paste is
    ''' cancelled in every case, and TextChanged then clamps the result.
    ''' </summary>
    Private Shared Sub TextBoxPastingEventHandler(sender As Object, e As DataObjectPastingEventArgs)
        Dim tb As TextBox = TryCast(sender, TextBox)
        Dim clipboard = TryCast(e.DataObject.GetData(GetType(String)), String)

        clipboard = ValidateValue(GetMask(tb), clipboard, GetMinimumValue(tb), GetMaximumValue(tb))

        If Not String.IsNullOrEmpty(clipboard) Then
            tb.Text = clipboard
        End If

        e.CancelCommand()
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The new text is rebuilt as text before the selection, plus accepted characters, plus text
    ''' after the selection, so typing replaces a selection. Handled is always set, so WPF never
    ''' inserts the raw input itself.
    ''' </summary>
    Private Shared Sub TextBox_PreviewTextInput(ByVal sender As Object, ByVal e As TextCompositionEventArgs)
        Dim tb As TextBox = TryCast(sender, TextBox)

        Dim input As String = RetirerCaracteresIllegaux(e.Text, GetMask(tb))
        Dim valid = Not String.IsNullOrEmpty(input)

        If valid Then
            Dim startPosition As Integer = tb.CaretIndex
            Dim finishPosition As Integer = startPosition

            ' With no selection, SelectionStart equals the caret and SelectionLength is 0, so both
            ' positions stay at the caret.
            If tb.SelectionStart >= 0 Then
                startPosition = tb.SelectionStart
                finishPosition = tb.SelectionStart + tb.SelectionLength
            End If

            Dim textBeforeCursor As String = ""
            Dim textToInput As New List(Of Char)
            Dim textAfterCursor As String = ""

            If startPosition > 0 Then
                textBeforeCursor = tb.Text.Substring(0, startPosition)
            End If

            If finishPosition < tb.Text.Length Then
                textAfterCursor = tb.Text.Substring(finishPosition, tb.Text.Length - finishPosition)
            End If

            For Each c As Char In input
                Select Case True
                    ' "-" is tested first because Char.IsPunctuation is also true for it, and it
                    ' would otherwise be handled as a decimal separator.
                    Case c = "-"c
                        textToInput.Add(c)
                    ' A separator is inserted only while the box has neither "." nor ",", so a
                    ' second separator is dropped.
                    Case Char.IsPunctuation(c)
                        If Not tb.Text.Contains(".") AndAlso Not tb.Text.Contains(",") Then
                            textToInput.Add(NumberFormatInfo.CurrentInfo.NumberDecimalSeparator)
                        End If
                    Case Char.IsNumber(c)
                        ' This caps decimals at two: with "12.3" and the caret at the end, typing
                        ' "4" gives one digit after the separator, so it is accepted as "12.34"; a
                        ' further "5" sees two digits and is dropped.
                        If textBeforeCursor.Contains(NumberFormatInfo.CurrentInfo.NumberDecimalSeparator) Then
                            Dim text = textBeforeCursor & (New String(textToInput.ToArray())) & textAfterCursor
                            Dim length = text.Length - text.IndexOf(NumberFormatInfo.CurrentInfo.NumberDecimalSeparator) - 1
                            If length < 2 Then
                                textToInput.Add(c)
                            End If
                        Else
                            textToInput.Add(c)
                        End If

                    Case Else
                        textToInput.Add(c)
                End Select
            Next
            tb.Text = textBeforeCursor & (New String(textToInput.ToArray())) & textAfterCursor
            ' Assigning Text has already run TextChanged, which may have rewritten the value; the
            ' caret is placed after the inserted characters.
            tb.CaretIndex = startPosition + textToInput.Count
        End If

        e.Handled = True
    End Sub


    ''' <summary>
    ''' Nothing or empty gives an empty string. For Integer, the trimmed text is returned only if
    ''' Convert.ToInt64 accepts it, so an overflowing number gives empty. Other masks return the
    ''' trimmed text.
    ''' </summary>
    Private Shared Function ValidateValue(ByVal mask As MaskType, ByVal value As String, ByVal min As Double, ByVal max As Double) As String
        If String.IsNullOrEmpty(value) Then
            Return String.Empty
        End If
        value = value.Trim()
        Select Case mask
            Case MaskType.Integer
                Try
                    System.Convert.ToInt64(value)

                    Return value

                Catch
                    Return String.Empty
                End Try
            Case MaskType.Decimal
                Try
                    Return value

                Catch
                    Return String.Empty
                End Try
            Case Else
                Return value
        End Select
    End Function

    ''' <summary>
    ''' Returns False and puts the violated bound in out_limit. With min 0, max 100 and value 150,
    ''' out_limit becomes 100. Double.Equals treats NaN as equal to NaN, so a NaN bound disables
    ''' that side. If both bounds are violated, max wins because it is checked last.
    ''' </summary>
    Private Shared Function ValidateLimits(ByVal min As Double, ByVal max As Double, ByVal value As Double, ByRef out_limit As Double) As Boolean
        Dim valid = True
        If Not min.Equals(Double.NaN) Then
            If value < min Then
                out_limit = min
                valid = False
            End If
        End If

        If Not max.Equals(Double.NaN) Then
            If value > max Then
                out_limit = max
                valid = False
            End If
        End If

        Return valid
    End Function

    ''' <summary>
    ''' Every change is rewritten to the cleaned, clamped text. With max 100, "150" becomes "100".
    ''' Text that does not parse counts as 0, so a lone "-" with minimum 5 becomes "5". Assigning
    ''' the text re-enters this handler; the second pass produces the same text, which raises no
    ''' further change.
    ''' </summary>
    Private Shared Sub TextBox_TextChanged(ByVal sender As Object, ByVal e As TextChangedEventArgs)
        Dim tb As TextBox = TryCast(sender, TextBox)
        Dim input As String = RetirerCaracteresIllegaux(tb.Text, GetMask(tb))

        If Not String.IsNullOrEmpty(input) Then
            Dim input_value As Double = 0
            Double.TryParse(input, input_value)

            Dim limit_value As Double

            If Not ValidateLimits(GetMinimumValue(tb), GetMaximumValue(tb), input_value, limit_value) Then
                ' The bound is formatted with the current culture, matching the separator set by
                ' RetirerCaracteresIllegaux.
                input = limit_value.ToString()
            End If

        End If
        ' A lone "0" is only blanked when the box is not focused, so a user can still type "0"
        ' while editing.
        If Not GetZeroSignificatif(tb) AndAlso input = "0" AndAlso Not tb.IsFocused Then
            input = Nothing
        End If
        tb.Text = input
    End Sub

    Private Shared Function RetirerCaracteresIllegaux(inputValue As String, maskType As MaskType) As String
        Dim expression As Regex = RegexValidator(maskType)
        Dim input As String = expression.Replace(inputValue, "")
        ' Both "," and "." become the culture separator, so "1,5" and "1.5" give the same text.
        input = input.Replace(",", NumberFormatInfo.CurrentInfo.NumberDecimalSeparator)
        input = input.Replace(".", NumberFormatInfo.CurrentInfo.NumberDecimalSeparator)
        Return input
    End Function

    Private Shared Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Dim tb As TextBox = TryCast(sender, TextBox)

        Select Case GetMask(tb)
            Case MaskType.Decimal, MaskType.Integer
                If GetZeroSignificatif(tb) Then
                    If String.IsNullOrEmpty(tb.Text) Then
                        tb.Text = "0"
                    End If
                Else
                    If tb.Text = "0" Then
                        tb.Text = Nothing
                    End If
                End If

            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Selecting everything on focus lets the first keystroke replace the whole number, because
    ''' PreviewTextInput replaces the selection.
    ''' </summary>
    Private Shared Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As RoutedEventArgs)
        Dim tb As TextBox = TryCast(sender, TextBox)
        tb.SelectAll()
    End Sub

    #End Region

End Class
End Namespace
