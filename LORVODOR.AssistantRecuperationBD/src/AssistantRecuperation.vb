' Drives a database recovery wizard: it searches for .mdf files whose names start with LORVODOR,
' fills in each file's company and group from the package's list of dossiers, and then either
' attaches the chosen file to the package instance or packs it into an archive. The dossier list
' is read from the XML backup copy when it exists, otherwise from the package database. A history
' file records every recovery and also supplies the last recovery date shown for each file during
' the search. The constructor runs the availability check, and that check sets the default
' destination. Callers then run Rechercher, set FichierSelection, check it with
' EstFichierSelectionComplet and ValiderNomEntreprise, set the destination properties and call
' Recuperer. PropertyChanged and EtapeChanged keep the UI bindings and the current wizard step up
' to date.
Imports LORVODOR.Model
Imports LORVODOR.Data.Entites
Imports System.ComponentModel
Imports LORVODOR.AssistantRecuperationBD.HelperClass
Imports LORVODOR.Utilitaires
Imports System.Windows.Markup
Imports System.Xml

Public Class AssistantRecuperation
    Implements INotifyPropertyChanged

#Region "Constantes"

    ''' <summary>
    ''' La version minimal d'un progiciel pour affirmer qu'on peut restaurer un dossier.
    ''' </summary>
    Private Const VERSION_MIN_PROGICIEL As String = "3.0.0.1"


    ''' <summary>
    ''' Relative file name, so both loading and saving the history resolve it against the process's
    ''' current directory.
    ''' </summary>
    Private Const INFO_ASSISTANT_RECUPERATION As String = "assistantRecuperation.xml"

#End Region

#Region "Champs"

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Private _EstBDProgicielLORVODORDisponible As Boolean
    ''' <summary>
    ''' Cached dossier list filled lazily by Dossiers; it stays Nothing when no package information
    ''' is available.
    ''' </summary>
    Private _dossiers As DossiersDataSet.DossiersDataTable
    Private WithEvents _fichierSelection As Fichier
    Private _EstRecherchePourTousLesUtilisateur As Boolean
    Private _fichiers As List(Of Fichier)
    Private _racineAppDataProgiciel As String
    ''' <summary>
    ''' Cached history document; InfoFichiersRecuperes loads it or creates it on first access.
    ''' </summary>
    Private _infoFichiersRecuperes As XmlDocument
    Public Event EtapeChanged As EventHandler
    Private _etapeEnCours As TypeEtapeEnCours = TypeEtapeEnCours.Acceuil
    Private _FormatDestination As TypeDestination
    Private _CheminDestination As String
    Private _NomFichierFormatLORVODOR As String
    ''' <summary>
    ''' Nothing means the availability check has not run yet; after the first run it holds the
    ''' cached answer.
    ''' </summary>
    Private _estInfoProgicielDisponible As Boolean?

    ''' <summary>
    ''' The EtapeEnCours setter does not enforce this order; any step can be assigned directly.
    ''' </summary>
    Public Enum TypeEtapeEnCours
        Acceuil
        Recherche
        CompleterInformations
        Destination
        Fin
    End Enum

    ''' <summary>
    ''' InstanceProgiciel attaches the file and inserts a dossier row; ExportAuFormatLORVODOR writes
    ''' an archive under CheminDestination.
    ''' </summary>
    Public Enum TypeDestination
        InstanceProgiciel
        ExportAuFormatLORVODOR
    End Enum

#End Region

#Region " Propriétés"

    Public Property EtapeEnCours As TypeEtapeEnCours
        Get
            Return _etapeEnCours
        End Get
        Set(value As TypeEtapeEnCours)

            ' EtapeChanged is raised on every assignment, even when the value is unchanged.
            _etapeEnCours = value
            OnEtapeChanged(New System.EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' Derived from the current Fichiers count; Rechercher raises PropertyChanged for this name
    ''' after filling the list so the message refreshes.
    ''' </summary>
    Public ReadOnly Property InstructionRecherche As String
        Get
            Dim msgResultat As String = "Aucun fichier n’a été trouvé."

            If Me.Fichiers.Count > 0 Then
                msgResultat = "Sélectionnez le fichier à récupérer."
            End If

            Return msgResultat
        End Get
    End Property

    ' Choix des utilisateurs
    Public Property FormatDestination As TypeDestination
        Get
            Return _FormatDestination
        End Get
        Set(value As TypeDestination)
            _FormatDestination = value
        End Set
    End Property
    ''' <summary>
    ''' Used only by the export path as the folder for dossier.xml, the Version file and the
    ''' archive.
    ''' </summary>
    Public Property CheminDestination As String
        Get
            Return _CheminDestination
        End Get
        Set(value As String)
            _CheminDestination = value
        End Set
    End Property
    ''' <summary>
    ''' Archive file name, combined with CheminDestination in Recuperer.
    ''' </summary>
    Public Property NomFichierFormatLORVODOR As String
        Get
            Return _NomFichierFormatLORVODOR
        End Get
        Set(value As String)
            _NomFichierFormatLORVODOR = value
        End Set
    End Property

    Public ReadOnly Property EstInfoProgicielDisponible As Boolean
        Get
            ' Computed only once and then cached in the nullable field. The result is True if the
            ' XML backup copy exists or the package database answers the version query. Only a
            ' successful query sets EstBDProgicielLORVODORDisponible. A failing query is swallowed
            ' and leaves the file-based answer.
            If Me._estInfoProgicielDisponible Is Nothing Then
                ' The file check comes first so that a failing database query still yields True
                ' when the backup copy exists.
                Me._estInfoProgicielDisponible = IO.File.Exists(PathCopieXmlProgicielLORVODOR)
                Try
                    ' On verifie si la DB Progiciel LORVODOR est instancié
                    Utilitaires.BD.GetNoVersionBDProgicielLORVODOR()
                    Me._estInfoProgicielDisponible = True
                    Me.EstBDProgicielLORVODORDisponible = True
                Catch ex As Exception

                End Try
            End If


            Return Me._estInfoProgicielDisponible.Value

        End Get
    End Property

    Private Property EstBDProgicielLORVODORDisponible As Boolean
        Get
            Return Me._EstBDProgicielLORVODORDisponible
        End Get
        Set(value As Boolean)
            Me._EstBDProgicielLORVODORDisponible = value
        End Set
    End Property

    Private ReadOnly Property PathCopieXmlProgicielLORVODOR As String
        Get
            Return Utilitaires.Fichiers.RepertoiresLORVODOR.BackUpProgicielLORVODOR
        End Get

    End Property

    ''' <summary>
    ''' Lazy and cached. It prefers the XML backup copy over the database, and it stays Nothing when
    ''' EstInfoProgicielDisponible is False.
    ''' </summary>
    Private ReadOnly Property Dossiers As DossiersDataSet.DossiersDataTable
        Get
            If Me._dossiers Is Nothing AndAlso EstInfoProgicielDisponible Then
                If IO.File.Exists(PathCopieXmlProgicielLORVODOR) Then
                    Dim dsDossiers As New DossiersDataSet
                    ' With constraints off, ReadXml does not throw on rows that break the typed
                    ' table's keys or non-null columns.
                    dsDossiers.EnforceConstraints = False
                    dsDossiers.ReadXml(PathCopieXmlProgicielLORVODOR)
                    _dossiers = dsDossiers.Dossiers
                Else
                    Dim modelDossiers As New Model.Dossiers
                    Me._dossiers = modelDossiers.GetData(New Data.Entites.DossiersCritere)
                End If
            End If

            Return Me._dossiers
        End Get
    End Property

    Public Property FichierSelection As Fichier
        Get
            Return Me._fichierSelection
        End Get
        Set(value As Fichier)
            Me._fichierSelection = value
            ' Notification is raised on every assignment, so bound controls re-evaluate converters
            ' and validation each time.
            Me.OnPropertyChanged(New PropertyChangedEventArgs("FichierSelection"))
        End Set
    End Property

    ''' <summary>
    ''' No notification is raised; the new value only takes effect at the next Rechercher through
    ''' RacineRecherche.
    ''' </summary>
    Public Property EstRecherchePourTousLesUtilisateur As Boolean
        Get
            Return Me._EstRecherchePourTousLesUtilisateur
        End Get
        Set(value As Boolean)
            Me._EstRecherchePourTousLesUtilisateur = value
        End Set
    End Property

    ''' <summary>
    ''' Never returns Nothing: a fresh empty list is created whenever the field is cleared.
    ''' </summary>
    Public ReadOnly Property Fichiers As List(Of Fichier)
        Get
            If Me._fichiers Is Nothing Then
                Me._fichiers = New List(Of Fichier)
            End If

            Return Me._fichiers
        End Get
    End Property

    Private ReadOnly Property RacineAppDataProgiciel As String
        Get
            If String.IsNullOrEmpty(Me._racineAppDataProgiciel) Then
                ' Starts from the parent of RacineAppData and climbs to the first folder named
                ' LORVODOR, compared case-insensitively. The result is that folder's "Progiciel
                ' LORVODOR" subfolder.
                Dim currentDir As IO.DirectoryInfo = IO.Directory.GetParent(Utilitaires.Fichiers.RepertoiresLORVODOR.RacineAppData)

                While String.Compare(currentDir.Name, "LORVODOR", True) <> 0
                    currentDir = currentDir.Parent
                End While

                ' Example: if RacineAppData is …\LORVODOR\X\Y, the climb starts at …\LORVODOR\X,
                ' stops at …\LORVODOR and returns …\LORVODOR\Progiciel LORVODOR.
                Me._racineAppDataProgiciel = IO.Path.Combine(currentDir.FullName, "Progiciel LORVODOR")
            End If


            Return Me._racineAppDataProgiciel
        End Get
    End Property

    Private ReadOnly Property RacineRecherche As String
        Get
            Dim racine As String

            If EstRecherchePourTousLesUtilisateur Then
                ' For all users, the root is three folder levels above LocalAppData. Example:
                ' A\B\C\D\E gives A\B\C\D, then A\B\C, then A\B.
                Dim racineLocalResultat As IO.DirectoryInfo = IO.Directory.GetParent(Utilitaires.Fichiers.RepertoiresLORVODOR.LocalAppData)
                racine = racineLocalResultat.Parent.Parent.FullName
            Else
                ' Otherwise only the current user's package folder is searched.
                racine = RacineAppDataProgiciel
            End If

            Return racine
        End Get
    End Property

#End Region

#Region "Construction"

    Public Sub New()
        Me.EstRecherchePourTousLesUtilisateur = False
        ' Reading this property runs the availability check, which sets
        ' EstBDProgicielLORVODORDisponible. The test just below depends on it, so the order
        ' matters.
        Dim test = Me.EstInfoProgicielDisponible
        ' Export is the default. Only a successful database query switches the default to the
        ' instance; an XML backup copy alone does not.
        Me._FormatDestination = TypeDestination.ExportAuFormatLORVODOR
        If Me.EstBDProgicielLORVODORDisponible Then
            Me._FormatDestination = TypeDestination.InstanceProgiciel
        End If
    End Sub

#End Region

#Region "Méthodes"

    Private Sub OnEtapeChanged(e As EventArgs)
        RaiseEvent EtapeChanged(Me, e)
    End Sub

    ''' <summary>
    ''' Recherche des fichiers BD valides pouvant être restaurés
    ''' </summary>
    Public Sub Rechercher()
        ' The list is emptied and then dropped, so bindings still holding the old list see it
        ' empty and the next Fichiers access builds a new one.
        Fichiers.Clear()
        Me._fichiers = Nothing
        ' Notifying before the search lets the UI show an empty list while the search runs.
        Me.OnPropertyChanged(New PropertyChangedEventArgs("Fichiers"))

        Dim cheminFichiers As String() = Utilitaires.Fichiers.RepertoiresLORVODOR.Rechercher("*.mdf", RacineRecherche, True)
        Dim nomFichiers As New List(Of String)

        ' On recuperes les dossiers de la BD Progiciel
        Dim modelDossiers As Model.Dossiers = Nothing
        Dim dossiersProgiciel As DossiersDataSet.DossiersDataTable = Nothing
        Dim utilitairebd As Utilitaires.BD = Nothing
        Dim listeNomsBDServeur As List(Of String) = Nothing
        If Me.EstBDProgicielLORVODORDisponible Then
            modelDossiers = New Model.Dossiers
            dossiersProgiciel = modelDossiers.GetData(New DossiersCritere)
            listeNomsBDServeur = New List(Of String)
            utilitairebd = New Utilitaires.BD
            listeNomsBDServeur.AddRange(utilitairebd.ObtenirListeBD)
            For Each row In dossiersProgiciel
                If listeNomsBDServeur.Contains(row.doss_Nom_BD) Then
                End If
            Next
        End If

        For Each Chemin As String In cheminFichiers
            ' Names are compared without their extension, and the StartsWith test below is
            ' case-sensitive.
            Dim nomFichier As String = IO.Path.GetFileNameWithoutExtension(Chemin)

            ' On valide si le nom du fichier n'a aps déjà été recuperé 
            If nomFichier.StartsWith("LORVODOR") AndAlso Not nomFichiers.Contains(nomFichier) Then
                ' Duplicates are detected by name, so the first path returned wins. Example: two
                ' LORVODOR_A.mdf files in different user folders yield a single entry.
                nomFichiers.Add(nomFichier)
                Dim nouveauFichier As New Fichier
                nouveauFichier.Emplacement = IO.Path.GetFullPath(Chemin)
                nouveauFichier.NomFichier = nomFichier
                With nouveauFichier
                    ' Si un progiciel LORVODOR est disponible, on va chercher l'information d'un dossier pour avoir le nom de l'entreprise et groupe d'ou provien le fichier
                    .DateDernierEnregistrement = IO.File.GetLastWriteTime(IO.Path.GetFullPath(Chemin))
                    ' Nothing when the history has no entry for this name.
                    .DateRecuperation = GetDateRecuperation(nomFichier)

                    If EstInfoProgicielDisponible Then

                        ' The file name is matched against doss_Nom_BD; the first matching dossier
                        ' wins.
                        Dim dossierPro = (From dossier In Dossiers
                                Where dossier.doss_Nom_BD = nomFichier
                                Select dossier).FirstOrDefault()

                        If dossierPro IsNot Nothing Then
                            ' Both company fields get the dossier's company. The group stays unset
                            ' when the row's group is null.
                            .NomEntreprise = dossierPro.doss_nom_entreprise
                            .NomEntrepriseProgiciel = dossierPro.doss_nom_entreprise
                            If Not dossierPro.Isdoss_nom_groupeNull Then
                                .NomGroupe = dossierPro.doss_nom_groupe
                            End If

                        End If

                    End If
                End With
                Fichiers.Add(nouveauFichier)
            End If
        Next

        ' Raised again after the list is filled so the bindings and the instruction message
        ' reflect the results.
        Me.OnPropertyChanged(New PropertyChangedEventArgs("Fichiers"))
        Me.OnPropertyChanged(New PropertyChangedEventArgs("InstructionRecherche"))

    End Sub

    ''' <summary>
    ''' Récupération de le fichier sélectionné par l'utilisateur
    ''' </summary>
    Public Sub Recuperer()
        ' Faire le insert dans le fichier XML pour avoir l'historique
        ' On insere la recuperation
        Dim recuperationNode As XmlNode = InfoFichiersRecuperes.CreateElement("recuperation")
        ' The entry is appended before the work starts, so the Finally save records failures too.
        ' This needs the recuperations element, which InfoFichiersRecuperes creates in new files.
        InfoFichiersRecuperes.SelectSingleNode("assistantRecuperation/recuperations").AppendChild(recuperationNode)

        Dim nomFichierNode As XmlNode = InfoFichiersRecuperes.CreateElement("nomFichier")
        ' FichierSelection must not be Nothing; EstFichierSelectionComplet checks this.
        nomFichierNode.InnerText = Me.FichierSelection.NomFichier
        recuperationNode.AppendChild(nomFichierNode)

        Dim dateRecupNode As XmlNode = InfoFichiersRecuperes.CreateElement("date")
        ' Written in the current culture's format; GetDateRecuperation reads it back with
        ' DateTime.Parse, which also uses the current culture.
        dateRecupNode.InnerText = DateTime.Now.ToString()
        recuperationNode.AppendChild(dateRecupNode)

        Dim etatNode As XmlNode = InfoFichiersRecuperes.CreateElement("etat")
        recuperationNode.AppendChild(etatNode)

        Dim messageErreurNode As XmlNode = InfoFichiersRecuperes.CreateElement("detail")
        recuperationNode.AppendChild(messageErreurNode)

        Try
            ' A standalone one-row table serves both the instance insert and the dossier.xml
            ' export.
            Dim dossiersDataTable As New DossiersDataSet.DossiersDataTable
            Dim dossier As DossiersDataSet.DossiersRow = dossiersDataTable.NewDossiersRow
            dossier.doss_Nom_BD = Me.FichierSelection.NomFichier
            dossier.doss_nom_entreprise = Me.FichierSelection.NomEntreprise
            ' An empty group leaves the column null, the same case ValiderNomEntreprise treats as
            ' "no group".
            If Not String.IsNullOrEmpty(FichierSelection.NomGroupe) Then
                dossier.doss_nom_groupe = Me.FichierSelection.NomGroupe
            End If

            ' Records the current Windows account name.
            dossier.doss_user_nt = System.Security.Principal.WindowsIdentity.GetCurrent.Name
            dossier.doss_estDossierExemple = False
            ' Holds the full file path at first; the instance path replaces it with the folder
            ' after attaching.
            dossier.doss_path_dossier = Me.FichierSelection.Emplacement

            dossiersDataTable.AddDossiersRow(dossier)

            ' Vers l'instance du progiciel : le fichier y est attaché sur place et le dossier inscrit tel quel,
            ' puis ses sous-dossiers reçoivent le nouvel identifiant (comme à la réinsertion depuis la copie XML).
            If Me.FormatDestination = TypeDestination.InstanceProgiciel Then
                Using utilitaireBD As New Utilitaires.BD
                    ' The database is attached under doss_Nom_BD, that is, the file name without
                    ' its extension, from its current location.
                    utilitaireBD.AttachDB(dossier.doss_Nom_BD, Me.FichierSelection.Emplacement, False)
                End Using
                dossier.doss_path_dossier = IO.Path.GetDirectoryName(Me.FichierSelection.Emplacement)
                Dim modelDossiers As New Model.Dossiers
                modelDossiers.InsererTelQuel(dossier)
                Dim sousDossiers As New Model.Sous_dossier(dossier.DossiersID)
                sousDossiers.UpdateAllDossierID(New Sous_dossierCritere With {.DossierID = dossier.DossiersID})
                etatNode.InnerText = "succès"
                ' Skips the export steps; the Finally block still saves the history.
                Exit Try
            End If

            Dim SourceMdfFichier As String = Me.FichierSelection.Emplacement
            ' Example: CheminDestination C:\Export and name Sauvegarde give C:\Export\dossier.xml,
            ' C:\Export\Version and the archive C:\Export\Sauvegarde.
            Dim destinationXmlDossier As String = IO.Path.Combine(Me.CheminDestination, "dossier.xml")
            Dim destinationVersionProgiciel As String = IO.Path.Combine(Me.CheminDestination, "Version")
            Dim destinationArchivage As String = IO.Path.Combine(Me.CheminDestination, NomFichierFormatLORVODOR)

            ' On export le dossier dans un fichier xml
            dossiersDataTable.WriteXml(IO.Path.Combine(Me.CheminDestination, "dossier.xml"))

            ' On ecrit le fichier Version 
            IO.File.WriteAllText(destinationVersionProgiciel, VERSION_MIN_PROGICIEL)

            ' All three files go into the archive CheminDestination\NomFichierFormatLORVODOR. The
            ' temporary Version and dossier.xml files are deleted only after all three additions
            ' succeed.
            Zip.AjouterFichier(SourceMdfFichier, destinationArchivage)
            Zip.AjouterFichier(destinationVersionProgiciel, destinationArchivage)
            Zip.AjouterFichier(destinationXmlDossier, destinationArchivage)

            ' On delete le fichier version du repertoire.
            IO.File.Delete(destinationVersionProgiciel)
            IO.File.Delete(destinationXmlDossier)

            ' On met à jour la recuperation
            etatNode.InnerText = "succès"
        Catch ex As Exception

            ' Stores the full exception text in the detail node, then rethrows, so the caller
            ' still gets the error after Finally saves the history.
            etatNode.InnerText = "échec"
            messageErreurNode.InnerText = ex.ToString()
            Throw
        Finally
            ' On sauvegarde 
            Me.InfoFichiersRecuperes.Save(INFO_ASSISTANT_RECUPERATION)
        End Try

    End Sub

    Private Sub OnPropertyChanged(e As PropertyChangedEventArgs)
        RaiseEvent PropertyChanged(Me, e)
    End Sub

    ''' <summary>
    ''' Complete means a file is selected and its company name is not reported as missing by
    ''' Fichier.
    ''' </summary>
    Public Function EstFichierSelectionComplet() As Boolean

        If (Me.FichierSelection Is Nothing) OrElse (Me.FichierSelection.EstNomEntrepriseManquant) Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Chargement du XML contenant les fichiers deja restaurés dans le but de savoir si ceux-ci ont déja été restauré.
    ''' </summary>
    Private ReadOnly Property InfoFichiersRecuperes As XmlDocument
        Get

            If Me._infoFichiersRecuperes Is Nothing Then
                Me._infoFichiersRecuperes = New XmlDocument()
                ' With no resolver, Load does not fetch any external resources the history file
                ' references.
                Me._infoFichiersRecuperes.XmlResolver = Nothing

                If IO.File.Exists(INFO_ASSISTANT_RECUPERATION) Then
                    Me._infoFichiersRecuperes.Load(INFO_ASSISTANT_RECUPERATION)
                Else

                    Dim racineFichiersRecuperesElement As XmlNode

                    racineFichiersRecuperesElement = Me._infoFichiersRecuperes.CreateElement("assistantRecuperation")
                    ' A new history file gets the skeleton assistantRecuperation/recuperations and
                    ' is saved at once, so Recuperer can always find the recuperations node.
                    Me._infoFichiersRecuperes.AppendChild(racineFichiersRecuperesElement)

                    ' création de l'élément dans le noeud racine
                    racineFichiersRecuperesElement.AppendChild(Me._infoFichiersRecuperes.CreateElement("recuperations"))

                    ' On sauvegarde 
                    Me._infoFichiersRecuperes.Save(INFO_ASSISTANT_RECUPERATION)

                End If
            End If


            Return Me._infoFichiersRecuperes
        End Get
    End Property

    Private Function GetDateRecuperation(nomFichier As String) As DateTime?
        Dim dateRecup As Nullable(Of DateTime)
        dateRecup = Nothing

        ' Recuperer appends entries, so the first match in document order is the oldest recovery
        ' of that name. The date shown is therefore the first recovery, not the latest.
        Dim recuperationElement As XmlNode = Me.InfoFichiersRecuperes.SelectSingleNode($"assistantRecuperation/recuperations/recuperation[nomFichier='{nomFichier}']")


        If recuperationElement IsNot Nothing Then
            ' Parses the text that Recuperer wrote with DateTime.Now.ToString.
            dateRecup = DateTime.Parse(recuperationElement.SelectSingleNode("date").InnerText)
        End If

        Return dateRecup
    End Function

    ''' <summary>
    ''' Returns True when there is no dossier list, or when no other database has the same company
    ''' and group, compared case-insensitively. A null group in a row matches an empty group in the
    ''' selection, and the selected file's own row is excluded. Example: selection ACME with no
    ''' group on LORVODOR_2, and a row "Acme" with a null group on LORVODOR_1, gives False.
    ''' </summary>
    Public Function ValiderNomEntreprise() As Boolean
        If Me.Dossiers Is Nothing Then
            Return True
        End If
        Dim entreprise As DossiersDataSet.DossiersRow =
        (From dossier In Me.Dossiers
        Where String.Compare(dossier.doss_nom_entreprise, Me.FichierSelection.NomEntreprise, True) = 0 AndAlso
            ((dossier.Isdoss_nom_groupeNull AndAlso String.IsNullOrEmpty(Me.FichierSelection.NomGroupe)) OrElse
             (Not dossier.Isdoss_nom_groupeNull AndAlso String.Compare(dossier.doss_nom_groupe, Me.FichierSelection.NomGroupe, True) = 0)) AndAlso
            dossier.doss_Nom_BD <> Me.FichierSelection.NomFichier
        Select dossier).FirstOrDefault()

        Return (entreprise Is Nothing)

    End Function

#End Region

End Class
