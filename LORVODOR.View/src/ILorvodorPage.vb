' Contract for pages: each exposes its view model, builds one from the main window context and a
' step, and returns a help page Uri.
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports System.Xml.Serialization
Imports LORVODOR.Model
Imports System.Windows
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Base




''' <summary>
''' Interface des pagex XAML
''' </summary>
Public Interface ILorvodorPage

    ReadOnly Property Contexte As ViewModelBase

    Function CreerContexte(mainContexte As DataContext.MainWindowDataContext, etape As data.Entites.LORVODOR3.x.xml.Etape) As ViewModelBase
    Function OverrideUriCibleAidePage() As Uri

End Interface
