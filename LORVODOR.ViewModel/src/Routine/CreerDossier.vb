' Saves a folder row and its sub-folder rows, runs MiseAJourBDDossier for that folder's ID, and
' then updates the main window context and moves to the next step or the requested step. Callers
' set Dossier and either SousDossiers or the single SousDossier before Executer. Finaliser must
' run after Executer because it reads the ID that the save left on Dossier.
Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.Utilitaires

Namespace Routine
Public Class CreerDossier
    Inherits Base.Routine_Base

    Public Property Dossier As DossiersDataSet.DossiersRow
    ''' <summary>
    ''' Setting one row replaces SousDossiers with a new table that holds a copy of that row's
    ''' values, loaded as unchanged, so any rows set earlier are dropped.
    ''' </summary>
    Public WriteOnly Property SousDossier As Sous_dossierDataSet.Sous_dossierRow
        Set(value As Sous_dossierDataSet.Sous_dossierRow)
            Dim s_dossiers As New Sous_dossierDataSet.Sous_dossierDataTable
            s_dossiers.LoadDataRow(value.ItemArray, True)
            SousDossiers = s_dossiers
        End Set
    End Property
    Public Property SousDossiers As Sous_dossierDataSet.Sous_dossierDataTable

    Public Property EstModeCreation As Boolean

    Public Sub New(ByVal mainWindowDataContext As DataContext.MainWindowDataContext)
        MyBase.New(mainWindowDataContext)
        AfficherDialogueFin = False
    End Sub


    Public Overrides Sub Executer()
        ''----------------------------------------------------------------------------------
        ''--BD
        Dim BD As New Utilitaires.BD
        BD.TerminerProcessus("master")

        ''----------------------------------------------------------------------------------
        ''--Créer Dossier
        Dim Dossiers As New Model.Dossiers
        ' A negative ID marks a row that is not stored yet, so that row is inserted; an ID of zero
        ' or more updates the existing row.
        If Dossier.DossiersID >= 0 Then Dossiers.Update(Dossier) Else Dossiers.Insert(Dossier)

        Dim MiseAJourBD As MiseAJourBDDossier

        ''----------------------------------------------------------------------------------
        ''--Créer Sous dossier
        Dim Sous_dossiers As New Model.Sous_dossier(Dossier.DossiersID)
        For Each sdossier In SousDossiers
            ' Each sub-folder is linked to the folder ID as it stands after the save above, so for
            ' a new folder it takes whatever ID the insert left on the row.
            sdossier.DossierID = Dossier.DossiersID
            If sdossier.Sous_dossierID >= 0 Then
                Sous_dossiers.Update(sdossier)
            Else
                ' Only new sub-folders get evaluation mode 1; stored sub-folders keep their
                ' current value.
                sdossier.sdoss_mode_evaluation = 1
                Sous_dossiers.Insert(sdossier)
            End If

        Next


        MiseAJourBD = New MiseAJourBDDossier(MainWindowDataContext, Dossier.DossiersID)
        MiseAJourBD.Executer()

        SetResultat(ResultatOperation.ResultatEnum.Success)
    End Sub

    Public Overrides Sub Finaliser()
        Dim ID As String = MainWindowDataContext.IDEtapeCourante
        ' A context ID of 0 means no folder is open yet, so the saved folder is adopted; otherwise
        ' the open folder is reloaded to pick up the changes.
        If MainWindowDataContext.DossiersID = 0 Then
            MainWindowDataContext.DossiersID = Dossier.DossiersID
        Else
            MainWindowDataContext.RechargerDossier()
        End If

        If String.IsNullOrEmpty(MainWindowDataContext.ArgsEtapeCourante) Then
            MainWindowDataContext.PasserAEtapeSuivante()
        Else
            ' In edit mode, navigation uses the step ID read before the reload; in creation mode,
            ' the step ID is read again after it.
            If Not Me.EstModeCreation Then 'mode moidifier
                MainWindowDataContext.Naviguer(ID)
            Else
                MainWindowDataContext.Naviguer(MainWindowDataContext.IDEtapeCourante)
            End If
        End If
    End Sub

    Public Overrides ReadOnly Property TraitementCompleteDescription As String
        Get
            Return MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-999999")
        End Get
    End Property

    Public Overrides ReadOnly Property TraitementDescription As String
        Get
            Return MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-999998")
        End Get
    End Property

End Class
End Namespace
