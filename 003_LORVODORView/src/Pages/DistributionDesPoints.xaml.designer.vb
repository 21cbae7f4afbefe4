<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>  _
Partial Public Class DistributionDesPoints
    Inherits System.Windows.Controls.Page
    Implements System.Windows.Markup.IComponentConnector
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents dtgDossier As System.Windows.Controls.DataGrid
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents colFacteur As System.Windows.Controls.DataGridTextColumn
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents colSousFacteur As System.Windows.Controls.DataGridTextColumn
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents colValeurSousFacteur As System.Windows.Controls.DataGridTextColumn
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents col1 As System.Windows.Controls.DataGridTextColumn
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents col2 As System.Windows.Controls.DataGridTextColumn
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents col3 As System.Windows.Controls.DataGridTextColumn
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents col4 As System.Windows.Controls.DataGridTextColumn
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents col5 As System.Windows.Controls.DataGridTextColumn
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents col6 As System.Windows.Controls.DataGridTextColumn
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents col7 As System.Windows.Controls.DataGridTextColumn
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents colMaximum As System.Windows.Controls.DataGridTextColumn
    
    Private _contentLoaded As Boolean
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0")>  _
    Public Sub InitializeComponent() Implements System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        Dim resourceLocater As System.Uri = New System.Uri("/LORVODOR.View;component/pages/distributiondespoints.xaml", System.UriKind.Relative)
        System.Windows.Application.LoadComponent(Me, resourceLocater)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0")>  _
    Friend Function _CreateDelegate(ByVal delegateType As System.Type, ByVal handler As String) As System.Delegate
        Return System.[Delegate].CreateDelegate(delegateType, Me, handler)
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Design", "CA1033:InterfaceMethodsShouldBeCallableByChildTypes"),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Maintainability", "CA1502:AvoidExcessiveComplexity"),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1800:DoNotCastUnnecessarily")>  _
    Public Sub Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        If (connectionId = 1) Then
            Me.dtgDossier = CType(target,System.Windows.Controls.DataGrid)
            Return
        End If
        If (connectionId = 2) Then
            Me.colFacteur = CType(target,System.Windows.Controls.DataGridTextColumn)
            Return
        End If
        If (connectionId = 3) Then
            Me.colSousFacteur = CType(target,System.Windows.Controls.DataGridTextColumn)
            Return
        End If
        If (connectionId = 4) Then
            Me.colValeurSousFacteur = CType(target,System.Windows.Controls.DataGridTextColumn)
            Return
        End If
        If (connectionId = 5) Then
            Me.col1 = CType(target,System.Windows.Controls.DataGridTextColumn)
            Return
        End If
        If (connectionId = 6) Then
            Me.col2 = CType(target,System.Windows.Controls.DataGridTextColumn)
            Return
        End If
        If (connectionId = 7) Then
            Me.col3 = CType(target,System.Windows.Controls.DataGridTextColumn)
            Return
        End If
        If (connectionId = 8) Then
            Me.col4 = CType(target,System.Windows.Controls.DataGridTextColumn)
            Return
        End If
        If (connectionId = 9) Then
            Me.col5 = CType(target,System.Windows.Controls.DataGridTextColumn)
            Return
        End If
        If (connectionId = 10) Then
            Me.col6 = CType(target,System.Windows.Controls.DataGridTextColumn)
            Return
        End If
        If (connectionId = 11) Then
            Me.col7 = CType(target,System.Windows.Controls.DataGridTextColumn)
            Return
        End If
        If (connectionId = 12) Then
            Me.colMaximum = CType(target,System.Windows.Controls.DataGridTextColumn)
            Return
        End If
        Me._contentLoaded = true
    End Sub
End Class
