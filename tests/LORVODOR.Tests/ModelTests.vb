Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports Xunit

''' <summary>
''' Checks two model behaviours on their own: an indemnity result survives a round trip through XML
''' serialisation and CalculIndemnite, and each sub-file type maps to the type that follows it in
''' the sequence.
''' </summary>
Public Class ModelTests

    ''' <summary>A saved indemnity calculation is read back from its XML (CalculIndemnite.ResultatCalculeIndemnite).</summary>
    <Fact>
    Public Sub SerialiserXml_CalculIndemniteLeRelit()
        Dim resultat As New ResultatCalculerIndemnite With {.ModeVersement = "$",
            .Titulaire = New Titulaire With {.NomTitulaire = "Tremblay", .NumeroCategorieEmploi = 4},
            .PreferencesCalcul = New PreferencesCalcul With {.DatePremierVersement = New Date(2021, 3, 31), .NombreVersement = 2}}
        resultat.DonneesIndemnite.Ajouter(New Indemnite(New Date(2021, 1, 15), 35D, 1.25D, "$"))

        ' With both flags True, the output has neither the XML declaration nor the xsi namespace,
        ' as the first two asserts check.
        Dim xml As String = New ServiceSerialisation().SerialiserXml(resultat, True, True)
        Dim relu As ResultatCalculerIndemnite = New CalculIndemnite With {.ContenuXML = xml}.ResultatCalculeIndemnite

        Assert.DoesNotContain("<?xml", xml)
        Assert.DoesNotContain("xmlns:xsi", xml)
        Assert.Equal("Tremblay", relu.Titulaire.NomTitulaire)
        Assert.Equal(New Date(2021, 3, 31), relu.PreferencesCalcul.DatePremierVersement)
        ' The 1.25 passed as the third Indemnite argument reads back as EcartCalcul.
        Assert.Equal(1.25D, relu.DonneesIndemnite.Single().EcartCalcul)
        ' With the last flag False, the XML still reads back through the same path.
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
        ' In these cases an A type leads to its NA of the same number, and an NA type leads to the
        ' A of the next number; V3 has no successor and gives Nothing.
        Assert.Equal(suivant, Sous_dossier.DeterminerTypeSousDossierSuivant(type))
    End Sub

End Class
