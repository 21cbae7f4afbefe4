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

    ''' <summary>Stored integers keep their meaning: 2 is the other evaluation method and the individual estimate.</summary>
    <Fact>
    Public Sub ValeursEnregistrees_DonnentLesMethodes()
        Assert.Equal(ModeEvaluation.ModeEval.MethodeAutre, ModeEvaluation.ToModeEvaluation(2))
        Assert.Equal(ModeEvaluation.ModeEval.MethodeLORVODOR, ModeEvaluation.ToModeEvaluation(1))
        Assert.Equal(MethodeEstimationEcart.MethodeEstimationEcartEnum.Individuelle, MethodeEstimationEcart.ToMethodeEstimationEcart(2))
        Assert.Equal(2, FinEvenementEnum.ToInteger(FinEvenementEnum.FinEvenement.TerminerProcessus))
    End Sub

    ''' <summary>A sub-type belongs to the benefit type of its range in the value domain.</summary>
    <Theory>
    <InlineData(8, TypeAvantage.TypeAvantageValeur.HeuresChomeesEtPayees)>
    <InlineData(19, TypeAvantage.TypeAvantageValeur.RemunerationFlexible)>
    <InlineData(23, TypeAvantage.TypeAvantageValeur.Assurances)>
    <InlineData(35, TypeAvantage.TypeAvantageValeur.AutresAvantagesHorsSalaire)>
    Public Sub SousTypeAvantage_TypeSelonLaPlage(sousType As Integer, type As TypeAvantage.TypeAvantageValeur)
        Assert.Equal(type, SousTypeAvantage.ToTypeAvantage(sousType))
    End Sub

End Class
