' Stand-in for SQL Server Management Objects (Microsoft.SqlServer.Management.Smo): only the types and members
' that LORVODOR.Utilitaires BD.vb calls. Each member sends, through the System.Data.SqlClient connection it was given, the T-SQL
' that SQL Server runs for it; the SQL Server stand-in (stubs/TdsServer) answers those statements.
Imports System.Collections.Specialized
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports Microsoft.SqlServer.Management.Common

Namespace Smo

    Public Enum AttachOptions
        None
        RebuildLog
    End Enum

    Public Enum DatabaseUserAccess
        Multiple
        [Single]
        Restricted
    End Enum

    Public Enum DeviceType
        File
    End Enum

    Public Enum BackupActionType
        Database
    End Enum

    Public Enum RestoreActionType
        Database
    End Enum

    Public Enum LoginType
        WindowsUser
        SqlLogin
    End Enum

    Friend Module TSql
        ''' <summary>Quotes a name as a T-SQL identifier, e.g. ab]c gives [ab]]c].</summary>
        Public Function Identifiant(ByVal nom As String) As String
            Return "[" & nom.Replace("]", "]]") & "]"
        End Function

        Public Function Parametre(ByVal nom As String, ByVal valeur As String) As SqlParameter
            Return New SqlParameter(nom, SqlDbType.NVarChar, 4000) With {.Value = valeur}
        End Function
    End Module

    Public Class Server
        Private ReadOnly _connexion As ServerConnection

        Public Sub New(ByVal connexion As ServerConnection)
            _connexion = connexion
        End Sub

        Public ReadOnly Property ConnectionContext As ServerConnection
            Get
                Return _connexion
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return _connexion.SqlConnectionObject.DataSource
            End Get
        End Property

        ''' <summary>The major number of the server's version, e.g. 15 for 15.00.2000.</summary>
        Public ReadOnly Property VersionMajor As Integer
            Get
                _connexion.Connect()
                Return CInt(_connexion.SqlConnectionObject.ServerVersion.Split("."c)(0))
            End Get
        End Property

        ''' <summary>Read anew on each use, as the databases change under it.</summary>
        Public ReadOnly Property Databases As DatabaseCollection
            Get
                Dim noms As New List(Of String)
                ' Unlike SMO, whose Server.Databases is cached and only shows created or dropped
                ' databases after Refresh, this queries sys.databases on every access and returns
                ' a new collection.
                For Each ligne As DataRow In _connexion.Executer(Nothing, "SELECT name FROM sys.databases ORDER BY name").Rows
                    noms.Add(CStr(ligne(0)))
                Next
                Return New DatabaseCollection(Me, noms)
            End Get
        End Property

        Public ReadOnly Property Logins As LoginCollection
            Get
                Return New LoginCollection(Me)
            End Get
        End Property

        ''' <summary>Ends every other session on the database.</summary>
        Public Sub KillAllProcesses(ByVal nomBD As String)
            ' SMO's KillAllProcesses issues KILL for each session on the database. This stub
            ' instead forces SINGLE_USER with rollback and then sets MULTI_USER, so the database
            ' ends up multi-user whatever access mode it had before.
            _connexion.Executer(Nothing, String.Format("ALTER DATABASE {0} SET SINGLE_USER WITH ROLLBACK IMMEDIATE", Identifiant(nomBD)))
            _connexion.Executer(Nothing, String.Format("ALTER DATABASE {0} SET MULTI_USER", Identifiant(nomBD)))
        End Sub

        Public Sub KillDatabase(ByVal nomBD As String)
            _connexion.Executer(Nothing, String.Format("ALTER DATABASE {0} SET SINGLE_USER WITH ROLLBACK IMMEDIATE", Identifiant(nomBD)))
            _connexion.Executer(Nothing, String.Format("DROP DATABASE {0}", Identifiant(nomBD)))
        End Sub

        Public Sub AttachDatabase(ByVal nomBD As String, ByVal fichiers As StringCollection, ByVal options As AttachOptions)
            Dim clauses As New List(Of String)
            For Each fichier As String In fichiers
                clauses.Add(String.Format("(FILENAME = N'{0}')", fichier.Replace("'", "''")))
            Next
            _connexion.Executer(Nothing, String.Format("CREATE DATABASE {0} ON {1} FOR {2}", Identifiant(nomBD), String.Join(", ", clauses),
                                                      If(options = AttachOptions.RebuildLog, "ATTACH_REBUILD_LOG", "ATTACH")))
        End Sub

        Public Sub DetachDatabase(ByVal nomBD As String, ByVal mettreAJourStatistiques As Boolean)
            _connexion.Executer("master", "EXEC sp_detach_db @dbname = @nom, @skipchecks = @sauterVerifications",
                                Parametre("@nom", nomBD), Parametre("@sauterVerifications", If(mettreAJourStatistiques, "false", "true")))
        End Sub
    End Class

    Public Class DatabaseCollection
        Implements IEnumerable

        Private ReadOnly _bases As New List(Of Database)

        Friend Sub New(ByVal serveur As Server, ByVal noms As IEnumerable(Of String))
            For Each nom As String In noms
                _bases.Add(New Database(serveur, nom))
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _bases.Count
            End Get
        End Property

        Public Function Contains(ByVal nom As String) As Boolean
            Return Item(nom) IsNot Nothing
        End Function

        ''' <summary>Nothing when no database has that name (case ignored).</summary>
        Default Public ReadOnly Property Item(ByVal nom As String) As Database
            Get
                Return _bases.Find(Function(b) String.Compare(b.Name, nom, True) = 0)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _bases.GetEnumerator()
        End Function
    End Class

    Public Class Database
        Private ReadOnly _serveur As Server

        Friend Sub New(ByVal serveur As Server, ByVal nom As String)
            _serveur = serveur
            Name = nom
        End Sub

        Public ReadOnly Property Name As String

        ''' <summary>The data files of the database, all in one group.</summary>
        Public ReadOnly Property FileGroups As FileGroupCollection
            Get
                Dim groupe As New FileGroup("PRIMARY")
                For Each ligne As DataRow In _serveur.ConnectionContext.Executer(Nothing,
                        "SELECT physical_name FROM sys.master_files WHERE database_id = DB_ID(@nom) AND type = 0", Parametre("@nom", Name)).Rows
                    groupe.Files.Add(New DataFile(CStr(ligne(0))))
                Next
                Return New FileGroupCollection(groupe)
            End Get
        End Property

        Public WriteOnly Property UserAccess As DatabaseUserAccess
            Set(ByVal value As DatabaseUserAccess)
                ' In SMO, UserAccess can also be read, and a new value only takes effect on Alter.
                ' Here it is write-only, and the ALTER DATABASE runs as soon as the value is set.
                Dim mode As String = If(value = DatabaseUserAccess.Single, "SINGLE_USER WITH ROLLBACK IMMEDIATE",
                                        If(value = DatabaseUserAccess.Restricted, "RESTRICTED_USER", "MULTI_USER"))
                _serveur.ConnectionContext.Executer(Nothing, String.Format("ALTER DATABASE {0} SET {1}", Identifiant(Name), mode))
            End Set
        End Property

        Public Sub SetOffline()
            _serveur.ConnectionContext.Executer(Nothing, String.Format("ALTER DATABASE {0} SET OFFLINE WITH ROLLBACK IMMEDIATE", Identifiant(Name)))
        End Sub

        Public Sub SetOnline()
            _serveur.ConnectionContext.Executer(Nothing, String.Format("ALTER DATABASE {0} SET ONLINE", Identifiant(Name)))
        End Sub

        ''' <summary>Runs a script in this database, batch by batch as its GO lines split it.</summary>
        Public Sub ExecuteNonQuery(ByVal script As String)
            For Each lot As String In Regex.Split(script, "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                If lot.Trim().Length > 0 Then _serveur.ConnectionContext.Executer(Name, lot)
            Next
        End Sub
    End Class

    Public Class FileGroupCollection
        Private ReadOnly _groupes As New List(Of FileGroup)

        Friend Sub New(ByVal groupe As FileGroup)
            _groupes.Add(groupe)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As FileGroup
            Get
                Return _groupes(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal nom As String) As FileGroup
            Get
                Return _groupes.Find(Function(g) String.Compare(g.Name, nom, True) = 0)
            End Get
        End Property
    End Class

    Public Class FileGroup
        Friend Sub New(ByVal nom As String)
            Name = nom
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property Files As New List(Of DataFile)
    End Class

    Public Class DataFile
        Friend Sub New(ByVal fichier As String)
            FileName = fichier
        End Sub

        Public ReadOnly Property FileName As String
    End Class

    Public Class LoginCollection
        Private ReadOnly _serveur As Server

        Friend Sub New(ByVal serveur As Server)
            _serveur = serveur
        End Sub

        Public Function Contains(ByVal nom As String) As Boolean
            Return _serveur.ConnectionContext.Executer(Nothing, "SELECT name FROM sys.server_principals WHERE name = @nom", Parametre("@nom", nom)).Rows.Count > 0
        End Function
    End Class

    Public Class Login
        Private ReadOnly _serveur As Server
        Private ReadOnly _nom As String
        Private ReadOnly _roles As New List(Of String)

        Public Sub New(ByVal serveur As Server, ByVal nom As String)
            _serveur = serveur
            _nom = nom
        End Sub

        Public Property LoginType As LoginType
        Public Property DefaultDatabase As String

        Public Sub AddToRole(ByVal role As String)
            ' This only records the role, which Create then applies. SMO's Login.AddToRole acts on
            ' the server at once and needs the login to exist already.
            _roles.Add(role)
        End Sub

        Public Sub Create()
            _serveur.ConnectionContext.Executer(Nothing, String.Format("CREATE LOGIN {0} {1}WITH DEFAULT_DATABASE = {2}", Identifiant(_nom),
                                                                       If(LoginType = LoginType.WindowsUser, "FROM WINDOWS ", ""), Identifiant(If(DefaultDatabase, "master"))))
            For Each role As String In _roles
                _serveur.ConnectionContext.Executer(Nothing, String.Format("ALTER SERVER ROLE {0} ADD MEMBER {1}", Identifiant(role), Identifiant(_nom)))
            Next
        End Sub
    End Class

    Public Class PercentCompleteEventArgs
        Inherits ServerMessageEventArgs

        Public Sub New(ByVal erreur As SqlError, ByVal pourcentage As Integer)
            MyBase.New(erreur)
            Percent = pourcentage
        End Sub

        Public ReadOnly Property Percent As Integer
    End Class

    Public Delegate Sub PercentCompleteEventHandler(ByVal sender As Object, ByVal e As PercentCompleteEventArgs)

    Public Class BackupDevice
        Public Property Name As String
        Public Property DeviceType As DeviceType
    End Class

    Public Class BackupDeviceList
        Inherits List(Of BackupDevice)

        Public Sub AddDevice(ByVal nom As String, ByVal type As DeviceType)
            Add(New BackupDevice With {.Name = nom, .DeviceType = type})
        End Sub
    End Class

    Public Class RelocateFile
        Public Sub New(ByVal nomLogique As String, ByVal nomPhysique As String)
            LogicalFileName = nomLogique
            PhysicalFileName = nomPhysique
        End Sub

        Public Property LogicalFileName As String
        Public Property PhysicalFileName As String
    End Class

    ''' <summary>What Backup and Restore share: the device, the events, and the run of the statement.</summary>
    Public MustInherit Class BackupRestoreBase
        Public Property Database As String
        Public ReadOnly Property Devices As New BackupDeviceList

        Public Event Complete As ServerMessageEventHandler
        Public Event PercentComplete As PercentCompleteEventHandler

        Protected ReadOnly Property Disque As String
            Get
                ' Only the first device is used, whereas SMO backs up to or restores from every
                ' device in Devices.
                Return Devices(0).Name
            End Get
        End Property

        ''' <summary>
        ''' Runs the statement and raises PercentComplete for each "n percent processed" message
        ''' the server sends, then Complete with the server's last message.
        ''' </summary>
        Protected Sub Executer(ByVal serveur As Server, ByVal sql As String, ByVal ParamArray parametres() As SqlParameter)
            Dim dernier As SqlError = Nothing
            Dim connexion As SqlConnection = serveur.ConnectionContext.SqlConnectionObject
            Dim messages As SqlInfoMessageEventHandler =
                Sub(s, e)
                    For Each erreur As SqlError In e.Errors
                        dernier = erreur
                        Dim m As Match = Regex.Match(erreur.Message, "^(\d+) percent")
                        If m.Success Then RaiseEvent PercentComplete(Me, New PercentCompleteEventArgs(erreur, CInt(m.Groups(1).Value)))
                    Next
                End Sub
            AddHandler connexion.InfoMessage, messages
            Try
                serveur.ConnectionContext.Executer("master", sql, parametres)
            Finally
                RemoveHandler connexion.InfoMessage, messages
            End Try
            RaiseEvent Complete(Me, New ServerMessageEventArgs(dernier))
        End Sub
    End Class

    Public Class Backup
        Inherits BackupRestoreBase

        Public Property Action As BackupActionType
        Public Property BackupSetName As String
        Public Property BackupSetDescription As String
        Public Property Initialize As Boolean

        Public Sub SqlBackup(ByVal serveur As Server)
            ' The notification step is fixed at STATS = 10, whereas SMO takes it from
            ' PercentCompleteNotification. Action is ignored, and a full database backup is always
            ' run.
            Executer(serveur, "BACKUP DATABASE @base TO DISK = @disque WITH " & If(Initialize, "INIT", "NOINIT") &
                     ", NAME = @nom, DESCRIPTION = @description, STATS = 10",
                     Parametre("@base", Database), Parametre("@disque", Disque), Parametre("@nom", If(BackupSetName, "")), Parametre("@description", If(BackupSetDescription, "")))
        End Sub
    End Class

    Public Class Restore
        Inherits BackupRestoreBase

        Public Property Action As RestoreActionType
        Public Property ReplaceDatabase As Boolean
        Public ReadOnly Property RelocateFiles As New List(Of RelocateFile)

        ''' <summary>The backup's files: LogicalName, PhysicalName, Type ... one row each.</summary>
        Public Function ReadFileList(ByVal serveur As Server) As DataTable
            Return serveur.ConnectionContext.Executer("master", "RESTORE FILELISTONLY FROM DISK = @disque", Parametre("@disque", Disque))
        End Function

        Public Sub SqlRestore(ByVal serveur As Server)
            Dim parametres As New List(Of SqlParameter) From {Parametre("@base", Database), Parametre("@disque", Disque)}
            Dim options As New List(Of String)
            If ReplaceDatabase Then options.Add("REPLACE")
            For i As Integer = 0 To RelocateFiles.Count - 1
                options.Add(String.Format("MOVE @logique{0} TO @physique{0}", i))
                parametres.Add(Parametre("@logique" & i, RelocateFiles(i).LogicalFileName))
                parametres.Add(Parametre("@physique" & i, RelocateFiles(i).PhysicalFileName))
            Next
            options.Add("STATS = 10")
            Executer(serveur, "RESTORE DATABASE @base FROM DISK = @disque WITH " & String.Join(", ", options), parametres.ToArray())
        End Sub
    End Class

End Namespace
