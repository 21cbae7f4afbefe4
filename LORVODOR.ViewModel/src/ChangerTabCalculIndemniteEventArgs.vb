''' <summary>
''' Event data carrying the CalculIndemniteViewModel.Tabs value to switch to, stored once by the
''' constructor.
''' </summary>
Public Class ChangerTabCalculIndemniteEventArgs
    Inherits EventArgs

    Public Tab As CalculIndemniteViewModel.Tabs
    Public Sub New(ByVal Tab As CalculIndemniteViewModel.Tabs)
        Me.Tab = Tab
    End Sub
End Class
