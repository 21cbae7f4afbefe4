Imports System.Windows
Imports System.Windows.Controls

#Region "ILorvodorTabPage"

''' <summary>
''' ILorvodorTabPage doit être implémenté par une page LORVODOR qui contient plusieurs tabs, comme Simulation ou Rapports.
''' </summary>
''' <remarks></remarks>
Public Interface ILorvodorTabPage

    ''' <summary>
    ''' Raised when the selected tab changes. The arguments carry the ID of the new tab and the
    ''' frame that hosts it.
    ''' </summary>
    Event TabChanged As EventHandler(Of TabChangedEventArgs)

    ''' <summary>
    ''' Sélectionne un frame selon l'identifiant
    ''' Plus tard, cet identifiant viendra du fichier XML d'étapes
    ''' </summary>
    ''' <param name="tabID"></param>
    ''' <remarks>On pourra ainsi utiliser la navigation XML pour les différents tabs au lieu de seulement changer
    ''' le focus.</remarks>
    Sub SelectionnerTab(ByVal tabID As String)

    ''' <summary>
    ''' Retourne tous les frames qui sont présents dans ce tabcontrol
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetTabs() As Frame()

    ''' <summary>
    ''' Extrait le contexte de données d'un "tab" (Frame) à partir de son ID
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function GetContexteByTabID(ByVal tabID As String) As ViewModel.Base.ViewModelBase

    Function OverrideTabIDCibleAidePage() As String

    ''' <summary>
    ''' Both values are stored as given, with no checks, and their setters stay public after
    ''' construction.
    ''' </summary>
    Class TabChangedEventArgs
        Inherits EventArgs

#Region "Properties/Variables"
        Public Property TabID As String
        Public Property FrameHote As Frame
#End Region

        Public Sub New(ByVal tabID As String, ByVal frameHote As Frame)
            Me.TabID = tabID
            Me.FrameHote = frameHote
        End Sub

    End Class


End Interface

#End Region
