' Deletes and validates the flexible-pay entries (commissions, tips, piece-rate, bonuses, other)
' and the retirement cash-value entries of the selected benefit group, and computes the period and
' annual totals shown for the first three kinds. Each kind keeps its rows in a cached view table.
' After each delete or save, the matching cached field is set to Nothing and a property-change
' event is raised, so the next read of the property reloads from the database. ColumnChanged
' handlers on the cached tables raise change events for the total properties, whose getters
' recompute from the rows on every read. Validation runs only for the first sub-type flag that is
' true and returns one string with one line per problem.
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports System.Data.SqlClient
Imports GrapeCity.ActiveReports.Export.Pdf.Page
Imports GrapeCity.ActiveReports
Imports System.Text
Imports LORVODOR.ViewModel.Enums


Partial Public Class OutilDeCalculViewModel
    Inherits LORVODOR.ViewModel.Base.ViewModelBase

#Region "RemunerationFlexible Propriétés privées et méthodes"
    ''' <summary>
    ''' Assigning Nothing to an Integer gives 0, so these counters start at zero rather than at an
    ''' absent value.
    ''' </summary>
    Private _nbrPeriodesCommissions As Integer = Nothing
    Private _nbrPeriodesPourboires As Integer = Nothing
    Private _nbrPeriodesALaPiece As Integer = Nothing

    ''' <summary>
    ''' When a benefit group is passed, every one of the five kinds is cleared; without it, only the
    ''' kind whose sub-type flag is set is cleared. The model objects are always built from
    ''' GroupAvantageSelectionne, not from the parameter.
    ''' </summary>
    Private Sub SupprimerRemunerationFlexible(Optional groupeAvantage As Groupe_avantageDataSet.Groupe_avantageRow = Nothing)
        ' The kind is skipped when its cached table is Nothing, even if its flag is set.
        If groupeAvantage IsNot Nothing OrElse IsSousTypeAvantageRFCommissionsSelectionne Then
            If RemunFlexPeriodeCommissions IsNot Nothing Then
                Dim remunerationFlexiblePeriodeModel As New LORVODOR.Model.Remun_flex_periode(MainContext.DossiersID,
                                                                                GroupAvantageSelectionne.Groupe_avantage_id,
                                                                                MainContext.SousDossierID)
                Dim remunerationFlexibleModel As New LORVODOR.Model.Remuneration_flexible(MainContext.DossiersID,
                                                                                   GroupAvantageSelectionne.Groupe_avantage_id,
                                                                                   MainContext.SousDossierID)
                'On supprimer d'abord à partir de remun_flex_periode
                For Each remunFlexPeriodeRow As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodeCommissions
                    ' Each view row carries both the period id and the flexible-entry id, so one
                    ' table feeds both loops; period records are removed before their flexible
                    ' entries.
                    remunerationFlexiblePeriodeModel.Delete(remunFlexPeriodeRow.Remun_flex_periode_int)
                Next
                'On supprime ensuite à partir remun_flexible
                For Each remunFlexPeriodeRow As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodeCommissions
                    remunerationFlexibleModel.Delete(remunFlexPeriodeRow.Remun_flex_id)
                Next
                ' Resets this kind's cached properties and then notifies the bindings, so the
                ' now-empty rows reload on the next read.
                AmorcerProprietesCommissions()
                AssignerProprietesCommissions()
            End If
        End If

        ' Same two-step delete as for commissions, applied to the tips table.
        If groupeAvantage IsNot Nothing OrElse IsSousTypeAvantageRFPourboiresSelectionne Then
            If RemunFlexPeriodePourboires IsNot Nothing Then
                Dim remunerationFlexiblePeriodeModel As New LORVODOR.Model.Remun_flex_periode(MainContext.DossiersID,
                                                                                GroupAvantageSelectionne.Groupe_avantage_id,
                                                                                MainContext.SousDossierID)
                Dim remunerationFlexibleModel As New LORVODOR.Model.Remuneration_flexible(MainContext.DossiersID,
                                                                                   GroupAvantageSelectionne.Groupe_avantage_id,
                                                                                   MainContext.SousDossierID)
                'On supprimer d'abord à partir de remun_flex_periode
                For Each remunFlexPeriodeRow As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodePourboires
                    remunerationFlexiblePeriodeModel.Delete(remunFlexPeriodeRow.Remun_flex_periode_int)
                Next
                'On supprime ensuite à partir remun_flexible
                For Each remunFlexPeriodeRow As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodePourboires
                    remunerationFlexibleModel.Delete(remunFlexPeriodeRow.Remun_flex_id)
                Next
                AmorcerProprietesPourboires()
                AssignerProprietesPourboires()
            End If
        End If

        ' Same two-step delete, applied to the piece-rate table.
        If groupeAvantage IsNot Nothing OrElse IsSousTypeAvantageRFALaPieceSelectionne Then
            If RemunFlexPeriodeALaPiece IsNot Nothing Then
                Dim remunerationFlexiblePeriodeModel As New LORVODOR.Model.Remun_flex_periode(MainContext.DossiersID,
                                                                                GroupAvantageSelectionne.Groupe_avantage_id,
                                                                                MainContext.SousDossierID)
                Dim remunerationFlexibleModel As New LORVODOR.Model.Remuneration_flexible(MainContext.DossiersID,
                                                                                   GroupAvantageSelectionne.Groupe_avantage_id,
                                                                                   MainContext.SousDossierID)
                'On supprimer d'abord à partir de remun_flex_periode
                For Each remunFlexPeriodeRow As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodeALaPiece
                    remunerationFlexiblePeriodeModel.Delete(remunFlexPeriodeRow.Remun_flex_periode_int)
                Next
                'On supprime ensuite à partir remun_flexible
                For Each remunFlexPeriodeRow As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodeALaPiece
                    remunerationFlexibleModel.Delete(remunFlexPeriodeRow.Remun_flex_id)
                Next
                AmorcerProprietesALaPiece()
                AssignerProprietesALaPiece()
            End If
        End If

        ' Same two-step delete, applied to the bonus table.
        If groupeAvantage IsNot Nothing OrElse IsSousTypeAvantageRFBonisSelectionne Then
            If RemunFlexPeriodeBonis IsNot Nothing Then
                Dim remunerationFlexiblePeriodeModel As New LORVODOR.Model.Remun_flex_periode(MainContext.DossiersID,
                                                                                GroupAvantageSelectionne.Groupe_avantage_id,
                                                                                MainContext.SousDossierID)
                Dim remunerationFlexibleModel As New LORVODOR.Model.Remuneration_flexible(MainContext.DossiersID,
                                                                                   GroupAvantageSelectionne.Groupe_avantage_id,
                                                                                   MainContext.SousDossierID)
                'On supprimer d'abord à partir de remun_flex_periode
                For Each remunFlexPeriodeRow As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodeBonis
                    remunerationFlexiblePeriodeModel.Delete(remunFlexPeriodeRow.Remun_flex_periode_int)
                Next
                'On supprime ensuite à partir remun_flexible
                For Each remunFlexPeriodeRow As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodeBonis
                    remunerationFlexibleModel.Delete(remunFlexPeriodeRow.Remun_flex_id)
                Next
                AmorcerProprietesBonis()
                AssignerProprietesBonis()
            End If
        End If

        ' Unlike the other kinds, "other" does not always delete every row.
        If groupeAvantage IsNot Nothing OrElse IsSousTypeAvantageRFAutreSelectionne Then
            If RemunFlexPeriodeAutre IsNot Nothing Then
                Dim remunerationFlexiblePeriodeModel As New LORVODOR.Model.Remun_flex_periode(MainContext.DossiersID,
                                                                                GroupAvantageSelectionne.Groupe_avantage_id,
                                                                                MainContext.SousDossierID)
                Dim remunerationFlexibleModel As New LORVODOR.Model.Remuneration_flexible(MainContext.DossiersID,
                                                                                   GroupAvantageSelectionne.Groupe_avantage_id,
                                                                                   MainContext.SousDossierID)
                ' With a group, every row is deleted as for the other kinds.
                If groupeAvantage IsNot Nothing Then
                    'On supprimer d'abord à partir de remun_flex_periode
                    For Each remunFlexPeriodeRow As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodeAutre
                        remunerationFlexiblePeriodeModel.Delete(remunFlexPeriodeRow.Remun_flex_periode_int)
                    Next
                    'On supprime ensuite à partir remun_flexible
                    For Each remunFlexPeriodeRow As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodeAutre
                        remunerationFlexibleModel.Delete(remunFlexPeriodeRow.Remun_flex_id)
                    Next
                Else
                    'On supprimer d'abord à partir de remun_flex_periode
                    Dim v_remunFlexPeriodeRow = (From rfpRow As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodeAutre
                                                 Where rfpRow.Remun_flex_periode_int <> Nothing Select rfpRow).FirstOrDefault()
                    If v_remunFlexPeriodeRow IsNot Nothing Then
                        ' The period record is fetched again by its flexible-entry id, and only
                        ' the first match is deleted.
                        Dim remunFlexPeriode = remunerationFlexiblePeriodeModel.GetData(New LORVODOR.Data.Entites.Remun_flex_periodeCritere With {.Remun_flex_id = v_remunFlexPeriodeRow.Remun_flex_id}).FirstOrDefault()
                        If remunFlexPeriode IsNot Nothing Then remunerationFlexiblePeriodeModel.Delete(remunFlexPeriode.Remun_flex_periode_int)
                        'On supprime ensuite à partir remun_flexible
                        remunerationFlexibleModel.Delete(v_remunFlexPeriodeRow.Remun_flex_id)
                    End If
                End If

                AmorcerProprietesAutre()
                AssignerProprietesAutre()
            End If
        End If

        ' Drops the cached list of all flexible entries so the RemunerationsFlexibles getter
        ' reloads it after the change event.
        _remunerationsFlexibles = Nothing
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("RemunerationsFlexibles"))
    End Sub

    ''' <summary>
    ''' Returns Nothing when no rule fails; otherwise it returns one "- message" line for each
    ''' failure. Select Case True runs only the first branch whose flag is true, so only one kind is
    ''' checked per call.
    ''' </summary>
    Protected Function ValidationRemunerationFlexible(columnName As String) As String
        Dim sError As String = Nothing
        Dim message As New StringBuilder
        Select Case True
            Case IsSousTypeAvantageRFCommissionsSelectionne
                Select Case columnName
                    Case "RemunNbrPeriodCommissions"
                        ' A period count that is Nothing or 0 is reported with the same message
                        ' used for a zero amount.
                        If RemunNbrPeriodCommissions Is Nothing OrElse RemunNbrPeriodCommissions = 0 Then message.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000018"), Environment.NewLine)
                    Case "RemunFlexPeriodeCommissions"
                        For Each remunFlex As LORVODOR.Data.Entites.V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodeCommissions
                            ' Each row with a zero amount adds its own line, so three empty
                            ' periods give three identical lines.
                            If remunFlex.remun_mnt_period = 0 Then message.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000018"), Environment.NewLine)
                        Next
                End Select

            Case IsSousTypeAvantageRFPourboiresSelectionne
                Select Case columnName
                    Case "RemunNbrPeriodPourboires"
                        If RemunNbrPeriodPourboires Is Nothing OrElse RemunNbrPeriodPourboires = 0 Then message.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000018"), Environment.NewLine)
                    Case "RemunFlexPeriodePourboires"
                        For Each remunFlex As LORVODOR.Data.Entites.V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodePourboires
                            If remunFlex.remun_mnt_period = 0 Then message.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000018"), Environment.NewLine)
                        Next
                End Select

            Case IsSousTypeAvantageRFALaPieceSelectionne
                Select Case columnName
                    Case "RemunNbrPeriodALaPiece"
                        If RemunNbrPeriodALaPiece Is Nothing OrElse RemunNbrPeriodALaPiece = 0 Then message.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000018"), Environment.NewLine)
                    Case "RemunFlexPeriodeALaPiece"
                        For Each remunFlex As LORVODOR.Data.Entites.V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodeALaPiece
                            If remunFlex.remun_mnt_period = 0 Then message.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000018"), Environment.NewLine)
                        Next
                End Select

            Case IsSousTypeAvantageRFBonisSelectionne
                Select Case columnName
                    Case "RemunFlexPeriodeBonis"
                        For Each remunFlex As LORVODOR.Data.Entites.V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodeBonis
                            ' For bonuses the two checks are independent: a row with no data type
                            ' and a zero amount adds both message 020 and message 021.
                            If remunFlex.remun_typeDonnees = 0 Then message.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000020"), Environment.NewLine)
                            If remunFlex.remun_mnt_period = 0 Then message.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000021"), Environment.NewLine)
                        Next
                End Select

            Case IsSousTypeAvantageRFAutreSelectionne
                Select Case columnName
                    Case "RemunFlexPeriodeAutre"
                        For Each remunFlex As LORVODOR.Data.Entites.V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In RemunFlexPeriodeAutre
                            ' For "other", a row that is fully empty (no description, data type 0,
                            ' amount 0) passes; a row is reported only when it is partly filled.
                            If remunFlex.IsRemun_descNull OrElse remunFlex.Remun_desc = String.Empty Then
                                ' A missing description is reported only when the row has a
                                ' non-zero amount.
                                If Not remunFlex.remun_mnt_period = 0 Then
                                    message.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000019"), Environment.NewLine)
                                End If
                            End If
                            If remunFlex.remun_typeDonnees = 0 Then
                                ' A missing data type is also reported only when the row has a
                                ' non-zero amount.
                                If Not remunFlex.remun_mnt_period = 0 Then
                                    message.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000020"), Environment.NewLine)
                                End If
                            End If
                            If remunFlex.remun_mnt_period = 0 Then
                                ' A zero amount is reported only when both the description and the
                                ' data type are filled. Example: description "Prime", type 2,
                                ' amount 0 gives message 021 alone.
                                If Not remunFlex.IsRemun_descNull AndAlso Not remunFlex.Remun_desc = String.Empty AndAlso Not remunFlex.remun_typeDonnees = 0 Then
                                    message.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000021"), Environment.NewLine)
                                End If
                            End If
                        Next
                End Select

        End Select

        ' Substring(2) removes the "- " in front of the first line only. Example: two failures
        ' build "- A" + newline + "- B" + newline, which becomes "A" + newline + "- B" + newline.
        If message.Length > 0 Then sError = message.ToString().Substring(2)
        Return sError
    End Function
