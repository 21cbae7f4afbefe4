' Converts an old-format database file, read through the Jet OLE DB provider, into a new company
' folder with its sub-folders in the current store. Executer drives the whole run. It copies the
' source to a working copy and runs a chain of validations, each of which stops with its own
' result. It then reads Simulation, category, job, weighting, evaluation, journal and history rows
' into an in-memory DataSet whose relations tie each child row to its parent. The rows are
' inserted parent first through the model classes, missing earlier display steps are duplicated,
' and the referenced PDF reports are copied. DATE_NULL, the two criteria dictionaries and the
' category numbering map are instance state: Executer sets them up and the private converters read
' them.
Imports System.Data.OleDb
Imports System.Text
Imports System.IO
Imports LORVODOR.BD
Imports LORVODOR.Model
Imports LORVODOR.Model.Base
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Routine.Base
Imports LORVODOR.Model.Exceptions
Imports LORVODOR.Utilitaires.OleDBDataConverter
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.Operations
Imports Dossiers = LORVODOR.Model.Dossiers
Imports Sous_dossier = LORVODOR.Model.Sous_dossier
Imports LORVODOR.Utilitaires.Fichiers
Namespace Routine
    ''' <summary>
    ''' Chemin, NomFichier, MainWindowDataContext and SetResultat are inherited from
    ''' OperationFichier_Base. Executer reports its outcome only through SetResultat, and Finaliser
    ''' relies on the DossierID that Executer stored.
    ''' </summary>
    Public Class ConvertirDossier
        Inherits OperationFichier_Base

        ''' <summary>
        ''' Returned by ValiderVersionFichierLORVODOR when the source file has a Version table.
        ''' </summary>
        Private Const VERSION_MINIMALE_CONVERSION As String = "2.2.6"
        ''' <summary>
        ''' {0} receives the full path of the database to open. The same string serves both the
        ''' working copy of the source file and the .occ file probed by ValiderPresenceOutilCalcul.
        ''' </summary>
        Private Const CONNEXION_STRING As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0}"
        ''' <summary>
        ''' Executer assigns this at the start of each run. Every "no date" comparison in the
        ''' converters depends on it, so they can only run after Executer has set it.
        ''' </summary>
        Private DATE_NULL As DateTime
        ''' <summary>
        ''' Maps a pond_ column name from the Simulation/ponderation query to its criterion ID, 1 to
        ''' 10. Executer builds it with case-insensitive keys, so the spelling that GetName returns
        ''' does not matter.
        ''' </summary>
        Private CRITERES_PONDERATION As Dictionary(Of String, Integer)
        ''' <summary>
        ''' Same mapping for the eval_ columns read in ConvertirCategories. A selected column with
        ''' no key here would make the dictionary lookup throw KeyNotFoundException.
        ''' </summary>
        Private CRITERES_EVALUATION As Dictionary(Of String, Integer)
        ''' <summary>
        ''' Maps each old cat_id to its new category number and is filled by GetNumeroCategorie. It
        ''' lives as long as the instance, so a cat_id met in several sub-folders gets the same
        ''' number each time.
        ''' </summary>
        Private _numCategorie As Dictionary(Of Integer, Integer)
        ''' <summary>
        ''' Creates the map lazily on first access, so GetNumeroCategorie never sees Nothing.
        ''' </summary>
        Private ReadOnly Property NumCategorie As Dictionary(Of Integer, Integer)
            Get
                If _numCategorie Is Nothing Then
                    _numCategorie = New Dictionary(Of Integer, Integer)()
                End If
                Return _numCategorie
            End Get
        End Property

        ''' <summary>
        ''' Built from the system Program Files special directory. Unlike the CheminPDF default, it
        ''' does not switch to the x86 folder on 64-bit systems.
        ''' </summary>
        Public Shared ReadOnly Property RepertoireInitial As String
            Get
                Return Path.Combine(My.Computer.FileSystem.SpecialDirectories.ProgramFiles, "ProgicielLORVODOR")
            End Get
        End Property
        ''' <summary>
        ''' Message shown by TraitementCompleteDescription. Executer clears it at the start and
        ''' fills it only for the version, unnamed-category and missing-rate validation failures.
        ''' </summary>
        Public Property Erreurs As String

        ''' <summary>
        ''' ID of the company folder inserted by Executer. It stays 0 until that insertion runs, and
        ''' Finaliser hands it to the main window.
        ''' </summary>
        Private Property DossierID As Integer
        ''' <summary>
        ''' Full path of the file the user picked. Executer only copies from it; every query runs on
        ''' the working copy.
        ''' </summary>
        Private ReadOnly Property FichierSource As String
            Get
                Return Path.Combine(Chemin, NomFichier)
            End Get
        End Property
        ''Ajout de la variable booléenne 'EcraserFichierConversion'
        Public Property EcraserFichierConversion As Boolean

        ''' <summary>
        ''' When True, Executer continues even though a folder with the same company name exists. It
        ''' then deletes that folder and its database before creating the new one.
        ''' </summary>
        Public Property EcraserDossierEntreprise As Boolean


#Region "Affichage"

        ''' <summary>
        ''' When True, ValiderPresenceOutilCalcul skips its check and returns False, so an .occ file
        ''' that holds categories no longer blocks the conversion.
        ''' </summary>
        Public Property PresenceOutilCalculConfirmee As Boolean
        ''L'utilisateur doit saisir le répertoire où se trouve les PDF pour la conversion
        ''c'est pourquoi j'ajoute la variable ValiderCheminPDF qui m'indique si certaines validations dépendantes du dossier PDF doivent etre effectuées
        Public Property ValiderCheminPDF As Boolean

        ''' <summary>
        ''' Folder in which the report PDFs named in the historique table are looked up, by
        ''' ValiderCheminDossierPDF for the check and by RapatrierPDF for the copy.
        ''' </summary>
        Public Property CheminPDF As String
            Get
                ' Nothing or an empty string falls back to the default pdf folder, so assigning ""
                ' restores the default on the next read.
                If String.IsNullOrEmpty(_cheminPDF) Then
                    Dim cheminProgramFiles As String = Nothing
                    ' A 64-bit process, or a 32-bit process on 64-bit Windows (where
                    ' PROCESSOR_ARCHITEW6432 is defined), uses the ProgramFiles(x86) variable. A
                    ' plain 32-bit system uses ProgramFiles.
                    If (IntPtr.Size = 8 OrElse (Not [String].IsNullOrEmpty(Environment.GetEnvironmentVariable("PROCESSOR_ARCHITEW6432")))) Then
                        cheminProgramFiles = Environment.GetEnvironmentVariable("ProgramFiles(x86)")
                    Else
                        cheminProgramFiles = Environment.GetEnvironmentVariable("ProgramFiles")
                    End If
                    ' The computed default is stored in _cheminPDF, so later reads return it
                    ' without querying the environment again.
                    _cheminPDF = System.IO.Path.Combine(cheminProgramFiles, "ProgicielLORVODOR", "pdf")
                End If
                Return _cheminPDF
            End Get
            Set(ByVal value As String)
                _cheminPDF = value
            End Set
        End Property
        Private _cheminPDF As String

#End Region

#Region "Fonctions Privées"

        ''' <summary>
        ''' Retrouve le numéro de catégorie selon la base de donnée
        ''' </summary>
        Private Function GetNumeroCategorie(ByVal catID As Integer) As Integer
            ' A known catID returns its stored number. An unseen one gets the smallest positive
            ' number not yet used, which is then remembered. Example: catIDs 7, 3, 7, 9 give 1, 2,
            ' 1, 3.
            Dim numeroCategorie = 0

            If NumCategorie.ContainsKey(catID) Then
                numeroCategorie = NumCategorie(catID)
            End If

            ' Stored numbers are always 1 or more, so this branch runs only for a catID not yet in
            ' the map.
            If numeroCategorie <= 0 Then
                ''No de Categorie pas encore créer
                numeroCategorie = 1
                ' ContainsValue scans all stored numbers. With n numbers assigned, the loop stops
                ' at n + 1 at the latest.
                While NumCategorie.ContainsValue(numeroCategorie)
                    numeroCategorie += 1  ''no lib dispo suivant
                End While
                NumCategorie.Add(catID, numeroCategorie)
            End If

            Return numeroCategorie
        End Function

