Imports System.IO
Imports System.IO.Packaging
''' <summary>
''' Zip packages built through System.IO.Packaging, which also writes its own content-types
''' entry into the file.
''' </summary>
Public Class Zip
	Private Const BUFFER_SIZE As Long = 4096

	''' <summary>
	''' Ajoute un fichier dans un fichier zip
	''' </summary>
	''' <param name="fichierAAjouter">Fichier à ajouter</param>
	''' <param name="fichierZip">Fichier zip où le fichier sera ajouté</param>
	Public Shared Sub AjouterFichier(ByVal fichierAAjouter As String, ByVal fichierZip As String)
		' créer le fichier s'il n'existe pas
		Using fichierPackage As System.IO.Packaging.Package = System.IO.Packaging.Package.Open(fichierZip, FileMode.OpenOrCreate)
			' Only the file name is kept, so a file with the same name replaces the existing
			' part whatever folder it came from.
			Dim destFilename As String = ".\" + Path.GetFileName(fichierAAjouter)
			Dim partieUri As Uri = PackUriHelper.CreatePartUri(New Uri(destFilename, UriKind.Relative))
			If fichierPackage.PartExists(partieUri) Then
				fichierPackage.DeletePart(partieUri)
			End If

			Dim fichierPartie As PackagePart = fichierPackage.CreatePart(partieUri, "", System.IO.Packaging.CompressionOption.Normal)

			Using fs As New FileStream(fichierAAjouter, FileMode.Open, FileAccess.Read)
				Using dest As Stream = fichierPartie.GetStream()
					' copier le fichier
					CopierFichier(fs, dest)
				End Using
			End Using
			fichierPackage.Close()
		End Using
	End Sub

	''' <summary>
	''' Copie un fichier sur un autre
	''' </summary>
	''' <param name="source">Fichier à copier</param>
	''' <param name="dest">Fichier de destination, le fichier de destination est un Stream d'une instance de Package qui doit déjà être initialisée</param>
	Private Shared Sub CopierFichier(ByVal source As FileStream, ByVal dest As Stream)
		' The buffer never exceeds the file length, and the VB upper bound makes the array one
		' byte longer. Example: a 100-byte file gives a 101-byte array.
		Dim BufferSize = If(source.Length < BUFFER_SIZE, source.Length, BUFFER_SIZE)

		Dim bytes As Byte() = New Byte(CInt(BufferSize)) {}
		Dim count As Integer = 0
		count = source.Read(bytes, 0, bytes.Length)

		' For an empty file the first read returns 0. The loop writes 0 bytes and stops,
		' giving an empty part.
		Do
			dest.Write(bytes, 0, count)
			count = source.Read(bytes, 0, bytes.Length)
		Loop While count <> 0
	End Sub

	''' <summary>
	''' Extraire un Zip fichier dans un répertoire en conservant la structure du Package
	''' </summary>
	''' <param name="cheminFichier">Le chemin du fichier à extraire</param>
	''' <param name="destination">Le chemin dans lequel extraire le fichier</param>
	Public Shared Sub ExtraireFichiers(ByVal cheminFichier As String, ByVal destination As String)
		' ReadWrite needs write access to the zip. Use the overload with FileAccess.Read for
		' read-only files.
		ExtraireFichiers(cheminFichier, destination, FileAccess.ReadWrite)
	End Sub

	''' <summary>
	''' Extraire un Zip dans un répertoire en conservant la structure de Package
	''' </summary>
	''' <param name="cheminFichier">Le chemin du fichier Extraire</param>
	''' <param name="destination">Le chemin dans lequel extraire le fichier</param>
	''' <param name="fileAccess">Le type d'Access que l'on veut sur le Package</param>
	Public Shared Sub ExtraireFichiers(ByVal cheminFichier As String, ByVal destination As String, ByVal fileAccess As FileAccess)
		Using fichierPackage As System.IO.Packaging.Package = System.IO.Packaging.Package.Open(cheminFichier, FileMode.Open, fileAccess)
			For Each partieFichier As ZipPackagePart In fichierPackage.GetParts()
				CreerFichier(destination, partieFichier)
			Next
			fichierPackage.Close()
		End Using

	End Sub

	''' <summary>
	''' Crée un fichier dans le répertoire désiré
	''' </summary>
	''' <param name="destination">Le chemin ou créer le fichier</param>
	''' <param name="contentFile">La partie du package à créer (Ressemble à un fichier Zip)</param>
	Private Shared Sub CreerFichier(ByVal destination As String, ByVal contentFile As ZipPackagePart)
		Dim filename As String = String.Empty
		' Example: part /data/a.txt becomes data\a.txt under destination.
		filename = contentFile.Uri.OriginalString.Replace("/"c, Path.DirectorySeparatorChar)
		If filename.StartsWith(Path.DirectorySeparatorChar.ToString()) Then
			' Path.Combine returns a rooted second path and drops destination, so the leading
			' separator has to go.
			filename = filename.TrimStart(Path.DirectorySeparatorChar)
		End If
		filename = Path.Combine(destination, filename)
		If Not Directory.Exists(Path.GetDirectoryName(filename)) Then
			Directory.CreateDirectory(Path.GetDirectoryName(filename))
		End If
		' An existing file is replaced, and the whole part is then held in memory at once.
		Dim fichierCreer As FileStream = File.Create(filename)
		fichierCreer.Close()
		' An upper bound of Length - 1 gives exactly Length bytes. An empty part gives an
		' empty array and an empty file.
		Using partStream As Stream = contentFile.GetStream()
			Dim fSchema(CInt(partStream.Length - 1)) As Byte
			Dim total As Integer = 0
			Dim lu As Integer
			Do While total < fSchema.Length
				lu = partStream.Read(fSchema, total, fSchema.Length - total)
				If lu = 0 Then Exit Do
				total += lu
			Loop
			File.WriteAllBytes(filename, fSchema)
		End Using
	End Sub
End Class
