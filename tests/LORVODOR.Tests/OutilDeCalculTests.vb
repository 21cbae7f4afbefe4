Imports System.ComponentModel
Imports System.Reflection
Imports System.Runtime.Serialization
Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel
Imports LORVODOR.ViewModel.DataContext
Imports Xunit

Public Class OutilDeCalculTests

    ''' <summary>Outil de calcul for the benefit group 7, without a database (the main context is left empty).</summary>
    Private Shared Function Outil() As OutilDeCalculViewModel
        Dim vm As New OutilDeCalculViewModel(CType(FormatterServices.GetUninitializedObject(GetType(MainWindowDataContext)), MainWindowDataContext))
        Dim groupe = New Groupe_avantageDataSet.Groupe_avantageDataTable().NewGroupe_avantageRow()
        groupe.Groupe_avantage_id = 7
        GetType(OutilDeCalculViewModel).GetField("_groupAvantageSelectionne", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(vm, groupe)
        Return vm
    End Function

    ''' <summary>Flexible pay: 4 monthly periods numbered 1 to 4; a cell edit refreshes the totals, and the
    ''' yearly total is the average of the periods entered (not zero) times the periods per year.</summary>
    <Fact>
    Public Sub RemunerationFlexible_TotalAnnuelSurLesPeriodesSaisies()
        Dim vm = Outil()
        Dim mois = CType(New V_type_periode_renumDataSet.V_type_periode_renumDataTable().NewRow(), V_type_periode_renumDataSet.V_type_periode_renumRow)
        mois.ID = "3"
        mois.Message = "Mois"
        mois.CommentaireInterne = "12"
        vm.RemunNbrPeriodCommissions = 4
        vm.TypesPeriodesCommissionsSelectionne = mois

        Dim periodes = vm.RemunFlexPeriodeCommissions
        Assert.Equal(4, periodes.Count)
        Assert.Equal("Mois 4", periodes(3).Remun_flex_periode_desc)
        Assert.Equal(7, periodes(3).Groupe_avantage_id)

        Dim avertis As New List(Of String)
        AddHandler vm.PropertyChanged, Sub(s, e) avertis.Add(e.PropertyName)
        periodes(0).remun_mnt_period = 100D
        Assert.Contains("TotalAnnuelCommissions", avertis)
        periodes(1).remun_mnt_period = 200D
        periodes(3).remun_mnt_period = 300D
        Assert.Equal(600D, vm.TotalPeriodeCommissions)
        Assert.Equal(2400D, vm.TotalAnnuelCommissions)
    End Sub

    ''' <summary>Normal hours of a year: hours a day × days a week × weeks a year, added over the periods.</summary>
    <Fact>
    Public Sub HeuresNormales_TotalAnnuel()
        Dim vm = Outil()
        Dim table As New V_periode_hrs_norm_renumDataSet.V_periode_hrs_norm_renumDataTable
        For Each p In {({7.5D, 5D, 26D}), ({8D, 4D, 26D})}
            Dim ligne = CType(table.NewRow(), V_periode_hrs_norm_renumDataSet.V_periode_hrs_norm_renumRow)
            ligne.nombr_hrs_jour = p(0)
            ligne.nombr_jrs_semaine = p(1)
            ligne.nombr_sem_an = p(2)
            table.Rows.Add(ligne)
        Next
        vm.PeriodesHrsNormRenum = table
        Assert.Equal(975D + 832D, vm.TotalNombrHrsAn)
    End Sub

End Class