#Region "Validations"

        ''Modification de la méthode pour valider seulement si l'utilisateur à spécifier un répertoire à vérifier
        Private Function ValiderCheminDossierPDF(ByVal connection As OleDbConnection) As Boolean
            ' True means the check passes. When ValiderCheminPDF is False or historique has no
            ' rows, nothing is checked and True is returned.
            Dim result = True
            If ValiderCheminPDF Then
                ' Only the first history row is probed. Other missing files are not detected here;
                ' RapatrierPDF only traces them later.
                Dim query As String = "SELECT TOP 1 fichier FROM historique"
                Using command As New OleDbCommand(query, connection)
                    Using reader As OleDbDataReader = command.ExecuteReader()
                        If reader.Read Then
                            ' The stored file name is taken relative to CheminPDF, so a name
                            ' holding subfolders is looked up below that folder.
                            Dim cheminPDF As String = Path.Combine(Me.CheminPDF, ToAString(reader("fichier")))
                            result = File.Exists(cheminPDF)
                        End If
                    End Using
                End Using
            End If
            Return result
        End Function

        ''Modification de la méthode ValiderPresenceOutilCalcul pour chercher le .occ
        Private Function ValiderPresenceOutilCalcul() As Boolean
            ' Returns True only when an .occ file named after the source file sits next to it and
            ' its tblCalcul_categorie table has at least one row. Executer treats True as a
            ' blocking error.
            Dim result = False
            If Not PresenceOutilCalculConfirmee Then
                ' The pattern has no wildcard, so it matches only that exact name in Chemin. For
                ' example, source Entreprise.mdb looks for Entreprise.occ.
                Dim occPath As String() = Directory.GetFiles(Chemin, String.Format("{0}.occ", Path.GetFileNameWithoutExtension(NomFichier)))
                If occPath.Length > 0 Then
                    ' Any failure while opening, querying or casting leaves result at False, so an
                    ' unreadable .occ file does not stop the conversion.
                    Try
                        Using connection = New OleDbConnection(String.Format(CONNEXION_STRING, occPath(0)))
                            connection.Open()
                            Using command As New OleDbCommand("SELECT COUNT(*) FROM tblCalcul_categorie", connection)
                                Dim nbCategorie As Integer = DirectCast(command.ExecuteScalar(), Integer)
                                result = (nbCategorie > 0)
                            End Using
                        End Using
                    Catch ex As Exception
                        ''ignorer cette erreur 
                    End Try
                End If
            End If
            Return result
        End Function

        ''' <summary>
        ''' Executer rejects the file when this returns Nothing, which happens when the schema lists
        ''' no table named Version. The contents of that table are never read.
        ''' </summary>
        Private Function ValiderVersionFichierLORVODOR(ByVal connection As OleDbConnection) As String
            Dim version As String = Nothing
            ' GetSchema("tables") returns one row per table, with the table name in its TABLE_NAME
            ' column.
            Dim sch As DataTable = connection.GetSchema("tables")
            Dim noVersion As Boolean = Not (sch.AsEnumerable().Where(Function(dr As DataRow) _
                                                      Convert.ToString(dr("TABLE_NAME")) = "Version").Select(Function(dr As DataRow) _
                                                                                     dr).FirstOrDefault Is Nothing)
            If noVersion Then
                version = VERSION_MINIMALE_CONVERSION
            End If
            Trace.WriteLine(String.Format("Version actuelle {0} Version requise {1}", version, VERSION_MINIMALE_CONVERSION))
            Return version
        End Function

#End Region

#Region "Données communes"
        ''' <summary>
        ''' Retrourne le code du dossier existant dans la base de donnée déjà ouverte
        ''' </summary>
        Private Function ValiderExistenceDossier(ByVal connection As OleDbConnection, ByVal nomEntreprise As String) As Integer
            ' Returns the DossiersID of the first folder in the current store whose company name
            ' matches, or 0 when there is none. Executer reads 0 as "no conflict".
            Dim existeID As Integer = 0
            Trace.WriteLine(String.Format("Nom de la compagnie : {0}", nomEntreprise))

            Dim modeleDossier As New Dossiers()
            ' The lookup goes through the Dossiers model with a name criterion, and FirstOrDefault
            ' yields Nothing when nothing matches.
            Dim dossier As DossiersDataSet.DossiersRow = modeleDossier.GetData(New DossiersCritere With {.Doss_nom_entreprise = nomEntreprise}).FirstOrDefault
            If dossier IsNot Nothing Then
                existeID = dossier.DossiersID
            End If
            Trace.WriteLineIf(existeID > 0, String.Format("Le dossier existe : {0}", existeID))
            Return existeID
        End Function

        Private Function ValiderCategorieNom(ByVal connection As OleDbConnection) As Boolean
            Return ValiderCategorie(connection, "cat_nom")
        End Function

        Private Function ValiderCategorieTaux(ByVal connection As OleDbConnection) As Boolean
            Return ValiderCategorie(connection, "cat_taux")
        End Function

        ''' <summary>
        ''' Returns True when every category with cat_id &gt; 0 has a non-null, non-empty value in
        ''' colonne. Categories with cat_id 0 or less are ignored, and offending rows are only
        ''' written to the trace.
        ''' </summary>
        Private Function ValiderCategorie(ByVal connection As OleDbConnection, ByVal colonne As String) As Boolean
            ' colonne is pasted into the SQL text, so it must be a bare column name; the two
            ' callers pass cat_nom and cat_taux.
            Dim query As String = String.Format("SELECT cat_id, cat_num FROM Categories WHERE ({0} IS NULL OR {0} = '') " & " AND cat_id > 0", colonne)
            Using command As New OleDbCommand(query, connection)
                Using reader As OleDbDataReader = command.ExecuteReader()
                    ' The trace header is written only when at least one offending category
                    ' exists, and each offending cat_id and cat_num follows.
                    Trace.WriteLineIf(reader.HasRows, String.Format("Categorie {0} est nulle {1}-----------------------", Environment.NewLine, colonne))
                    While reader.Read()
                        Trace.WriteLine(String.Format("cat_id {0}, cat_num {1}", reader(0), reader(1)))
                    End While
                    ' HasRows still reports whether the result had rows after the loop has
                    ' consumed them all, so it tells whether any category failed.
                    Return Not reader.HasRows
                End Using
            End Using
        End Function

#End Region