#End Region

#Region "RemunerationFlexible: Commissions Calculs"
    ''' <summary>
    ''' Recomputed from the rows on every read; the ColumnChanged handler below raises the event
    ''' that makes bindings read it again.
    ''' </summary>
    Public ReadOnly Property TotalPeriodeCommissions As Decimal
        Get
            Return CalculerTotalPeriode(_remunFlexPeriodeCommissions)
        End Get
    End Property

    ''' <summary>
    ''' Depends on the selected period type, so it returns 0 until a type is chosen.
    ''' </summary>
    Public ReadOnly Property TotalAnnuelCommissions As Decimal
        Get
            Return CalculerTotalAnnuel(TotalPeriodeCommissions, TypesPeriodesCommissionsSelectionne, _remunFlexPeriodeCommissions)
        End Get
    End Property

    ''' <summary>
    ''' Any column edit raises events for both totals, because the annual total is derived from the
    ''' period total.
    ''' </summary>
    Private Sub _remunFlexPeriodeCommissions_ColumnChanged(sender As Object, e As DataColumnChangeEventArgs) Handles _remunFlexPeriodeCommissions.ColumnChanged
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TotalPeriodeCommissions"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TotalAnnuelCommissions"))
    End Sub

#End Region

#Region "RemunerationFlexible: Pourboires Calculs"
    Public ReadOnly Property TotalPeriodePourboires As Decimal
        Get
            Return CalculerTotalPeriode(_remunFlexPeriodePourboires)
        End Get
    End Property

    Public ReadOnly Property TotalAnnuelPourboires As Decimal
        Get
            Return CalculerTotalAnnuel(TotalPeriodePourboires, TypesPeriodesPourboiresSelectionne, _remunFlexPeriodePourboires)
        End Get
    End Property

    Private Sub _remunFlexPeriodePourboires_ColumnChanged(sender As Object, e As DataColumnChangeEventArgs) Handles _remunFlexPeriodePourboires.ColumnChanged
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TotalPeriodePourboires"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TotalAnnuelPourboires"))
    End Sub
#End Region

#Region "RemunerationFlexible: ALaPiece Calculs"
    Public ReadOnly Property TotalPeriodeALaPiece As Decimal
        Get
            Return CalculerTotalPeriode(_remunFlexPeriodeALaPiece)
        End Get
    End Property

    Public ReadOnly Property TotalAnnuelALaPiece As Decimal
        Get
            Return CalculerTotalAnnuel(TotalPeriodeALaPiece, TypesPeriodesALaPieceSelectionne, _remunFlexPeriodeALaPiece)
        End Get
    End Property

    Private Sub _remunFlexPeriodeALaPiece_ColumnChanged(sender As Object, e As DataColumnChangeEventArgs) Handles _remunFlexPeriodeALaPiece.ColumnChanged
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TotalPeriodeALaPiece"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("TotalAnnuelALaPiece"))
    End Sub
#End Region

#Region "RemunerationFlexible: Calculs"
    ''' <summary>
    ''' Sums remun_mnt_period over all rows; returns 0 when the table is Nothing or empty.
    ''' </summary>
    Private Function CalculerTotalPeriode(remunFlexPeriodeDataTable As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable) As Decimal
        Dim total As Decimal = 0
        If remunFlexPeriodeDataTable IsNot Nothing Then
            total = remunFlexPeriodeDataTable.Sum(Function(remunFlexRow As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow) remunFlexRow.remun_mnt_period)
        End If
        Return total
    End Function

    ''' <summary>
    ''' Returns the average of the non-zero periods multiplied by the number of periods per year
    ''' read from the period type. Example: amounts 100, 0 and 200 give a total of 300 over 2
    ''' periods, an average of 150, and with CommentaireInterne "12" a result of 1800.
    ''' </summary>
    Private Function CalculerTotalAnnuel(totalPeriode As Decimal,
                                         typePeriode As V_type_periode_renumDataSet.V_type_periode_renumRow,
                                         remunFlexPeriode As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable) As Decimal
        Dim total As Decimal = 0
        If remunFlexPeriode IsNot Nothing Then
            ' Zero-amount rows add nothing to the sum and are left out of the divisor, so blank
            ' periods do not lower the average.
            Dim nbrPeriodes As Integer = remunFlexPeriode.Where(Function(remunFlexRow As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow) remunFlexRow.remun_mnt_period <> 0).Count()
            ' Returns 0 when every amount is 0 or no period type is selected, which also avoids
            ' dividing by zero.
            If nbrPeriodes <> 0 AndAlso typePeriode IsNot Nothing Then
                ' Integer.Parse throws when CommentaireInterne is empty or is not whole-number
                ' text, so that field must hold the period count for every selectable type.
                total = (totalPeriode / nbrPeriodes) * Integer.Parse(typePeriode.CommentaireInterne)
            End If
        End If
        Return total
    End Function
#End Region

#Region "RemunerationFlexible: Bonis Calculs"
    Private Sub _remunFlexPeriodeBonis_ColumnChanged(sender As Object, e As DataColumnChangeEventArgs) Handles _remunFlexPeriodeBonis.ColumnChanged
        ' Raises an event named after the edited column itself, because bonuses have no total
        ' properties.
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs(e.Column.ColumnName))
    End Sub
#End Region

#Region "RemunerationFlexible: Autre Calculs"
    Private Sub _remunFlexPeriodeAutre_ColumnChanged(sender As Object, e As DataColumnChangeEventArgs) Handles _remunFlexPeriodeAutre.ColumnChanged
        ' Same as for bonuses: the edited column's name is used as the property name.
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs(e.Column.ColumnName))
    End Sub
#End Region

#Region "Propriétés privées et méthodes:Retraite"
    ''' <summary>
    ''' Only the user-control table is reset; the AvantagesValPecuniairesRT cache is kept.
    ''' </summary>
    Protected Sub AmorcerProprietesRT()
        _avantagesValPecuniairesRTUserControl = Nothing
    End Sub

    Private Sub AssignerProprietesRT()
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesRT"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesRTUserControl"))
    End Sub

    ''' <summary>
    ''' Saves the retirement grid by deleting and re-inserting each row. Nothing happens when no
    ''' retirement sub-type is selected.
    ''' </summary>
    Private Sub MettreAjourRetraite()
        If SousTypeAvantageRTSelectionne Is Nothing Then
            Return
        End If
        InitializerCategorieEmploiAvantage(TypeAvantage.TypeAvantageValeur.Retraite, SousTypeAvantageRTSelectionne)
        Dim avantageValeurPecuniaireModel As New LORVODOR.Model.Avantage_val_pecuniaire(MainContext.DossiersID,
                                                                                    GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)

        ' A row whose avp_id is greater than 0 already exists in the database, so its old record
        ' is deleted before the row is re-inserted.
        For Each avantageRow As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow In AvantagesValPecuniairesRTUserControl
            If avantageRow.avp_id > 0 Then avantageValeurPecuniaireModel.Delete(avantageRow.avp_id)

            ' Rows with a value of 0 are not re-inserted, so setting a value to 0 removes that
            ' entry.
            If Not avantageRow.avp_valeur = 0 Then
                ' The new row comes from a new, separate table only to get a row with the right
                ' columns; it keeps the old avp_id.
                Dim tempAvantageRow = (New Avantage_val_pecuniaireDataSet.Avantage_val_pecuniaireDataTable).NewAvantage_val_pecuniaireRow
                tempAvantageRow.Groupe_avantage_id = avantageRow.Groupe_avantage_id
                tempAvantageRow.Sous_type_avntg_id = avantageRow.Sous_type_avntg_id
                tempAvantageRow.avp_id = avantageRow.avp_id
                If Not avantageRow.IsAvp_descNull Then tempAvantageRow.Avp_desc = avantageRow.Avp_desc
                tempAvantageRow.avp_typeDonnees = avantageRow.avp_typeDonnees
                tempAvantageRow.avp_valeur = avantageRow.avp_valeur
                avantageValeurPecuniaireModel.Insert(tempAvantageRow)
            End If
        Next
        ' Both caches are cleared after saving, so the grid and the list reload the saved state.
        _avantagesValPecuniairesRT = Nothing
        _avantagesValPecuniairesRTUserControl = Nothing
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesRT"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesRTUserControl"))
    End Sub

    ''' <summary>
    ''' With a group, every cash-value record of that group is deleted, using the parameter's id in
    ''' the query. Without a group, only the first grid row that has a saved id is deleted.
    ''' </summary>
    Private Sub SupprimerRetraite(Optional groupeAvantage As Groupe_avantageDataSet.Groupe_avantageRow = Nothing)
        Dim avantageValeurPecuniaireModel As New LORVODOR.Model.Avantage_val_pecuniaire(MainContext.DossiersID,
                                                                                            GroupAvantageSelectionne.Groupe_avantage_id,
                                                                                            MainContext.SousDossierID)
        If groupeAvantage IsNot Nothing Then
            Dim avantagesValeurPecuniaire = avantageValeurPecuniaireModel.GetData(New LORVODOR.Data.Entites.Avantage_val_pecuniaireCritere With {.Groupe_avantage_id = groupeAvantage.Groupe_avantage_id})
            For Each avantageRow As Avantage_val_pecuniaireDataSet.Avantage_val_pecuniaireRow In avantagesValeurPecuniaire
                avantageValeurPecuniaireModel.Delete(avantageRow.avp_id)
            Next
        Else
            ' Comparing avp_id with Nothing compares it with 0, so rows that were never saved are
            ' skipped.
            Dim v_avantageRow = (From avantageRowTemp As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow In AvantagesValPecuniairesRTUserControl
                                 Where avantageRowTemp.avp_id <> Nothing Select avantageRowTemp).FirstOrDefault()
            If v_avantageRow IsNot Nothing Then avantageValeurPecuniaireModel.Delete(v_avantageRow.avp_id)
        End If
        _avantagesValPecuniairesRT = Nothing
        _avantagesValPecuniairesRTUserControl = Nothing
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesRT"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesRTUserControl"))
        ' IsTousAvantageRTAutreAssignee is notified as well, since a deletion can change whether
        ' all retirement sub-types are assigned.
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsTousAvantageRTAutreAssignee"))
    End Sub

    Private _avantagesValPecuniairesRT As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgDataTable
    ''' <summary>
    ''' Setting it stores the table and notifies the bindings; reading returns the backing field, as
    ''' AvantagesValPecuniairesAss does.
    ''' </summary>
    Public Property AvantagesValPecuniairesRT As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgDataTable
        Get
            ' Loaded lazily, and only once a benefit group is selected; until then the getter
            ' returns Nothing. Setting the field to Nothing elsewhere forces a reload on the next
            ' read.
            If _avantagesValPecuniairesRT Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing Then
                _avantagesValPecuniairesRT = ChargerAvantagesValPecuniaires(TypeAvantage.TypeAvantageValeur.Retraite)
            End If
            Return _avantagesValPecuniairesRT
        End Get
        Set(ByVal value As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgDataTable)
            _avantagesValPecuniairesRT = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesRT"))
        End Set
    End Property
#End Region

End Class
