' Runs the folder migration once, when the window's content first renders. A timestamped log file
' in the temp folder receives every Trace line through a listener that is attached before the
' migration and detached afterwards. The process then exits with code 0 on success or 1000 on any
' exception. When the window loads, it is centred on the primary screen.
Imports Utilitaires = LORVODOR.Utilitaires
Imports System.Security
Imports System.IO
Imports System.Windows.Threading
Imports LORVODOR.Utilitaires.Fichiers
Imports System.Threading

''' <summary>
''' Interaction logic for MainWindow.xaml
''' </summary>
Partial Public Class MainWindow

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This is a UI-thread event handler, so the window stops responding during the migration and
    ''' the ten-second wait.
    ''' </summary>
    Private Sub MainWindow_ContentRendered(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ContentRendered
        Dim resultCode As Integer = 0
        Dim fs As FileStream = Nothing
        Dim listener As TextWriterTraceListener = Nothing
        Try
            fs = New FileStream(Path.Combine(RepertoiresLORVODOR.Tempo, String.Format("migration{0}.log", DateTime.Now.ToString("yyyyMMddHHmmss"))), FileMode.Create, FileAccess.Write)
            'Add a text writer listener on the trace object
            listener = New TextWriterTraceListener(fs)
            Trace.Listeners.Add(listener)
            'With auto-flush option
            Trace.AutoFlush = True
            'Migrate the folders
            Dim bdMigration As New Utilitaires.BD
            bdMigration.MigrerDossiers()

            System.Diagnostics.Trace.WriteLine("Initialisation du délais d'attente")
            ' The sleep stays inside the Try so the last trace lines reach the log before the
            ' file closes.
            System.Threading.Thread.Sleep(10000)
            System.Diagnostics.Trace.WriteLine("Fin.")
            txtbMessage.Text = "Toutes les opérations sont complétés"
            btnFermer.Visibility = Windows.Visibility.Visible
            imgProgress.Visibility = Windows.Visibility.Collapsed


        Catch ex As System.Exception
            System.Diagnostics.Trace.WriteLine(ex.ToString)
            If ex.InnerException IsNot Nothing Then
                System.Diagnostics.Trace.WriteLine("InnerException")
                System.Diagnostics.Trace.WriteLine(ex.InnerException.ToString)
            End If
            ' This value becomes the process exit code; it stays 0 when no exception occurs.
            resultCode = 1000
        Finally
            ' The listener is removed from Trace before being disposed so that later Trace calls
            ' do not write to a closed writer, and it is disposed before the stream it wraps.
            If listener IsNot Nothing Then
                Trace.Listeners.Remove(listener)
                listener.Dispose()
            End If
            If fs IsNot Nothing Then fs.Dispose()
        End Try
        Me.Close()

        Application.Current.Shutdown(resultCode)
        ' Ends the process with the same code, whether or not Shutdown has finished.
        Environment.Exit(resultCode)

    End Sub


    Private Sub CentraliserFenetre()
        Dim areaWidth = System.Windows.SystemParameters.PrimaryScreenWidth
        Dim areaHeight = System.Windows.SystemParameters.PrimaryScreenHeight
        Dim windowWidth = Me.Width
        Dim windowHeight = Me.Height

        ' For example, a 1920-wide screen and an 800-wide window give Left = 960 - 400 = 560.
        Me.Left = (areaWidth / 2) - (windowWidth / 2)
        Me.Top = (areaHeight / 2) - (windowHeight / 2)
    End Sub

    Private Sub MainWindow_Loaded(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        CentraliserFenetre()
    End Sub

    Private Sub btnFermer_Click(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles btnFermer.Click
        Me.Close()
        Application.Current.Shutdown()
    End Sub
End Class
