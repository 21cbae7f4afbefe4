Imports System.ComponentModel
Imports System.Xml

Namespace LORVODOR3.x.xml

    ''' <summary>
    ''' Un rapport, lu d'un nœud rapport : &lt;rapport id="…" ordre="…" libelle="…" uri="Layouts/….rpx"
    ''' dataSource="…" dataSourceSort="…"&gt;, chaque valeur en attribut ou en élément enfant. Ses
    ''' sous-rapports sont ses éléments rapport enfants (section et targetControl : où les placer).
    ''' Les rapports se trient par ordre, puis par ID.
    ''' </summary>
    Public Class Rapport
        Implements INotifyPropertyChanged, IComparable

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Public Sub New()
        End Sub

        Public Sub New(noeud As XmlNode)
            Lire(noeud)
        End Sub

        ''' <summary>
        ''' Le premier rapport d'identifiant rapportId du document ; sans nœud, seul RapportID est fixé.
        ''' </summary>
        Public Sub New(rapportId As String, definition As XmlDocument)
            Me.RapportID = rapportId
            Dim noeud As XmlNode = definition.SelectSingleNode(String.Format("//rapport[@id='{0}']", rapportId))
            If noeud IsNot Nothing Then Lire(noeud)
        End Sub

        Private Sub Lire(noeud As XmlNode)
            RapportID = Valeur(noeud, "id")
            Libelle = Valeur(noeud, "libelle")
            Uri = LireUri(noeud)
            DataSource = Valeur(noeud, "dataSource")
            DataSourceSort = Valeur(noeud, "dataSourceSort")
            Section = Valeur(noeud, "section")
            TargetControl = Valeur(noeud, "targetControl")
            Integer.TryParse(Valeur(noeud, "ordre"), Ordre)
            AttributsSpeciaux = LectureXml.AttributsSpeciaux(noeud)
            SousRapport = (From sousNoeud As XmlNode In noeud.SelectNodes("rapport | sousRapports/rapport")
                           Select New Rapport(sousNoeud)).ToList()
        End Sub

        Public Property RapportID As String
        Public Property ID As Integer
        Public Property Libelle As String
        Public Property Uri As Uri
        Public Property DataSource As String
        Public Property DataSourceSort As String
        Public Property Section As String
        Public Property TargetControl As String
        Public Property Ordre As Integer
        Public Property AttributsSpeciaux As List(Of String) = New List(Of String)
        Public Property SousRapport As List(Of Rapport) = New List(Of Rapport)

        Protected Sub OnPropertyChanged(e As PropertyChangedEventArgs)
            RaiseEvent PropertyChanged(Me, e)
        End Sub

        Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
            Dim autre As Rapport = DirectCast(obj, Rapport)
            If Ordre <> autre.Ordre Then Return Ordre.CompareTo(autre.Ordre)
            Return ID.CompareTo(autre.ID)
        End Function

        ''' <summary>Deux rapports de même identifiant sont le même rapport.</summary>
        Public Overrides Function Equals(obj As Object) As Boolean
            Dim autre As Rapport = TryCast(obj, Rapport)
            Return autre IsNot Nothing AndAlso String.Equals(RapportID, autre.RapportID)
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return If(RapportID, String.Empty).GetHashCode()
        End Function

    End Class

End Namespace
