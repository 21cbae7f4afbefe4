Imports System.Xml
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.LORVODOR3.x.xml
Imports Xunit

Public Class DataEntitesTests

    ''' <summary>
    ''' Each call builds a new instance, so the comparisons below are between distinct objects
    ''' holding the same values.
    ''' </summary>
    Private Shared Function Preferences() As PreferencesCalcul
        Return New PreferencesCalcul With {.DatePremierVersement = #2021-06-30#, .DateDebutAjustement = #2021-01-15#,
            .FrequenceVersement = 15, .ModeCalculAjustement = EnumModeCalculAjustement.Prorata, .NombreHeureSuggere = 35, .NombreVersement = 3}
    End Function

    ''' <summary>Same preferences keep the saved calculation; a new mode or frequency drops the multipliers.</summary>
    <Fact>
    Public Sub PreferencesCalcul_ComparerEtatCalcul()
        Assert.Equal(EnumResultatCalcul.CalculEnregistre, Preferences().ComparerEtatCalcul(Preferences()))
        Dim autre = Preferences()
        autre.NombreVersement = 2
        ' Changing only the number of payments gives Different. The next step also changes the
        ' mode on the same object, and that gives DifferenceEvenement.
        Assert.Equal(EnumResultatCalcul.Different, autre.ComparerEtatCalcul(Preferences()))
        autre.ModeCalculAjustement = EnumModeCalculAjustement.Taux_Horaire
        Assert.Equal(EnumResultatCalcul.DifferenceEvenement, autre.ComparerEtatCalcul(Preferences()))
    End Sub

    <Fact>
    Public Sub DonneesIndemnite_TotalSuitLesLignes()
        Dim donnees As New DonneesIndemnite
        donnees.Ajouter(New Indemnite(#2021-01-15#, 35, 0.5D, "$"))
        donnees.Ajouter(New Indemnite(#2021-01-31#, 35, 0.333D, "$"))
        ' 35 x 0.5 = 17.50 and 35 x 0.333 = 11.655, counted as 11.66, so the total is 29.16.
        Assert.Equal(17.5D + 11.66D, donnees.IndemniteTotal)
        Dim avertis As New List(Of String)
        AddHandler donnees.PropertyChanged, Sub(s, e) avertis.Add(e.PropertyName)
        ' Notifications are switched on before the edit, so the change to the second line is
        ' reported as IndemniteTotal.
        donnees.ActiverNotification()
        ' A multiplier of zero removes the second line's share, which leaves only 17.50.
        donnees(1).NombreAgentMultiplicateur = 0
        Assert.Contains("IndemniteTotal", avertis)
        Assert.Equal(17.5D, donnees.IndemniteTotal)
    End Sub

    ''' <summary>Equal yearly payments to the cent; the last one takes the rest.</summary>
    <Fact>
    Public Sub DonneesVersement_RepartitLeTotal()
        Dim versements As New DonneesVersement(100D, 3, #2021-06-30#)
        ' 100 / 3 gives 33.33 for the first two payments, and the last takes the rest: 100 - 66.66
        ' = 33.34.
        Assert.Equal({33.33D, 33.33D, 33.34D}, versements.Select(Function(v) v.TotalAVerser))
        ' The third payment falls two years after 2021-06-30, one year per payment.
        Assert.Equal(#2023-06-30#, versements(2).DateVersement)
        Assert.Equal(100D, versements.VersementTotal)
        versements.Notifier(200D)
        Assert.Equal(200D, versements.VersementTotal)
        Assert.Equal(66.66D, versements(2).TotalAVerser)
    End Sub

    ''' <summary>
    ''' B has order 10 and comes before A, which has order 9, so sorting must reorder them. A also
    ''' holds a nested page-header sub-report.
    ''' </summary>
    Private Const FLUX As String =
        "<lorvodor><fluxTravail><scenario id='acceuil'>" &
        "<etape id='101' libelle='Emplois' uri='Pages/Emplois.xaml' estEtapeAffichage='true'><tabId>tabEmplois</tabId></etape>" &
        "<rapport id='B' ordre='10' uri='Layouts/B.rpx' dataSource='GetB'/>" &
        "<rapport id='A' ordre='9' uri='Layouts/A.rpx' validerEcart='true'>" &
        "<rapport id='EnteteRapport' uri='Layouts/Entete.rpx' section='PageHeader' targetControl='SrEntete'/></rapport>" &
        "</scenario></fluxTravail></lorvodor>"

    <Fact>
    Public Sub Rapport_LitEtTrieParOrdre()
        Dim doc As New XmlDocument()
        doc.LoadXml(FLUX)
        ' The XPath keeps only rapport elements that are direct children of the scenario, so the
        ' nested EnteteRapport is not listed.
        Dim rapports = (From n As XmlNode In doc.SelectNodes("//rapport[parent::scenario[@id='acceuil']]") Select New Rapport(n)).ToArray()
        ' Sorting follows each report's order, so 9 before 10 gives A, then B.
        Array.Sort(rapports)
        Assert.Equal({"A", "B"}, rapports.Select(Function(r) r.RapportID))
        Dim a As New Rapport("A", doc)
        Assert.Equal("Layouts/A.rpx", a.Uri.ToString())
        Assert.Contains("validerEcart", a.AttributsSpeciaux)
        Assert.Equal("SrEntete", a.SousRapport.Single().TargetControl)
        Assert.Equal("GetB", rapports(1).DataSource)
        ' Union keeps one A, so the A read from the list and the one built by ID compare equal.
        Assert.Single(rapports.Union({a}).Where(Function(r) r.RapportID = "A"))
    End Sub

End Class
