Imports LORVODOR.Utilitaires.ListExtensions
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Enums.Constantes
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires

Partial Public Class OutilDeCalculViewModel
    Inherits ViewModelBase
End Class
