Imports System.ComponentModel
Imports LORVODOR.Data.Entites
Imports LORVODOR.Model
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext

''' <summary>
''' Weighting step: the weight and its justification for each of the ten evaluation sub-factors of
''' the current sub-file, shown by factor. Every weight must be entered and they must add up to 100.
''' </summary>
Public Class PonderationViewModel
    Inherits ViewModelBase

    Private WithEvents _ponderations As V_ponderation_JustificationDataSet.V_ponderation_JustificationDataTable

    Public Sub New(ByVal mainContext As MainWindowDataContext)
        MyBase.New(mainContext)
    End Sub

#Region "Propriétés"

    ''' <summary>
    ''' One row per sub-factor (dbo.GetV_ponderation_Justification), in criter_just_ID order, edited in
    ''' place. The added column valeur_facteur holds the sum of the weights of the row's factor.
    ''' </summary>
    Public ReadOnly Property SousFacteurs As DataView
        Get
            If _ponderations Is Nothing Then
                _ponderations = New V_ponderation_Justification(MainContext.DossiersID).GetData(New V_ponderation_JustificationCritere With {.Sous_dossier_ID = MainContext.SousDossierID})
                _ponderations.Columns.Add("valeur_facteur", GetType(Integer))
                CalculerValeursFacteurs()
            End If
            Return _ponderations.DefaultView
        End Get
    End Property

    ''' <summary>
    ''' Sum of the weights entered; 100 once the weighting is complete.
    ''' </summary>
    Public ReadOnly Property TotalPonderation As Integer
        Get
            Return SousFacteurs.Table.AsEnumerable().Where(Function(r) Not r.IsNull("Ponderation_valeur")).Sum(Function(r) CInt(r("Ponderation_valeur")))
        End Get
    End Property

    ''' <summary>
    ''' Title of the factor whose rows the page keeps selected.
    ''' </summary>
    Public Property FacteurSelectionne As String

    Public Overrides ReadOnly Property EstEtapeSuivanteDisponible As Boolean
        Get
            Return MyBase.EstEtapeSuivanteDisponible AndAlso String.IsNullOrEmpty(Validation("SousFacteurs"))
        End Get
    End Property

#End Region

#Region "Méthodes"

    ''' <summary>
    ''' Returns the first sub-factor without a weight, or the first one, and makes its factor the
    ''' selected factor.
    ''' </summary>
    Public Function SelectionnerSousFacteur() As DataRowView
        Dim selection As DataRowView = SousFacteurs.Cast(Of DataRowView).FirstOrDefault(Function(r) r.Row.IsNull("Ponderation_valeur"))
        If selection Is Nothing AndAlso SousFacteurs.Count > 0 Then
            selection = SousFacteurs(0)
        End If
        If selection IsNot Nothing Then
            FacteurSelectionne = CStr(selection("criter_titre_facteur"))
        End If
        Return selection
    End Function

    Private Sub CalculerValeursFacteurs()
        For Each ligne As DataRow In _ponderations.Rows
            Dim facteur As String = CStr(ligne("criter_titre_facteur"))
            ligne("valeur_facteur") = _ponderations.AsEnumerable().Where(Function(r) CStr(r("criter_titre_facteur")) = facteur AndAlso Not r.IsNull("Ponderation_valeur")).Sum(Function(r) CInt(r("Ponderation_valeur")))
        Next
    End Sub

    ''' <summary>
    ''' An edit in the grid marks the page changed; a new weight also refreshes the factor sums and
    ''' the total.
    ''' </summary>
    Private Sub _ponderations_ColumnChanged(sender As Object, e As DataColumnChangeEventArgs) Handles _ponderations.ColumnChanged
        Select Case e.Column.ColumnName
            Case "Ponderation_valeur"
                CalculerValeursFacteurs()
                OnPropertyChanged(New PropertyChangedEventArgs("TotalPonderation"))
            Case "Ponderation_just_texte"
                SetEstEtatChange(True)
        End Select
    End Sub

#End Region

#Region "ViewModelBase"

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "ponderation"
        End Get
    End Property

    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Return New List(Of String) From {"SousFacteurs"}
        End Get
    End Property

    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            If columnName = "SousFacteurs" Then
                If SousFacteurs.Table.AsEnumerable().Any(Function(r) r.IsNull("Ponderation_valeur")) Then
                    Return GetDomaineValeurMessage("PON-000001")
                ElseIf TotalPonderation <> 100 Then
                    Return GetDomaineValeurMessage("PON-000002")
                End If
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Drops the rows read, so the next read (after a step change or Annuler) comes from the database.
    ''' </summary>
    Protected Overrides Sub AmorcerProprietes()
        _ponderations = Nothing
    End Sub

    Protected Overrides Sub AssignerProprietesSpecifique()
        OnPropertyChanged(New PropertyChangedEventArgs("SousFacteurs"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalPonderation"))
    End Sub

    Protected Overrides Sub EtapeIDChanged()
    End Sub

    Protected Overrides Sub InitierClasse()
    End Sub

    ''' <summary>
    ''' Writes each sub-factor's weight and justification for the sub-file: an update where a row is
    ''' already stored (dbo.UpdatePonderation_Justification), otherwise an insert
    ''' (dbo.AddPonderation_Justification). The rows are then read again.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        Dim modele As New Ponderation_Justification(MainContext.DossiersID)
        Dim existantes As List(Of Integer) = modele.GetData(New Ponderation_JustificationCritere With {.Sous_dossier_ID = MainContext.SousDossierID}).Select(Function(p) p.criter_just_ID).ToList()
        Dim table As New Ponderation_JustificationDataSet.Ponderation_JustificationDataTable

        For Each sousFacteur As DataRow In _ponderations.Rows
            Dim ligne As Ponderation_JustificationDataSet.Ponderation_JustificationRow = table.NewPonderation_JustificationRow()
            ligne.criter_just_ID = CInt(sousFacteur("criter_just_ID"))
            ligne.sous_dossier_ID = MainContext.SousDossierID
            ligne.Ponderation_valeur = CInt(sousFacteur("Ponderation_valeur"))
            If sousFacteur.IsNull("Ponderation_just_texte") Then
                ligne.SetPonderation_just_texteNull()
            Else
                ligne.Ponderation_just_texte = CStr(sousFacteur("Ponderation_just_texte"))
            End If

            If existantes.Contains(ligne.criter_just_ID) Then
                modele.Update(ligne)
            Else
                modele.Insert(ligne)
            End If
        Next

        _ponderations = Nothing
        AssignerProprietesSpecifique()
        Return True
    End Function

    Protected Overrides Function SupprimerElement() As Boolean
        Return False
    End Function

    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Dim resultat As PropertyExceptionArgs = RMU_12_ValiderNiveauxFormationCategorie(args)
        If resultat IsNot Nothing Then Return resultat
        Return RMU_00_ValiderAccesPage()
    End Function

#End Region

End Class
