' Shows four tabs, each hosting a Frame, and decides on load which of them to fill and show from
' the main window's evaluation mode. The string tab IDs ("TabPonderation", "TabDistribution",
' "TabValeursMethodeLORVODOR", "TabValeursAutreMethode") link SelectionnerTab, the selection
' handler, CreerContexte and GetContexteByTabID, so all four Select blocks must stay in step. The
' Loaded handler navigates the visible frames to their inner pages. Contexte and
' GetContexteByTabID then read the view model of the page a frame holds. Tab switches are reported
' through TabChanged with the tab ID and its frame.
Option Explicit On
Option Infer On

Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
''' <summary>
''' Interaction logic for PonderationDistributionMethodeEvaluation.xaml
''' </summary>
Partial Public Class PonderationDistributionMethodeEvaluation
    Inherits Page
    Implements ILorvodorTabPage, ILorvodorPage

    ''' <summary>
    ''' A null or empty ID does nothing and an unknown ID throws. Setting IsSelected changes the
    ''' TabControl's selection, so tabs_SelectionChanged runs and TabChanged is raised.
    ''' </summary>
    Public Sub SelectionnerTab(ByVal tabID As String) Implements ILorvodorTabPage.SelectionnerTab
        If Not String.IsNullOrEmpty(tabID) Then
            Select Case tabID
                Case "TabPonderation"
                    Me.TabPonderation.IsSelected = True

                Case "TabDistribution"
                    Me.TabDistribution.IsSelected = True

                Case "TabValeursMethodeLORVODOR"
                    Me.TabValeursMethodeLORVODOR.IsSelected = True
                Case "TabValeursAutreMethode"
                    Me.TabValeursAutreMethode.IsSelected = True
                Case Else
                    Throw New ArgumentException
            End Select
        End If
    End Sub

    Public Event TabChanged As EventHandler(Of ILorvodorTabPage.TabChangedEventArgs) Implements ILorvodorTabPage.TabChanged

    Private Sub tabs_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles tabs.SelectionChanged
        ' SelectionChanged is a routed event that also bubbles up from selectors inside the hosted
        ' pages, so this check keeps those from being reported as tab changes.
        If TypeOf e.Source Is TabControl Then
            Dim frm As Frame
            Dim tabID As String
            ' Select Case True takes the first tab whose IsSelected is true. If no tab is
            ' selected, it throws.
            Select Case True
                Case TabPonderation.IsSelected
                    tabID = "TabPonderation"
                    frm = frmPonderation

                Case TabDistribution.IsSelected
                    tabID = "TabDistribution"
                    frm = frmDistribution

                Case TabValeursMethodeLORVODOR.IsSelected
                    tabID = "TabValeursMethodeLORVODOR"
                    frm = frmValeursMethodeLORVODOR
                Case TabValeursAutreMethode.IsSelected
                    tabID = "TabValeursAutreMethode"
                    frm = frmValeursAutreMethode

                Case Else
                    Throw New ArgumentException
            End Select
            ' For example, picking the distribution tab raises TabChanged with "TabDistribution"
            ' and frmDistribution.
            OnTabChanged(New ILorvodorTabPage.TabChangedEventArgs(tabID, frm))
        End If
    End Sub
    Protected Sub OnTabChanged(ByVal e As ILorvodorTabPage.TabChangedEventArgs)
        RaiseEvent TabChanged(Me, e)
    End Sub


    Private Sub PonderationDistributionMethodeEvaluation_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

        ' The cast throws if the hosting window's DataContext isn't a MainWindowDataContext.
        Dim mainContexte = CType(Window.GetWindow(Me).DataContext, DataContext.MainWindowDataContext)


        ' In LORVODOR mode three frames get pages and the other-method tab is hidden. In the other
        ' mode only frmValeursAutreMethode gets a page and the other three tabs are hidden. Any
        ' other mode leaves every frame empty. Loaded can fire again if the page re-enters the
        ' visual tree, and each run navigates to fresh page instances.
        Select Case mainContexte.MethodeEvaluation
            Case ModeEvaluation.ModeEval.MethodeLORVODOR
                frmPonderation.Navigate(New Ponderation)
                frmDistribution.Navigate(New DistributionDesPoints)
                frmValeursMethodeLORVODOR.Navigate(New ValeursMethodeLORVODOR)
                TabValeursAutreMethode.Visibility = Windows.Visibility.Collapsed
            Case ModeEvaluation.ModeEval.MethodeAutre
                TabPonderation.Visibility = Windows.Visibility.Collapsed
                TabDistribution.Visibility = Windows.Visibility.Collapsed
                TabValeursMethodeLORVODOR.Visibility = Windows.Visibility.Collapsed
                frmValeursAutreMethode.Navigate(New ValeursAutreMethode)
        End Select

    End Sub

    ''' <summary>
    ''' Builds a new view model from etape.TabId rather than from the current selection, passing it
    ''' the main context. An unknown ID throws.
    ''' </summary>
    Public Function CreerContexte(mainContexte As DataContext.MainWindowDataContext, etape As Etape) As ViewModelBase Implements ILorvodorPage.CreerContexte
        Dim obj As ViewModelBase = Nothing
        Select Case etape.TabId
            Case "TabPonderation"
                obj = New ViewModel.PonderationViewModel(mainContexte)

            Case "TabDistribution"
                obj = New ViewModel.DistributionDesPointsViewModel(mainContexte)

            Case "TabValeursMethodeLORVODOR"
                obj = New ViewModel.ValeursMethodeLORVODORViewModel(mainContexte)

            Case "TabValeursAutreMethode"
                obj = New ViewModel.ValeursAutreMethodeViewModel(mainContexte)

            Case Else
                Throw New ArgumentException()
        End Select
        Return obj
    End Function
    ''' <summary>
    ''' Returns Nothing when the selected tab's frame is empty or its page isn't loaded yet. The
    ''' frame's content must be a Page that implements ILorvodorPage.
    ''' </summary>
    Public ReadOnly Property Contexte As ViewModelBase Implements ILorvodorPage.Contexte
        Get
            Dim frm As Frame
            Select Case True
                Case TabPonderation.IsSelected
                    frm = frmPonderation

                Case TabDistribution.IsSelected
                    frm = frmDistribution

                Case TabValeursMethodeLORVODOR.IsSelected
                    frm = frmValeursMethodeLORVODOR
                Case TabValeursAutreMethode.IsSelected
                    frm = frmValeursAutreMethode

                Case Else
                    Throw New ArgumentException
            End Select
            If frm.Content IsNot Nothing AndAlso CType(frm.Content, Page).IsLoaded Then
                Return CType(frm.Content, ILorvodorPage).Contexte
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' The four frames come back in a fixed order, including frames of hidden tabs, which may hold
    ''' no content.
    ''' </summary>
    Public Function GetTabs() As Frame() Implements ILorvodorTabPage.GetTabs

        Return {frmPonderation, frmDistribution, frmValeursMethodeLORVODOR, frmValeursAutreMethode}
    End Function

    ''' <summary>
    ''' Unlike Contexte, this doesn't check that the frame has content or a loaded page. Pass only
    ''' IDs of tabs whose frame was navigated in the current mode.
    ''' </summary>
    Public Function GetContexteByTabID(tabID As String) As ViewModelBase Implements ILorvodorTabPage.GetContexteByTabID
        Dim frm As Frame
        Select Case tabID
            Case "TabPonderation"
                frm = frmPonderation

            Case "TabDistribution"
                frm = frmDistribution

            Case "TabValeursMethodeLORVODOR"
                frm = frmValeursMethodeLORVODOR

            Case "TabValeursAutreMethode"
                frm = frmValeursAutreMethode


            Case Else
                Throw New ArgumentException
        End Select
        Return CType(frm.Content, ILorvodorPage).Contexte
    End Function

    ''' <summary>
    ''' Nothing supplies no help-page URI of its own.
    ''' </summary>
    Public Function OverrideUriCibleAidePage() As Uri Implements ILorvodorPage.OverrideUriCibleAidePage
        Return Nothing
    End Function
    Public Function OverrideTabIDCibleAidePage() As String Implements ILorvodorTabPage.OverrideTabIDCibleAidePage
        Return Nothing
    End Function
End Class
