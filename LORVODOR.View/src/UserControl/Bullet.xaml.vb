' Bullet item control whose Text property passes straight through to its inner label.
Namespace UserControl
Public Class Bullet

#Region "Propriétés"
    Public Property Text As String
        Get
            Return lblText.Text
        End Get
        Set(value As String)
            lblText.Text = value
        End Set
    End Property
#End Region
End Class
End Namespace
