' Runs the WPF start-up sequence. On Startup it sends unhandled dispatcher exceptions to a handler
' and writes trace messages to a timestamped log in the LORVODOR temporary directory. If LocalDB
' is missing, it shows VersionComplete and shuts down; otherwise it runs the migration inside a
' modal Patienter window and then opens a maximized MainWindow. Shutdown mode is explicit while
' these dialogs are open and switches to main-window-close afterwards, so closing a dialog never
' ends the process. Unhandled exceptions are shown through MainWindow, or written to a text file
' in the same directory if that fails.
Imports System.Windows
Imports System.Windows.Threading
Imports LORVODOR.Utilitaires.Fichiers
Imports LORVODOR.Utilitaires
Imports LORVODOR.View.Helper
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Globalization
Imports System.Windows.Markup

Class Application

    Public Const Feature As Integer = 21 ' FEATURE_DISABLE_NAVIGATION_SOUNDS 21 (0x15)
    Public Const SetFeatureOnProcess As Integer = &H2

    <DllImport("urlmon.dll")> _
    <PreserveSig()> _
    Public Shared Function CoInternetSetFeatureEnabled( _
       ByVal featureEntry As Integer, _
       <MarshalAs(UnmanagedType.U4)> _
      ByVal dwFlags As Integer, _
       ByVal fEnable As Boolean) As <MarshalAs(UnmanagedType.Error)> Integer
    End Function


    ' Application-level events, such as Startup, Exit, and DispatcherUnhandledException
    ' can be handled in this file.

    Private Sub Application_Startup(ByVal sender As System.Object, ByVal e As System.Windows.StartupEventArgs) Handles Me.Startup
        AddHandler Application.Current.DispatcherUnhandledException, AddressOf DispatcherUnhandledExceptionEventHandler
        ' This must be set before any dialog opens: under the default OnLastWindowClose, closing
        ' VersionComplete or Patienter would end the application before MainWindow exists.
        Application.Current.ShutdownMode = System.Windows.ShutdownMode.OnExplicitShutdown

        ' The listener is disposed at End Using, so this file holds only the start-up trace; the
        ' name carries the time to the second, giving each launch its own log.
        Using ecouteurDemarrage As New TextWriterTraceListener(New FileStream(Path.Combine(RepertoiresLORVODOR.Tempo, String.Format("Demarrage{0}.log", DateTime.Now.ToString("yyyyMMddHHmmss"))), FileMode.Create, FileAccess.Write))
            Trace.Listeners.Add(ecouteurDemarrage)
            ' AutoFlush puts each message on disk at once, so the log is complete even if start-up
            ' stops part way.
            Trace.AutoFlush = True

            ' This makes every FrameworkElement format and convert bound values with the current
            ' culture instead of the WPF default, and it must run before any window is created.
            FrameworkElement.LanguageProperty.OverrideMetadata(GetType(FrameworkElement), New FrameworkPropertyMetadata(XmlLanguage.GetLanguage(CultureInfo.CurrentCulture.IetfLanguageTag)))
            Trace.WriteLine("vérifie si localDB est installé")
            If Not Utilitaires.BD.EstLocalDBInstalle() Then
                Trace.WriteLine("localDB n'est pas installé")
                Dim fenetreVersion As New VersionComplete()
                fenetreVersion.ShowDialog()
                Trace.WriteLine("Fermeture de l'application")
                ' Under explicit shutdown mode, closing the dialog alone leaves the process
                ' running, so Shutdown is required, and Return skips creating MainWindow.
                Application.Current.Shutdown()
                Return
            Else
                Trace.WriteLine("Lancement du loader")
                Dim loader As New Patienter(New Migrer(New Migration(True)))
                loader.Width = 200
                loader.Height = 100
                loader.WindowStartupLocation = System.Windows.WindowStartupLocation.CenterScreen
                loader.WindowStyle = System.Windows.WindowStyle.None
                ' ShowDialog blocks until Patienter closes, so MainWindow is only built after that
                ' window is gone.
                loader.ShowDialog()
                Trace.WriteLine("lancement de la fenêtre principale")
            End If
        End Using

        ' From here on, closing MainWindow ends the application.
        Application.Current.ShutdownMode = System.Windows.ShutdownMode.OnMainWindowClose

        Dim fenetrePrincipale As New MainWindow()
        ' This is assigned before Show because Me.MainWindow is both what is shown below and what
        ' the exception handler casts.
        Application.Current.MainWindow = fenetrePrincipale
        fenetrePrincipale.WindowStartupLocation = System.Windows.WindowStartupLocation.CenterScreen
        fenetrePrincipale.WindowState = System.Windows.WindowState.Maximized
        fenetrePrincipale.SizeToContent = System.Windows.SizeToContent.Manual
        Me.MainWindow.Show()
    End Sub


    ''' <summary>
    ''' Setting Handled first keeps the application running. If MainWindow is not yet set, as during
    ''' start-up, or AfficherErreur itself throws, the exception text and stack trace go to
    ''' Erreur_&lt;timestamp&gt;.txt in the temporary directory instead.
    ''' </summary>
    Private Sub DispatcherUnhandledExceptionEventHandler(sender As Object, e As DispatcherUnhandledExceptionEventArgs)
        Try
            e.Handled = True
            DirectCast(Me.MainWindow, MainWindow).AfficherErreur(e.Exception)
        Catch ex As Exception
            Dim filename As String = String.Format("Erreur_{0}.txt", DateTime.Now.ToString("yyyy-MM-dd_HHmmss"))
            Using writer As New StreamWriter(Path.Combine(RepertoiresLORVODOR.Tempo, filename))
                writer.Write(e.Exception.ToString())
                writer.WriteLine("")
                writer.WriteLine("------------------------------------")
                writer.WriteLine("Trace :")
                writer.Write(e.Exception.StackTrace)
            End Using
        End Try
    End Sub

End Class
