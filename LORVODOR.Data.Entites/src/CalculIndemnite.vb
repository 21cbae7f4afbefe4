Imports System.IO
Imports System.Xml.Serialization
Imports LORVODOR.Utilitaires

''' <summary>
''' Calcul d'indemnité d'un titulaire : une ligne de la table des calculs d'indemnité, dont le
''' résultat est enregistré en XML (ContenuXML).
''' </summary>
Public Class CalculIndemnite

    ''' <summary>
    ''' Raw XML of the result. _resultatCalculeIndemnite caches its deserialized form.
    ''' </summary>
    Private _contenuXML As String
    Private _resultatCalculeIndemnite As ResultatCalculerIndemnite

    <NomChamp("IndemniteID", True)>
    Public Property IndemniteID As Integer?
    <NomChamp("Sous_dossierID")>
    Public Property SousDossierID As Integer
    <NomChamp("categ_empl_num")>
    Public Property NumeroCategorieEmploi As Integer
    <NomChamp("categ_nom")>
    Public Property NomCategorieEmploi As String
    <NomChamp("indem_nom_titulaire")>
    Public Property NomTitulaire As String
    ''' <summary>Nothing tant que le calcul reste à faire.</summary>
    <NomChamp("indem_date_calcul")>
    Public Property DateCalcul As Date?

    <NomChamp("indem_contenuXml")>
    Public Property ContenuXML As String
        Get
            Return _contenuXML
        End Get
        Set(value As String)
            _contenuXML = value
            ' Clearing the cache makes the next read deserialize the new XML rather than return
            ' the result of the old one.
            _resultatCalculeIndemnite = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Le résultat lu de ContenuXML à la première lecture, puis gardé ; Nothing sans XML.
    ''' </summary>
    <NomChamp("", False, True)>
    Public ReadOnly Property ResultatCalculeIndemnite As ResultatCalculerIndemnite
        Get
            ' Deserialization is lazy and happens once per XML value. Nothing or whitespace XML
            ' yields Nothing. If Deserialize throws, the cache stays Nothing, so each later read
            ' tries again.
            If _resultatCalculeIndemnite Is Nothing AndAlso Not String.IsNullOrWhiteSpace(_contenuXML) Then
                Using lecteur As New StringReader(_contenuXML)
                    _resultatCalculeIndemnite = DirectCast(New XmlSerializer(GetType(ResultatCalculerIndemnite)).Deserialize(lecteur), ResultatCalculerIndemnite)
                End Using
            End If
            ' The cached instance is returned itself, so edits to it persist across reads until
            ' ContenuXML is reassigned. They are never written back into the XML.
            Return _resultatCalculeIndemnite
        End Get
    End Property

    ''' <summary>
    ''' These payment fields carry no NomChamp attribute. Nothing in this class derives them from
    ''' ContenuXML or TotalVersements from them.
    ''' </summary>
    Public Property Versement1 As Decimal
    Public Property Versement2 As Decimal
    Public Property Versement3 As Decimal
    Public Property Versement4 As Decimal
    Public Property Versement5 As Decimal
    Public Property TotalVersements As Decimal
    Public Property IndemniteForfaitaire As Decimal
    Public Property NombreVersements As Integer

    Public ReadOnly Property NumeroIndemnite As Integer
        Get
            ' An unsaved calculation with a Nothing IndemniteID reads as 0.
            Return IndemniteID.GetValueOrDefault()
        End Get
    End Property

    Public ReadOnly Property EstACalculer As Boolean
        Get
            ' A calculation stays pending until DateCalcul is set.
            Return DateCalcul Is Nothing
        End Get
    End Property

End Class
