Imports System.IO
Namespace Fichiers
	''' <summary>
	''' Shared path helpers. Most getters pass their path through ValiderDossier, so just reading
	''' one creates that folder and any missing parent folders.
	''' </summary>
	Public Class RepertoiresLORVODOR

        ''' <summary>
        ''' Folder name used under Documents and under the common application data. Changing it
        ''' moves every current-version path.
        ''' </summary>
        Private Const NouvelleVersion As String = "Progiciel LORVODOR3.1"

        ''' <summary>
        ''' Folder name of the previous version. MigrerDossiers copies from it and then deletes it.
        ''' </summary>
        Private Const AncienneVersion As String = "Progiciel LORVODOR3.0"
		''' <summary>
		''' Le chemin du répertoire ou se situe l'assembly du progiciel.
		''' </summary>
		Public Shared ReadOnly Property AppPath() As String
			Get
				' GetExecutingAssembly is this library's own assembly, so this is the folder
				' holding this DLL, which need not be the entry program's folder.
				Return IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
			End Get
		End Property

		''' <summary>
		''' Le chemin du répertoire du progiciel contenu dans les fichiers d'installation
		''' </summary>
		Public Shared ReadOnly Property Main() As String
			Get
				Return ValiderDossier(Path.Combine(AppPath, "Main"))
			End Get
		End Property

        ''' <summary>
		''' Le chemin du répertoire des script du modele Relationnel.
		''' </summary>
		Public Shared ReadOnly Property ScriptMiseAJourModele() As String
            Get
                ' Reading this also creates Main, because Main validates its own path first.
                Return ValiderDossier(Path.Combine(Main, "modele"))
            End Get
        End Property

        Public Shared ReadOnly Property Tutoriels() As String
            Get
                Return ValiderDossier(Path.Combine(AppPath, "Tutoriel"))
            End Get
        End Property

        Public Shared ReadOnly Property Aides() As String
            Get
                Return ValiderDossier(Path.Combine(AppPath, "AideContextuelle"))
            End Get
        End Property

        ''' <summary>
        ''' Recursive search. The pattern filters file names at every depth, and subfolders are
        ''' always walked. A folder's files come before those of its subfolders.
        ''' </summary>
        Public Shared Function Rechercher(ByVal pattern As String, ByVal source As String, ByVal omettreExceptionAcces As Boolean) As String()
			Dim listeChemins As New List(Of String)
			Dim listeCheminsFichiers As String()
			Dim listeCheminsRépertoires As String()
			Try
				listeCheminsFichiers = Directory.GetFiles(source, pattern)
				listeCheminsRépertoires = Directory.GetDirectories(source)
				listeChemins.AddRange(listeCheminsFichiers)
				For Each cheminRéperoire As String In listeCheminsRépertoires
					listeChemins.AddRange(Rechercher(pattern, cheminRéperoire, omettreExceptionAcces))
				Next
			Catch ex1 As UnauthorizedAccessException
				' With omettreExceptionAcces set, an unreadable folder adds nothing, not even
				' files listed before the failing call, and the search goes on with its siblings.
				' Other exceptions always propagate.
				If Not omettreExceptionAcces Then Throw

			End Try
			Return listeChemins.ToArray
		End Function

        ''' <summary>
        ''' Copier le dossier et tous ses fichiers 
        ''' </summary>
        ''' <param name="pRepertoireSource">Le nom du répertoire à copier.</param>
        ''' <param name="pRepertoireDestination">Le nom du répertoire de destination.</param>
        Public Shared Sub CopierDossier(ByVal pRepertoireSource As String, ByVal pRepertoireDestination As String)
            System.Diagnostics.Trace.WriteLine(String.Format("Copie du dossier : {0} vers : {1} ", pRepertoireSource, pRepertoireDestination))
            ' When the source is missing nothing happens, and the destination is not created.
            If Directory.Exists(pRepertoireSource) Then
                ValiderDossier(pRepertoireDestination)
                CopierFichier(pRepertoireSource, pRepertoireDestination)

                ' Each subfolder is copied the same way, so every level comes along.
                For Each repertoire As String In Directory.GetDirectories(pRepertoireSource)
                    Dim sousDossier As New DirectoryInfo(repertoire)
                    CopierDossier(Path.Combine(pRepertoireSource, sousDossier.Name), Path.Combine(pRepertoireDestination, sousDossier.Name))
                Next
            End If

        End Sub

        ''' <summary>
        ''' copier tous les fichiers d'un répertoire vers un autre.
        ''' </summary>
        ''' <param name="pRepertoireSource">Le nom du répertoire à copier.</param>
        ''' <param name="pRepertoireDestination">Le nom du répertoire de destination.</param>
        Private Shared Sub CopierFichier(ByVal pRepertoireSource As String, ByVal pRepertoireDestination As String)
            System.Diagnostics.Trace.WriteLine(String.Format("Copie des fichiers de : {0} vers : {1} ", pRepertoireSource, pRepertoireDestination))
            If Directory.Exists(pRepertoireSource) Then
                ValiderDossier(pRepertoireDestination)
                Dim fichier As FileInfo
                For Each nomFichier As String In Directory.GetFiles(pRepertoireSource)
                    fichier = New FileInfo(nomFichier)
                    ' Files already in the destination are kept and never overwritten, so running
                    ' again only adds what is missing.
                    If Not (File.Exists(Path.Combine(pRepertoireDestination, fichier.Name))) Then
                        File.Copy(Path.Combine(pRepertoireSource, fichier.Name), Path.Combine(pRepertoireDestination, fichier.Name), False)
                    End If
                Next
            End If
        End Sub

        ''' <summary>
        ''' Supprimer le dossier et tous ses fichiers 
        ''' </summary>
        ''' <param name="pNomRepertoire">Le nom du répertoire à supprimer.</param>
        Public Shared Sub SupprimerDossier(ByVal pNomRepertoire As String)
            ' Recursive delete. It throws if the folder does not exist or a file in it cannot be
            ' removed.
            Directory.Delete(pNomRepertoire, True)
        End Sub

        ''' <summary>
        ''' créer un fichier dans un répertoire pour indiquer où il a été déplacé
        ''' </summary>
        ''' <param name="pRepertoireSource">Le nom du répertoire à partir duquel le fichier sera créer.</param>
        ''' <param name="pRepertoireDestination">Le nom du répertoire à indiquer dans le fichier.</param>
        Public Shared Sub CreerFichierInformation(ByVal pRepertoireSource As String, ByVal pRepertoireDestination As String)
            ' Recreates the folder, so this works right after SupprimerDossier has removed it.
            ValiderDossier(pRepertoireSource)
            Dim fichierInformation = New FileInfo(Path.Combine(pRepertoireSource, "LisezMoi.txt"))

            ' CreateText overwrites an existing LisezMoi.txt.
            Dim inf As StreamWriter = fichierInformation.CreateText()
            inf.WriteLine(String.Format("Le contenu du répertoire : {0} a été déplacé dans le dossier {1}.", pRepertoireSource, pRepertoireDestination))
            inf.Flush()
            inf.Close()
        End Sub

        ''' <summary>
		''' Le chemin du répertoire des rapports du progiciel LORVODOR3.0
		''' </summary>
		Public Shared ReadOnly Property Rapports_AffichageAncienneVersion() As String
            Get
                ' Unlike the other getters, this one does not create the folder, so callers can
                ' test whether it exists.
                Return Path.Combine(RacineDocumentsAncienneVersion, "Rapports_Affichage")
            End Get
        End Property
        ''' <summary>
		''' Le chemin du répertoire des rapports du progiciel LORVODOR
		''' </summary>
		Public Shared ReadOnly Property Rapports_Affichage() As String
            Get
                Return ValiderDossier(Path.Combine(RacineDocuments, "Rapports_Affichage"))
            End Get
        End Property


        ''' <summary>
        ''' Le chemin du répertoire du répertoire pour la conversion des format
        ''' </summary>
        Public Shared ReadOnly Property Conversion() As String
            Get
                Return ValiderDossier(Path.Combine(RacineDocuments, "Conversion"))
            End Get
        End Property

        ''' <summary>
        ''' Le chemin du répertoire pour l'import de fichier
        ''' </summary>
        Public Shared ReadOnly Property Import() As String
            Get
                Return ValiderDossier(Path.Combine(RacineDocuments, "Import"))
            End Get
        End Property

        ''' <summary>
        ''' Le chemin du répertoire pour l'export de fichier
        ''' </summary>
        Public Shared ReadOnly Property [Export]() As String
            Get
                Return ValiderDossier(Path.Combine(RacineDocuments, "Export"))
            End Get
        End Property

        ''' <summary>
        ''' Le chemin du répertoire pour les sauvegardes manuelles de dossier
        ''' </summary>
        Public Shared ReadOnly Property Sauvegarde() As String
            Get
                Return ValiderDossier(Path.Combine(RacineDocuments, "Sauvegarde"))
            End Get
        End Property

        ''' <summary>
        ''' Le chemin du répertoire ou sont placés les documents LORVODOR
        ''' </summary>
        Public Shared ReadOnly Property RacineDocuments() As String
            Get
                Try
                    Dim documents = My.Computer.FileSystem.SpecialDirectories.MyDocuments

                    ' Example: Documents\Progiciel LORVODOR3.1. The root is not created here; the
                    ' subfolder getters create it through ValiderDossier.
                    Return Path.Combine(documents, NouvelleVersion)
                Catch
                    ' When the Documents folder cannot be resolved, documents go straight into the
                    ' user application data folder.
                    Return RacineAppData
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Le chemin du répertoire où seront copiés les documents de LORVODOR3.1
        ''' </summary>
        Public Shared ReadOnly Property RacineCopieDocuments() As String
            Get
                Try
                    Dim documents = My.Computer.FileSystem.SpecialDirectories.MyDocuments

                    ' Example: Documents\Progiciel LORVODOR3.1\Progiciel LORVODOR3.0, so the old
                    ' documents land inside the new root.
                    Return Path.Combine(documents, NouvelleVersion, AncienneVersion)
                Catch
                    ' The fallback is the application data root itself, without either version
                    ' folder.
                    Return RacineAppData
                End Try
            End Get
        End Property

        ''' <summary>
		''' Le chemin du répertoire où sont placés les documents LORVODOR 3.0
		''' </summary>
        Public Shared ReadOnly Property RacineDocumentsAncienneVersion() As String
            Get
                Try
                    Dim documents = My.Computer.FileSystem.SpecialDirectories.MyDocuments

                    Return Path.Combine(documents, AncienneVersion)
                Catch
                    Return RacineAppData
                End Try
            End Get
        End Property

        Public Shared ReadOnly Property Dossiers() As String
			Get
				Dim cheminDossiers = Path.Combine(RacineAppData, "Dossiers")
				' A path starting with \\ is a network share. The program folder itself is then
				' used, with no Dossiers subfolder.
				If cheminDossiers.StartsWith("\\") Then
					cheminDossiers = AppPath
				End If
				Return ValiderDossier(cheminDossiers)
			End Get
		End Property

        Public Shared ReadOnly Property LocalAppData() As String
            Get
                Return Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
            End Get
        End Property

        ''' <summary>
        ''' Le chemin du répertoire des fichiers temporaires
        ''' </summary>
        Public Shared ReadOnly Property Tempo() As String
			Get
				' The application data folder is created before the share test, even when it is
				' replaced afterwards.
				Dim cheminTempo As String = ValiderDossier(Path.Combine(RacineAppData, "Tempo"))
				If cheminTempo.StartsWith("\\") Then
					' Unlike Dossiers, this fallback keeps a Tempo subfolder under the program
					' folder.
					cheminTempo = ValiderDossier(Path.Combine(AppPath, "Tempo"))
				End If

				' Every read deletes files created more than seven days ago. Subfolders and their
				' files are left. Example: a read at noon on day 10 removes files created before
				' noon on day 3.
				For Each fichier As String In IO.Directory.GetFiles(cheminTempo)
					If IO.File.GetCreationTime(fichier) < DateTime.Now.AddDays(-7) Then
						IO.File.Delete(fichier)
					End If
				Next
				Return cheminTempo
			End Get
        End Property

        Public Shared ReadOnly Property RacineAppData() As String
            Get

                ' This path is not passed through ValiderDossier; callers create their own
                ' subfolders.
                Return My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData

            End Get
        End Property

        ''' <summary>
		''' Le chemin ou sont placé les données communes à l'application
		''' </summary>
        Public Shared ReadOnly Property RacineCommunAppData() As String
            Get
                Try
                    Return ValiderDossier(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), NouvelleVersion))
                Catch ex As Exception
                    ' Returns Nothing on any failure. RacineBackUp and BackUpProgicielLORVODOR
                    ' then also return Nothing, since Path.Combine throws on a null part and they
                    ' catch it.
                    Return Nothing
                End Try
            End Get
        End Property
        ''' <summary>
		''' Le chemin ou sont placé les données communes à l'ancienne version de l'application
		''' </summary>
        Public Shared ReadOnly Property RacineCommunAppDataAncienneVersion() As String
            Get
                Try
                    ' Not created here, so MigrerDossiers can test whether the previous version left it.
                    Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), AncienneVersion)
                Catch ex As Exception
                    Return Nothing
                End Try
            End Get
        End Property

        ''' <summary>
		''' Le chemin du répertoire des sauvegardes
		''' </summary>
		Public Shared ReadOnly Property RacineBackUp() As String
            Get
                Try
                    ' This also creates the common root, because RacineCommunAppData validates it
                    ' first.
                    Return ValiderDossier(Path.Combine(RacineCommunAppData, "Sauvegarde"))
                Catch ex As Exception
                    Return Nothing
                End Try
            End Get
        End Property

        Public Shared ReadOnly Property BackUpProgicielLORVODOR() As String
            Get
                Try
                    ' Only the folder is created, not the file itself.
                    Return Path.Combine(RacineBackUp, "ProgicielLORVODOR.xml")
                Catch ex As Exception
                    Return Nothing
                End Try
            End Get
        End Property

        ''' <summary>
        ''' On assure que le répertoire passé en paramètre existe.
        ''' </summary>
        ''' <param name="chemin">Le chemin du répertoire </param>
        ''' <returns>Le chemin validé</returns>
        Private Shared Function ValiderDossier(ByVal chemin As String) As String
			' CreateDirectory also creates missing parents. A null or empty path throws.
			If Not (IO.Directory.Exists(chemin)) Then
				IO.Directory.CreateDirectory(chemin)
			End If

			Return chemin
        End Function
    End Class
End Namespace
