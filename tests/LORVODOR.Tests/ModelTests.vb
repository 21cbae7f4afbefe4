Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports Xunit

Public Class ModelTests

    ''' <summary>A saved indemnity calculation is read back from its XML (CalculIndemnite.ResultatCalculeIndemnite).</summary>
    <Fact>
    Public Sub SerialiserXml_CalculIndemniteLeRelit()
        Dim resultat As New ResultatCalculerIndemnite With {.ModeVersement = "$",
            .Titulaire = New Titulaire With {.NomTitulaire = "Tremblay", .NumeroCategorieEmploi = 4},
            .PreferencesCalcul = New PreferencesCalcul With {.DatePremierVersement = New Date(2021, 3, 31), .NombreVersement = 2}}
        resultat.DonneesIndemnite.Ajouter(New Indemnite(New Date(2021, 1, 15), 35D, 1.25D, "$"))

        Dim xml As String = New ServiceSerialisation().SerialiserXml(resultat, True, True)
        Dim relu As ResultatCalculerIndemnite = New CalculIndemnite With {.ContenuXML = xml}.ResultatCalculeIndemnite

        Assert.DoesNotContain("<?xml", xml)
        Assert.DoesNotContain("xmlns:xsi", xml)
        Assert.Equal("Tremblay", relu.Titulaire.NomTitulaire)
        Assert.Equal(New Date(2021, 3, 31), relu.PreferencesCalcul.DatePremierVersement)
        Assert.Equal(1.25D, relu.DonneesIndemnite.Single().EcartCalcul)
        Assert.Equal("$", New CalculIndemnite With {.ContenuXML = New ServiceSerialisation().SerialiserXml(resultat, True, False)}.ResultatCalculeIndemnite.ModeVersement)
    End Sub

    ''' <summary>Closing a sub-file opens the next one of its sequence (FermerDossier).</summary>
    <Theory>
    <InlineData("EA", "ENA")>
    <InlineData("EA1", "ENA1")>
    <InlineData("ENA1", "EA2")>
    <InlineData("ENA", "M1A")>
    <InlineData("M1A", "M1NA")>
    <InlineData("M12NA", "M13A")>
    <InlineData("V3", Nothing)>
    Public Sub DeterminerTypeSousDossierSuivant_SuitLaSequence(type As String, suivant As String)
        Assert.Equal(suivant, Sous_dossier.DeterminerTypeSousDossierSuivant(type))
    End Sub

    ''' <summary>The previous sub-file is the last closed one, never the open one nor an event's.</summary>
    <Fact>
    Public Sub ChoisirSousDossierPrecedent_DernierFermeHorsEvenement()
        Dim table As New Sous_dossierDataSet.Sous_dossierDataTable()
        Dim ajouter = Sub(id As Integer, type As String, dateEffective As Date?)
                          Dim ligne = table.NewSous_dossierRow()
                          ligne.Sous_dossierID = id
                          ligne.DossierID = 1
                          ligne.sdoss_type = type
                          If dateEffective.HasValue Then ligne.sdoss_date_effective = dateEffective.Value
                          table.AddSous_dossierRow(ligne)
                      End Sub
        ajouter(1, "EA1", New Date(2020, 5, 1))
        ajouter(2, "ENA1", New Date(2020, 9, 1))
        ajouter(3, "V1", New Date(2021, 1, 1))
        ajouter(4, "EA2", Nothing)

        Assert.Equal(2, Sous_dossier.ChoisirSousDossierPrecedent(table).Sous_dossierID)
        Assert.Null(Sous_dossier.ChoisirSousDossierPrecedent(table.Where(Function(sd) sd.Sous_dossierID > 2)))
    End Sub

    ''' <summary>The RRSR gap table drops events and categories without a gap and has one column per event kept.</summary>
    <Fact>
    Public Sub EcartsSalariaux_ExclusionsEtColonnesParEvenement()
        Dim ecarts As New DataTable()
        For Each colonne In {"categ_num", "EvenementID"}
            ecarts.Columns.Add(colonne, GetType(Integer))
        Next
        ecarts.Columns.Add("categ_nom", GetType(String))
        ecarts.Columns.Add("DateEvenement", GetType(Date))
        For Each colonne In {"EcartSalarial", "EcartSalarialPourcentage", "EcartMaintien", "EcartMaintienPourcentage"}
            ecarts.Columns.Add(colonne, GetType(Decimal))
        Next
        ' Category 1 has a gap at the second event only; category 2 never; the third event has none.
        ecarts.Rows.Add(1, 10, "Commis", New Date(2021, 1, 1), 0D, 0D, 3D, 1D)
        ecarts.Rows.Add(1, 20, "Commis", New Date(2021, 6, 1), 2.5D, 1D, 3D, 1D)
        ecarts.Rows.Add(1, 30, "Commis", New Date(2021, 9, 1), DBNull.Value, DBNull.Value, 3D, 1D)
        ecarts.Rows.Add(2, 10, "Magasinier", New Date(2021, 1, 1), 0D, 0D, DBNull.Value, DBNull.Value)
        ecarts.Rows.Add(2, 20, "Magasinier", New Date(2021, 6, 1), 0D, 0D, DBNull.Value, DBNull.Value)

        Dim gardes = ServiceEcartSalaire.FiltrerEcarts(ecarts, True, True)
        Dim table As DataTable = ServiceEcartSalaire.ConstruireTableRapport(gardes, "EcartSalarial", "EcartMaintien", "{0:N2} $")

        Assert.Equal(New Date(2021, 6, 1), ServiceEcartSalaire.GrouperParCategorie(gardes).Single().ListeEcartSalaireEvenement.Single().DateEvenement)
        Assert.Equal({"categ_num", "categ_nom", "EcartSalarial1", "EcartSalarialTotal"}, table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray())
        Assert.Equal(String.Format("{0:N2} $", 2.5D), table.Rows.Cast(Of DataRow).Single()("EcartSalarial1"))
        Assert.Equal(3, ServiceEcartSalaire.FiltrerEcarts(ecarts, False, False).Select(Function(r) r("EvenementID")).Distinct().Count())
    End Sub

End Class
