' Modal message window: the caller sets MessageBoutons before showing it, because Loaded reads it
' to hide the unused buttons. AjouterMessage turns text into plain runs and clickable links
' written inline as "url:... text:...". Any button stores the matching MessageBoxResult in Reponse
' and closes the window, so the caller reads Reponse afterward.
Imports System.Text.RegularExpressions

''' <summary>
''' Message de l'application
''' </summary>
Public Class Message

    Private _reponse As MessageBoxResult
    Public ReadOnly Property Reponse As MessageBoxResult
        Get
            Return _reponse
        End Get
    End Property

    Private _MessageBoutons As MessageBoxButton
    Public Property MessageBoutons As MessageBoxButton
        Get
            Return _MessageBoutons
        End Get
        Set(value As MessageBoxButton)
            _MessageBoutons = value
        End Set

    End Property

    ''' <summary>
    ''' Reponse keeps its default MessageBoxResult.None if the window is closed without one of these
    ''' buttons.
    ''' </summary>
    Private Sub btn_Click(sender As Object, e As System.Windows.RoutedEventArgs) Handles btnOk.Click, btnOui.Click, btnNon.Click, btnAnnuler.Click
        Select Case True
            Case sender Is btnOk : _reponse = MessageBoxResult.OK
            Case sender Is btnAnnuler : _reponse = MessageBoxResult.Cancel
            Case sender Is btnNon : _reponse = MessageBoxResult.No
            Case sender Is btnOui : _reponse = MessageBoxResult.Yes
            Case Else : Throw New ArgumentException
        End Select
        Me.Close()
    End Sub

    Public Sub AjouterMessage(msg As String)


        Dim start = 0
        ' Each match adds the plain text before it, then a link. For "Voir url:a.b/c text:Aide"
        ' this gives the run "Voir " and a link to "a.b/c" that shows "Aide". The text group stops
        ' at any character outside its class, such as a comma.
        For Each match As Match In New Regex("url:(?<url>[a-zA-Z0-9./*-]*)\s*text:(?<text>[a-zA-Z0-9.\séè’']*)").Matches(msg)

            txtbMessage.Inlines.Add(CreerTexte(msg.Substring(start, match.Index - start)))

            txtbMessage.Inlines.Add(CreerHyperlien(match.Groups("url").Value, match.Groups("text").Value))

            start = match.Index + match.Length

        Next


        ' Adds the text after the last match, or the whole message when nothing matched.
        txtbMessage.Inlines.Add(CreerTexte(msg.Substring(start, msg.Length - start)))

    End Sub

    Private Function CreerTexte(texte As String) As Documents.Run
        Dim index = texte.IndexOf("%%")

        ' The index must be above zero, so a "%%" at the very start stays as it is. "Erreur%%E12"
        ' becomes "Erreur", a new line, then "(Référence : E12)". Only the first "%%" is replaced.
        If index > 0 Then texte = String.Format("{0}{1}(Référence : {2})", texte.Substring(0, index), Environment.NewLine, texte.Substring(index + 2))

        Return New Documents.Run(texte)
    End Function

    Private Function CreerHyperlien(url As String, texte As String) As Documents.Hyperlink
        Dim hyperlien As New Documents.Hyperlink
        hyperlien.Inlines.Add(CreerTexte(texte))
        ' The target is kept in Tag so that the shared Lien_Click handler can open it.
        hyperlien.Tag = url
        hyperlien.AddHandler(Documents.Hyperlink.ClickEvent, New RoutedEventHandler(AddressOf Lien_Click))

        Return hyperlien
    End Function

    Private Sub Message_Loaded(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' If MessageBoutons is never set, its default value OK leaves only the OK button.
        Select Case MessageBoutons
            Case Windows.MessageBoxButton.OK
                btnAnnuler.Visibility = System.Windows.Visibility.Collapsed
                btnNon.Visibility = System.Windows.Visibility.Collapsed
                btnOui.Visibility = System.Windows.Visibility.Collapsed
            Case Windows.MessageBoxButton.OKCancel
                btnNon.Visibility = System.Windows.Visibility.Collapsed
                btnOui.Visibility = System.Windows.Visibility.Collapsed
            Case Windows.MessageBoxButton.YesNo
                btnAnnuler.Visibility = System.Windows.Visibility.Collapsed
                btnOk.Visibility = System.Windows.Visibility.Collapsed
            Case Windows.MessageBoxButton.YesNoCancel
                btnOk.Visibility = System.Windows.Visibility.Collapsed

            Case Else
                Throw New ArgumentException
        End Select
    End Sub

    Private Sub Lien_Click(sender As Object, e As Windows.RoutedEventArgs)
        Process.Start((CType(sender, Documents.Hyperlink)).Tag.ToString)
    End Sub
End Class
