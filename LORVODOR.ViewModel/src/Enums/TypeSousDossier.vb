Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel.DataContext
Imports System.Text.RegularExpressions

Namespace Enums
''' <summary>
''' Représente le type de sous sous-dossier
''' </summary>
Public NotInheritable Class TypeSousDossier

    ''' <summary>
    ''' Donne la description d'un type de sous dossier.
    ''' </summary>
    ''' <param name="typeSousDossier">Type du sous dossier en essai pour trouver la description</param>
    ''' <param name="mainContext">Main context contenant un documentContext afin de récupéré la description</param>
    ''' <param name="inclureEvenement">Indique si on inclut l'évènement dans la description</param>
    ''' <returns>La description du type du sous dossier.</returns>
    ''' <remarks></remarks>
    Public Shared Function DescriptionSousDossier(ByVal typeSousDossier As String, ByVal mainContext As MainWindowDataContext, ByVal inclureEvenement As Boolean) As String

        Dim sousDossierCompleteDescriptif As String = Nothing
        Dim nomTypeSousDossier As String = typeSousDossier

        ' When the event is included and a maintenance subfolder is loaded, that subfolder's type
        ' replaces the type passed in.
        If inclureEvenement Then
            If mainContext.SousDossierMaintienCourantID IsNot Nothing Then
                nomTypeSousDossier = mainContext.SousDossierMaintienCourant.sdoss_type
            End If
        End If

        ' The full type is tried as a key first, for example "EA".
        sousDossierCompleteDescriptif = mainContext.GetDomaineValeurMessageCommun(nomTypeSousDossier)

        ' Fallback: digits and hyphens are stripped and the key is uppercased, and the number is
        ' inserted into the message as {0}. For example, "M2A" gives key "MA" and argument "2".
        ' Match returns the first run of such characters, so "M12A" passes "12". A type with no
        ' digit passes "".
        If String.IsNullOrEmpty(sousDossierCompleteDescriptif) Then
            Dim regex As New Regex("[\d-]+")

            Dim numeroSousDossier As String = regex.Match(nomTypeSousDossier).Value

            sousDossierCompleteDescriptif = String.Format(mainContext.GetDomaineValeurMessageCommun(regex.Replace(nomTypeSousDossier, String.Empty).ToUpper), numeroSousDossier)
        End If

        If inclureEvenement Then
            ' The event date is appended only in these two application states.
            If mainContext.EtatApplication = EnumEtatApplication.NouvelEvenement OrElse mainContext.EtatApplication = EnumEtatApplication.Maintient Then
                ' With no event in progress, the "V" message is formatted with an empty date.
                Dim dateEvenement As String = String.Empty
                If mainContext.EvenementEnCours IsNot Nothing Then
                    ' The year-month-day pattern keeps the date the same whatever the current
                    ' culture.
                    dateEvenement = mainContext.EvenementEnCours.DateEvenement.ToString("yyyy-MM-dd")
                End If
                sousDossierCompleteDescriptif += String.Format(mainContext.GetDomaineValeurMessageCommun("V"), dateEvenement)

            End If
        End If

        Return sousDossierCompleteDescriptif


    End Function

    ''' <summary>
    ''' Getion du nombre de dossier d'un maintien (M1, M2, M2ss)
    ''' </summary>
    ''' <param name="typeSousDossier">Type du sous dossier en essai</param>
    ''' <returns>Le numéro du maintient identifié au type de sous dossier</returns>
    ''' <remarks></remarks>
    Public Shared Function GetNbMaintient(ByVal typeSousDossier As String) As Integer

        Dim numeroMaintient As Integer = 0

        ' Only MA and MNA types are parsed. Every other type returns 0.
        If EstDossierMaintient(typeSousDossier) Then
            Dim regex As New Regex("\d+")
            ' The first run of digits is read: "M2A" gives 2 and "M12A" gives 12.
            numeroMaintient = Integer.Parse(regex.Match(typeSousDossier).Value)
        End If

        Return numeroMaintient
    End Function

    ''' <summary>
    ''' Vérifie si un dossier est en maintient
    ''' </summary>
    ''' <param name="typeSousDossier">Le type de sous dossier à vérifié</param>
    ''' <returns>Un booléen repésentant si le dossier est un maintient</returns>
    Public Shared Function EstDossierMaintient(ByVal typeSousDossier As String) As Boolean

        ' Digits and hyphens are removed anywhere in the string, so "M1A" becomes "MA" and "EA1"
        ' becomes "EA". The comparison is case-sensitive, so "m1a" is not treated as maintenance.
        Dim genericTypeSousDossier As String = RetirerNombre(typeSousDossier)

        If genericTypeSousDossier = "MA" OrElse genericTypeSousDossier = "MNA" Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Vérifier si le type de sous dossier fournie est un maintien et que les données doivent seulement être affiché par matriculle
    ''' </summary>
    ''' <param name="typeSousDossier">Le type de sous dossier</param>
    ''' <returns>Un booléen représentant si le maintient doit seulement être afficher par matriculle</returns>
    Public Shared Function EstDossierMaintientNouvelleAffichage(ByVal typeSousDossier As String) As Boolean

        Dim genericTypeSousDossier As String = RetirerNombre(typeSousDossier)

        ' Of the two maintenance forms, only MNA uses the display by employee number.
        Return genericTypeSousDossier = "MNA"

    End Function

    ''' <summary>
    ''' Retire le nombre d'un type de sous dossier
    ''' </summary>
    ''' <param name="typeSousDossier">Le type de sous dossier</param>
    ''' <returns>Le type de sous dossier sans le nombre</returns>
    Public Shared Function RetirerNombre(ByVal typeSousDossier As String) As String
        ' Regex.Replace throws ArgumentNullException for a Nothing type.
        Return Regex.Replace(typeSousDossier, "[\d-]", String.Empty)
    End Function

End Class


End Namespace
