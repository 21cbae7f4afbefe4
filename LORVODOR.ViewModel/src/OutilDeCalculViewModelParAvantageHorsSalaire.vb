Imports GrapeCity.ActiveReports
Imports LORVODOR.Model
Imports LORVODOR.Model.Base
Imports LORVODOR.Data.Entites
Imports LORVODOR.Utilitaires
Imports System.Linq
Imports System.Text
Imports LORVODOR.Data
Imports LORVODOR.ViewModel.Base
Imports System.ComponentModel
Imports LORVODOR.ViewModel.OutilDeCalculViewModel
Imports System.Collections.ObjectModel

Partial Public Class OutilDeCalculViewModel
    Inherits ViewModelBase


#Region "Autre Avantage Hors Salaire"


#Region "Données"


    ''' <summary>
    ''' WithEvents ties ColumnChanged to whichever table is assigned here. Assigning a new table
    ''' unhooks the old one and hooks the new one.
    ''' </summary>
    Private WithEvents _avantagesValPecuniairesHSUserControl As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable

    ''' <summary>
    ''' collection des valeurs pecuniaires des avantages hors salaire de l'employe (AutresAvantageHorsSalaireUserControl)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AvantagesValPecuniairesHSUserControl() As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable
        Get
            If _avantagesValPecuniairesHSUserControl Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing Then
                _avantagesValPecuniairesHSUserControl = ChargerAvantagesValPecuniairesUserControl(Enums.TypeAvantage.TypeAvantageValeur.AutresAvantagesHorsSalaire, Nothing)
            End If
            Return _avantagesValPecuniairesHSUserControl
        End Get
        Set(ByVal value As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable)
            ' The getter returns this field, and the view-model works through it. Replacing the
            ' table also replaces what ValidationAutresAvantagesHorsSalaire and
            ' IsTousAvantageHSAutreAssignee read.
            _avantagesValPecuniairesHSUserControl = value
            OnPropertyChanged(New PropertyChangedEventArgs("AvantagesValPecuniairesHSUserControl"))
        End Set
    End Property

    Private _avantageValPecuniaireHSSelectionne As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgRow

    Public Property AvantageValPecuniaireHSSelectionne() As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgRow
        Get
            Return _avantageValPecuniaireHSSelectionne
        End Get
        Set(ByVal value As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgRow)
            ' The selection is stored and notified before SetEstEtatChange(False) runs, so
            ' listeners see the new row first.
            _avantageValPecuniaireHSSelectionne = value
            OnPropertyChanged(New PropertyChangedEventArgs("AvantageValPecuniaireHSSelectionne"))
            SetEstEtatChange(False)
        End Set
    End Property


#End Region


