' Freezable that holds one Data dependency property. Freezables inherit the DataContext even when
' declared as resources, so an instance can carry a binding to elements outside the visual tree,
' such as DataGrid columns.
Imports System.Windows

Namespace Behavior
Public Class BindingProxy
    Inherits Freezable

    #Region "Overrides of Freezable"

    Protected Overrides Function CreateInstanceCore() As Freezable
        Return New BindingProxy()
    End Function

    #End Region

    Public Shared ReadOnly DataProperty As DependencyProperty = DependencyProperty.Register("Data", GetType(Object), GetType(BindingProxy), New UIPropertyMetadata(Nothing))
    Public Property Data() As Object
        Get
            Return GetValue(DataProperty)
        End Get
        Set(ByVal value As Object)
            SetValue(DataProperty, value)
        End Set
    End Property


End Class
End Namespace
