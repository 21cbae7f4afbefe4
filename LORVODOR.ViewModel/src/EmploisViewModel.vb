' Backs the job list screen of the current sub-folder: it lazily loads the jobs, tracks one
' selected job by id, and copies that row into the editable name, holder, sex and hourly rate
' properties. Saving and deleting go through the Emplois model and then drop the cached table and
' reset the selection to 0, so the list reloads from the model on its next read. The selected row
' is never stored; it is looked up again from the table each time it is read. Validation messages
' come from the base class's domain messages for the "emplois" domain.
Imports System.Collections.Generic
Imports LORVODOR.Utilitaires
Imports System.ComponentModel
Imports LORVODOR.Model
Imports LORVODOR.ViewModel.Base

Public Class EmploisViewModel
    Inherits ViewModelBase

    ''' <summary>
    ''' Constructeur de la classe
    ''' </summary>
    Public Sub New(ByVal mainContext As DataContext.MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

#Region "Overides"

    ''' <summary>
    ''' Copies the selected row into the backing fields, bypassing the setters, then raises the
    ''' notifications explicitly; null holder becomes "" and null number becomes 0. With no
    ''' selection the fields keep their previous values.
    ''' </summary>
    Protected Overrides Sub AssignerProprietesSpecifique()
        If EmploisSelectionne IsNot Nothing Then
            _nomEmploi = EmploisSelectionne.empl_titre
            _nomTitulaire = If(Not EmploisSelectionne.Isempl_titulaireNull(), EmploisSelectionne.empl_titulaire, "")
            _salaireHoraire = EmploisSelectionne.empl_taux_horaire
            _sexe = Enums.Sexe.StringToSexe(EmploisSelectionne.empl_sexe)
            _emploiNum = If(Not EmploisSelectionne.Isempl_NumNull(), EmploisSelectionne.empl_Num, 0)
        End If
        OnPropertyChanged(New PropertyChangedEventArgs("NomEmploi"))
        OnPropertyChanged(New PropertyChangedEventArgs("NomTitulaire"))
        OnPropertyChanged(New PropertyChangedEventArgs("Sexe"))
        OnPropertyChanged(New PropertyChangedEventArgs("SalaireHoraire"))
    End Sub


    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "emplois"
        End Get
    End Property

    ''' <summary>
    ''' Resets the editable fields to empty values.
    ''' </summary>
    Protected Overrides Sub AmorcerProprietes()
        _nomEmploi = Nothing
        _nomTitulaire = Nothing
        _salaireHoraire = Nothing
        _sexe = Enums.Sexe.SexeValeur.NonDefini
    End Sub

    ''' <summary>
    ''' Writes the edited values into the selected row, or into a fresh detached row when nothing is
    ''' selected, then saves it through the model.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        Dim drEmplois = EmploisSelectionne
        If drEmplois Is Nothing Then
            drEmplois = New Data.Entites.EmploisDataSet.EmploisDataTable().NewEmploisRow()
        End If

        drEmplois.empl_titulaire = NomTitulaire
        drEmplois.Sous_dossierID = MainContext.SousDossierID
        drEmplois.empl_titre = NomEmploi
        ' Only Masculin and Feminin are mapped to "M" and "F"; any other value leaves empl_sexe as
        ' it was on the row.
        If Sexe = Enums.Sexe.SexeValeur.Masculin Then drEmplois.empl_sexe = "M"
        If Sexe = Enums.Sexe.SexeValeur.Feminin Then drEmplois.empl_sexe = "F"
        drEmplois.empl_taux_horaire = SalaireHoraire


        Dim modeleEmplois As New Model.Emplois(MainContext.DossiersID)

        ' A non-negative id is saved as an update; any other id is inserted, and the id read back
        ' from the row after the insert is stored directly in the backing field, without a
        ' reselect.
        If drEmplois.empl_id >= 0 Then 'Update
            modeleEmplois.Update(drEmplois)
        Else
            modeleEmplois.Insert(drEmplois)
            _iDemploisSelectionne = drEmplois.empl_id
        End If
        ' Clearing the cached table makes the next read of Emplois reload from the model. Setting
        ' the id to 0 goes through the setter, so if the id differs it reruns AssignerProprietes.
        Emplois = Nothing
        IDemploisSelectionne = 0
        Return True
    End Function

    ''' <summary>
    ''' Deletes the selected job (dbo.DeleteEmplois), then reloads the list and clears the selection.
    ''' </summary>
    Protected Overrides Function SupprimerElement() As Boolean
        If EmploisSelectionne Is Nothing Then Return False

        Dim modeleEmplois As New Model.Emplois(MainContext.DossiersID)
        modeleEmplois.Delete(EmploisSelectionne.empl_id)
        Emplois = Nothing
        IDemploisSelectionne = 0
        Return True
    End Function

    ''' <summary>
    ''' These names match the cases handled by Validation and the notifications raised in
    ''' AssignerProprietesSpecifique.
    ''' </summary>
    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Dim liste As New List(Of String)
            liste.Add("NomEmploi")
            liste.Add("NomTitulaire")
            liste.Add("Sexe")
            liste.Add("SalaireHoraire")
            Return liste
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing when the column is valid, or the domain message otherwise. NomTitulaire has
    ''' no rule, so it is optional.
    ''' </summary>
    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Dim msg As String = Nothing
            Select Case columnName
                Case "NomEmploi"
                    If String.IsNullOrEmpty(NomEmploi) Then msg = GetDomaineValeurMessage("OUV-000003")
                Case "NomTitulaire"
                Case "Sexe"
                    If String.IsNullOrEmpty(Enums.Sexe.SexeToString(Sexe)) Then msg = GetDomaineValeurMessage("OUV-000004")
                Case "SalaireHoraire"
                    ' A rate of 0 fails, while 0.01 passes.
                    If SalaireHoraire <= 0 Then msg = GetDomaineValeurMessage("OUV-000005")

            End Select
            Return msg
        End Get
    End Property

#End Region
#Region "Variables"
    Private _nomEmploi As String
    Private _nomTitulaire As String
    Private _sexe As Enums.Sexe.SexeValeur
    Private _salaireHoraire As Decimal
    Private _iDemploisSelectionne As Integer
    Private _emplois As Data.Entites.EmploisDataSet.EmploisDataTable
    Private _emploiNum As Integer
#End Region

#Region "Propriétés"
    Public Property NomEmploi As String
        Get
            Return _nomEmploi
        End Get
        Set(value As String)
            If _nomEmploi <> value Then
                _nomEmploi = value
                OnPropertyChanged(New PropertyChangedEventArgs("NomEmploi"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Filled only by AssignerProprietesSpecifique and raises no notification of its own.
    ''' </summary>
    Public ReadOnly Property EmploiNum As Integer
        Get
            Return _emploiNum
        End Get
    End Property

    Public Property NomTitulaire As String
        Get
            Return _nomTitulaire
        End Get
        Set(value As String)
            If _nomTitulaire <> value Then
                _nomTitulaire = value
                OnPropertyChanged(New PropertyChangedEventArgs("NomTitulaire"))
            End If
        End Set
    End Property

    Public Property Sexe As Enums.Sexe.SexeValeur
        Get
            Return _sexe
        End Get
        Set(value As Enums.Sexe.SexeValeur)
            If _sexe <> value Then
                _sexe = value
                OnPropertyChanged(New PropertyChangedEventArgs("Sexe"))
            End If
        End Set
    End Property

    Public Property SalaireHoraire As Decimal
        Get
            Return _salaireHoraire
        End Get
        Set(value As Decimal)
            If _salaireHoraire <> value Then
                _salaireHoraire = value
                OnPropertyChanged(New PropertyChangedEventArgs("SalaireHoraire"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Changing the id is what triggers reloading the edit fields. Assigning the same id does
    ''' nothing.
    ''' </summary>
    Public Property IDemploisSelectionne As Integer
        Get
            Return _iDemploisSelectionne
        End Get
        Set(value As Integer)
            If _iDemploisSelectionne <> value Then
                _iDemploisSelectionne = value
                AssignerProprietes()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Lazily loaded on the first read, filtered on the current sub-folder id. Setting it to
    ''' Nothing raises the change notification, and the next read queries the model again.
    ''' </summary>
    Public Property Emplois As Data.Entites.EmploisDataSet.EmploisDataTable
        Get
            If _emplois Is Nothing Then
                Dim modeleOperateur As New Model.Emplois(MainContext.DossiersID)
                _emplois = modeleOperateur.GetData(New Data.Entites.EmploisCritere() With {.Sous_dossierID = MainContext.SousDossierID})
            End If
            Return _emplois
        End Get
        Set(value As Data.Entites.EmploisDataSet.EmploisDataTable)
            If _emplois IsNot value Then
                _emplois = value
                OnPropertyChanged(New PropertyChangedEventArgs("Emplois"))
            End If
        End Set
    End Property

    ''' <summary>
    ''' Looked up from the table on every read by matching empl_id. It returns Nothing when no row
    ''' has the current id, such as after the reset to 0.
    ''' </summary>
    Public Property EmploisSelectionne As Data.Entites.EmploisDataSet.EmploisRow
        Get
            If Emplois IsNot Nothing Then
                Return (From e In Emplois
                        Where e.empl_id = IDemploisSelectionne
                        Select e).FirstOrDefault
            End If
            Return Nothing
        End Get
        Set(value As Data.Entites.EmploisDataSet.EmploisRow)
            ' A null row maps to id 0, which clears the selection.
            If value IsNot Nothing Then
                If IDemploisSelectionne <> value.empl_id Then IDemploisSelectionne = value.empl_id
            Else
                IDemploisSelectionne = 0
            End If
        End Set
    End Property

#End Region

#Region "Subs"

    Protected Overrides Sub EtapeIDChanged()

    End Sub

    Protected Overrides Sub InitierClasse()
        _iDemploisSelectionne = 0
    End Sub

    ''' <summary>
    ''' The company-folder rule is checked first and its failure is returned as is. The page-access
    ''' rule is evaluated only when that first check returns Nothing.
    ''' </summary>
    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Dim e As PropertyExceptionArgs
        e = RMU_01_ValiderDossierEntreprise()
        If e IsNot Nothing Then Return e
        Return RMU_00_ValiderAccesPage()
    End Function

#End Region

End Class
