' Manages folder records: inserting through a stored procedure, updating through the base class,
' and mirroring every record to an XML backup file after each write. Insert passes the row to
' InsertDossier, which runs the procedure, stores the returned ID on the row and then refreshes
' the backup. Update and InsererTelQuel call the base class first and then refresh the backup. The
' refresh merges the current database rows into the existing XML file by database name, or writes
' a new file if none exists.
Imports System.Data.SqlClient
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires
Imports LORVODOR.Utilitaires.Fichiers
Imports System.IO
Imports System.Security
Imports System.Security.Principal
Imports System.Configuration

Public Class Dossiers
    Inherits Base.Dossiers_Base

    ''' <summary>
    ''' Joins the company name and then the group name with no separator, so "Acme" and "Nord" give
    ''' "AcmeNord" before RetirerCaracteresSpeciaux is applied.
    ''' </summary>
    Private Function GenererNomDossier(ByVal nomEntreprise As String, ByVal nomGroupe As String) As String
        Return Utilitaires.[String].RetirerCaracteresSpeciaux(String.Format("{0}{1}", nomEntreprise, nomGroupe))
    End Function

    Public Sub SauvegarderProgicielLORVODOR()
        Try
            Dim donneesDossiers = GetData(New DossiersCritere())
            If File.Exists(RepertoiresLORVODOR.BackUpProgicielLORVODOR) Then
                Dim dossierCollection As New DossiersDataSet()
                ' Constraint checks are turned off before loading, so rows read from the file are
                ' not validated against the DataSet's constraints while they are loaded and
                ' merged.
                dossierCollection.EnforceConstraints = False
                ' IgnoreSchema loads only the data that fits the typed DataSet's schema, and
                ' ignores any schema stored in the file.
                dossierCollection.ReadXml(RepertoiresLORVODOR.BackUpProgicielLORVODOR, XmlReadMode.IgnoreSchema)
                For Each ligneDossier In donneesDossiers
                    ' Rows are matched on doss_Nom_BD, not on DossiersID. Rows in the file with no
                    ' matching database row are left in place.
                    Dim ligneDossierExistante = (From d In dossierCollection.Dossiers
                                                           Where d.doss_Nom_BD = ligneDossier.doss_Nom_BD
                                                           Select d).FirstOrDefault()
                    Dim insererLigne As Boolean = False
                    If ligneDossierExistante Is Nothing Then
                        ' Only a new row gets the key and ID. A matched row keeps the values it
                        ' already has in the file.
                        ligneDossierExistante = dossierCollection.Dossiers.NewDossiersRow()
                        ligneDossierExistante.doss_Nom_BD = ligneDossier.doss_Nom_BD
                        ligneDossierExistante.DossiersID = ligneDossier.DossiersID
                        insererLigne = True
                    End If
                    ligneDossierExistante.doss_nom_entreprise = ligneDossier.doss_nom_entreprise
                    ' Null flags are copied too, so a null in the database clears the value in the
                    ' backup instead of leaving the old one.
                    If Not ligneDossier.Isdoss_nom_groupeNull Then
                        ligneDossierExistante.doss_nom_groupe = ligneDossier.doss_nom_groupe
                    Else
                        ligneDossierExistante.Setdoss_nom_groupeNull()
                    End If
                    If Not ligneDossier.Isdoss_estDossierExempleNull Then
                        ligneDossierExistante.doss_estDossierExemple = ligneDossier.doss_estDossierExemple
                    Else
                        ligneDossierExistante.Setdoss_estDossierExempleNull()
                    End If
                    ligneDossierExistante.doss_path_dossier = ligneDossier.doss_path_dossier
                    If Not ligneDossier.Isdoss_user_ntNull Then
                        ligneDossierExistante.doss_user_nt = ligneDossier.doss_user_nt
                    Else
                        ligneDossierExistante.Setdoss_user_ntNull()
                    End If
                    ' The row is added only after all its fields are set.
                    If insererLigne Then
                        dossierCollection.Dossiers.AddDossiersRow(ligneDossierExistante)
                    End If
                Next
                dossierCollection.WriteXml(RepertoiresLORVODOR.BackUpProgicielLORVODOR)
            Else
                ' If there is no backup file yet, the database rows are written directly.
                donneesDossiers.WriteXml(RepertoiresLORVODOR.BackUpProgicielLORVODOR)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Overrides Sub Update(ByVal updatedElement As Data.Entites.DossiersDataSet.DossiersRow)
        MyBase.Update(updatedElement)
        ' The backup runs after the base update, so the file shows the new state.
        SauvegarderProgicielLORVODOR()
    End Sub

    Public Overrides Sub Insert(ByVal newElement As Data.Entites.DossiersDataSet.DossiersRow)
        ' Insert does not call MyBase.Insert. The record is created by the CreerBaseDonneeDossier
        ' procedure.
        Dim insertCmd As New SqlCommand("dbo.CreerBaseDonneeDossier")
        InsertDossier(newElement, insertCmd)
    End Sub

    ''' <summary>
    ''' Inserts the row unchanged through the base class, without the stored procedure.
    ''' </summary>
    Public Sub InsererTelQuel(ByVal newElement As Data.Entites.DossiersDataSet.DossiersRow)
        MyBase.Insert(newElement)
        SauvegarderProgicielLORVODOR()
    End Sub

    Private Sub InsertDossier(ByVal newElement As Data.Entites.DossiersDataSet.DossiersRow, ByVal insertCmd As SqlCommand)
        ' Any path the caller set is overwritten with the folders directory plus a trailing
        ' backslash.
        newElement.doss_path_dossier = String.Format("{0}\", RepertoiresLORVODOR.Dossiers)
        Using cn As SqlConnection = Connexion
            cn.Open()
            insertCmd.Connection = cn
            insertCmd.CommandType = CommandType.StoredProcedure
            insertCmd.Parameters.Add("@doss_nom_entreprise", SqlDbType.VarChar, 75).Value = newElement.doss_nom_entreprise
            insertCmd.Parameters.Add("@doss_nom_groupe", SqlDbType.VarChar, 75).Value = If(newElement.Isdoss_nom_groupeNull, DBNull.Value, CObj(newElement.doss_nom_groupe))
            insertCmd.Parameters.Add("@doss_path_dossier", SqlDbType.VarChar, 500).Value = newElement.doss_path_dossier
            ' The user sent is the current Windows account, not the value on the row.
            insertCmd.Parameters.Add("@doss_user_nt", SqlDbType.VarChar, 500).Value = WindowsIdentity.GetCurrent().Name
            ' The modele.bak setting is a format string whose {0} receives the main directory.
            insertCmd.Parameters.Add("@bakPath", SqlDbType.VarChar, 500).Value = String.Format(ConfigurationManager.AppSettings("modele.bak"), RepertoiresLORVODOR.Main)
            ' The procedure's scalar result becomes the row's ID, so the caller sees the new key.
            newElement.DossiersID = DirectCast(insertCmd.ExecuteScalar(), Integer)
            cn.Close()
        End Using
        ' The backup is written only after the connection has been disposed.
        SauvegarderProgicielLORVODOR()
    End Sub
End Class
