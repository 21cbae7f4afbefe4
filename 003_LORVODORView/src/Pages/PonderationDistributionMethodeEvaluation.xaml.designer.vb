Option Strict On
Option Explicit On


<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>  _
Partial Public Class PonderationDistributionMethodeEvaluation
    Inherits System.Windows.Controls.Page
    Implements System.Windows.Markup.IComponentConnector
    
    
    #ExternalSource("..\..\Pages\PonderationDistributionMethodeEvaluation.xaml",5)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents tabs As System.Windows.Controls.TabControl
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Pages\PonderationDistributionMethodeEvaluation.xaml",6)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents TabPonderation As System.Windows.Controls.TabItem
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Pages\PonderationDistributionMethodeEvaluation.xaml",8)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents frmPonderation As System.Windows.Controls.Frame
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Pages\PonderationDistributionMethodeEvaluation.xaml",9)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents TabDistribution As System.Windows.Controls.TabItem
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Pages\PonderationDistributionMethodeEvaluation.xaml",11)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents frmDistribution As System.Windows.Controls.Frame
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Pages\PonderationDistributionMethodeEvaluation.xaml",13)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents TabValeursMethodeLORVODOR As System.Windows.Controls.TabItem
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Pages\PonderationDistributionMethodeEvaluation.xaml",14)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents frmValeursMethodeLORVODOR As System.Windows.Controls.Frame
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Pages\PonderationDistributionMethodeEvaluation.xaml",16)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents TabValeursAutreMethode As System.Windows.Controls.TabItem
    
    #End ExternalSource
    
    
    #ExternalSource("..\..\Pages\PonderationDistributionMethodeEvaluation.xaml",17)
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1823:AvoidUnusedPrivateFields")>  _
    Friend WithEvents frmValeursAutreMethode As System.Windows.Controls.Frame
    
    #End ExternalSource
    
    Private _contentLoaded As Boolean

    '''<summary>
    '''InitializeComponent
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0")>  _
    Public Sub InitializeComponent() Implements System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        Dim resourceLocater As System.Uri = New System.Uri("/LORVODOR.View;component/pages/ponderationdistributionmethodeevaluation.xaml", System.UriKind.Relative)
        
        #ExternalSource("..\..\Pages\PonderationDistributionMethodeEvaluation.xaml",1)
        System.Windows.Application.LoadComponent(Me, resourceLocater)
        
        #End ExternalSource
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0"),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Design", "CA1033:InterfaceMethodsShouldBeCallableByChildTypes"),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Maintainability", "CA1502:AvoidExcessiveComplexity"),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1800:DoNotCastUnnecessarily")>  _
    Sub System_Windows_Markup_IComponentConnector_Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        If (connectionId = 1) Then
            Me.tabs = CType(target,System.Windows.Controls.TabControl)
            Return
        End If
        If (connectionId = 2) Then
            Me.TabPonderation = CType(target,System.Windows.Controls.TabItem)
            Return
        End If
        If (connectionId = 3) Then
            Me.frmPonderation = CType(target,System.Windows.Controls.Frame)
            Return
        End If
        If (connectionId = 4) Then
            Me.TabDistribution = CType(target,System.Windows.Controls.TabItem)
            Return
        End If
        If (connectionId = 5) Then
            Me.frmDistribution = CType(target,System.Windows.Controls.Frame)
            Return
        End If
        If (connectionId = 6) Then
            Me.TabValeursMethodeLORVODOR = CType(target,System.Windows.Controls.TabItem)
            Return
        End If
        If (connectionId = 7) Then
            Me.frmValeursMethodeLORVODOR = CType(target,System.Windows.Controls.Frame)
            Return
        End If
        If (connectionId = 8) Then
            Me.TabValeursAutreMethode = CType(target,System.Windows.Controls.TabItem)
            Return
        End If
        If (connectionId = 9) Then
            Me.frmValeursAutreMethode = CType(target,System.Windows.Controls.Frame)
            Return
        End If
        Me._contentLoaded = true
    End Sub
End Class
