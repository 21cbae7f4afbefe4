' Administers the application's SQL Server and LocalDB databases through SMO and ADO.NET. It
' builds connection strings from configured formats, creates and starts the LocalDB instance with
' the command-line utility, and makes sure ProgicielLORVODOR exists by attaching its file or
' running a creation script. It also moves per-dossier LORVODOR databases from the full instance
' to LocalDB, backs up, restores, attaches and drops databases, and reads or writes version
' values. Instance members share one lazily built Server (Serveur), released by Dispose, while
' shared members open a connection for each call. The user settings EstLocalDB and
' VersionMigration are written at several points and carry state between runs.
Imports System.Data.SqlClient
Imports Microsoft.SqlServer.Management.Common
Imports Microsoft.SqlServer.Management.Smo
Imports System.IO
Imports System.Text
Imports Microsoft.Win32
Imports System.Text.RegularExpressions
Imports System.Configuration


Public Class BD
    Implements IDisposable


#Region " Constantes "
    ''' <summary>
    ''' Login and password of the application account; they fill {2} and {3} in GetConnectionString,
    ''' and MasquerMotsDePasse blanks the password in traces.
    ''' </summary>
    Const PROGICIEL_LORVODOR_PWD As String = "CHANGER_MOT_DE_PASSE_APPLICATION"
    Const PROGICIEL_LORVODOR_USER_ID As String = "ProgicielLORVODOR"

    Public Const INSTANCE_NAME As String = "ProgicielLORVODOR"
    ''' <summary>
    ''' Password of the sa login; it is used by every sa connection string, set by ActiverUserSA,
    ''' and hidden in traces before they are written.
    ''' </summary>
    Public Const SA_PWD As String = "CHANGER_MOT_DE_PASSE_SA"
    ''' <summary>
    ''' ValiderConfigurationSQLMinimale compares ProgicielLORVODOR's collation to this value,
    ''' ignoring case; any other value runs Collate.sql.
    ''' </summary>
    Public Const DEFAULT_COLLATION As String = "French_CI_AS"

    Public Const EXTENSION_FICHIER As String = "lorvodor"
    Public Const NOM_FICHIER_META_DONNEES As String = "dossier.xml"
    Public Const NOM_FICHIER_VERSION As String = "Version"

    ''' <summary>
    ''' Fixed location of the LocalDB command-line utility started by ExecuterLocalDBCommand; every
    ''' instance command depends on the file being at this path.
    ''' </summary>
    Public Const LOCALDB_UTILITY_PATH As String = "C:\Program Files\Microsoft SQL Server\110\Tools\Binn\SqlLocalDB.exe"

#End Region

#Region " Enum "
    ''' <summary>
    ''' Result of ValiderConfigurationSQLMinimale. Aucun is only its starting value and is turned
    ''' into Reussis before the method returns.
    ''' </summary>
    Public Enum ResultatValidationConfiguration
        Aucun = 0
        FichierAttaches = 1
        BdCrees = 2
        Echec = 3
        Reussis = 4

    End Enum
#End Region

