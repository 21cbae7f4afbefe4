''' <summary>
''' Event data carrying one SuivantPrecedent value, which the constructor stores in a public field.
''' </summary>
Public Class ChangerTitulaireCourantArgs
    Inherits EventArgs
    Public Action As LORVODOR.Data.Entites.SuivantPrecedent
    Public Sub New(ByVal action As LORVODOR.Data.Entites.SuivantPrecedent)
        Me.Action = action
    End Sub
End Class