#Region "Sous-dossier"

        ''' <summary>
        ''' Reads one row of weighting values from the Simulation/ponderation join and adds one
        ''' Ponderation_Justification row per non-null column, keyed through CRITERES_PONDERATION.
        ''' Executer calls it once per sub-folder, and the query is the same on each call.
        ''' </summary>
        Private Sub ConvertirPonderation(ByVal connection As OleDbConnection, ByVal sousDossier As Sous_dossierDataSet.Sous_dossierRow, ByRef ponderations As Ponderation_JustificationDataSet.Ponderation_JustificationDataTable)
            Dim query As New StringBuilder()
            query.AppendLine("SELECT pond_formation, pond_experience, pond_dexterite, pond_decision, ")
            query.AppendLine("       pond_communication, pond_supervision, pond_effort_intel, pond_concentration, ")
            query.AppendLine("       pond_effort_physique, pond_inconvenient ")
            query.AppendLine("    FROM Simulation ")
            query.AppendLine("        INNER JOIN ponderation")
            ' Both the effective date and the ID must match. A Simulation without a ponderation
            ' row yields nothing, and only the first joined row is used.
            query.AppendLine("            ON (Simulation.Sim_date_effectif = ponderation.pond_date_effectif) AND (Simulation.sim_id = ponderation.pond_id);")

            Using command As New OleDbCommand(query.ToString(), connection)
                Using reader As OleDbDataReader = command.ExecuteReader()
                    ' The indent groups the traced column names under the current sub-folder and
                    ' is undone once the row is processed.
                    Trace.Indent()
                    If reader.Read() Then
                        For i As Integer = 0 To reader.FieldCount - 1
                            Trace.WriteLine(reader.GetName(i))
                            ' GetName returns the selected column, for example pond_experience
                            ' maps to 2, so this column list must stay in step with the keys built
                            ' in Executer.
                            AjouterPonderationJustificationRow(CRITERES_PONDERATION(reader.GetName(i)), reader(i), connection, sousDossier, ponderations)
                        Next
                    End If
                    Trace.Unindent()
                End Using
            End Using
        End Sub

        ''' <summary>
        ''' Null values add no row. Otherwise the row gets the integer value plus a text built from
        ''' Justification01 to 04 of the first matching ponderation_justification row, joined by
        ''' single spaces with empty parts skipped: "A", "", "C" and Nothing give "A C".
        ''' </summary>
        Private Sub AjouterPonderationJustificationRow(ByVal critereID As Integer, ByVal valeur As Object, ByVal connection As OleDbConnection, ByVal sousDossier As Sous_dossierDataSet.Sous_dossierRow, ByVal dt As Ponderation_JustificationDataSet.Ponderation_JustificationDataTable)
            If valeur IsNot DBNull.Value Then
                Dim ponderationJustificationRow As Ponderation_JustificationDataSet.Ponderation_JustificationRow = dt.NewPonderation_JustificationRow()
                ponderationJustificationRow.criter_just_ID = critereID
                ponderationJustificationRow.ponderation_valeur = ToInteger(valeur).Value

                ' OLE DB binds parameters by position, not by name, so the AddWithValue calls
                ' below must follow the order in which the placeholders appear.
                Dim query As String = ("SELECT Justification01, Justification02, " & "       Justification03, Justification04" & "    FROM ponderation_justification" & "    WHERE Critere_id = @critere_id " & "         AND pond_date_effectif = @pond_date_effectif")
                Dim justification As New StringBuilder()
                Using command As New OleDbCommand(query, connection)
                    ' A sub-folder without an effective date looks up the justifications stored
                    ' under the null date.
                    Dim datePonderation As DateTime = DATE_NULL
                    If Not sousDossier.Issdoss_date_effectiveNull Then
                        datePonderation = sousDossier.sdoss_date_effective
                    End If
                    command.Parameters.AddWithValue("@critere_id", critereID)
                    command.Parameters.AddWithValue("@pond_date_effectif", datePonderation)
                    Using reader As OleDbDataReader = command.ExecuteReader()
                        If reader.Read() AndAlso reader.HasRows Then
                            For i As Integer = 1 To 4
                                Dim texte As String = ToAString(reader(String.Format("Justification0{0}", i)))
                                If Not [String].IsNullOrEmpty(texte) Then
                                    If justification.Length <> 0 Then
                                        justification.Append(" ")
                                    End If
                                    justification.Append(texte)
                                End If
                            Next
                        End If
                    End Using
                End Using
                ' Temporary key only. SetParentRow then copies the parent's Sous_dossierID through
                ' the relation added in Executer.
                ponderationJustificationRow.sous_dossier_ID = -1
                ponderationJustificationRow.SetParentRow(sousDossier)
                ponderationJustificationRow.ponderation_just_texte = justification.ToString()
                dt.AddPonderation_JustificationRow(ponderationJustificationRow)
            End If
        End Sub

        ''' <summary>
        ''' Creates one Sous_dossier row per Simulation row. Its type code is derived from the
        ''' situation flag, the company size, journal counts and the display history stored in the
        ''' file.
        ''' </summary>
        Private Sub ConvertirSousDossier(ByVal connection As OleDbConnection, ByVal sousDossiers As Sous_dossierDataSet.Sous_dossierDataTable)
            Dim query As New StringBuilder()
            query.AppendLine("SELECT Sim_date_effectif, sim_taille_entreprise, sim_date_termine, Sim_mode_Evaluation, ")
            query.AppendLine("       sim_mode_verse, sim_new_Situation_A ")
            query.AppendLine("    FROM Simulation;")

            Trace.WriteLine("Extraction des données du sous-dossier à convertir")
            Using command As New OleDbCommand(query.ToString(), connection)
                Using reader As OleDbDataReader = command.ExecuteReader()
                    While reader.Read()
                        ' The row is built in full and added only at the end of the iteration,
                        ' once its type is known.
                        Dim sousDossier As Sous_dossierDataSet.Sous_dossierRow = sousDossiers.NewSous_dossierRow()

                        ' The null date is not copied, which leaves the column unset; later code
                        ' relies on Issdoss_date_effectiveNull to substitute DATE_NULL.
                        If ToDateTime(reader("Sim_date_effectif")) <> DATE_NULL Then
                            sousDossier.sdoss_date_effective = ToDateTime(reader("Sim_date_effectif"))
                        End If


                        Dim type As String = Nothing
                        ' A Simulation dated with the null date is the current maintenance step,
                        ' and its type code ends in "A".
                        Dim SousDossierMaintient As Boolean = (ToDateTime(reader("Sim_date_effectif")) = DATE_NULL)
                        ' For a dated row this counts maintenance journal entries up to its date.
                        ' For the undated row it counts all of them plus one (see
                        ' GetNbJournalisationMaintient).
                        Dim NbJournalisationMaintient As Integer = GetNbJournalisationMaintient(ToDateTime(reader("Sim_date_effectif")), connection)
                        Dim NbJournalisationA As Integer = 0

                        ' Counts every journal row regardless of date, so the value is the same
                        ' for each Simulation row.
                        Using command2 As New OleDbCommand("SELECT COUNT(*) FROM tblJournal", connection)
                            NbJournalisationA = Convert.ToInt32(command2.ExecuteScalar())
                        End Using

                        ''sdoss_taille_entreprise_new : attention different de la table dossier
                        sousDossier.sdoss_taille_entreprise = ToInteger(reader("sim_taille_entreprise")).Value + 1 ''changer de base Tample

                        ' The situation flag "1" always gives a maintenance code, M<n>A or M<n>NA.
                        ' Otherwise, with no journal rows, the code is EA for size De10A49 and,
                        ' for the other sizes, EA1 or EA2 depending on the count of first-display
                        ' files. Example: flag "0", size De50A99, journals present, dated row, n =
                        ' 0, and one "Deuxième-Affichage-exercice" file give ENA2.
                        If ToAString(reader("sim_new_Situation_A")) = "1" Then
                            If SousDossierMaintient Then
                                type = String.Format("M{0}A", NbJournalisationMaintient)
                            Else
                                type = String.Format("M{0}NA", NbJournalisationMaintient)
                            End If
                        ElseIf TailleEntreprise.ToTailleEntreprise(sousDossier.sdoss_taille_entreprise) = TailleEntreprise.TailleEntrepriseEnum.De10A49 Then
                            If NbJournalisationA > 0 Then
                                If SousDossierMaintient Then
                                    type = String.Format("M{0}A", NbJournalisationMaintient)
                                ElseIf NbJournalisationMaintient > 0 Then
                                    type = String.Format("M{0}NA", NbJournalisationMaintient)
                                Else
                                    ' Journal rows exist but no maintenance entry reaches this
                                    ' date, so the row is the plain non-display step for this
                                    ' size.
                                    type = "ENA"
                                End If
                            Else
                                type = "EA"
                            End If
                        Else
                            '' ASSOCIE UN XEME EXERCICE POUR LES ENTREPRISES DE 49 A 50 ET PLUS
                            If NbJournalisationA > 0 Then
                                If SousDossierMaintient Then
                                    type = String.Format("M{0}A", NbJournalisationMaintient)
                                ElseIf NbJournalisationMaintient > 0 Then
                                    type = String.Format("M{0}NA", NbJournalisationMaintient)
                                Else
                                    Dim NbAffichageA As Integer = 0
                                    Using command2 As New OleDbCommand("SELECT COUNT(*) FROM historique WHERE fichier like '%Deuxième-Affichage-exercice%'", connection)
                                        ' Adding 1 makes "> 1" mean at least one matching file: 0
                                        ' files give 1 and ENA1, one file gives 2 and ENA2.
                                        NbAffichageA = Convert.ToInt32(command2.ExecuteScalar()) + 1
                                    End Using
                                    If NbAffichageA > 1 Then
                                        type = "ENA2"
                                    Else
                                        type = "ENA1"
                                    End If
                                End If
                            Else
                                Dim NbAffichageEA As Integer = 0
                                Using command2 As New OleDbCommand("SELECT COUNT(*) FROM historique WHERE fichier like '%Premier-Affichage-exercice%'", connection)
                                    ' Same rule for the first display: no
                                    ' "Premier-Affichage-exercice" file gives EA1, and any such
                                    ' file gives EA2.
                                    NbAffichageEA = Convert.ToInt32(command2.ExecuteScalar()) + 1
                                End Using
                                If NbAffichageEA > 1 Then
                                    type = "EA2"
                                Else
                                    type = "EA1"
                                End If
                            End If
                        End If

                        sousDossier.sdoss_type = type

                        ' The delay date gets the same effective date and stays unset for the
                        ' undated row.
                        If ToDateTime(reader("Sim_date_effectif")) <> DATE_NULL Then
                            sousDossier.sdoss_date_delai_real = ToDateTime(reader("Sim_date_effectif"))
                        End If

                        ' Adding 1 shifts the old 0-based codes to 1-based ones. For example,
                        ' sim_mode_verse 1 becomes 2, which ConvertirCategories then reads as the
                        ' second estimation method.
                        sousDossier.sdoss_mode_evaluation = ToInteger(reader("Sim_mode_Evaluation")).Value + 1
                        sousDossier.sdoss_methode_estimation = ToInteger(reader("sim_mode_verse")).Value + 1
                        ' Only dated rows get a first payment date, equal to their effective date.
                        ' The undated maintenance row keeps it unset.
                        If Not SousDossierMaintient Then sousDossier.sdoss_date_premier_versement = sousDossier.sdoss_date_effective
                        ' Every converted sub-folder gets the "$" payment mode, whatever the old
                        ' file held.
                        sousDossier.sdoss_mode_versement = "$"
                        ' The row must be in the table before the converters call SetParentRow on
                        ' it for their child rows.
                        sousDossiers.AddSous_dossierRow(sousDossier)
                    End While
                End Using
            End Using
        End Sub

        ''' <summary>
        ''' Counts journal rows whose description contains "évaluation du maintien". For a dated
        ''' sub-folder, only entries up to its date and not on the null date count. For the undated
        ''' current one, every match counts plus one for its own step: with 2 matches, a later dated
        ''' step gets 2 and the current one gets 3.
        ''' </summary>
        Private Function GetNbJournalisationMaintient(ByVal dateEffective As DateTime, ByVal connection As OleDbConnection) As Integer
            Dim NbJournalisationMaintient As Integer = 1
            Dim dateCondition As String = ""
            Dim query As String = "SELECT COUNT(*) FROM tbljournal WHERE Description like '%évaluation du maintien%' {0} "

            If dateEffective <> DATE_NULL Then
                ' Jet date literals are read month first. The invariant culture with MM/dd/yyyy
                ' turns 1 March 2015 into #03/01/2015# whatever the user's locale.
                dateCondition = String.Format(System.Globalization.CultureInfo.InvariantCulture, "AND tblJournal.DateEvenement <= #{0:MM/dd/yyyy}# AND tblJournal.DateEvenement <> #{1:MM/dd/yyyy}#", dateEffective.Date, DATE_NULL.Date)
            End If

            ' For the null date dateCondition is empty, so only the description filter applies.
            Using command As New OleDbCommand(String.Format(query, dateCondition), connection)
                NbJournalisationMaintient = Convert.ToInt32(command.ExecuteScalar())
                ' The +1 applies only to the undated step, so its code numbers one past the
                ' maintenance entries already logged.
                If dateEffective = DATE_NULL Then NbJournalisationMaintient = NbJournalisationMaintient + 1
            End Using

            Return NbJournalisationMaintient
        End Function

#End Region

#Region "Données Liées au Sous-dossier"
        ''' <summary>
        ''' For each old category dated like the sub-folder, builds one Categorie_Emploi row and
        ''' fills it from six follow-up queries: jobs, payments, predominance, evaluations, score
        ''' and pay. Jobs and evaluation justifications become child rows; the other data goes into
        ''' the category's own columns.
        ''' </summary>
        Private Sub ConvertirCategories(ByVal connection As OleDbConnection, ByVal sousDossier As Sous_dossierDataSet.Sous_dossierRow, ByVal conversionDataSet As DataSet)
            ' The tables are taken from the DataSet by name, so rows added to them are covered by
            ' the relations set up in Executer.
            Dim categories As Categorie_EmploiDataSet.Categorie_EmploiDataTable = DirectCast(conversionDataSet.Tables("Categorie_Emploi"), Categorie_EmploiDataSet.Categorie_EmploiDataTable)
            Dim emplois As EmploisDataSet.EmploisDataTable = DirectCast(conversionDataSet.Tables("Emplois"), EmploisDataSet.EmploisDataTable)
            ''« Oublier » de transposer une information
            Dim evaluationJustifications As Evaluation_JustificationDataSet.Evaluation_JustificationDataTable = DirectCast(conversionDataSet.Tables("Evaluation_Justification"), Evaluation_JustificationDataSet.Evaluation_JustificationDataTable)
            Dim dateEffective As DateTime = DATE_NULL
            If Not sousDossier.Issdoss_date_effectiveNull Then
                dateEffective = sousDossier.sdoss_date_effective
            End If

            Dim query As New StringBuilder()

            query.AppendLine("SELECT cat_id, cat_num, cat_nom, cat_taux, cat_nbr_versement, cat_date_effectif")
            query.AppendLine("   FROM Categories")
            ' The undated sub-folder picks up the categories stored under the null date.
            query.AppendLine("   WHERE cat_id > 0 AND cat_date_effectif = @dateEffective")

            Using command As New OleDbCommand(query.ToString(), connection)
                ' A single positional parameter, so only its value matters, not its name.
                command.Parameters.AddWithValue("@dateEffective", dateEffective)
                Using reader As OleDbDataReader = command.ExecuteReader()
                    While reader.Read()
                        Trace.WriteLine(String.Format("Conversion de la catégorie : {0}", ToAString(reader("cat_num"))))
                        Trace.Indent()
                        Dim cat As Categorie_EmploiDataSet.Categorie_EmploiRow = categories.NewCategorie_EmploiRow()
                        ' Copies the sub-folder's Sous_dossierID into the category through the
                        ' sub-folder relation.
                        cat.SetParentRow(sousDossier)
                        ' The number comes from cat_id through GetNumeroCategorie, so the same old
                        ' category keeps one number across sub-folders.
                        cat.categ_num = GetNumeroCategorie(ToInteger(reader("cat_id")).Value)
                        cat.categ_nom = ToAString(reader("cat_nom"))
                        If ToDecimal(reader("cat_taux")).HasValue Then
                            cat.categ_taux_horaire = ToDecimal(reader("cat_taux")).Value
                        End If
                        ' The payment count is kept only for dated sub-folders and only when it is
                        ' positive. Otherwise the column keeps its default.
                        If Not sousDossier.Issdoss_date_effectiveNull Then
                            If ToInteger(reader("cat_nbr_versement")).HasValue Then
                                If ToInteger(reader("cat_nbr_versement")).Value > 0 Then
                                    cat.categ_nbr_versement = ToInteger(reader("cat_nbr_versement")).Value
                                End If
                            End If
                        End If
                        ' The category is added before its jobs are read, because
                        ' emploi.SetParentRow(cat) below needs it in the table.
                        categories.AddCategorie_EmploiRow(cat)

                        Dim queryEmploi As New StringBuilder()
                        queryEmploi.AppendLine("SELECT emp_resp_semb, emp_progression, emp_flex_av_semb, ")
                        queryEmploi.AppendLine("       emp_num, emp_titre, emp_sexe, emp_salaire, ")
                        queryEmploi.AppendLine("       emp_justification ")
                        queryEmploi.AppendLine("   FROM emplois INNER JOIN categories")
                        ' Jobs must match both the category ID and its effective date. Blank
                        ' titles are filtered here and again below.
                        queryEmploi.AppendLine("     ON emplois.cat_id = categories.cat_id AND emplois.emp_date_effectif = categories.cat_date_effectif")
                        queryEmploi.AppendLine("   WHERE categories.cat_id = @cat_id ")
                        queryEmploi.AppendLine("         AND categories.cat_date_effectif = @cat_date_effectif ")
                        queryEmploi.AppendLine("         AND emp_titre IS NOT NULL  ")
                        queryEmploi.AppendLine("         AND emp_titre <> """"  ")

                        Using commandEmploi As New OleDbCommand(queryEmploi.ToString(), connection)
                            ' Positional parameters: cat_id first, then the date, in the order of
                            ' the WHERE clause.
                            commandEmploi.Parameters.AddWithValue("@cat_id", ToInteger(reader("cat_id")).Value)
                            commandEmploi.Parameters.AddWithValue("@cat_date_effectif", ToDateTime(reader("cat_date_effectif")))
                            Using readerEmplois As OleDbDataReader = commandEmploi.ExecuteReader()
                                While readerEmplois.Read()
                                    Trace.WriteLine(String.Format("Conversion de l'emploi : {0}", readerEmplois("emp_num")))
                                    ' These flags are rewritten for each job row, so the category
                                    ' ends up with the values of the last job the reader returns.
                                    If ToBoolean(readerEmplois("emp_resp_semb")).HasValue Then
                                        cat.categ_resp_semb = ToBoolean(readerEmplois("emp_resp_semb")).Value
                                    End If
                                    cat.categ_taux_unique = False
                                    cat.categ_meme_echelle = False
                                    cat.categ_progression = False
                                    ' Each of the three texts sets exactly one flag. Any other
                                    ' text, null included, leaves all three False.
                                    Select Case ToAString(readerEmplois("emp_progression"))
                                        Case "Taux unique" : cat.categ_taux_unique = True
                                        Case "Échelle salariale" : cat.categ_meme_echelle = True
                                        Case "Logique de progression" : cat.categ_progression = True
                                    End Select

                                    If ToBoolean(readerEmplois("emp_flex_av_semb")).HasValue Then
                                        cat.categ_flex_av_semb = ToBoolean(readerEmplois("emp_flex_av_semb")).Value
                                    End If

                                    If Not [String].IsNullOrEmpty(ToAString(readerEmplois("emp_titre"))) Then
                                        Dim emploi As EmploisDataSet.EmploisRow = emplois.NewEmploisRow()
                                        RemplirEmploi(readerEmplois, emploi)
                                        ' Each job with a justification appends a "Title : text"
                                        ' line to the category justification, with lines separated
                                        ' by newlines. Two jobs give "Clerk : a", a newline, then
                                        ' "Driver : b".
                                        If Not emploi.Isempl_justificationNull AndAlso Not String.IsNullOrEmpty(emploi.empl_justification) Then
                                            Dim justification As String = ""
                                            If Not cat.Iscateg_justificationNull AndAlso Not String.IsNullOrEmpty(cat.categ_justification) Then
                                                justification = cat.categ_justification & Environment.NewLine
                                            End If
                                            cat.categ_justification = justification & [String].Format("{0} : {1}", emploi.empl_titre, emploi.empl_justification)
                                        End If
                                        ' The composite relation copies both Sous_dossierID and
                                        ' categ_empl_ID from the category into the job.
                                        emploi.SetParentRow(cat)
                                        emplois.AddEmploisRow(emploi)
                                    End If
                                End While
                            End Using
                        End Using

                        ' tblVersement is filtered by cat_id only, with no date, so every
                        ' sub-folder reuses the first row found for that category.
                        Dim queryVersement As New StringBuilder()
                        queryVersement.AppendLine("SELECT TOP 1 Ecart, choix")
                        queryVersement.AppendLine("   FROM tblVersement ")
                        queryVersement.AppendLine("   WHERE cat_id = @cat_id ")

                        ''L'information tblVersement.choix n'est pas correctement transposée
                        ''C'est l'information 'tblVersement.methode' qui peut nous aider.
                        ''Cependant elle ne contient pas les informations suivantes :
                        ''    -Valeur d'un point
                        ''    -Règle de trois
                        ''Car la comboBox ne contient aucune valeur.  L'information n'est donc pas conservée dans le VelocityDB

                        ''Si c'est la méthode 2 des versements, il faut convertir cette information
                        ''Une fois la conversion faite, la colonne « Méthode versement » sera effacée
                        ''La conversion des Méthodes des versements se fera seulement à partir de la colonne Méthode versement

                        Using commandVersement As New OleDbCommand(queryVersement.ToString(), connection)
                            commandVersement.Parameters.AddWithValue("@cat_id", ToInteger(reader("cat_id")).Value)
                            Using readerVersement As OleDbDataReader = commandVersement.ExecuteReader()
                                If readerVersement.Read() Then
                                    Trace.WriteLine("Conversion des versements")
                                    If ToDecimal(readerVersement("Ecart")).HasValue Then
                                        ' A null gap leaves categ_ecart_calc_dollar unset.
                                        cat.categ_ecart_calc_dollar = ToDecimal(readerVersement("Ecart")).Value
                                    End If
                                    ' Only method 2 converts choix, which means old sim_mode_verse
                                    ' 1 after the +1 shift. Comparisons ignore case, and any other
                                    ' text leaves categ_choix_mod_ind unset.
                                    If Not sousDossier.Issdoss_methode_estimationNull AndAlso sousDossier.sdoss_methode_estimation = 2 Then
                                        If [String].Compare(ToAString(readerVersement("choix")), "Valeur d'un point", True) = 0 Then
                                            cat.categ_choix_mod_ind = 1 ''Conversion en nombre de l'enum "Indexation avec méthode 2"
                                        ElseIf [String].Compare(ToAString(readerVersement("choix")), "Règle de trois", True) = 0 Then
                                            cat.categ_choix_mod_ind = 2 ''Conversion en nombre de l'enum "Indexation avec méthode 2
                                        End If
                                    End If
                                End If
                            End Using
                        End Using

                        '' Predominance
                        Dim queryPredominance As New StringBuilder()

                        ' At most one predominance row is read per category and date. Counts are
                        ' copied only when not null, and text columns are copied as ToAString
                        ' returns them.
                        queryPredominance.AppendLine("SELECT TOP 1 pre_nbr_f, pre_nbr_m, pre_stereotype, pre_historique, ")
                        queryPredominance.AppendLine("       pre_effectif, pre_decision, pre_justification")
                        queryPredominance.AppendLine("    FROM predominance INNER JOIN categories")
                        queryPredominance.AppendLine("         ON Predominance.pre_id = categories.cat_id ")
                        queryPredominance.AppendLine("            AND predominance.pre_date_effectif = categories.cat_date_effectif ")
                        queryPredominance.AppendLine("    WHERE Predominance.pre_id = @cat_id AND")
                        queryPredominance.AppendLine("          Predominance.pre_date_effectif = @cat_date_effectif")

                        Using commandVersement As New OleDbCommand(queryPredominance.ToString(), connection)
                            ' Positional parameters again: the category ID, then the date, in
                            ' WHERE order.
                            commandVersement.Parameters.AddWithValue("@cat_id", ToInteger(reader("cat_id")).Value)
                            commandVersement.Parameters.AddWithValue("@cat_date_effectif", ToDateTime(reader("cat_date_effectif")))
                            Using readerPredominance As OleDbDataReader = commandVersement.ExecuteReader()
                                If readerPredominance.Read() Then
                                    Trace.WriteLine("Conversion de la prédominance")

                                    If ToInteger(readerPredominance("pre_nbr_f")).HasValue Then
                                        cat.categ_nbr_femme = ToInteger(readerPredominance("pre_nbr_f")).Value
                                    End If

                                    If ToInteger(readerPredominance("pre_nbr_m")).HasValue Then
                                        cat.categ_nbr_homme = ToInteger(readerPredominance("pre_nbr_m")).Value
                                    End If

                                    cat.categ_stereotype = ToAString(readerPredominance("pre_stereotype"))
                                    cat.categ_historique = ToAString(readerPredominance("pre_historique"))
                                    cat.categ_pourcen_effectif = ToAString(readerPredominance("pre_effectif"))
                                    cat.categ_just_decis_predomin = ToAString(readerPredominance("pre_justification"))
                                    cat.categ_decis_predomin = ToAString(readerPredominance("pre_decision"))
                                End If
                            End Using
                        End Using

                        ' Evaluation
                        Dim queryEvaluation As New StringBuilder()
                        queryEvaluation.AppendLine("SELECT TOP 1 eval_formation, eval_experience, eval_dexterite, eval_decision, ")
                        queryEvaluation.AppendLine("       eval_communication, eval_supervision, eval_effort_intel, eval_concentration, ")
                        queryEvaluation.AppendLine("       eval_effort_physique, eval_inconvenient")
                        queryEvaluation.AppendLine("  FROM Evaluation INNER JOIN categories")
                        queryEvaluation.AppendLine("      ON Evaluation.eval_id = categories.cat_id")
                        queryEvaluation.AppendLine("         AND evaluation.eval_date_effectif = categories.cat_date_effectif")
                        queryEvaluation.AppendLine("  WHERE categories.cat_id = @cat_id ")
                        queryEvaluation.AppendLine("        AND categories.cat_date_effectif = @cat_date_effectif ")
                        Using commandVersement As New OleDbCommand(queryEvaluation.ToString(), connection)
                            commandVersement.Parameters.AddWithValue("@cat_id", ToInteger(reader("cat_id")).Value)
                            commandVersement.Parameters.AddWithValue("@cat_date_effectif", ToDateTime(reader("cat_date_effectif")))
                            Using readerEvaluation As OleDbDataReader = commandVersement.ExecuteReader()

                                If readerEvaluation.Read() Then
                                    Trace.WriteLine("Conversion des évaluations")

                                    For i As Integer = 0 To readerEvaluation.FieldCount - 1
                                        ' Each eval_ column is mapped through CRITERES_EVALUATION
                                        ' to its criterion ID, and each row is attached to this
                                        ' category. Null values add no row.
                                        AjouterEvaluationJustificationRow(CRITERES_EVALUATION(readerEvaluation.GetName(i)), readerEvaluation(i), connection, evaluationJustifications, cat, ToInteger(reader("cat_id")).Value, ToDateTime(reader("cat_date_effectif")))
                                    Next
                                End If
                            End Using
                        End Using

                        '' Pointage
                        Dim queryPointage As New StringBuilder()
                        ' Only the first score is kept, and a null score leaves categ_valeur_pontg
                        ' unset.
                        queryPointage.AppendLine("SELECT TOP 1 pointage")
                        queryPointage.AppendLine("    FROM pointage_evaluation INNER JOIN categories")
                        queryPointage.AppendLine("        ON Pointage_evaluation.cat_id = categories.cat_id ")
                        queryPointage.AppendLine("           AND pointage_evaluation.eval_date_effectif = categories.cat_date_effectif")
                        queryPointage.AppendLine("    WHERE categories.cat_id = @cat_id ")
                        queryPointage.AppendLine("          AND categories.cat_date_effectif = @cat_date_effectif ")

                        Using commandPointage As New OleDbCommand(queryPointage.ToString(), connection)
                            commandPointage.Parameters.AddWithValue("@cat_id", ToInteger(reader("cat_id")).Value)
                            commandPointage.Parameters.AddWithValue("@cat_date_effectif", ToDateTime(reader("cat_date_effectif")))
                            Using readerEvaluation As OleDbDataReader = commandPointage.ExecuteReader()
                                If readerEvaluation.Read() Then
                                    Trace.WriteLine("Conversion des pointages")

                                    If ToInteger(readerEvaluation("pointage")).HasValue Then
                                        cat.categ_valeur_pontg = ToInteger(readerEvaluation("pointage")).Value
                                    End If
                                End If
                            End Using
                        End Using


                        ' Remuneration
                        Dim queryRemuneration As New StringBuilder()
                        ' Each of the three amounts is copied only when it is not null.
                        queryRemuneration.AppendLine("SELECT TOP 1 rem_flexible, rem_avantage, rem_ecart")
                        queryRemuneration.AppendLine("    FROM Remuneration INNER JOIN categories")
                        queryRemuneration.AppendLine("        ON Remuneration.rem_id = categories.cat_id ")
                        queryRemuneration.AppendLine("           AND remuneration.rem_date_effectif = categories.cat_date_effectif")
                        queryRemuneration.AppendLine("    WHERE categories.cat_id = @cat_id ")
                        queryRemuneration.AppendLine("          AND categories.cat_date_effectif = @cat_date_effectif ")

                        Using commandRemuneration As New OleDbCommand(queryRemuneration.ToString(), connection)
                            commandRemuneration.Parameters.AddWithValue("@cat_id", ToInteger(reader("cat_id")).Value)
                            commandRemuneration.Parameters.AddWithValue("@cat_date_effectif", ToDateTime(reader("cat_date_effectif")))
                            Using readerEvaluation As OleDbDataReader = commandRemuneration.ExecuteReader()
                                If readerEvaluation.Read() Then
                                    Trace.WriteLine("Conversion de la rémumération")

                                    If ToDecimal(readerEvaluation("rem_flexible")).HasValue Then
                                        cat.categ_remun_flexible = ToDecimal(readerEvaluation("rem_flexible")).Value
                                    End If

                                    If ToDecimal(readerEvaluation("rem_avantage")).HasValue Then
                                        cat.categ_avantage_pecun = ToDecimal(readerEvaluation("rem_avantage")).Value
                                    End If

                                    If ToDecimal(readerEvaluation("rem_ecart")).HasValue Then
                                        cat.categ_ecart_autorise = ToDecimal(readerEvaluation("rem_ecart")).Value
                                    End If
                                End If
                            End Using
                        End Using

                        ' Pairs with the Indent at the start of the category, so the trace of each
                        ' category stays grouped.
                        Trace.Unindent()
                    End While
                End Using
            End Using
        End Sub

        ''' <summary>
        ''' Works like AjouterPonderationJustificationRow. The difference is that the justification
        ''' is looked up per criterion, category and evaluation date, and the row hangs under the
        ''' category instead of the sub-folder.
        ''' </summary>
        Private Sub AjouterEvaluationJustificationRow(ByVal critereID As Integer, _
                                                      ByVal valeur As Object, _
                                                      ByVal connection As OleDbConnection, _
                                                      ByVal dt As Evaluation_JustificationDataSet.Evaluation_JustificationDataTable, _
                                                      ByVal categorieParent As Categorie_EmploiDataSet.Categorie_EmploiRow, _
                                                      ByVal cat_id As Integer, _
                                                      ByVal cat_date_effectif As DateTime)
            If valeur IsNot DBNull.Value Then
                Dim evaluationJustificationRow As Evaluation_JustificationDataSet.Evaluation_JustificationRow = dt.NewEvaluation_JustificationRow()
                evaluationJustificationRow.criter_just_ID = critereID
                evaluationJustificationRow.evaluation_just_valeur = ToInteger(valeur).Value
                ' Parameters are positional in OLE DB, so the Critere_id, Cat_id,
                ' Eval_date_effectif order below must match this text.
                Dim query As String = ("SELECT Justification01, Justification02, " & "       Justification03, Justification04" & "    FROM Evaluation_Justification" & "    WHERE Critere_id = @Critere_id AND " & "         Cat_id = @Cat_id AND " & "         Eval_date_effectif = @Eval_date_effectif ")
                Dim justification As New StringBuilder()
                Using command As New OleDbCommand(String.Format(query, critereID), connection)
                    command.Parameters.AddWithValue("@Critere_id", critereID)
                    command.Parameters.AddWithValue("@cat_id", cat_id)
                    command.Parameters.AddWithValue("@Eval_date_effectif", cat_date_effectif)
                    Using reader As OleDbDataReader = command.ExecuteReader()
                        If reader.Read() AndAlso reader.HasRows Then

                            For i As Integer = 1 To 4
                                ' Same joining rule as for weightings: non-empty parts in column
                                ' order, separated by single spaces.
                                Dim texte As String = ToAString(reader(String.Format("Justification0{0}", i)))
                                If Not [String].IsNullOrEmpty(texte) Then
                                    If justification.Length <> 0 Then
                                        justification.Append(" ")
                                    End If
                                    justification.Append(texte)
                                End If
                            Next
                        End If
                    End Using
                End Using
                evaluationJustificationRow.evaluation_just_texte = justification.ToString()
                ' The only relation from categories to evaluations copies categ_empl_ID into
                ' categ_emplo_ID.
                evaluationJustificationRow.SetParentRow(categorieParent)
                dt.AddEvaluation_JustificationRow(evaluationJustificationRow)
            End If
        End Sub


        ''' <summary>
        ''' Jobs with no category (cat_id null or 0) for the sub-folder's effective date are
        ''' attached directly to the sub-folder; categ_empl_ID is not set on them.
        ''' </summary>
        Private Sub ConvertirEmploisOrphelins(ByVal connection As OleDbConnection, ByVal sousDossier As Sous_dossierDataSet.Sous_dossierRow, ByVal emplois As EmploisDataSet.EmploisDataTable)
            Dim queryEmploi As New StringBuilder()
            queryEmploi.AppendLine("SELECT emp_resp_semb, emp_progression, emp_flex_av_semb, ")
            queryEmploi.AppendLine("       emp_num, emp_titre, emp_sexe, emp_salaire, ")
            queryEmploi.AppendLine("       emp_justification ")
            queryEmploi.AppendLine("   FROM emplois")
            queryEmploi.AppendLine("   WHERE (emplois.cat_id IS NULL OR ") ''Ajout de la vérification.
            queryEmploi.AppendLine("          emplois.cat_id = 0) ")
            queryEmploi.AppendLine("         AND emp_titre IS NOT NULL  ")
            queryEmploi.AppendLine("         AND emp_titre <> """"  ")
            queryEmploi.AppendLine("         AND emp_date_effectif = @dateEffective")
            Using commandEmploi As New OleDbCommand(queryEmploi.ToString(), connection)
                ' The undated sub-folder reads the orphan jobs stored under the null date.
                Dim dateEffective As DateTime = DATE_NULL
                If Not sousDossier.Issdoss_date_effectiveNull Then
                    dateEffective = sousDossier.sdoss_date_effective
                End If
                commandEmploi.Parameters.AddWithValue("@dateEffective", dateEffective)
                Using readerEmplois As OleDbDataReader = commandEmploi.ExecuteReader()
                    While readerEmplois.Read()
                        Trace.WriteLine(String.Format("Conversion de l'emploi orphelin : {0}", readerEmplois("emp_num")))
                        Dim emploi As EmploisDataSet.EmploisRow = emplois.NewEmploisRow()
                        RemplirEmploi(readerEmplois, emploi)
                        ' The only relation from sub-folders to jobs copies Sous_dossierID.
                        emploi.SetParentRow(sousDossier)
                        emplois.AddEmploisRow(emploi)
                    End While
                End Using

            End Using

        End Sub


        ''' <summary>
        ''' Rows with a blank title are left untouched, and both callers already filter those out.
        ''' The title fills both the title and the holder, a blank sex becomes a single space, and a
        ''' null salary becomes 0.
        ''' </summary>
        Private Sub RemplirEmploi(ByVal readerEmplois As OleDbDataReader, ByVal emploi As EmploisDataSet.EmploisRow)
            If Not [String].IsNullOrEmpty(ToAString(readerEmplois("emp_titre"))) Then
                emploi.empl_titre = ToAString(readerEmplois("emp_titre"))
                emploi.empl_titulaire = ToAString(readerEmplois("emp_titre"))
                If Not [String].IsNullOrEmpty(ToAString(readerEmplois("emp_sexe"))) Then
                    emploi.empl_sexe = ToAString(readerEmplois("emp_sexe"))
                Else
                    emploi.empl_sexe = " "
                End If

                If ToDecimal(readerEmplois("emp_salaire")).HasValue Then
                    emploi.empl_taux_horaire = ToDecimal(readerEmplois("emp_salaire")).Value
                Else
                    emploi.empl_taux_horaire = Decimal.Zero
                End If

                emploi.empl_justification = ToAString(readerEmplois("emp_justification"))
            End If
        End Sub

        ''' <summary>
        ''' Copies journal rows into the current sub-folder, limited to the span after the previous
        ''' dated sub-folder up to this one's date. Example with dated sub-folders 2010-01-01 and
        ''' 2012-01-01 plus an undated one: 2012 gets events from 2010-01-01 00:00:01 through
        ''' 2012-01-01, and the undated one everything from 2012-01-01 00:00:01 on.
        ''' </summary>
        Private Sub ConvertirJournaux(ByVal connection As OleDbConnection, ByVal journalisation As JournalisationDataSet.JournalisationDataTable, ByVal sousDossierCourant As Sous_dossierDataSet.Sous_dossierRow, ByVal sousDossiers As Sous_dossierDataSet.Sous_dossierDataTable)
            Dim queryEmploi As String = "SELECT DateEvenement, Description, AncienValeur, NouvelleValeur, Commentaire FROM tblJournal WHERE DateEvenement BETWEEN @dateMin AND @dateMax"

            Using commandEmploi As New OleDbCommand(queryEmploi, connection)
                Dim dateMin As DateTime = DateTime.MinValue
                ' A far-future upper bound, so the undated current sub-folder takes every event
                ' after the last dated one.
                Dim dateMax As DateTime = DateTime.Now.AddYears(100)
                ' For the undated sub-folder the lower bound comes from the latest dated
                ' sub-folder, because every date precedes the far-future reference.
                If sousDossierCourant.Issdoss_date_effectiveNull Then
                    dateMin = GetDateMinSousDossiers(dateMax, sousDossiers)
                Else
                    dateMin = GetDateMinSousDossiers(sousDossierCourant.sdoss_date_effective, sousDossiers)
                    dateMax = sousDossierCourant.sdoss_date_effective
                End If
                ' BETWEEN includes both bounds; the second added by GetDateMinSousDossiers keeps
                ' the lower bound exclusive, and .Date drops the time of day of the upper bound.
                commandEmploi.Parameters.AddWithValue("@dateMin", dateMin)
                commandEmploi.Parameters.AddWithValue("@dateMax", dateMax.Date)
                Using readerEmplois As OleDbDataReader = commandEmploi.ExecuteReader()
                    While readerEmplois.Read()
                        Dim journal As JournalisationDataSet.JournalisationRow = journalisation.NewJournalisationRow()
                        journal.journ_date_evenement = ToDateTime(readerEmplois("DateEvenement"))
                        journal.journ_descrip_evenement = ToAString(readerEmplois("Description"))
                        journal.journ_anc_valeur = ToAString(readerEmplois("AncienValeur"))
                        journal.journ_nouv_valeur = ToAString(readerEmplois("NouvelleValeur"))
                        journal.journ_commentaire = ToAString(readerEmplois("Commentaire"))
                        ' The only relation from sub-folders to journals copies Sous_dossierID.
                        journal.SetParentRow(sousDossierCourant)
                        journalisation.AddJournalisationRow(journal)
                    End While
                End Using
            End Using

        End Sub

        ''' <summary>
        ''' Copies display history entries whose file name fits the sub-folder type and that are
        ''' later than the previous dated sub-folder, then sets the sub-folder's display dates from
        ''' them.
        ''' </summary>
        Private Sub ConvertirHistorique(ByVal connection As OleDbConnection, ByVal historique As Historique_AffichageDataSet.Historique_AffichageDataTable, ByVal sousDossierCourant As Sous_dossierDataSet.Sous_dossierRow, ByVal sousDossiers As Sous_dossierDataSet.Sous_dossierDataTable)
            Dim query As String = "SELECT ladate, fichier FROM historique WHERE fichier LIKE '%{0}%' AND ladate > @dateMin "
            Dim titres As New List(Of String)
            ' A type outside these lists gets history only when
            ' TypeSousDossier.EstDossierMaintient accepts it.
            Select Case sousDossierCourant.sdoss_type
                Case "EA1", "EA2"
                    titres.Add("Premier-Affichage-exercice")
                Case "ENA1", "ENA2"
                    titres.Add("Premier-Affichage-exercice")
                    titres.Add("Deuxième-Affichage-exercice")
                Case "EA", "ENA"
                    titres.Add("Affichage-exercice")
                Case Else
                    If TypeSousDossier.EstDossierMaintient(sousDossierCourant.sdoss_type) Then
                        titres.Add("Affichage-évaluation-du-maintien")
                    End If
            End Select


            ' Each title runs its own query, so a type with two titles can add rows from both.
            For Each titre In titres
                Using command As New OleDbCommand(String.Format(query, titre), connection)
                    Dim dateMin As DateTime = DATE_NULL.AddYears(-1)
                    If sousDossierCourant.Issdoss_date_effectiveNull Then
                        dateMin = GetDateMinSousDossiers(DateTime.Now.AddYears(100), sousDossiers)
                    Else
                        dateMin = GetDateMinSousDossiers(sousDossierCourant.sdoss_date_effective, sousDossiers)
                    End If
                    ' .Date drops the second added by GetDateMinSousDossiers. With '>', entries
                    ' later on the previous sub-folder's date still count: a previous date of
                    ' 2010-01-01 keeps an entry at 2010-01-01 10:00.
                    command.Parameters.AddWithValue("@dateMin", dateMin.Date)
                    Using readerHistorique As OleDbDataReader = command.ExecuteReader()
                        While readerHistorique.Read()
                            Dim Records As Historique_AffichageDataSet.Historique_AffichageRow = historique.NewHistorique_AffichageRow()
                            ' The report date and PDF name are copied as stored.
                            Records.histo_date_prod_rap_affich = ToDateTime(readerHistorique("ladate"))
                            Records.histo_nom_pdf_rap_affich = ToAString(readerHistorique("fichier"))
                            Records.SetParentRow(sousDossierCourant)
                            historique.AddHistorique_AffichageRow(Records)

                            'Suite à une demande de correction des dates d'affichage
                            sousDossierCourant.sdoss_date_affich = ToDateTime(readerHistorique("ladate"))
                            ' Both dates are overwritten on every row, so they end up holding the
                            ' date of the last history row read, across all titles.
                            sousDossierCourant.sdoss_date_nouv_affich = ToDateTime(readerHistorique("ladate"))

                        End While
                    End Using
                End Using
            Next
        End Sub

        ''' <summary>
        ''' Returns one second after the latest effective date strictly before dateReference;
        ''' undated rows are ignored. With no such date, ElementAtOrDefault gives DateTime's default
        ''' (year 1), so the result is 0001-01-01 00:00:01.
        ''' </summary>
        Private Function GetDateMinSousDossiers(ByVal dateReference As DateTime, ByVal sousDossiers As Sous_dossierDataSet.Sous_dossierDataTable) As DateTime
            Dim resultat As DateTime = DATE_NULL.AddYears(-1)
            Dim dates = (From s As Sous_dossierDataSet.Sous_dossierRow In sousDossiers
                Where Not s.Issdoss_date_effectiveNull AndAlso s.sdoss_date_effective < dateReference
                Select s.sdoss_date_effective)
            If dates.Count > 1 Then
                resultat = dates.Max
            Else
                ' With exactly one date, ElementAtOrDefault(0) returns the same value Max would.
                resultat = dates.ElementAtOrDefault(0)
            End If
            Return resultat.AddSeconds(1)
        End Function

        ''' <summary>
        ''' For each earlier step in the sequence for the sub-folder's size or maintenance number,
        ''' checks whether a converted sub-folder carries that type. When none does, it duplicates
        ''' this sub-folder under that type through the model and copies its display history.
        ''' </summary>
        Private Sub ReconstruireSequenceAffichage(ByVal sousDossier As Sous_dossierDataSet.Sous_dossierRow, ByVal sousDossiers As Sous_dossierDataSet.Sous_dossierDataTable)
            Dim radom As Integer?
            Dim typeSousDossiers As List(Of String)
            ' Maintenance types use their own two-step sequence. The others take the sequence for
            ' their company size.
            If Not TypeSousDossier.EstDossierMaintient(sousDossier.sdoss_type) Then
                Select Case TailleEntreprise.ToTailleEntreprise(sousDossier.sdoss_taille_entreprise)
                    Case TailleEntreprise.TailleEntrepriseEnum.De10A49
                        typeSousDossiers = New List(Of String) From {"EA", "ENA"}
                    Case TailleEntreprise.TailleEntrepriseEnum.De50A99, TailleEntreprise.TailleEntrepriseEnum.CentEtPlus
                        typeSousDossiers = New List(Of String) From {"EA1", "ENA1", "EA2", "ENA2"}
                    Case Else
                        ' A size outside the three listed values throws here and ends the
                        ' conversion after the data has already been inserted.
                        Throw New ArgumentException()
                End Select
            Else
                ' The number is read from the type code, so M2NA yields the pair M2A and M2NA.
                Dim Numero As Integer = TypeSousDossier.GetNbMaintient(sousDossier.sdoss_type)
                typeSousDossiers = New List(Of String) From {String.Format("M{0}A", Numero), String.Format("M{0}NA", Numero)}
            End If

            ' IndexOf gives -1 for a type outside the list and 0 for the first step, and in both
            ' cases nothing is created. ENA2 in {EA1, ENA1, EA2, ENA2} has index 3 and checks EA2,
            ' ENA1, then EA1.
            Dim index As Integer = typeSousDossiers.IndexOf(sousDossier.sdoss_type)
            Dim leModelSousDossier As New Sous_dossier(sousDossier.DossierID)
            While index > 0
                index -= 1
                Trace.Write(String.Format("{0} : ", typeSousDossiers(index)))
                ' Only the converted in-memory rows are checked, and a type counts as present only
                ' when exactly one row carries it. Sub-folders duplicated in earlier iterations
                ' are not added to this table.
                Dim exist As Boolean = (From s As Sous_dossierDataSet.Sous_dossierRow In sousDossiers
                                           Where s.sdoss_type = typeSousDossiers(index)
                                           Select s).Count = 1
                If Not exist Then
                    Trace.Write("Création ...")
                    ' Uses the Sous_dossierID assigned when Executer inserted the row, so this
                    ' must run after the sub-folders are inserted.
                    Dim nouveauSousDossier = leModelSousDossier.DupliquerSousDossier(sousDossier.Sous_dossierID, typeSousDossiers(index), False, radom)
                    Trace.Write(String.Format(" (Duplique à partir de {0} (ID : {1}) vers {2} (ID : {3}))", sousDossier.sdoss_type, sousDossier.Sous_dossierID, nouveauSousDossier.sdoss_type, nouveauSousDossier.Sous_dossierID))

                    ' The display history of the source sub-folder is copied to the new one, so
                    ' the recreated step shows the same reports.
                    Dim hist = New Historique_Affichage(sousDossier.DossierID)
                    hist.DupliquerHistorique(sousDossier.Sous_dossierID, nouveauSousDossier.Sous_dossierID)
                Else
                    Trace.Write("Valide!")
                End If
                Trace.WriteLine("")
            End While
        End Sub

#End Region


        ''' <summary>
        ''' Copies every report PDF named in historique from CheminPDF into the reports folder,
        ''' replacing any file with the same name. Missing files are only traced.
        ''' </summary>
        Private Sub RapatrierPDF(ByVal connection As OleDbConnection)
            Dim query As String = "SELECT fichier FROM historique"
            Using command As New OleDbCommand(query, connection)
                Using reader As OleDbDataReader = command.ExecuteReader()
                    While reader.Read()
                        Dim cheminPDF As String = Path.Combine(Me.CheminPDF, ToAString(reader("fichier")))
                        If File.Exists(cheminPDF) Then
                            ' The target folder is the reports folder of the new installation, and
                            ' only the file name is kept.
                            Dim DossierRapportAffichage = RepertoiresLORVODOR.Rapports_Affichage
                            Dim nomFichier As String = Path.GetFileName(cheminPDF)
                            ' File.Copy without overwrite fails when the target exists, so an
                            ' existing file is deleted first.
                            If (File.Exists(Path.Combine(DossierRapportAffichage, nomFichier))) Then
                                File.Delete(Path.Combine(DossierRapportAffichage, nomFichier))
                            End If
                            Trace.WriteLine(String.Format("Copie du fichier {0}", cheminPDF))
                            File.Copy(cheminPDF, Path.Combine(DossierRapportAffichage, nomFichier))
                        Else
                            Trace.WriteLine(String.Format("Le fichier {0} est introuvable", cheminPDF))
                        End If
                    End While
                End Using
            End Using
        End Sub

#End Region

        ''' <summary>
        ''' PDF validation is on by default; setting ValiderCheminPDF to False turns it off.
        ''' </summary>
        Public Sub New(ByVal mainWindowDataContext As DataContext.MainWindowDataContext)
            MyBase.New(mainWindowDataContext)
            ValiderCheminPDF = True
        End Sub

        ''' <summary>
        ''' Convertit le fichier d'une version 2.x (base Access lue par OLE DB) en un nouveau dossier. Chaque validation
        ''' qui échoue donne son résultat (la fenêtre principale pose la question, change l'indicateur et relance) :
        ''' copie de travail déjà présente, version, catégories sans nom ou sans taux, PDF introuvables, outil de calcul,
        ''' dossier existant. Sinon le dossier, ses sous-dossiers et leurs données sont créés, la séquence d'affichage
        ''' est reconstruite et les PDF des rapports sont copiés.
        ''' </summary>
        Public Overrides Sub Executer()
            ' Cleared so that a message from an earlier run on the same instance is not shown
            ' again.
            Erreurs = Nothing
            ' Date « nulle » de l'ancienne version : la date zéro d'Access (1899-12-30).
            DATE_NULL = DateTime.FromOADate(0)
            ' Colonnes de l'ancienne base vers SousFacteurCritereJustificationValeur (Formation = 1 ... Inconvenient = 10).
            Dim criteres As String() = {"formation", "experience", "dexterite", "decision", "communication", "supervision", "effort_intel", "concentration", "effort_physique", "inconvenient"}
            ' The keys are built from the shared criterion names, so "pond_decision" and
            ' "eval_decision" both map to 4.
            CRITERES_PONDERATION = New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            CRITERES_EVALUATION = New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
            For i As Integer = 0 To criteres.Length - 1
                CRITERES_PONDERATION.Add("pond_" & criteres(i), i + 1)
                CRITERES_EVALUATION.Add("eval_" & criteres(i), i + 1)
            Next

            ' Jet écrit un fichier de verrou à côté de la base : on travaille sur une copie dans Tempo.
            ' Une copie déjà présente signale une conversion récente du même fichier.
            Dim copieTravail As String = Path.Combine(RepertoiresLORVODOR.Tempo, NomFichier)
            ' The copy is named after the source file and is replaced only when
            ' EcraserFichierConversion is True. Otherwise ErreurConversionFichierExistant stops
            ' the run before anything is read.
            If File.Exists(copieTravail) AndAlso Not EcraserFichierConversion Then
                SetResultat(ResultatOperation.ResultatEnum.ErreurConversionFichierExistant)
                Return
            End If
            ' Overwrite is on, and every query below uses this copy, never the original file.
            File.Copy(FichierSource, copieTravail, True)
            ' The company name is the file name without its extension: "Entreprise.mdb" gives
            ' "Entreprise". Both the duplicate check and the new folder use it.
            Dim nomEntreprise As String = Path.GetFileNameWithoutExtension(NomFichier)

            Using connection As New OleDbConnection(String.Format(CONNEXION_STRING, copieTravail))
                ' The connection stays open through the reads and the inserts, and RapatrierPDF
                ' still reads historique from it at the end.
                connection.Open()

                ' The validations run in this order and the first failure returns. Only the first
                ' three set Erreurs; the others leave the standard completion text.
                If ValiderVersionFichierLORVODOR(connection) Is Nothing Then
                    Erreurs = MainWindowDataContext.GetDomaineValeurMessageCommun("CONV-0001")
                    SetResultat(ResultatOperation.ResultatEnum.ErreurConversionVersionFichier)
                    Return
                End If
                If Not ValiderCategorieNom(connection) Then
                    Erreurs = MainWindowDataContext.GetDomaineValeurMessageCommun("CONV-0002")
                    SetResultat(ResultatOperation.ResultatEnum.ErreurConversionCategorieSansNom)
                    Return
                End If
                If Not ValiderCategorieTaux(connection) Then
                    Erreurs = MainWindowDataContext.GetDomaineValeurMessageCommun("CONV-0004")
                    SetResultat(ResultatOperation.ResultatEnum.ErreurConversionCategorieSansTaux)
                    Return
                End If
                If Not ValiderCheminDossierPDF(connection) Then
                    SetResultat(ResultatOperation.ResultatEnum.ErreurConversionDossierPDF)
                    Return
                End If
                ' A True result blocks the run unless PresenceOutilCalculConfirmee is set.
                If ValiderPresenceOutilCalcul() Then
                    SetResultat(ResultatOperation.ResultatEnum.ErreurConversionOutilDeCalcul)
                    Return
                End If
                Dim existeID As Integer = ValiderExistenceDossier(connection, nomEntreprise)
                ' An existing folder blocks only when EcraserDossierEntreprise is False. Otherwise
                ' existeID is kept for the deletion below.
                If existeID > 0 AndAlso Not EcraserDossierEntreprise Then
                    SetResultat(ResultatOperation.ResultatEnum.ErreurConversionDossierExistant)
                    Return
                End If

                ' Lecture : un DataSet dont les relations donnent aux lignes enfants la clé de leur parent
                ' (SetParentRow) et la font suivre quand l'insertion attribue l'identifiant définitif.
                Dim conversion As New DataSet()
                ' Fresh tables are created for each run, so rows from an earlier execution are
                ' never reinserted.
                Dim sousDossiers As New Sous_dossierDataSet.Sous_dossierDataTable()
                Dim categories As New Categorie_EmploiDataSet.Categorie_EmploiDataTable()
                Dim emplois As New EmploisDataSet.EmploisDataTable()
                Dim evaluations As New Evaluation_JustificationDataSet.Evaluation_JustificationDataTable()
                Dim ponderations As New Ponderation_JustificationDataSet.Ponderation_JustificationDataTable()
                Dim journaux As New JournalisationDataSet.JournalisationDataTable()
                Dim historique As New Historique_AffichageDataSet.Historique_AffichageDataTable()
                ' The tables must be in the DataSet before relations can link them.
                ' ConvertirCategories finds them by these typed table names.
                conversion.Tables.AddRange({sousDossiers, categories, emplois, evaluations, ponderations, journaux, historique})
                ' Each of these single-column relations lets SetParentRow copy the sub-folder key
                ' into a child table.
                conversion.Relations.Add(sousDossiers.Columns("Sous_dossierID"), categories.Columns("Sous_dossierID"))
                conversion.Relations.Add(sousDossiers.Columns("Sous_dossierID"), emplois.Columns("Sous_dossierID"))
                ' Composite key: a job points to a category within the same sub-folder.
                conversion.Relations.Add(New DataColumn() {categories.Columns("Sous_dossierID"), categories.Columns("categ_empl_ID")}, New DataColumn() {emplois.Columns("Sous_dossierID"), emplois.Columns("categ_empl_ID")})
                ' Evaluations link to categories through categ_empl_ID alone.
                conversion.Relations.Add(categories.Columns("categ_empl_ID"), evaluations.Columns("categ_emplo_ID"))
                conversion.Relations.Add(sousDossiers.Columns("Sous_dossierID"), ponderations.Columns("sous_dossier_ID"))
                conversion.Relations.Add(sousDossiers.Columns("Sous_dossierID"), journaux.Columns("Sous_dossier_ID"))
                conversion.Relations.Add(sousDossiers.Columns("Sous_dossierID"), historique.Columns("sous_dossier_ID"))

                ' Sub-folders must be read first, because each later converter takes one
                ' sub-folder row and the full table for its date ranges.
                ConvertirSousDossier(connection, sousDossiers)
                For Each sousDossier As Sous_dossierDataSet.Sous_dossierRow In sousDossiers
                    ConvertirPonderation(connection, sousDossier, ponderations)
                    ConvertirCategories(connection, sousDossier, conversion)
                    ConvertirEmploisOrphelins(connection, sousDossier, emplois)
                    ConvertirJournaux(connection, journaux, sousDossier, sousDossiers)
                    ConvertirHistorique(connection, historique, sousDossier, sousDossiers)
                Next

                ' Création : le dossier remplacé est d'abord supprimé, comme à l'importation.
                Dim modeleDossier As New Dossiers()
                ' Replacing a folder removes both its record and its database before the new
                ' folder is created.
                If existeID > 0 Then
                    ' The row is read before Delete so that doss_Nom_BD is still known when its
                    ' database is removed.
                    Dim ancien As DossiersDataSet.DossiersRow = modeleDossier.GetData(New DossiersCritere With {.DossiersID = existeID}).First()
                    modeleDossier.Delete(existeID)
                    Dim gestionBD As New Utilitaires.BD()
                    gestionBD.DeleteDB(ancien.doss_Nom_BD)
                End If
                ' The row comes from a throwaway table, and only the company name is set before
                ' the insert.
                Dim dossier As DossiersDataSet.DossiersRow = New DossiersDataSet.DossiersDataTable().NewDossiersRow()
                dossier.doss_nom_entreprise = nomEntreprise
                ' DossiersID is read from the row right after Insert, and it becomes the parent ID
                ' of everything inserted below.
                modeleDossier.Insert(dossier)
                DossierID = dossier.DossiersID

                Dim modeleSousDossier As New Sous_dossier(DossierID)
                For Each sousDossier As Sous_dossierDataSet.Sous_dossierRow In sousDossiers
                    ' The folder ID is set on each sub-folder before its insert.
                    sousDossier.DossierID = DossierID
                    modeleSousDossier.Insert(sousDossier)
                Next
                Dim modeleCategorie As New Categorie_Emploi(DossierID)
                For Each categorie As Categorie_EmploiDataSet.Categorie_EmploiRow In categories
                    ' Categories go through InsertConversion rather than Insert.
                    modeleCategorie.InsertConversion(categorie)
                Next
                Dim modeleEmplois As New Emplois(DossierID)
                For Each emploi As EmploisDataSet.EmploisRow In emplois
                    modeleEmplois.Insert(emploi)
                Next
                Dim modeleEvaluation As New Evaluation_Justification(DossierID)
                For Each evaluation As Evaluation_JustificationDataSet.Evaluation_JustificationRow In evaluations
                    modeleEvaluation.Insert(evaluation)
                Next
                Dim modelePonderation As New Ponderation_Justification(DossierID)
                For Each ponderation As Ponderation_JustificationDataSet.Ponderation_JustificationRow In ponderations
                    modelePonderation.Insert(ponderation)
                Next
                Dim modeleJournalisation As New Journalisation(DossierID)
                For Each journal As JournalisationDataSet.JournalisationRow In journaux
                    modeleJournalisation.Insert(journal)
                Next
                Dim modeleHistorique As New Historique_Affichage(DossierID)
                For Each affichage As Historique_AffichageDataSet.Historique_AffichageRow In historique
                    modeleHistorique.Insert(affichage)
                Next

                ' Iterates a snapshot list of the inserted sub-folders, and each one is checked
                ' against the same converted table.
                For Each sousDossier As Sous_dossierDataSet.Sous_dossierRow In sousDossiers.ToList()
                    ReconstruireSequenceAffichage(sousDossier, sousDossiers)
                Next
                ' Runs while the connection is still open, because the file names come from the
                ' working copy's historique table.
                RapatrierPDF(connection)
            End Using

            ' Reached only when no validation returned earlier. Exceptions from reading or
            ' inserting propagate past this line.
            SetResultat(ResultatOperation.ResultatEnum.Success)
        End Sub

        Public Overrides Sub Finaliser()
            ' DossierID is 0 unless Executer reached the folder insertion.
            MainWindowDataContext.DossiersID = DossierID
            ' Navigation happens after the ID is set, so the opening step works on the converted
            ' folder.
            MainWindowDataContext.NaviguerAEtapeOuverture()
        End Sub

        Public Overrides ReadOnly Property TraitementCompleteDescription() As String
            Get
                ' Erreurs is empty both on success and on validation failures that set no message,
                ' and those cases show the NAV-040000 text.
                If [String].IsNullOrEmpty(Erreurs) Then
                    Return MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-040000")
                Else
                    Return Erreurs
                End If
            End Get
        End Property

        Public Overrides ReadOnly Property TraitementDescription() As String
            Get
                ' The same message key is used whatever the outcome.
                Return MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-950000")
            End Get
        End Property
    End Class
End Namespace
