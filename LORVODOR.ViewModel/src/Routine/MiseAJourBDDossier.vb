Imports LORVODOR.Utilitaires
Imports LORVODOR.Utilitaires.Fichiers
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports System.IO

Namespace Routine
Public Class MiseAJourBDDossier
    Inherits Base.Routine_Base

    Public Sub New(mainWindowDataContext As DataContext.MainWindowDataContext, dossierID As Integer)
        MyBase.New(mainWindowDataContext)
        Me.IdDossier = dossierID
        ' No end dialog by default. Executer may turn it on.
        AfficherDialogueFin = False
    End Sub

    Private _DossierID As Integer
    Private Property IdDossier As Integer
        Get
            Return _DossierID
        End Get
        Set(value As Integer)
            _DossierID = value
        End Set
    End Property

    Private Property AfficherMessageSpecial As Boolean = False

    Public Overrides Sub Executer()
        Dim m As New Dossiers()
        Dim dr As DossiersDataSet.DossiersRow = m.GetData(New DossiersCritere() With {.DossiersID = Me.IdDossier}).FirstOrDefault()
        Dim version As String = Utilitaires.BD.GetNoVersionBDSousDossier(dr.doss_Nom_BD)
        If version <> MainWindowDataContext.Version Then
            ' Folder names are sorted as strings, not as numeric versions. The scripts rely on
            ' this order.
            Dim modele As New List(Of String)(Directory.GetDirectories(Path.Combine(RepertoiresLORVODOR.Main, "modele")))
            modele.Sort()

            Dim j As Integer = modele.IndexOf(Path.Combine(Path.Combine(RepertoiresLORVODOR.Main, "modele"), version)) + 1
            While version <> MainWindowDataContext.Version
                ' Scripts within one folder run in ordinal file-name order.
                For Each f As String In Directory.GetFiles(modele(j)).OrderBy(Function(n) n, StringComparer.Ordinal)
                    Utilitaires.BD.MettreAJourBD(f, dr.doss_Nom_BD)
                Next

                version = IO.Path.GetFileName(modele(j))
                If version = "3.1.1.1" Then
                    AfficherMessageSpecial = Utilitaires.BD.EstMethodePaireEtEtalement(dr.doss_Nom_BD)
                End If
                j += 1
                ' The version is stamped after each folder. If a later folder fails, the database
                ' still records the last completed step.
                Utilitaires.BD.UpdateNoVersionBDSousDossier(dr.doss_Nom_BD, version)
            End While
        End If

        ' The end dialog is shown only when the special message applies.
        AfficherDialogueFin = AfficherMessageSpecial

        SetResultat(Enums.ResultatOperation.ResultatEnum.Success)
    End Sub

    Public Overrides Sub Finaliser()
        'Do nothing
    End Sub

    Public Overrides ReadOnly Property TraitementCompleteDescription() As String
        Get
            If AfficherMessageSpecial Then
                Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-090001")
            Else
                Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-999999")
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property TraitementDescription() As String
        Get
            Return Me.MainWindowDataContext.GetDomaineValeurMessageCommun("NAV-999998")
        End Get
    End Property
End Class
End Namespace
