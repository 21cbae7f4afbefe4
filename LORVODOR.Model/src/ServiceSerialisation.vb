Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

''' <summary>
''' Turns a result object into the XML text stored in the xml columns (ContenuXML). The text is
''' plain XmlSerializer output, so XmlSerializer reads it back into the same type.
''' </summary>
Public Class ServiceSerialisation

    ''' <summary>
    ''' Sérialise l'objet en XML
    ''' </summary>
    ''' <param name="pObjet">L'objet à sérialiser; son type doit être sérialisable par XmlSerializer</param>
    ''' <param name="pOmettreDeclaration">Sans la déclaration &lt;?xml ...?&gt;, dont l'encodage ne convient pas à une colonne xml</param>
    ''' <param name="pOmettreEspacesNoms">Sans les espaces de noms xsi et xsd sur l'élément racine</param>
    ''' <returns>Le texte XML, ou Nothing si l'objet est Nothing</returns>
    Public Function SerialiserXml(ByVal pObjet As Object, ByVal pOmettreDeclaration As Boolean, ByVal pOmettreEspacesNoms As Boolean) As String
        If pObjet Is Nothing Then Return Nothing

        Dim serialiseur As New XmlSerializer(pObjet.GetType())
        Dim espacesNoms As XmlSerializerNamespaces = Nothing
        If pOmettreEspacesNoms Then
            ' A single empty prefix is what stops XmlSerializer from writing xmlns:xsi and xmlns:xsd.
            espacesNoms = New XmlSerializerNamespaces()
            espacesNoms.Add(String.Empty, String.Empty)
        End If

        Using texte As New StringWriter()
            Using ecrivain As XmlWriter = XmlWriter.Create(texte, New XmlWriterSettings With {.OmitXmlDeclaration = pOmettreDeclaration})
                serialiseur.Serialize(ecrivain, pObjet, espacesNoms)
            End Using
            Return texte.ToString()
        End Using
    End Function

End Class
