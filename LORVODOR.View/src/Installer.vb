' Decides during installation whether a bundled SQL Server setup must run. Install reads the local
' machine's registered SQL Server instance names in the view matching the OS bitness. It starts
' SqlServerSetup.exe from the target directory only when no instance is named ProgicielLORVODOR.
Imports System.IO
Imports System.Security.Permissions
Imports Microsoft.Win32

''' <summary>
''' RunInstaller(True) lets installer tools discover and run this class for the assembly.
''' </summary>
<System.ComponentModel.RunInstaller(True)> _
Public Class Installer
    Inherits System.Configuration.Install.Installer

#Region " Component Designer generated code "

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub 'InitializeComponent

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Designer.
        InitializeComponent()
    End Sub

    <SecurityPermission(SecurityAction.Demand)> _
    Public Overrides Sub Commit(ByVal savedState As System.Collections.IDictionary)
        MyBase.Commit(savedState)
    End Sub

    Public Overrides Sub Install(ByVal stateSaver As System.Collections.IDictionary)
        MyBase.Install(stateSaver)

        Dim sqlInstall As Boolean = True
        ' On 64-bit Windows, a 32-bit process reading the default view would miss instances
        ' registered in the 64-bit hive.
        Dim view As RegistryView = If(Environment.Is64BitOperatingSystem, RegistryView.Registry64, RegistryView.Registry32)
        Dim setupPath As String

        Using baseKey As RegistryKey = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, view)
            ' The key is opened read-only; when it is missing, sqlInstall stays True and setup
            ' runs.
            Dim instanceKey As RegistryKey = baseKey.OpenSubKey("SOFTWARE\Microsoft\Microsoft SQL Server\Instance Names\SQL", False)
            If instanceKey IsNot Nothing Then
                Dim valueName As String
                For Each valueName In instanceKey.GetValueNames()
                    ' The match ignores case, so "progiciellorvodor" also counts as present.
                    If String.Compare(valueName, "ProgicielLORVODOR", True) = 0 Then
                        sqlInstall = False
                        Exit For
                    End If
                Next
            End If
        End Using

        If sqlInstall Then
            ' Process.Start does not wait, so Install returns while setup may still be running.
            setupPath = Path.Combine(Context.Parameters("targetdir"), "SqlServerSetup.exe")
            Process.Start(setupPath)
        End If
    End Sub
End Class
