Namespace Behavior

    ''' <summary>
    ''' Text type to be entered at runtime
    ''' </summary>
    Public Enum MaskType
        ''' <summary>
        ''' No restriction on the characters entered.
        ''' </summary>
        Any
        [Integer]
        [Decimal]
    End Enum

End Namespace
