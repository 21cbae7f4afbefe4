Imports System.Xml

Namespace LORVODOR3.x.xml

    ''' <summary>
    ''' Une étape du flux de travail, lue d'un nœud etape : &lt;etape id="…" libelle="…"
    ''' uri="Pages/….xaml" tabId="…" option="…" args="…"&gt;, chaque valeur en attribut ou en élément
    ''' enfant. Les liens (précédente, suivante, parent, sous-étapes) sont posés par l'appelant.
    ''' </summary>
    Public Class Etape

        Public Sub New(noeud As XmlNode)
            EtapeID = Valeur(noeud, "id")
            Libelle = Valeur(noeud, "libelle")
            Uri = LireUri(noeud)
            Args = Valeur(noeud, "args")
            TabId = Valeur(noeud, "tabId")
            OptionPage = Valeur(noeud, "option")
            AttributsSpeciaux = LectureXml.AttributsSpeciaux(noeud)
            SousEtapes = New List(Of Etape)
        End Sub

        Public ReadOnly Property EtapeID As String
        Public ReadOnly Property Libelle As String
        ''' <summary>Nothing pour une étape sans page : la navigation la saute.</summary>
        Public ReadOnly Property Uri As Uri
        Public ReadOnly Property Args As String
        Public ReadOnly Property TabId As String
        Public ReadOnly Property OptionPage As String
        Public ReadOnly Property AttributsSpeciaux As List(Of String)
        Public ReadOnly Property SousEtapes As List(Of Etape)
        Public Property EtapeSuivante As Etape
        Public Property EtapePrecedente As Etape
        Public Property EtapeParent As Etape

        ''' <summary>Deux étapes de même identifiant sont la même étape.</summary>
        Public Overrides Function Equals(obj As Object) As Boolean
            Dim autre As Etape = TryCast(obj, Etape)
            Return autre IsNot Nothing AndAlso String.Equals(EtapeID, autre.EtapeID)
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return If(EtapeID, String.Empty).GetHashCode()
        End Function

    End Class

End Namespace
