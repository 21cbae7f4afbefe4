' Adds no members to CritereRechercheBase and carries only what that base class defines.
Imports LORVODOR.Data.Entites.Base
Imports LORVODOR.Utilitaires
Public Class V_remunerationGlobaleDetailleeCritere
    Inherits CritereRechercheBase
#Region "Champs"

#End Region

#Region "Constructeurs"

#End Region

#Region "Propriétés"

#End Region

End Class
