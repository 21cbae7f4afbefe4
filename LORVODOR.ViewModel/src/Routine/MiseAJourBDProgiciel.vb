Imports LORVODOR.Utilitaires
Imports LORVODOR.Utilitaires.Fichiers
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports System.IO

Namespace Routine
''' <summary>
''' Upgrades the software's own database by running the script folders under "progicielLORVODOR",
''' from the stored version up to the application's version.
''' </summary>
Public Class MiseAJourBDProgiciel
    Inherits Base.Routine_Base

    Private ReadOnly Property NoVersionRequis() As String
        Get
            Return MainWindowDataContext.Version
        End Get
    End Property

    Public Sub New(mainWindowDataContext As DataContext.MainWindowDataContext)
        MyBase.New(mainWindowDataContext)
        AfficherDialogueFin = False
    End Sub

    ''' <summary>
    ''' True when the stored software database version equals the application's version, so Executer
    ''' would run no scripts.
    ''' </summary>
    Public ReadOnly Property EstAJour() As Boolean
        Get
            Return Utilitaires.BD.GetNoVersionBDProgicielLORVODOR = NoVersionRequis
        End Get
    End Property

    Public Overrides Sub Executer()
        Dim version As String = Utilitaires.BD.GetNoVersionBDProgicielLORVODOR

        If version <> NoVersionRequis Then
            Dim modele As New List(Of String)(Directory.GetDirectories(Path.Combine(RepertoiresLORVODOR.Main, "progicielLORVODOR")))
            modele.Sort()

            ' Execution starts at the folder after the stored version. A version with no folder
            ' gives IndexOf -1, so execution starts at the first folder.
            Dim j As Integer = modele.IndexOf(Path.Combine(Path.Combine(RepertoiresLORVODOR.Main, "progicielLORVODOR"), version)) + 1
            While version <> NoVersionRequis
                ' Within one folder, files run in the order Directory.GetFiles returns them. No
                ' sort is applied here.
                For Each f As String In Directory.GetFiles(modele(j))
                    Utilitaires.BD.MettreAJourBDProgicielLORVODOR(f)
                Next

                version = Path.GetFileName(modele(j))
                j += 1
                ' The version is stamped after each folder, so an interruption leaves the last
                ' completed step recorded.
                Utilitaires.BD.UpdateNoVersionBDProgicielLORVODOR(version)
            End While
        End If

        SetResultat(Enums.ResultatOperation.ResultatEnum.SuccesAvecNavigationOuverture)
    End Sub

    Public Overrides Sub Finaliser()
    End Sub

    Public Overrides ReadOnly Property TraitementCompleteDescription() As String
        Get
            Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-999999")
        End Get
    End Property

    Public Overrides ReadOnly Property TraitementDescription() As String
        Get
            Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-999998")
        End Get
    End Property
End Class
End Namespace
