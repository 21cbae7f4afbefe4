Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.Enums
Imports Xunit

Public Class ViewModelTests

    ''' <summary>The history picks its reports from the state of the consulted sub-file (HistoriqueViewModel).</summary>
    <Theory>
    <InlineData("M2NA", EnumEtatApplication.CD)>
    <InlineData("M1A", EnumEtatApplication.CA)>
    <InlineData("ENA1", EnumEtatApplication.CB)>
    <InlineData("V3", EnumEtatApplication.AU)>
    Public Sub ContexteHistorique_EtatSelonLeTypeDeSousDossier(type As String, etat As EnumEtatApplication)
        Dim table As New Sous_dossierDataSet.Sous_dossierDataTable()
        Dim ligne = table.NewSous_dossierRow()
        ligne.sdoss_type = type
        Assert.Equal(etat, New ContexteHistorique(ligne).EtatApplication)
    End Sub

    ''' <summary>The maintenance number is read whole from the sub-file type, from the tenth on too.</summary>
    <Fact>
    Public Sub GetNbMaintient_NumeroEntier()
        Assert.Equal(12, TypeSousDossier.GetNbMaintient("M12A"))
    End Sub

End Class
