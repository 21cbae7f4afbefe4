Imports LORVODOR.Utilitaires
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model

Namespace Routine
''' <summary>
''' Deletes a dossier's database and its row. The dossier is given through Dossier, or defaults to
''' the context's current one.
''' </summary>
Public Class SupprimerDossier
    Inherits Base.Routine_Base

    Private _dossier As DossiersDataSet.DossiersRow

    Public Sub New(mainWindowDataContext As DataContext.MainWindowDataContext)
        MyBase.New(mainWindowDataContext)
    End Sub

    ''' <summary>
    ''' Lazily defaults to MainWindowDataContext.Dossier when no row was assigned. A caller can set
    ''' another row before Executer.
    ''' </summary>
    Public Property Dossier() As DossiersDataSet.DossiersRow
        Get
            If _dossier Is Nothing Then
                _dossier = MainWindowDataContext.Dossier
            End If
            Return _dossier
        End Get
        Set(value As DossiersDataSet.DossiersRow)
            _dossier = value
        End Set
    End Property

    Public Overrides Sub Executer()
        Dim gestionBD As New Utilitaires.BD()
        ' The database is dropped first, using the row's database name, then the row itself is
        ' deleted.
        gestionBD.DeleteDB(Me.Dossier.doss_Nom_BD)

        Dim m As New Dossiers()
        m.Delete(Me.Dossier.DossiersID)

        SetResultat(Enums.ResultatOperation.ResultatEnum.SuccesAvecNavigationDossier)
    End Sub

    Public Overrides Sub Finaliser()
        ' DossiersID is reset to 0, so the context no longer holds the deleted dossier's id.
        MainWindowDataContext.DossiersID = 0
    End Sub

    Public Overrides ReadOnly Property TraitementCompleteDescription() As String
        Get
            Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-110000")
        End Get
    End Property

    Public Overrides ReadOnly Property TraitementDescription() As String
        Get
            Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-940000")
        End Get
    End Property

End Class
End Namespace
