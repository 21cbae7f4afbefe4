' Checks whether the process runs in the Windows Administrator role and, if not, relaunches the
' same executable through the shell "runas" verb and kills the current process. Also adds allow
' rules to access control lists: full control on an existing file for the current user, or modify
' rights on a directory for everyone.
Imports System
Imports System.Windows.Forms
Imports System.Diagnostics
Imports System.Security.Principal
Imports System.Security.AccessControl
Imports System.IO
Imports System.Security
Public Class Privileges

    Public Shared ReadOnly Property EstPrivilegeEleves() As Boolean
        Get
            ' Obtient une identité de l'utilisateur actuellement connecté
            Dim currentId As WindowsIdentity = WindowsIdentity.GetCurrent()
            Dim principal As New WindowsPrincipal(currentId)
            Return principal.IsInRole(WindowsBuiltInRole.Administrator)
        End Get
    End Property

    Public Shared Sub SolliciterPrivilegeEleves()
        Dim info As New ProcessStartInfo()
        ' The "runas" verb only takes effect with shell execute enabled.
        info.UseShellExecute = True
        info.WorkingDirectory = Environment.CurrentDirectory
        info.FileName = Application.ExecutablePath
        info.Verb = "runas" ' On veut les privilèges administrateur
        Process.Start(info)
    End Sub

    Public Shared Sub AssurerPrivilege()
        If Not EstPrivilegeEleves Then
            ' The new instance is started before this one is killed; if the launch throws, for
            ' example when the elevation prompt is refused, the exception propagates and this
            ' process keeps running without elevation.
            SolliciterPrivilegeEleves()

            'Met fin au processus actif
            Process.GetCurrentProcess().Kill()
        End If
    End Sub

    Public Shared Sub AssurerPrivilegeFichier(ByVal fileName As String)
        Trace.WriteLine(String.Format("Change la sécurité pour le fichier {0}", fileName))

        ' A missing file only writes a trace line; nothing is thrown.
        If IO.File.Exists(fileName) Then
            Dim userName As String = WindowsIdentity.GetCurrent().Name
            Trace.WriteLine(String.Format("Compte utilisateur {0}", userName))

            ' The rule is added to the file's existing list and written back, so earlier entries
            ' are kept.
            Dim fSecurity As FileSecurity = File.GetAccessControl(fileName)
            'THIS STUFF HERE IS WHAT IS 
            '     IMPORTANT
            fSecurity.AddAccessRule(New FileSystemAccessRule(userName, _
                                                                FileSystemRights.FullControl, _
                                                                System.Security.AccessControl.AccessControlType.Allow))

            File.SetAccessControl(fileName, fSecurity)
            Trace.WriteLine("l'ajout de l'utilisateur courant a fonctionné")
        Else
            Trace.WriteLine("le fichier n'existe pas")
        End If

    End Sub
    Public Shared Sub AssurerPrivilegeFichierToutLeMonde(ByVal fileName As String)
        Trace.WriteLine(String.Format("Change la sécurité pour le fichier {0}", fileName))

        ' The path is read as a directory; the container and object inherit flags make the
        ' everyone rule apply to subfolders and files beneath it.
        Dim fi = IO.Directory.GetAccessControl(fileName)
        Dim everyone = New SecurityIdentifier(WellKnownSidType.WorldSid, Nothing)
        fi.AddAccessRule(New FileSystemAccessRule(everyone, _
                                                  FileSystemRights.Modify Or FileSystemRights.Synchronize, _
                                                  InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit, _
                                                  PropagationFlags.None, _
                                                  AccessControlType.Allow))
        IO.Directory.SetAccessControl(fileName, fi)

        Trace.WriteLine("l'ajout de l'utilisateur courant a fonctionné")
    End Sub
End Class