#Region "Properties "

    ''' <summary>
    ''' Cache for Serveur; it is filled on first access and cleared by Dispose.
    ''' </summary>
    Dim _serveur As Server

#Region " VersionInstance "
    ''' <summary>
    ''' Maps the server's major version to an instance folder string, so reading it forces Serveur
    ''' to be built and queried. Major 10 or 11 is mapped; any other major throws ArgumentException.
    ''' </summary>
    Private ReadOnly Property VersionInstance As String
        Get
            Dim version As String = ""
            Select Case Serveur.VersionMajor
                Case 10
                    version = "MSSQL10.PROGICIELCES"
                Case 11
                    version = "MSSQL11.PROGICIELCES"
                Case Else
                    Throw New ArgumentException
            End Select

            Return version
        End Get
    End Property
#End Region

#Region "CheminBDProgicielLORVODOR"

    Public Shared ReadOnly Property CheminBDProgicielLORVODOR As String
        Get
            Dim result As String = Directory.GetParent(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData).FullName

            If result.StartsWith("\\") Then
                result = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
            End If

            Return ValiderDossier(result)
        End Get
    End Property

#End Region

#Region " EstLocalDB "
    ''' <summary>
    ''' Returns True, so NomSGBD resolves to "LocalDB" and the LocalDB test in
    ''' EstMigrationNecessaire always holds.
    ''' </summary>
    Private Shared ReadOnly Property EstLocalDB As Boolean
        Get
            Return True
        End Get
    End Property
#End Region

#Region " GetNomSGBD "
    ''' <summary>
    ''' Gives the server name placed in {0}: "local" for the full instance and "LocalDB" otherwise.
    ''' Several methods call it with False to reach the full instance whatever EstLocalDB returns.
    ''' </summary>
    Private Shared Function GetNomSGBD(ByVal estLocalDB As Boolean) As String
        If Not estLocalDB Then
            Return "local"
        Else
            Return "LocalDB"
        End If
    End Function
#End Region

#Region " NomSGBD "
    Private Shared ReadOnly Property NomSGBD As String
        Get
            Return GetNomSGBD(EstLocalDB)
        End Get
    End Property
#End Region

#Region " GetConnectionString "
    ''' <summary>
    ''' The configured format receives {0} the server name, {1} the catalog, {2} the login and
    ''' {3} the password. For example, catalog "ProgicielLORVODOR" fills {1}.
    ''' </summary>
    Public Shared Function GetConnectionString(ByVal catalog As String) As String
        ' A "DB" entry must exist in the configuration file, or the indexer returns Nothing and
        ' reading ConnectionString throws.
        Dim format As String = ConfigurationManager.ConnectionStrings("DB").ConnectionString
        Return String.Format(format, NomSGBD, catalog, PROGICIEL_LORVODOR_USER_ID, PROGICIEL_LORVODOR_PWD)
    End Function

    ''' <summary>
    ''' Same "DB" format, but it signs in as sa on Master of the server picked by NomSGBD.
    ''' </summary>
    Public Shared Function GetSaConnectionString() As String
        Dim format As String = ConfigurationManager.ConnectionStrings("DB").ConnectionString
        Return String.Format(format, NomSGBD, "Master", "sa", SA_PWD)
    End Function

    ''' <summary>
    ''' The "DBIntegrated" format gets the same four arguments; which of them appear depends on that
    ''' configured format. Serveur is built from this string.
    ''' </summary>
    Public Shared Function GetIntegratedConnectionString() As String
        Dim format As String = ConfigurationManager.ConnectionStrings("DBIntegrated").ConnectionString
        Return String.Format(format, NomSGBD, "Master", "sa", SA_PWD)
    End Function

    ''' <summary>
    ''' Forces the LocalDB server name whatever EstLocalDB returns.
    ''' </summary>
    Public Shared Function GetSaConnectionStringLocalDB() As String
        Dim format As String = ConfigurationManager.ConnectionStrings("DB").ConnectionString
        Return String.Format(format, GetNomSGBD(True), "Master", "sa", SA_PWD)
    End Function

    ''' <summary>
    ''' Replaces every occurrence of both passwords with xxxxxxx before a connection string is
    ''' traced. Nothing or an empty string comes back unchanged.
    ''' </summary>
    Private Shared Function MasquerMotsDePasse(ByVal texte As String) As String
        If String.IsNullOrEmpty(texte) Then
            Return texte
        End If
        Return texte.Replace(SA_PWD, "xxxxxxx").Replace(PROGICIEL_LORVODOR_PWD, "xxxxxxx")
    End Function
#End Region

#Region " Serveur "

    ''' <summary>
    ''' Builds the SMO Server once, from the integrated connection string, and reuses it for every
    ''' instance member. No connection is opened here; SMO connects when a member such as Databases
    ''' is first read.
    ''' </summary>
    Public ReadOnly Property Serveur() As Server
        Get
            If _serveur Is Nothing Then
                Dim serverConnexion As ServerConnection
                Dim connexion As SqlConnection = New SqlConnection(GetIntegratedConnectionString())

                serverConnexion = New ServerConnection(connexion)
                _serveur = New Server(serverConnexion)
            End If

            Return _serveur
        End Get
    End Property

    ''' <summary>
    ''' Lists the name of every database Serveur reports, system databases included.
    ''' </summary>
    Public Function ObtenirListeBD() As String()
        Dim result As List(Of String) = New List(Of String)

        For Each db As Database In Serveur.Databases
            result.Add(db.Name)
        Next
        Return result.ToArray()
    End Function

#End Region

#End Region

#Region "Events"

#Region "AvancementEventArgs"
    ''' <summary>
    ''' One class carries both kinds of progress: PercentCompleteHandler fills PourcentageComplete,
    ''' and CompleteHandler sets OperationComplete with the error message, if any.
    ''' </summary>
    Public Class AvancementEventArgs
        Inherits EventArgs

        Private _Erreur As SqlError
        Public Property Erreur() As SqlError
            Get
                Return _Erreur
            End Get
            Set(ByVal value As SqlError)
                _Erreur = value
            End Set
        End Property

        Private _Message As String
        Public Property Message() As String
            Get
                Return _Message
            End Get
            Set(ByVal value As String)
                _Message = value
            End Set
        End Property

        Private _PourcentageComplete As Integer
        Public Property PourcentageComplete() As Integer
            Get
                Return _PourcentageComplete
            End Get
            Set(ByVal value As Integer)
                _PourcentageComplete = value
            End Set
        End Property

        Private _OperationComplete As Boolean = False
        Public Property OperationComplete() As Boolean
            Get
                Return _OperationComplete
            End Get
            Set(ByVal value As Boolean)
                _OperationComplete = value
            End Set
        End Property
    End Class
#End Region

    Public Event AvancementHandler As EventHandler(Of AvancementEventArgs)

    ''' <summary>
    ''' Every exception is swallowed, so a backup or restore goes on even when ending sessions
    ''' failed, for example because the database is absent.
    ''' </summary>
    Public Sub TerminerProcessus(ByVal nomDb As String)
        Try
            TerminerProcessus(nomDb, Serveur)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Kills every process using nomDb, then waits 1.5 seconds so the sessions are gone before the
    ''' next operation.
    ''' </summary>
    Public Shared Sub TerminerProcessus(ByVal nomDb As String, ByVal serveur As Server)
        serveur.KillAllProcesses(nomDb)
        Threading.Thread.Sleep(1500)
    End Sub
    ''' <summary>
    ''' Ends sessions, then writes a full database backup to the destination file. Initialize True
    ''' overwrites the backup sets already in that file. Progress goes out through
    ''' AvancementHandler. The result is True whenever SqlBackup returns without throwing.
    ''' </summary>
    Public Function BackupDB(ByVal nomDb As String, ByVal destination As String) As Boolean
        TerminerProcessus(nomDb)

        Dim bkp As Backup = New Backup
        bkp.Action = BackupActionType.Database
        bkp.Database = nomDb
        bkp.Devices.AddDevice(destination, DeviceType.File)
        bkp.BackupSetName = String.Format("{0} - Full backup", nomDb)
        bkp.BackupSetDescription = String.Format("Backup complet de {0}", nomDb)
        bkp.Initialize = True

        AddHandler bkp.Complete, AddressOf CompleteHandler
        AddHandler bkp.PercentComplete, AddressOf PercentCompleteHandler

        bkp.SqlBackup(Serveur)
        Threading.Thread.Sleep(1500)
        Return True
    End Function


    ''' <summary>
    ''' nomDb must already exist on Serveur. Its first data file gives the folder the restored
    ''' files go to, e.g. C:\Data\old.mdf with nomDb LORVODOR_A gives C:\Data\LORVODOR_A.mdf and
    ''' C:\Data\LORVODOR_A.ldf.
    ''' </summary>
    Public Function RestoreDB(ByVal nomDb As String, ByVal source As String) As Boolean
        Dim restore As New Restore
        restore.Database = nomDb
        restore.Action = RestoreActionType.Database
        restore.Devices.AddDevice(source, DeviceType.File)
        restore.ReplaceDatabase = True

        ' The folder and base name come from the first file of the first filegroup of the database
        ' already on Serveur, which is why nomDb must exist before restoring.
        Dim database As String = System.IO.Path.GetDirectoryName(Me.Serveur.Databases(nomDb).FileGroups(0).Files(0).FileName)
        Dim name As String = System.IO.Path.GetFileNameWithoutExtension(Me.Serveur.Databases(nomDb).FileGroups(0).Files(0).FileName)
        ' ReadFileList gives one row per file in the backup, with the logical name in column 0.
        ' Row 0 is taken as the data file and row 1 as the log, so a backup with another file
        ' order or count is mapped differently.
        Dim source_mdf As String = restore.ReadFileList(Serveur)(0)(0).ToString
        Dim source_ldf As String = restore.ReadFileList(Serveur)(1)(0).ToString

        restore.RelocateFiles.Add(New RelocateFile(source_mdf, Path.Combine(database, nomDb & ".mdf")))
        restore.RelocateFiles.Add(New RelocateFile(source_ldf, Path.Combine(database, nomDb & ".ldf")))


        AddHandler restore.Complete, AddressOf CompleteHandler
        AddHandler restore.PercentComplete, AddressOf PercentCompleteHandler

        ' Sessions on master and on the target are ended before the restore. ReplaceDatabase lets
        ' the restore overwrite the existing database with the same name.
        TerminerProcessus("master")
        TerminerProcessus(nomDb)
        restore.SqlRestore(Serveur)

        Return True
    End Function

    ''' <summary>
    ''' Has two paths. When nomDb is not attached, it optionally takes the full instance's copy
    ''' offline, calls Privileges.AssurerPrivilegeFichier on both files and attaches. When nomDb is
    ''' already attached, it cycles the database offline and online around single-user access. It
    ''' returns True unless a step throws.
    ''' </summary>
    Public Function AttachDB(ByVal nomDb As String, ByVal source As String, ByVal verifierAppartenanceASqlServer As Boolean) As Boolean
        Trace.WriteLine("Début AttachDB")
        Trace.Indent()
        Trace.WriteLine(String.Format("Me.Serveur.Databases.Contains({0}) : {1}", nomDb, Serveur.Databases.Contains(nomDb)))
        If Not Serveur.Databases.Contains(nomDb) Then
            ' filecol holds only the data file, so the count test below always selects RebuildLog,
            ' which lets the database attach without a log file.
            Dim filecol As New System.Collections.Specialized.StringCollection()
            filecol.Add(source)

            Trace.WriteLine(String.Format("verifierApptnceASqlServer : {0}", verifierAppartenanceASqlServer))
            ' The full instance (GetNomSGBD(False)) is reached with sa. If it has a database with
            ' this name, that database goes offline first so its files are released before LocalDB
            ' attaches them.
            If verifierAppartenanceASqlServer Then
                Trace.WriteLine("Connexion à SQL SERVER")
                Dim format As String = ConfigurationManager.ConnectionStrings("DB").ConnectionString
                Dim connectionString As String = String.Format(format, GetNomSGBD(False), "Master", "sa", SA_PWD)
                Using connexion As SqlConnection = New SqlConnection(connectionString)

                    Dim serverConnexion As ServerConnection = New ServerConnection(connexion)
                    Dim sqlServer As Server = New Server(serverConnexion)
                    If sqlServer IsNot Nothing AndAlso sqlServer.Databases(nomDb) IsNot Nothing Then
                        Trace.WriteLine(String.Format("Set offline {0}", nomDb))
                        sqlServer.Databases(nomDb).SetOffline()
                    End If
                End Using

            End If

            Privileges.AssurerPrivilegeFichier(source)
            ' The log path comes from replacing every ".mdf" in the path, e.g. C:\D\LORVODOR1.mdf
            ' becomes C:\D\LORVODOR1_log.ldf.
            Privileges.AssurerPrivilegeFichier(source.Replace(".mdf", "_log.ldf"))

            Dim attachOption As AttachOptions = AttachOptions.None

            If (filecol.Count = 1) Then
                attachOption = AttachOptions.RebuildLog
            End If
            Trace.WriteLine("Attache la BD")
            ' The database is attached on Serveur under nomDb. The Unindent before each return
            ' matches the Indent at the start.
            Serveur.AttachDatabase(nomDb, filecol, attachOption)
            Trace.Unindent()
            Return True
        End If

        ' Already-attached path: single-user access, then offline and online, then back to
        ' multiple users.
        Trace.WriteLine("Changement du mode d'accès à Single User")
        Serveur.Databases(nomDb).UserAccess = DatabaseUserAccess.Single
        Trace.WriteLine("SetOffline")
        Serveur.Databases(nomDb).SetOffline()
        Trace.WriteLine("SetOnline")
        Serveur.Databases(nomDb).SetOnline()
        Trace.WriteLine("Changement du mode d'accès à MultipleUser")
        Serveur.Databases(nomDb).UserAccess = DatabaseUserAccess.Multiple
        Trace.Unindent()
        Return True

    End Function

    ''' <summary>
    ''' Returns True only when all of these hold: the full server instance is registered, the
    ''' saved migration version differs from the running assembly version, and that server holds
    ''' a database whose name starts with "LORVODOR" (case-sensitive). Connection errors are traced
    ''' and give False.
    ''' </summary>
    Public ReadOnly Property EstMigrationNecessaire As Boolean
        Get
            Trace.WriteLine("Inspection de l'état EstMigrationNecessaire")
            Trace.Indent()
            Dim result As Boolean = False
            If EstSqlServer2008Installe() Then
                Dim derniereVersion As String = My.Settings.VersionMigration
                Dim versionCourante As String = Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
                Trace.WriteLine(String.Format("derniereVersion : {0}", derniereVersion))
                Trace.WriteLine(String.Format("versionCourante : {0}", versionCourante))
                Trace.WriteLine(String.Format("EstLocalDB : {0}", EstLocalDB))
                If derniereVersion <> versionCourante AndAlso EstLocalDB Then
                    Try
                        Dim sqlServer As Server = Nothing
                        Trace.WriteLine(String.Format("Connexion à SQLServer : {0}", ConfigurationManager.ConnectionStrings("DB").ConnectionString))

                        Trace.WriteLine(String.Format("NomSGBD : {0}", GetNomSGBD(False)))

                        Dim format As String = ConfigurationManager.ConnectionStrings("DB").ConnectionString
                        ' The check runs against the full instance ("local") with sa, not against
                        ' Serveur, because the databases still to migrate live there.
                        Dim connectionString As String = String.Format(format, GetNomSGBD(False), "Master", "sa", SA_PWD)
                        Using connexion As SqlConnection = New SqlConnection(connectionString)
                            Dim serverConnexion As ServerConnection = New ServerConnection(connexion)
                            sqlServer = New Server(serverConnexion)
                            Trace.WriteLine(String.Format("sqlServer.Databases.Count : {0}", sqlServer.Databases.Count))
                            If sqlServer.Databases.Count > 0 Then
                                For Each db As Database In sqlServer.Databases
                                    Trace.WriteLine(String.Format("db.Name : {0}", db.Name))
                                    If db.Name.StartsWith("LORVODOR") Then
                                        result = True
                                        Exit For
                                    End If
                                Next
                            End If
                        End Using
                        Trace.WriteLine(String.Format("migrationNecessaire : {0}", result))
                    Catch ex As Exception
                        Trace.WriteLine(String.Format("Erreur : {0}", ex.ToString()))
                        Trace.WriteLine(String.Format("type : {0}", ex.GetType()))
                    End Try
                End If
            End If
            Trace.WriteLineIf(result, "La migration est nécessaire")
            Trace.Unindent()
            Return result
        End Get
    End Property

    ''' <summary>
    ''' Stores which engine is in use in the EstLocalDB setting. With EstLocalDB returning True the
    ''' value is "LOCALDB". The other branch stores "SQLSERVER" when the full instance lists at
    ''' least one database. Any exception leaves the empty string.
    ''' </summary>
    Public Sub EnregistrerSGBD()
        Dim sgbd = ""
        Try
            If EstLocalDB Then
                sgbd = "LOCALDB"
            Else
                Dim format As String = ConfigurationManager.ConnectionStrings("DB").ConnectionString
                Dim connectionString As String = String.Format(format, GetNomSGBD(False), "Master", "sa", SA_PWD)

                Using connection As New SqlConnection(connectionString)
                    Dim serverConnexion As ServerConnection = New ServerConnection(connection)
                    Dim sqlServer As Server = New Server(serverConnexion)

                    If sqlServer.Databases.Count > 0 Then
                        sgbd = "SQLSERVER"
                    End If
                End Using
            End If
        Catch ex As Exception
        End Try

        ' Save persists the setting and Reload reads it back, so later reads see the stored value.
        My.Settings.EstLocalDB = sgbd
        My.Settings.Save()
        My.Settings.Reload()

    End Sub

    ''' <summary>
    ''' ProgicielLORVODOR is made sure to exist without attaching its file. Only LORVODOR databases owned
    ''' by the current Windows account are moved.
    ''' </summary>
    Public Sub MigrerDossiers()
        Trace.WriteLine("Début migration")

        Trace.WriteLine("Valider la configuration Minimale")

        Trace.Indent()
        ' Runs first so that registration has a target on LocalDB. If it fails it clears the
        ' EstLocalDB setting and rethrows, which stops the migration before any database moves.
        ValiderConfigurationSQLMinimale(False)
        Trace.Unindent()

        Trace.Indent()
        Dim connectionStringMaster As String
        Dim connectionStringServer As String


        Dim sqlServer As Server = Nothing
        Dim format As String = ConfigurationManager.ConnectionStrings("DB").ConnectionString
        ' connectionStringServer reaches the full instance with sa and serves GetDossiers and the
        ' SMO detach. connectionStringMaster uses the DBIntegrated format and carries the
        ' registration commands.
        connectionStringServer = String.Format(format, GetNomSGBD(False), "Master", "sa", SA_PWD)

        format = ConfigurationManager.ConnectionStrings("DBIntegrated").ConnectionString
        connectionStringMaster = String.Format(format, GetNomSGBD(False), "Master", "sa", SA_PWD)

        Trace.WriteLine("Connexion à SQL server : " & connectionStringServer.Replace(SA_PWD, "xxxxxxx"))
        Trace.WriteLine("Connexion à localdb : " & connectionStringMaster)

        Dim connexionServer As SqlConnection = Nothing
        Dim serverConnexion As ServerConnection = Nothing
        Dim connexionMaster As SqlConnection = Nothing

        Try
            connexionMaster = New SqlConnection(connectionStringMaster)
            connexionServer = New SqlConnection(connectionStringServer)
            serverConnexion = New ServerConnection(connexionServer)
            sqlServer = New Server(serverConnexion)
            Trace.WriteLine("Ouverture de la connexion sqlserver...")

            Trace.WriteLine("Ouverture de la connexion localdb...")
            ' Only the master connection is opened here; the server connection is opened by SMO or
            ' by the check before ExecuteReader.
            connexionMaster.Open()

            ' Names and primary data file paths are copied into a list first, so the loop below
            ' works on a fixed set while it detaches databases from the same server.
            Dim bases As New List(Of String())

            For Each db As Database In sqlServer.Databases
                bases.Add(New String() {db.Name, db.FileGroups("Primary").Files(0).FileName})
            Next

            Dim usagerCourant As String = Security.Principal.WindowsIdentity.GetCurrent().Name.Trim()
            Trace.WriteLine("Utilisateur courant : " & usagerCourant)
            For Each row As String() In bases
                Trace.WriteLine("Inspection de la base de données : " & row(0))
                Trace.Indent()
                If row(0).StartsWith("LORVODOR") Then
                    Dim appartienUsagerCourant As Boolean = False
                    Dim mdfFichier As String = row(1)
                    Trace.WriteLine("Nom du fichier mdf " & mdfFichier)
                    Dim dbName As String = row(0)

                    Dim nomDossier As String = Nothing
                    Dim nomGroupe As String = Nothing
                    Dim pathDossier As String = System.IO.Path.GetDirectoryName(mdfFichier)
                    Dim nomBd As String = Nothing
                    Dim usagerNT As String = Nothing
                    Dim estDossierExemple As Boolean? = Nothing

                    ' GetDossiers on the full instance is filtered only by database name. If
                    ' several rows come back, the loop keeps the values of the last one.
                    Using cmd As New SqlCommand("progicielLORVODOR.dbo.GetDossiers", connexionServer)
                        cmd.CommandType = CommandType.StoredProcedure

                        cmd.Parameters.Add("@dossiersID", SqlDbType.Int).Value = DBNull.Value
                        cmd.Parameters.Add("@doss_nom_entreprise", SqlDbType.VarChar, 75).Value = DBNull.Value
                        cmd.Parameters.Add("@doss_nom_groupe", SqlDbType.VarChar, 75).Value = DBNull.Value
                        cmd.Parameters.Add("@doss_path_dossier", SqlDbType.VarChar, 500).Value = DBNull.Value
                        cmd.Parameters.Add("@doss_Nom_BD", SqlDbType.VarChar, 150).Value = dbName
                        cmd.Parameters.Add("@doss_user_nt", SqlDbType.VarChar, 50).Value = DBNull.Value
                        cmd.Parameters.Add("@doss_estDossierExemple", SqlDbType.Bit).Value = DBNull.Value

                        If connexionServer.State <> ConnectionState.Open Then connexionServer.Open()
                        Using reader As SqlDataReader = cmd.ExecuteReader()
                            Trace.WriteLine("Obtention des informations du dossier à partir de SQLserver")
                            Do While reader.Read()
                                Trace.WriteLine("Lecture du dossier")

                                nomDossier = If(reader("doss_nom_entreprise") Is DBNull.Value, "", Convert.ToString(reader("doss_nom_entreprise")))
                                nomGroupe = If(reader("doss_nom_groupe") Is DBNull.Value, "", Convert.ToString(reader("doss_nom_groupe")))

                                nomBd = If(reader("doss_Nom_BD") Is DBNull.Value, "", Convert.ToString(reader("doss_Nom_BD")))
                                usagerNT = If(reader("doss_user_nt") Is DBNull.Value, "", Convert.ToString(reader("doss_user_nt")))
                                ' A null flag is read as False, so estDossierExemple stays Nothing
                                ' only when no row was read.
                                estDossierExemple = If(reader("doss_estDossierExemple") Is DBNull.Value, False, Convert.ToBoolean(reader("doss_estDossierExemple")))

                            Loop
                        End Using
                    End Using
                    ' If GetDossiers returned no row, usagerNT is still Nothing and the
                    ' database is treated as not belonging to the current user.
                    appartienUsagerCourant = String.Compare(If(usagerNT, "").Trim(), usagerCourant, True) = 0

                    If appartienUsagerCourant Then
                        Trace.WriteLine("Supression de tous les processus")
                        ' Only databases owned by the current account reach this point. Their
                        ' sessions on the full instance are ended so the detach can proceed.
                        sqlServer.KillAllProcesses(row(0))

                        Privileges.AssurerPrivilegeFichier(mdfFichier)
                        Privileges.AssurerPrivilegeFichier(mdfFichier.Replace(".mdf", "_log.ldf"))

                        Trace.WriteLine("Détache la BD de SQL Server " & mdfFichier)
                        ' Detaches without updating statistics. AttachDB then finds no copy left
                        ' on the full instance to take offline and attaches the same data file on
                        ' Serveur.
                        sqlServer.DetachDatabase(dbName, False)

                        Trace.WriteLine("Attache la BD à LocalDB " & mdfFichier)
                        AttachDB(dbName, mdfFichier, True)


                        ' Registration in the main database happens only if progicielLORVODOR
                        ' exists on Serveur.
                        If EstBdExistante("progicielLORVODOR") Then
                            Trace.WriteLine("Vérification de l'inscription dans progicielLORVODOR de LocalDB")
                            ' ExecuteScalar returns Nothing when no row matches, so a dossier
                            ' already registered on this side is left unchanged.
                            Dim sql As String = "SELECT TOP 1 dossiersID FROM progicielLORVODOR.dbo.Dossiers WHERE doss_Nom_BD = @doss_Nom_BD"

                            Dim valeur As Object
                            Using existeCmd As New SqlCommand(sql, connexionMaster)
                                existeCmd.CommandType = CommandType.Text
                                existeCmd.Parameters.Add("@doss_Nom_BD", SqlDbType.NVarChar, 150).Value = dbName
                                valeur = existeCmd.ExecuteScalar()
                            End Using

                            If valeur Is Nothing Then

                                Trace.WriteLine(String.Format("Le dossier {0} dans progicielLORVODOR de LocalDB", dbName))
                                Trace.WriteLine("Insertion du dossier à localDB")

                                Dim result As Integer = 0
                                ' The first column of AddDossiers' first row is read as the new
                                ' dossier id; a value that is not an Integer makes DirectCast
                                ' throw and aborts the migration.
                                Using insertCmd As New SqlCommand("progicielLORVODOR.dbo.AddDossiers", connexionMaster)
                                    insertCmd.CommandType = CommandType.StoredProcedure
                                    insertCmd.Parameters.Add("@doss_nom_entreprise", SqlDbType.VarChar, 75).Value = nomDossier
                                    ' This branch runs only after GetDossiers returned a row,
                                    ' since otherwise the owner test fails against a non-empty
                                    ' account name. nomDossier and nomBd therefore hold strings;
                                    ' an empty group or user is sent as NULL.
                                    insertCmd.Parameters.Add("@doss_nom_groupe", SqlDbType.VarChar, 75).Value = If(String.IsNullOrEmpty(nomGroupe), DirectCast(DBNull.Value, Object), nomGroupe)
                                    ' The folder is taken from the actual data file path, not from
                                    ' doss_path_dossier, so registration records where the file is
                                    ' now.
                                    insertCmd.Parameters.Add("@doss_path_dossier", SqlDbType.VarChar, 500).Value = pathDossier
                                    insertCmd.Parameters.Add("@doss_Nom_BD", SqlDbType.VarChar, 150).Value = nomBd
                                    insertCmd.Parameters.Add("@doss_user_nt", SqlDbType.VarChar, 50).Value = If(String.IsNullOrEmpty(usagerNT), DirectCast(DBNull.Value, Object), usagerNT)
                                    insertCmd.Parameters.Add("@doss_estDossierExemple", SqlDbType.Bit).Value = If(estDossierExemple Is Nothing, DirectCast(DBNull.Value, Object), estDossierExemple)


                                    result = DirectCast(insertCmd.ExecuteScalar(), Integer)
                                    Trace.WriteLine("Le nouveau dossier à l'id : " & result)
                                End Using

                                ' The name is bracket-quoted with ']' doubled, e.g. LORVODOR]A
                                ' becomes [LORVODOR]]A]. The procedure inside the moved database
                                ' receives the id just created.
                                Using majSDossierCmd As New SqlCommand(String.Format("[{0}].dbo.UpdateAllSousDossier_DossierID", dbName.Replace("]", "]]")), connexionMaster)
                                    majSDossierCmd.CommandType = CommandType.StoredProcedure
                                    majSDossierCmd.Parameters.Add("@dossierID", SqlDbType.Int).Value = result
                                    Trace.WriteLine("Mise à jour des sous-dossier")
                                    majSDossierCmd.ExecuteNonQuery()
                                    Trace.WriteLine("Mise à jour des sous-dossier réussie")
                                End Using

                            Else
                                Trace.WriteLine("Le dossier existe dans progicielLORVODOR de LocalDB")
                            End If

                        End If


                    Else
                        Trace.WriteLine(String.Format("le dossier {0} n'appartient pas à l'usager courant. il appartient à {1}", row(0), usagerNT))
                    End If
                End If
                Trace.Unindent()
            Next

            ' Runs only when every database was handled without an exception. The rethrow path
            ' skips it, so EstMigrationNecessaire keeps reporting True and the migration runs
            ' again next time.
            Dim version As String = Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()
            Trace.WriteLine("Sauvegarde de version de la migration : " & version)
            My.Settings.VersionMigration = version
            My.Settings.Save()
            My.Settings.Reload()

            Trace.WriteLine("Fin migration")

        Catch ex As Exception
            Trace.WriteLine(ex.Message)
            Throw
        Finally
            ' Both ADO connections are closed and the SMO connection disconnected on success or
            ' failure; the final Unindent matches the Indent before the connections were built.
            If connexionServer IsNot Nothing Then
                connexionServer.Close()
            End If

            If serverConnexion IsNot Nothing Then
                serverConnexion.Disconnect()
            End If

            If connexionMaster IsNot Nothing Then
                connexionMaster.Close()
            End If

            Trace.Unindent()

        End Try

    End Sub

    ''' <summary>
    ''' KillDatabase ends the connections and drops the database. An unknown name does nothing, and
    ''' the result is True in both cases.
    ''' </summary>
    Public Function DeleteDB(ByVal nomDB As String) As Boolean
        If Serveur.Databases.Contains(nomDB) Then
            Serveur.KillDatabase(nomDB)
        End If

        Return True
    End Function


    ''' <summary>
    ''' Adds the Windows account running the process as a login on Serveur.
    ''' </summary>
    Public Function AddCurrentUser() As Boolean
        Return AddUser(Security.Principal.WindowsIdentity.GetCurrent().Name)
    End Function
    ''' <summary>
    ''' A missing login is created as a Windows login with master as default database and the
    ''' sysadmin role. A login that already exists is left as is, without checking its roles. The
    ''' result is True either way.
    ''' </summary>
    Public Function AddUser(ByVal userLogin As String) As Boolean
        If Not Serveur.Logins.Contains(userLogin) Then
            Dim login As Login = New Login(Serveur, userLogin)
            login.LoginType = LoginType.WindowsUser
            login.DefaultDatabase = "master"
            login.AddToRole("sysadmin")
            login.Create()
        End If

        Return True
    End Function

    ''' <summary>
    ''' Retourne l'avancement de la restauration ou attachement
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CompleteHandler(ByVal sender As Object, ByVal e As ServerMessageEventArgs)
        ' Message is empty when the operation reported no error. OperationComplete True lets
        ' subscribers tell this event from percentage updates.
        Dim message As String = ""

        If (e.Error IsNot Nothing) Then
            message = e.Error.Message
        End If

        OnAvancement(New AvancementEventArgs With {.Erreur = e.Error, .OperationComplete = True, .Message = message})
    End Sub

    ''' <summary>
    ''' Retourne l'évolution
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PercentCompleteHandler(ByVal sender As Object, ByVal e As PercentCompleteEventArgs)
        ' OperationComplete stays False, so only CompleteHandler marks the end of an operation.
        OnAvancement(New AvancementEventArgs With {.Erreur = e.Error, .PourcentageComplete = e.Percent})
    End Sub

    ''' <summary>
    ''' Derived classes can override this to act on progress; when nothing is subscribed, raising
    ''' the event does nothing.
    ''' </summary>
    Protected Overridable Sub OnAvancement(ByVal args As AvancementEventArgs)
        RaiseEvent AvancementHandler(Me, args)
    End Sub

    ''' <summary>
    ''' Vérifier que le serveur est bien configuré.
    ''' </summary>
    ''' <remarks>
    ''' Si les base de données nécessaires ne sont pas là, elle sont créées.
    ''' Si en plus, le paramètres attacherFichierMdf est vrai, le programme 
    ''' tentera d'attacher les fichier ProgicielLORVODOR s'il n'est pas déjà attaché.    
    ''' </remarks>
    Public Function ValiderConfigurationSQLMinimale(ByVal attacherFichierMdf As Boolean) As ResultatValidationConfiguration


        ' Returns FichierAttaches, BdCrees, Echec, or Reussis when ProgicielLORVODOR was already
        ' present.
        Try
            Dim resultat As ResultatValidationConfiguration = ResultatValidationConfiguration.Aucun

            'Connexion au serveur
            Trace.WriteLine("Connexion au serveur local")
            Trace.WriteLine(GetSaConnectionString().Replace(SA_PWD, "xxxxxx"))

            'Si la base de donnée ProgicielLORVODOR n'existe pas, Créer la base est ajouter le standard.
            Trace.WriteLine("Vérification de la base de donnée ProgicielLORVODOR")
            ' The check uses Serveur. Attaching is tried only when attacherFichierMdf is True and
            ' ProgicielLORVODOR.mdf exists in the data folder; otherwise the database is created
            ' by script.
            If Not Serveur.Databases.Contains("ProgicielLORVODOR") Then
                Dim attacherReussis As Boolean = False
                If attacherFichierMdf Then
                    Dim cheminBD As String
                    cheminBD = Path.Combine(CheminBDProgicielLORVODOR, "ProgicielLORVODOR.mdf")

                    If File.Exists(cheminBD) Then
                        Trace.WriteLine("Le fichier " & cheminBD & " existe")
                        Try
                            AttachDB("ProgicielLORVODOR", cheminBD, False)
                            Trace.WriteLine("Le fichier " & cheminBD & " a été attaché")

                            attacherReussis = True

                            Dim script As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "main\uProgicielLORVODOR.sql"))

                            Trace.WriteLine("exécution du script utilisateur")
                            Serveur.Databases("master").ExecuteNonQuery(script)

                            resultat = ResultatValidationConfiguration.FichierAttaches
                        Catch ex As Exception
                            ' If AttachDB throws, attacherReussis stays False, so creation below
                            ' runs and BdCrees replaces Echec. If the attach worked but the user
                            ' script failed, attacherReussis is True, creation is skipped and
                            ' Echec is returned.
                            resultat = ResultatValidationConfiguration.Echec
                        End Try

                    End If
                End If

                If Not attacherReussis Then
                    'Créer la BD
                    Trace.WriteLine("Création de ProgicielLORVODOR")

                    Trace.WriteLine("Chargement des scripts de création")

                    Dim script As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "main\progicielLORVODOR.sql"))
                    ' The @@CHEMINSQLSERVER marker in the creation script is replaced by the data
                    ' folder, which CheminBDProgicielLORVODOR creates if it is missing.
                    script = script.Replace("@@CHEMINSQLSERVER", CheminBDProgicielLORVODOR)
                    Trace.WriteLine("exécution")
                    Serveur.Databases("master").ExecuteNonQuery(script)
                    resultat = ResultatValidationConfiguration.BdCrees
                Else
                    Trace.WriteLine("La BD ProgicielLORVODOR existe")
                End If

            End If

            ' The collation is checked on every call, including when the database already
            ' existed. Sessions are ended before Collate.sql runs against ProgicielLORVODOR.
            Dim collation As String = GetCollation("ProgicielLORVODOR")
            ' GetCollation opens its own connection with the application login. An empty result
            ' also differs from the default. For example, "french_ci_as" counts as equal, while
            ' "SQL_Latin1_General_CP1_CI_AS" runs Collate.sql.
            If String.Compare(collation, DEFAULT_COLLATION, True) <> 0 Then
                TerminerProcessus("ProgicielLORVODOR")
                Dim script As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "main\Collate.sql"))
                Serveur.Databases("ProgicielLORVODOR").ExecuteNonQuery(script)
            End If


            If resultat = ResultatValidationConfiguration.Aucun Then
                resultat = ResultatValidationConfiguration.Reussis
            End If

            Trace.WriteLine("Vérification terminée")
            Return resultat

        Catch ex As Exception
            ' Any failure clears the stored engine choice before the exception goes to the caller.
            My.Settings.EstLocalDB = ""
            My.Settings.Save()
            My.Settings.Reload()
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Runs a script file against ProgicielLORVODOR through MettreAJourBD.
    ''' </summary>
    Public Shared Sub MettreAJourBDProgicielLORVODOR(ByVal fichierSQL As String)
        MettreAJourBD(fichierSQL, "ProgicielLORVODOR")
    End Sub
    ''' <summary>
    ''' Opens a sa connection, loads the whole file and runs it on nomBD with SMO's ExecuteNonQuery,
    ''' which accepts GO-separated batches.
    ''' </summary>
    Public Shared Sub MettreAJourBD(ByVal fichierSQL As String, ByVal nomBD As String)
        Using connexion As New SqlConnection(GetSaConnectionString())
            Dim serverConnexion As ServerConnection = New ServerConnection(connexion)
            Dim sqlServer As Server = New Server(serverConnexion)

            Dim script As String = File.ReadAllText(fichierSQL)
            ' If no database has this name, the indexer returns Nothing and the following
            ' ExecuteNonQuery throws.
            Dim bd As Database = sqlServer.Databases(nomBD)

            Trace.WriteLine(String.Format("exécution de {0} sur {1}", fichierSQL, nomBD))
            bd.ExecuteNonQuery(script)

        End Using
    End Sub

    ''' <summary>
    ''' Connects to nomBD itself with the application login. DATABASEPROPERTYEX gives NULL for an
    ''' unknown name, and Convert.ToString turns that into an empty string.
    ''' </summary>
    Public Shared Function GetCollation(ByVal nomBD As String) As String
        Dim result As String = Nothing
        Using connexion As New SqlConnection(GetConnectionString(nomBD))
            connexion.Open()

            Using cmd As New SqlCommand("SELECT DATABASEPROPERTYEX(@nomBD, 'Collation')", connexion)
                cmd.CommandType = CommandType.Text
                cmd.Parameters.Add("@nomBD", SqlDbType.NVarChar, 128).Value = If(nomBD, "")
                result = Convert.ToString(cmd.ExecuteScalar())
            End Using

            connexion.Close()
        End Using

        Return result
    End Function


    ''' <summary>
    ''' Reads the first Version value of Version_bd in nomBD; an empty table gives an empty string,
    ''' because Convert.ToString turns Nothing into "".
    ''' </summary>
    Public Shared Function GetNoVersionBDSousDossier(ByVal nomBD As String) As String
        Dim result As String = Nothing
        Using connexion As New SqlConnection(GetConnectionString(nomBD))
            connexion.Open()

            Using cmd As New SqlCommand("SELECT TOP 1 Version FROM Version_bd", connexion)
                cmd.CommandType = CommandType.Text
                result = Convert.ToString(cmd.ExecuteScalar())
            End Using

            connexion.Close()
        End Using

        Return result
    End Function

    ''' <summary>
    ''' True when at least one result category of an EA-type sub-dossier has a pair method set and
    ''' its job category has a payment count.
    ''' </summary>
    Public Shared Function EstMethodePaireEtEtalement(ByVal nomBD As String) As Boolean
        Dim result As Boolean = False
        Using connexion As New SqlConnection(GetConnectionString(nomBD))
            connexion.Open()

            Using cmd As New SqlCommand("Select count(*) from categ_reslt_calcl crc inner join Categorie_Emploi ce on ce.categ_empl_ID = crc.categ_empl_ID inner join Sous_dossier sd on sd.Sous_dossierID = crc.sous_dossierID where methd_indiv_paire is not null AND sdoss_type like 'EA%' and ce.categ_nbr_versement is not null", connexion)
                cmd.CommandType = CommandType.Text
                result = Convert.ToInt32(cmd.ExecuteScalar()) > 0
            End Using

            connexion.Close()
        End Using

        Return result
    End Function

    ''' <summary>
    ''' Updates every row of Version_bd. The result is True when at least one row changed, so an
    ''' empty table gives False.
    ''' </summary>
    Public Shared Function UpdateNoVersionBDSousDossier(ByVal nomBD As String, ByVal noVersion As String) As Boolean
        Dim result As Integer

        Using connexion As New SqlConnection(GetConnectionString(nomBD))
            connexion.Open()

            Using cmd As New SqlCommand("UPDATE Version_bd SET Version = @noVersion", connexion)
                cmd.CommandType = CommandType.Text
                cmd.Parameters.Add("@noVersion", SqlDbType.VarChar, 50).Value = noVersion
                result = cmd.ExecuteNonQuery()
            End Using

            connexion.Close()
        End Using

        Return result > 0
    End Function

    ''' <summary>
    ''' Reads the VERSION entry of Param in ProgicielLORVODOR; a missing entry gives an empty
    ''' string.
    ''' </summary>
    Public Shared Function GetNoVersionBDProgicielLORVODOR() As String
        Dim result As String = Nothing
        Using connexion As New SqlConnection(GetConnectionString("ProgicielLORVODOR"))
            connexion.Open()

            Using cmd As New SqlCommand("SELECT TOP 1 ParamValue FROM Param WHERE ParamID = 'VERSION'", connexion)
                cmd.CommandType = CommandType.Text
                result = Convert.ToString(cmd.ExecuteScalar())
            End Using

            connexion.Close()
        End Using

        Return result
    End Function

    ''' <summary>
    ''' Tests the application login through the default "DB" format without naming a catalog.
    ''' </summary>
    Public Shared Function TesterConnexion() As Boolean
        Return TesterConnexion(GetConnectionString(""))
    End Function


    ''' <summary>
    ''' Counting databases forces SMO to connect; any failure gives False. On failure the EstLocalDB
    ''' setting is set to Nothing and saved.
    ''' </summary>
    Public Shared Function TesterConnexion(ByVal connectionString As String) As Boolean
        Dim resultat As Boolean = False

        Try
            'Connexion au serveur local
            Trace.WriteLine("Connexion au serveur local")
            Trace.WriteLine(MasquerMotsDePasse(connectionString))
            Using connexion As SqlConnection = New SqlConnection(connectionString)
                Dim serverConnexion As ServerConnection = New ServerConnection(connexion)
                Dim sqlServer As Server = New Server(serverConnexion)
                Dim nb As Integer = sqlServer.Databases.Count
                resultat = True
            End Using
        Catch ex As Exception
            My.Settings.EstLocalDB = Nothing
            My.Settings.Save()
        End Try

        Return resultat
    End Function

    ''' <summary>
    ''' The old VERSION row is deleted, then one row is inserted, so at most one VERSION row
    ''' remains. The INSERT has no column list and depends on Param's column order.
    ''' </summary>
    Public Shared Function UpdateNoVersionBDProgicielLORVODOR(ByVal noVersion As String) As Boolean
        Dim result As Integer
        Using connexion As New SqlConnection(GetConnectionString("ProgicielLORVODOR"))
            connexion.Open()

            Using cmd As New SqlCommand("DELETE FROM Param WHERE ParamID = 'VERSION'", connexion)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("INSERT INTO Param VALUES('VERSION', @noVersion)", connexion)
                cmd.CommandType = CommandType.Text
                cmd.Parameters.Add("@noVersion", SqlDbType.VarChar, 50).Value = noVersion
                result = cmd.ExecuteNonQuery()
            End Using
            connexion.Close()

        End Using

        Return result > 0
    End Function

    ''' <summary>
    ''' Runs a script file in master with the sa connection.
    ''' </summary>
    Public Shared Sub ExecuterScript(ByVal fichierSQL As String)
        ExecuterScript(fichierSQL, GetSaConnectionString())
    End Sub

    ''' <summary>
    ''' Reads the whole file and hands it to ExecuterMasterCmd, which runs it in master on the given
    ''' connection.
    ''' </summary>
    Public Shared Sub ExecuterScript(ByVal fichierSQL As String, ByVal connectionString As String)
        Dim scriptTexte As String = File.ReadAllText(fichierSQL)
        ExecuterMasterCmd(scriptTexte, connectionString)
    End Sub

    ''' <summary>
    ''' Writes only diagnostic traces: the masked connection string, the server name, the database
    ''' count and each name.
    ''' </summary>
    Public Shared Sub EnumererDB(ByVal connectionString As String)
        Trace.WriteLine(String.Format("Connexion à {0}", MasquerMotsDePasse(connectionString)))
        Trace.WriteLine("Enumération des DB")
        Trace.Indent()
        Trace.WriteLine("sqlconnexion As New SqlConnection(connectionString)")
        Using sqlconnexion As New SqlConnection(connectionString)
            Trace.WriteLine("New ServerConnection(sqlconnexion)")
            Dim serverConnexion As New ServerConnection(sqlconnexion)
            Trace.WriteLine("New Server(serverConnexion)")
            Dim sqlServer As New Server(serverConnexion)
            Trace.WriteLine(sqlServer.Name)
            Trace.WriteLine(String.Format("Nombre de DB : {0}", sqlServer.Databases.Count))
            For Each db As Database In sqlServer.Databases
                Trace.WriteLine(db.Name)
            Next
        End Using
        Trace.Unindent()
    End Sub

    ''' <summary>
    ''' Executes the text as one call on master; a failure in any batch throws to the caller.
    ''' </summary>
    Public Shared Sub ExecuterMasterCmd(ByVal scriptTexte As String, ByVal connectionString As String)
        Trace.WriteLine(String.Format("Connexion à {0}", MasquerMotsDePasse(connectionString)))
        Using sqlconnexion As New SqlConnection(connectionString)
            Dim serverConnexion As New ServerConnection(sqlconnexion)
            Dim sqlServer As New Server(serverConnexion)
            Trace.WriteLine("Exécution du script sur la BD master")
            sqlServer.Databases("master").ExecuteNonQuery(scriptTexte)
            Trace.WriteLine("Exécution terminée")
        End Using
    End Sub

    ''' <summary>
    ''' Checks Serveur only, not the full instance.
    ''' </summary>
    Public Function EstBdExistante(ByVal NomBd As String) As Boolean
        Return Serveur.Databases.Contains(NomBd)

    End Function

    ''' <summary>
    ''' Creates the folder when it is missing and returns the path unchanged.
    ''' </summary>
    Private Shared Function ValiderDossier(ByVal chemin As String) As String
        If Not Directory.Exists(chemin) Then
            Directory.CreateDirectory(chemin)
        End If
        Return chemin
    End Function

    ''' <summary>
    ''' Creates, starts and shares the instance when the info output does not show it. It then polls
    ''' up to 20 times, one second apart, after an initial half second, and stops early once the
    ''' instance appears. Running out of tries throws nothing.
    ''' </summary>
    Public Shared Sub AssurerDemarrageInstance()
        If Not EstInstanceProgicielLORVODORInstalle() Then
            Trace.WriteLine("Création de l'instance")
            ExecuterLocalDBCommand("create", "progicielces")

            Trace.WriteLine("Démarrage de l'instance")
            ExecuterLocalDBCommand("start", "progicielces")

            Trace.WriteLine("Partage de l'instance")
            ExecuterLocalDBCommand("share", "progicielces progicielces")

            Threading.Thread.Sleep(500)
            Trace.WriteLine("essais de connexion sur l'instance")
            Dim essaisMaximum As Integer = 20
            Dim essais As Integer = 0
            While Not EstInstanceProgicielLORVODORInstalle() AndAlso essais < essaisMaximum
                Trace.WriteLine(String.Format("essai de connexion sur l'instance {0}", essais))
                Threading.Thread.Sleep(1000)
                essais += 1
            End While

        End If

        ' Start and share run on every call, including when the instance already existed, so each
        ' call leaves it started and shared.
        ExecuterLocalDBCommand("start", "progicielces")
        ExecuterLocalDBCommand("share", "progicielces progicielces")

    End Sub

    Public Shared Sub ActiverUserSA()
        Dim sb As New StringBuilder
        sb.AppendLine("USE master")
        sb.AppendLine("GO")
        sb.AppendFormat("ALTER LOGIN sa WITH PASSWORD = '{0}'", SA_PWD)
        sb.AppendLine()
        sb.AppendLine("GO")
        sb.AppendLine("ALTER LOGIN sa ENABLE")

        Trace.WriteLine("Exéctuion du script Master")

        ExecuterMasterCmd(sb.ToString(), ConfigurationManager.ConnectionStrings("DBIntegrated").ConnectionString)
    End Sub

    ''' <summary>
    ''' Starts the utility with the command and arguments separated by a space, e.g. "start
    ''' progicielces". It reads all of standard output, then all of standard error, waits for the
    ''' exit and returns both texts joined.
    ''' </summary>
    Public Shared Function ExecuterLocalDBCommand(ByVal localDBCmd As String, ByVal args As String) As String
        Dim sb As New StringBuilder

        Dim procInfo As New ProcessStartInfo
        procInfo.FileName = LOCALDB_UTILITY_PATH
        If Environment.OSVersion.Version.Major >= 6 Then
            procInfo.Verb = "runas"
        End If

        procInfo.Arguments = String.Format("{0} {1}", localDBCmd, args)
        procInfo.UseShellExecute = False
        procInfo.RedirectStandardOutput = True
        procInfo.RedirectStandardError = True
        'Cacher la fenetre cmd durant l'execution
        procInfo.CreateNoWindow = True

        Dim procSMO As Process
        procSMO = Process.Start(procInfo)

        sb.AppendLine(procSMO.StandardOutput.ReadToEnd)
        sb.AppendLine(procSMO.StandardError.ReadToEnd)

        procSMO.WaitForExit()

        Return sb.ToString()
    End Function

    Public Shared Function EstInstanceProgicielLORVODORInstalle() As Boolean
        Dim result As Boolean = False

        Dim instances As String = ExecuterLocalDBCommand("info", "")
        Trace.WriteLine(instances)
        ' The name must appear exactly twice in the info output, ignoring case; one match or three
        ' give False.
        If Regex.Matches(instances.ToString(), "ProgicielLORVODOR", RegexOptions.IgnoreCase).Count = 2 Then
            Trace.WriteLine("ProgicielLORVODOR trouvé!")
            result = True
        End If
        Return result
    End Function
    ''' <summary>
    ''' Looks for a value named PROGICIELCES under SQL Server's instance-names key, in the registry
    ''' view matching the OS bitness. A missing key gives False, and a SecurityException is taken as
    ''' installed. Any other exception goes to the caller.
    ''' </summary>
    Public Shared Function EstSqlServer2008Installe() As Boolean
        Dim result As Boolean = False

        Try

            Dim view As RegistryView = If(Environment.Is64BitOperatingSystem, RegistryView.Registry64, RegistryView.Registry32)

            Dim keyName As String = "SOFTWARE\Microsoft\Microsoft SQL Server\Instance Names\SQL"

            Dim baseKey As RegistryKey = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, view)
            Dim sqlInstanceKey As RegistryKey = baseKey.OpenSubKey(keyName, RegistryKeyPermissionCheck.ReadSubTree)

            If sqlInstanceKey IsNot Nothing AndAlso sqlInstanceKey.GetValueNames().Contains("PROGICIELCES") Then
                result = True
                Trace.WriteLine("SQL server 2008 est installé")
            Else
                Trace.WriteLine("SQL server n'est pas installé")
            End If

        Catch ex As System.Security.SecurityException
            result = True
        Catch exc As Exception
            Throw
        End Try


        Return result
    End Function

    ''' <summary>
    ''' Only checks that the LocalDB 11.0 installed-versions key exists in the default registry
    ''' view.
    ''' </summary>
    Public Shared Function EstLocalDBInstalle() As Boolean
        Dim result As Boolean = False

        Dim keyName As String = "SOFTWARE\Microsoft\Microsoft SQL Server Local DB\Installed Versions\11.0"
        Dim sqlInstanceKey As RegistryKey = Registry.LocalMachine.OpenSubKey(keyName, RegistryKeyPermissionCheck.ReadSubTree)

        If sqlInstanceKey IsNot Nothing Then
            result = True
        End If

        Return result
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Disconnects the shared SMO connection only when it is open, then drops the reference, so
        ' a later Serveur access would build a new one. Shared members hold no state here and are
        ' unaffected.
        If Not Me.disposedValue Then
            If disposing Then
                If _serveur IsNot Nothing AndAlso _serveur.ConnectionContext IsNot Nothing AndAlso _serveur.ConnectionContext.IsOpen Then
                    _serveur.ConnectionContext.Disconnect()
                End If
                _serveur = Nothing
            End If

        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
