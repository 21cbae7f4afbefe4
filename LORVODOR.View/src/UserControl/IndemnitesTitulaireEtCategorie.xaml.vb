' User control that exposes two bindable string dependency properties, a job category name and a
' holder name, each with an empty-string default. Their CLR wrappers only call GetValue and
' SetValue. WPF bindings set the registered properties directly, so code added to these wrappers
' would not run for bound values.
Namespace UserControl
Public Class IndemnitesTitulaireEtCategorie
    Inherits System.Windows.Controls.UserControl

#Region "Dependency Properties"
    'NomCategorieEmploi as string
    Public Shared ReadOnly NomCategorieEmploiProperty As DependencyProperty = DependencyProperty.Register("NomCategorieEmploi", GetType(String), GetType(IndemnitesTitulaireEtCategorie), New PropertyMetadata(""))
    Public Property NomCategorieEmploi As String
        Get
            ' CStr over the registered default gives an empty string until a value is set.
            Return CStr(Me.GetValue(NomCategorieEmploiProperty))
        End Get
        Set(value As String)
            Me.SetValue(NomCategorieEmploiProperty, value)
        End Set
    End Property
    'NomTitulaireProperty as string
    Public Shared ReadOnly NomTitulaireProperty As DependencyProperty = DependencyProperty.Register("NomTitulaire", GetType(String), GetType(IndemnitesTitulaireEtCategorie), New PropertyMetadata(""))
    ''' <summary>
    ''' The registered name "NomTitulaire" must match this wrapper's name for XAML to bind it.
    ''' </summary>
    Public Property NomTitulaire As String
        Get
            Return CStr(Me.GetValue(NomTitulaireProperty))
        End Get
        Set(value As String)
            Me.SetValue(NomTitulaireProperty, value)
        End Set
    End Property
#End Region

End Class
End Namespace
