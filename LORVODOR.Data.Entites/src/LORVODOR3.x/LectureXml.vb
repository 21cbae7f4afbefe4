Imports System.Xml

Namespace LORVODOR3.x.xml

    ''' <summary>
    ''' Lecture des nœuds etape et rapport du fichier de flux de travail (lorvodor3.0.xml).
    ''' </summary>
    Friend Module LectureXml

        ''' <summary>
        ''' La valeur d'un attribut du nœud, ou à défaut le texte de l'élément enfant du même nom ;
        ''' Nothing si ni l'un ni l'autre n'existe.
        ''' </summary>
        Friend Function Valeur(noeud As XmlNode, nom As String) As String
            Dim attribut As XmlAttribute = noeud.Attributes(nom)
            If attribut IsNot Nothing Then Return attribut.Value
            Dim enfant As XmlNode = noeud.SelectSingleNode(nom)
            If enfant IsNot Nothing Then Return enfant.InnerText
            Return Nothing
        End Function

        ''' <summary>
        ''' Uri relative (ex. Pages/Emplois.xaml) ou absolue ; Nothing sans valeur.
        ''' </summary>
        Friend Function LireUri(noeud As XmlNode) As Uri
            Dim chemin As String = Valeur(noeud, "uri")
            If String.IsNullOrWhiteSpace(chemin) Then Return Nothing
            Return New Uri(chemin, UriKind.RelativeOrAbsolute)
        End Function

        ''' <summary>
        ''' Les noms des attributs valant "true" (ex. estEtapeAffichage="true").
        ''' </summary>
        Friend Function AttributsSpeciaux(noeud As XmlNode) As List(Of String)
            Return (From attribut As XmlAttribute In noeud.Attributes
                    Where String.Equals(attribut.Value, "true", StringComparison.OrdinalIgnoreCase)
                    Select attribut.Name).ToList()
        End Function

    End Module

End Namespace