#Region "Méthodes"
    ''' <summary>
    ''' Ajouter une ligne dans la grille des avantages hors salaire
    ''' du groupe de l'employé à partir d'un nouveau row du datable
    ''' </summary>
    Public Sub AjouterAutresAvantagesHorsSalaire()

        ' Both notifications are raised so the grid and IsTousAvantageHSAutreAssignee are both
        ' read again after the row is added.
        AjouterAutresAvantagesHorsSalaire(_avantagesValPecuniairesHSUserControl)

        OnPropertyChanged(New PropertyChangedEventArgs("AvantagesValPecuniairesHSUserControl"))
        ' AjouterAutresAvantagesHorsSalaire() est invoqué à partir de la vue via un binding Command="{Binding AjouterAutresAvantagesHorsSalaireCommand}"
        ' donc pas besoin de lever la notification "EstEtatChange" car ça est déjà fait par le modèle de présentation 
        ' via l'appel de la méthode SetEstEtatChange(True) durant l'exécution

        OnPropertyChanged(New PropertyChangedEventArgs("IsTousAvantageHSAutreAssignee"))

    End Sub

    ''' <summary>
    ''' Ajouter une ligne dans la grille des avantages hors salaire du groupe de l'employé
    ''' </summary>
    Private Sub AjouterAutresAvantagesHorsSalaire(ByRef avpDT As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable)
        ' GroupAvantageSelectionne must not be Nothing here, or reading its id throws a
        ' NullReferenceException. The new row always gets the selected group's id.
        Dim newAvantHSRow As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow
        newAvantHSRow = avpDT.NewV_avantage_val_pecuniaireRow
        newAvantHSRow.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id

        ' Sorting by Sous_type_avntg_id and taking the last row gives the highest id. For example,
        ' existing ids 35, 36 and 40 give 41 for the new row.
        Dim LastAvantHS As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow
        'Récupérer le dernier assigné
        LastAvantHS = avpDT.Where(Function(avp) avp.RowState <> System.Data.DataRowState.Deleted).OrderBy(Function(avp) avp.Sous_type_avntg_id).LastOrDefault()

        If LastAvantHS IsNot Nothing Then
            newAvantHSRow.Sous_type_avntg_id = LastAvantHS.Sous_type_avntg_id + 1
        Else
            ' An empty table always starts numbering at 35.
            newAvantHSRow.Sous_type_avntg_id = Enums.SousTypeAvantage.SousTypeAvantageValeur.HSAutre01
        End If
        ' Every row added here is flagged as an other benefit, with a zero value, an empty
        ' description and type 0. In that state it raises no validation message until it is filled
        ' in.
        newAvantHSRow.IsAutreAvantage = 1
        newAvantHSRow.avp_valeur = Decimal.Zero
        newAvantHSRow.Type_avantage_id = 0
        newAvantHSRow.Sous_type_avntg_desc = String.Empty
        newAvantHSRow.Type_avntg_type_donne = 0
        avpDT.AddV_avantage_val_pecuniaireRow(newAvantHSRow)
    End Sub
    ''' <summary>
    ''' Indique si tous autres avantage hors salaire est déjà assignée à une autre groupe de l'employé
    ''' </summary>
    ''' <remarks></remarks>
    Public ReadOnly Property IsTousAvantageHSAutreAssignee() As Boolean
        Get
            ' This stays False when no table has been assigned yet. Otherwise it is True only when
            ' no row has a null Groupe_avantage_id. Rows added above always carry an id, so adding
            ' a row never turns this False.
            Dim TousAutresAvantageHSAutreAssignee As Boolean = False
            If _avantagesValPecuniairesHSUserControl IsNot Nothing Then
                TousAutresAvantageHSAutreAssignee = _avantagesValPecuniairesHSUserControl.Where(Function(avp) avp.IsGroupe_avantage_idNull()).FirstOrDefault Is Nothing
            End If

            Return TousAutresAvantageHSAutreAssignee
        End Get
    End Property
#End Region
#End Region


#Region "_avantagesValPecuniairesHSUserControl Events"
    ''' <summary>
    ''' Méthode évènementielle, invoquée suite à la modification d'une cellule d'une ligne
    ''' de la collection de valeurs pecuniaire des autres avantages hors salaire de l'employé 
    ''' (AutresAvantageHorsSalaireUserControl) incluant le group de l'employé en cours seulement.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub _avantagesValPecuniairesHSUserControl_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles _avantagesValPecuniairesHSUserControl.ColumnChanged
        ' The changed column's name is raised as the property name, so a binding or validation
        ' keyed on that name is refreshed on every cell edit.
        OnPropertyChanged(New PropertyChangedEventArgs(e.Column.ColumnName))
    End Sub
#End Region

#Region "Validation"

    ''' <summary>
    ''' Validation des propriétés
    ''' </summary>
    ''' <param name="columnName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Function ValidationAutresAvantagesHorsSalaire(ByVal columnName As String) As String
        Dim result As String = Nothing
        Dim valeurMessages As New StringBuilder

        Select Case columnName
            Case "AvantagesValPecuniairesHSUserControl"
                ' Each row is checked on its own, so several rows can repeat the same message. A
                ' row with no description, no type and a zero value produces nothing.
                For Each AvantHSRow As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow In _avantagesValPecuniairesHSUserControl

                    ' A non-zero value needs a description.
                    If AvantHSRow.IsAvp_descNull OrElse AvantHSRow.Avp_desc = String.Empty Then
                        If AvantHSRow.avp_valeur <> Decimal.Zero Then
                            valeurMessages.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000019"), Environment.NewLine)
                        End If

                    End If

                    ' A non-zero value needs a data type other than 0.
                    If AvantHSRow.Isavp_typeDonneesNull OrElse AvantHSRow.avp_typeDonnees = 0 Then
                        If AvantHSRow.avp_valeur <> Decimal.Zero Then
                            valeurMessages.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000020"), Environment.NewLine)
                        End If

                    End If

                    ' Once a row has both a description and a type, its value must not be zero.
                    If Not AvantHSRow.IsAvp_descNull AndAlso AvantHSRow.Avp_desc <> String.Empty AndAlso Not AvantHSRow.Isavp_typeDonneesNull AndAlso AvantHSRow.avp_typeDonnees <> 0 Then
                        If AvantHSRow.avp_valeur = Decimal.Zero Then
                            valeurMessages.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000021"), Environment.NewLine)
                        End If
                    End If

                Next
        End Select

        ' Every message starts with "- " and ends with a newline. Only the first prefix is cut,
        ' for example "- A\n- B\n" becomes "A\n- B\n". With no message, Nothing is returned.
        If valeurMessages.Length > 0 Then
            ' Supprimer le supplément : "- " au début
            result = valeurMessages.ToString.Substring(2)
        End If

        Return result
    End Function
#End Region


End Class
