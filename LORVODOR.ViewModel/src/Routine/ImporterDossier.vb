Imports LORVODOR.Utilitaires
Imports LORVODOR.Utilitaires.Fichiers
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires.SqlServer
Imports System.IO
Imports System.Windows
Imports LORVODOR.Model

Namespace Routine
''' <summary>
''' Imports a dossier from a zipped archive. Executer unpacks the archive into the temporary
''' directory, checks its model version, registers the dossier row and its database, and moves its
''' report files. Finaliser then opens the result. Executer must have succeeded before Finaliser
''' runs, because Finaliser reads DossierImporte, which stays Nothing on every failure path.
''' </summary>
Public Class ImporterDossier
    Inherits Base.OperationFichier_Base

    ''' <summary>
    ''' Set only at the end of a successful import, to the stored copy of the dossier row rather
    ''' than the row read from the archive.
    ''' </summary>
    Private _dossierImporte As DossiersDataSet.DossiersRow

    ''' <summary>
    ''' Shared, so it can be read without an instance.
    ''' </summary>
    Public Shared ReadOnly Property RepertoireInitial() As String
        Get
            Return RepertoiresLORVODOR.Import
        End Get
    End Property

    Public ReadOnly Property DossierImporte As DossiersDataSet.DossiersRow
        Get
            Return _dossierImporte
        End Get
    End Property

    ''' <summary>
    ''' When True, a stored dossier with the same enterprise and group name is deleted, database
    ''' included, and replaced. When False, such a match ends the import with DossierExistant.
    ''' </summary>
    Public Property EcraserSousDossier As Boolean = False

    Public Sub New(mainWindowDataContext As DataContext.MainWindowDataContext)
        MyBase.New(mainWindowDataContext)
    End Sub

    Private Property AfficherMessageSpecial As Boolean = False

    Public Overrides Sub Executer()
        Dim etape As Enums.ResultatOperation.ResultatEnum = Enums.ResultatOperation.ResultatEnum.NonDefini

        ' The archive is located from Chemin and NomFichier, which must be set before calling
        ' Executer, and its content is extracted into the shared temporary directory.
        Zip.ExtraireFichiers(System.IO.Path.Combine(Me.Chemin, NomFichier), RepertoiresLORVODOR.Tempo, FileAccess.Read)

        ' "NULL" is the fallback when the archive has no Version file. It passes the check below
        ' only if a script folder with that name exists.
        Dim version As String = "NULL"
        If File.Exists(Path.Combine(RepertoiresLORVODOR.Tempo, "Version")) Then
            version = File.ReadAllText(Path.Combine(RepertoiresLORVODOR.Tempo, "Version"))
        End If

        ' The archive is accepted only if its version names an existing folder under the model
        ' update scripts. Otherwise the result is ErreurImportVersionIncompatible.
        If Directory.Exists(Path.Combine(RepertoiresLORVODOR.ScriptMiseAJourModele, version)) Then
            Dim fichier As String = Path.Combine(RepertoiresLORVODOR.Tempo, "dossier.xml")
            Dim dt As New DossiersDataSet.DossiersDataTable
            dt.ReadXml(fichier)

            ' The metadata must hold exactly one dossier row. Zero or several rows give
            ' ErreurMetaDonnees.
            If dt.Rows.Count = 1 Then
                Dim dr As DossiersDataSet.DossiersRow = dt.Rows(0)
                Dim groupe As String = Nothing
                Dim entreprise As String = dr.doss_nom_entreprise
                If Not dr.Isdoss_nom_groupeNull() Then
                    groupe = dr.doss_nom_groupe
                End If

                Dim m As New Dossiers
                ' A match needs both names to agree. The group stays Nothing when the archived row
                ' has no group value.
                Dim drExistant As DossiersDataSet.DossiersRow = m.GetData(New DossiersCritere() With {.Doss_nom_entreprise = entreprise, .Doss_nom_groupe = groupe}).FirstOrDefault
                Dim existe As Boolean = drExistant IsNot Nothing
                If Not existe OrElse EcraserSousDossier Then
                    Dim gestionBD As New Utilitaires.BD()
                    If existe Then
                        m.Delete(drExistant.DossiersID)
                        gestionBD.DeleteDB(drExistant.doss_Nom_BD)
                    End If

                    m.Insert(dr)

                    ' The row is read back from storage by the imported row's id. The steps below
                    ' update this stored copy.
                    Dim dossierExistant As DossiersDataSet.DossiersRow = m.GetData(New DossiersCritere() With {.DossiersID = dr.DossiersID}).FirstOrDefault
                    Dim bakFichier As String = Path.Combine(RepertoiresLORVODOR.Tempo, $"{dr.doss_Nom_BD}.bak")

                    ' A .bak named after the database is restored when present. Otherwise a
                    ' detached .mdf with the same name is expected in the temporary directory.
                    If File.Exists(bakFichier) Then
                        gestionBD.RestoreDB(dossierExistant.doss_Nom_BD, bakFichier)

                    Else
                        Dim fichierMdf As String = $"{dr.doss_Nom_BD}.mdf"
                        ' Any .mdf of the same name already in Dossiers is removed first, because
                        ' File.Move fails when the destination exists.
                        If File.Exists(Path.Combine(RepertoiresLORVODOR.Dossiers, fichierMdf)) Then File.Delete(Path.Combine(RepertoiresLORVODOR.Dossiers, fichierMdf))

                        File.Move(Path.Combine(RepertoiresLORVODOR.Tempo, fichierMdf), Path.Combine(RepertoiresLORVODOR.Dossiers, fichierMdf))
                        gestionBD.AttachDB(dr.doss_Nom_BD, Path.Combine(RepertoiresLORVODOR.Dossiers, fichierMdf), False)
                        gestionBD.DeleteDB(dossierExistant.doss_Nom_BD)

                        ' The stored row is pointed at the attached database name and the Dossiers
                        ' directory, then saved.
                        dossierExistant.doss_Nom_BD = dr.doss_Nom_BD
                        dossierExistant.doss_path_dossier = RepertoiresLORVODOR.Dossiers
                        m.Update(dossierExistant)
                    End If

                    Dim modelSousDossier As New Sous_dossier(dr.DossiersID)
                    ' Every sub-folder carrying the imported dossier's id is updated through the
                    ' sub-folder model.
                    modelSousDossier.UpdateAllDossierID(New Sous_dossierCritere() With {.DossierID = dr.DossiersID})
                    _dossierImporte = dossierExistant

                    Dim model As New Historique_Affichage(dr.DossiersID)
                    Dim ds As Historique_AffichageDataSet.Historique_AffichageDataTable = model.GetData(New Historique_AffichageCritere())

                    ' A report PDF is moved only if the archive contains it and the reports
                    ' directory does not. An existing report keeps its file.
                    For Each drHistoAffich As Historique_AffichageDataSet.Historique_AffichageRow In ds
                        If File.Exists(Path.Combine(RepertoiresLORVODOR.Tempo, drHistoAffich.histo_nom_pdf_rap_affich)) Then
                            If Not File.Exists(Path.Combine(RepertoiresLORVODOR.Rapports_Affichage, drHistoAffich.histo_nom_pdf_rap_affich)) Then
                                File.Move(Path.Combine(RepertoiresLORVODOR.Tempo, drHistoAffich.histo_nom_pdf_rap_affich), Path.Combine(RepertoiresLORVODOR.Rapports_Affichage, drHistoAffich.histo_nom_pdf_rap_affich))
                            End If
                        End If
                    Next
                    etape = Enums.ResultatOperation.ResultatEnum.SuccesAvecNavigationDossier
                Else
                    etape = Enums.ResultatOperation.ResultatEnum.DossierExistant
                End If
            Else
                etape = Enums.ResultatOperation.ResultatEnum.ErreurMetaDonnees
            End If
        Else
            etape = Enums.ResultatOperation.ResultatEnum.ErreurImportVersionIncompatible
        End If

        SetResultat(etape)
    End Sub

    Public Overrides Sub Finaliser()
        ' Opening runs the version upgrade through OuvrirDossier, then sets the context's current
        ' dossier.
        Dim ouvrirDossier As New OuvrirDossier(Me.MainWindowDataContext, Me.DossierImporte.DossiersID)
        ouvrirDossier.Executer()
        ouvrirDossier.Finaliser()
        ' If opening produced the NAV-090001 message, this import reports the same message instead
        ' of its usual one.
        If ouvrirDossier.TraitementCompleteDescription = MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-090001") Then
            AfficherMessageSpecial = True
        End If
    End Sub

    Public Overrides ReadOnly Property TraitementCompleteDescription() As String
        Get
            If AfficherMessageSpecial Then
                Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-090001")
            Else
                Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-090000")
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property TraitementDescription() As String
        Get
            Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-920000")
        End Get
    End Property

End Class
End Namespace
