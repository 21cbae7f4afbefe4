' Handles the insurance tab of the calculation tool: a master table of the selected benefit
' group's insurance rows, a list of insurance sub-types with an extra "Autres" entry, and a detail
' table holding the rows of the chosen sub-type. Both tables are loaded lazily by their getters
' and cached in fields. Any step that changes the data sets a field back to Nothing and raises
' PropertyChanged, so the next read by a binding reloads it. Saving deletes and reinserts rows
' through Model.Avantage_val_pecuniaire and then recomputes the global remuneration. Changing the
' selected sub-type or master row keeps the two selections in step and drops the detail cache.
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Enums.Constantes
Imports LORVODOR.Data.Entites

Partial Public Class OutilDeCalculViewModel

#Region " INITIALISER LES PROPRIETES "
    ''' <summary>
    ''' Clears only the detail cache; the master table stays cached until a save or delete resets
    ''' it.
    ''' </summary>
    Protected Sub AmorcerProprietesAss()
        _avantagesValPecuniairesAssUserControl = Nothing
    End Sub

    ''' <summary>
    ''' Raises change notifications for both tables so bindings read them again; the detail getter
    ''' then reloads because its field may have been cleared by AmorcerProprietesAss.
    ''' </summary>
    Private Sub AssignerProprietesAss()
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesAss"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesAssUserControl"))
    End Sub
#End Region

    ''' <summary>
    ''' Does nothing when no sub-type is selected, so nothing is saved and no recalculation runs in
    ''' that case.
    ''' </summary>
    Private Sub MettreAjourAssurances()
        If SousTypeAvantageAssSelectionne IsNot Nothing Then
            ' initialiser la categ et le sous type de l'avantage évalué
            InitializerCategorieEmploiAvantage(TypeAvantage.TypeAvantageValeur.Assurances, SousTypeAvantageAssSelectionne)

            ' The service is scoped to the current file, sub-file and selected group, so
            ' GroupAvantageSelectionne must not be Nothing here.
            Dim dossier As New Model.Avantage_val_pecuniaire(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)
            ' Automatic recalculation is turned off on this service instance; the method calls
            ' CalculerRemunGlobale itself once, after the loop.
            dossier.EstCalculRemunGlobalAutomatique = False

            ' Each detail row is saved by delete-then-insert. A stored row (avp_id 12) with value
            ' 0 is only deleted, a new row (avp_id 0) with value 50 is only inserted, and row 12
            ' with value 50 is deleted and then reinserted with avp_id 12 copied over. Setting a
            ' value to 0 therefore removes the row.
            For Each avantage In AvantagesValPecuniairesAssUserControl
                If avantage.avp_id > 0 Then dossier.Delete(avantage.avp_id)
                If avantage.avp_valeur <> 0 Then
                    ' A new empty table is created only to get a typed row to hand to Insert.
                    Dim av = New Avantage_val_pecuniaireDataSet.Avantage_val_pecuniaireDataTable().NewAvantage_val_pecuniaireRow
                    av.Groupe_avantage_id = avantage.Groupe_avantage_id
                    av.Sous_type_avntg_id = avantage.Sous_type_avntg_id
                    av.avp_id = avantage.avp_id
                    If Not avantage.IsAvp_descNull Then av.Avp_desc = avantage.Avp_desc
                    av.avp_typeDonnees = avantage.avp_typeDonnees
                    av.avp_valeur = avantage.avp_valeur
                    dossier.Insert(av)
                End If
            Next

            ' Recalculer remun globale
            dossier.CalculerRemunGlobale()

            ' Réinitialiser la datasource de la vue master/detail
            _avantagesValPecuniairesAss = Nothing
            ' Réinitialiser la datasource de la vue détail (user control)
            _avantagesValPecuniairesAssUserControl = Nothing

            ' Assigner les propriétés
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesAss"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesAssUserControl"))
        End If
    End Sub

    ''' <summary>
    ''' With a group argument, every stored row of that group is deleted. Without one, only the row
    ''' matching the last detail row is deleted. In both cases the service is still built from
    ''' GroupAvantageSelectionne.
    ''' </summary>
    Private Sub SupprimerAssurances(Optional ByVal groupeAvantage As Groupe_avantageDataSet.Groupe_avantageRow = Nothing)
        Dim avantageValPecuniaireService As New Model.Avantage_val_pecuniaire(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)

        If groupeAvantage IsNot Nothing Then
            ' récupérer les avantages val pec associés au groupe avantage
            Dim avantageValPecs = avantageValPecuniaireService.GetData(New Avantage_val_pecuniaireCritere With {.Groupe_avantage_id = groupeAvantage.Groupe_avantage_id})
            ' Supprimer les avantages val pecs appartenant au groupe avantage
            '  sans appeler la propriété Delete de la sous vue (pour éviter l'exev 305.. le delete est géré ici)
            For Each avantageValPecuniaire In avantageValPecs
                avantageValPecuniaireService.Delete(avantageValPecuniaire.avp_id)
            Next
        Else
            ' Finds the first row whose avp_id equals the avp_id of the last row in the detail
            ' table. When several rows share that id, an earlier one can be returned. An empty
            ' detail table makes the index Count - 1 invalid.
            Dim avantage = AvantagesValPecuniairesAssUserControl.Where(Function(avp As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow) avp.avp_id = AvantagesValPecuniairesAssUserControl.Item(AvantagesValPecuniairesAssUserControl.Count - 1).avp_id).FirstOrDefault

            ' Supprimer l'avantages val pec
            avantageValPecuniaireService.Delete(avantage.avp_id)
        End If

        ' Réinitialiser la datasource de la vue master/detail
        _avantagesValPecuniairesAss = Nothing
        ' Réinitialiser la datasource de la vue détail (user control)
        _avantagesValPecuniairesAssUserControl = Nothing

        ' Assigner les propriétés
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesAss"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesAssUserControl"))
        ' The "all others assigned" flag depends on the detail table, so it is refreshed together
        ' with it.
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsTousAvantageAssAutreAssignee"))
    End Sub

    ' REPRESENTE LA SOURCE POUR LA VUE MASTER/DETAIL
    Public Property AvantagesValPecuniairesAss As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgDataTable
        Get
            ' Loads only once a group is selected and caches the result; setting the field to
            ' Nothing forces a reload on the next read.
            If _avantagesValPecuniairesAss Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing Then
                _avantagesValPecuniairesAss = ChargerAvantagesValPecuniaires(TypeAvantage.TypeAvantageValeur.Assurances)
            End If
            Return _avantagesValPecuniairesAss
        End Get
        Set(ByVal value As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgDataTable)
            _avantagesValPecuniairesAss = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesAss"))
        End Set
    End Property

    ' REPRESENTE LA SOURCE POUR LE USER CONTROL (VUE DETAIL DU MASTER/DETAIL)
    Private WithEvents _avantagesValPecuniairesAssUserControl As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable
    Public Property AvantagesValPecuniairesAssUserControl As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable
        Get
            ' Loads only when both a group and a sub-type are selected; otherwise the cached
            ' value, possibly Nothing, is returned.
            If _avantagesValPecuniairesAssUserControl Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing AndAlso SousTypeAvantageAssSelectionne IsNot Nothing Then
                _avantagesValPecuniairesAssUserControl = ChargerAvantagesValPecuniairesUserControl(TypeAvantage.TypeAvantageValeur.Assurances, SousTypeAvantageAssSelectionne)
            End If
            Return _avantagesValPecuniairesAssUserControl
        End Get
        Set(ByVal value As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable)
            _avantagesValPecuniairesAssUserControl = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesAssUserControl"))
        End Set
    End Property

    ''' <summary>
    ''' Represente la source de la lookupedit Types des avantages Ass (septembre 2005)
    ''' </summary>
    Public ReadOnly Property SousTypesAvantagesAssurances As V_sous_type_avantageDataSet.V_sous_type_avantageDataTable
        Get
            ' A new table is built on every read, so rows taken from it belong to different table
            ' instances across reads and are matched by Sous_type_avntg_id, never by reference.
            Dim sousTypesAvantagesAss As New V_sous_type_avantageDataSet.V_sous_type_avantageDataTable()

            ' Keeps the insurance sub-types plus any source row already carrying AutresID.
            For Each sousTypesAvantage In SousTypesAvantages.Where(Function(sta As V_sous_type_avantageDataSet.V_sous_type_avantageRow) sta.Type_avantage_id = TypeAvantage.TypeAvantageValeur.Assurances Or sta.Sous_type_avntg_id = AutresID)
                sousTypesAvantagesAss.ImportRow(sousTypesAvantage)
            Next
            ' Appends the "Autres" entry. AjouterAssurance copies its type id 0, description and
            ' data type 3 onto each new "other" detail row.
            Dim sousTypeAvantage = sousTypesAvantagesAss.NewV_sous_type_avantageRow()
            sousTypeAvantage.Sous_type_avntg_id = AutresID
            sousTypeAvantage.Type_avantage_id = 0
            sousTypeAvantage.Sous_type_avntg_desc = "Autres"
            sousTypeAvantage.Type_avntg_type_donne = 3
            sousTypeAvantage.Type_avantage_desc = String.Empty
            sousTypesAvantagesAss.AddV_sous_type_avantageRow(sousTypeAvantage)

            Return sousTypesAvantagesAss
        End Get
    End Property

    Private _sousTypeAvantageAssSelectionne As V_sous_type_avantageDataSet.V_sous_type_avantageRow
    Public Property SousTypeAvantageAssSelectionne As V_sous_type_avantageDataSet.V_sous_type_avantageRow
        Get
            Return _sousTypeAvantageAssSelectionne
        End Get
        Set(ByVal value As V_sous_type_avantageDataSet.V_sous_type_avantageRow)
            ' Keeps the master selection in step: "Autres" picks the first master row with
            ' AutresID, any other choice picks the first master row with the same sub-type id, or
            ' Nothing if no such row exists. Reading AvantagesValPecuniairesAss here may load that
            ' table.
            _sousTypeAvantageAssSelectionne = value
            If _sousTypeAvantageAssSelectionne IsNot Nothing Then
                If _sousTypeAvantageAssSelectionne.Sous_type_avntg_id = AutresID Then
                    _avantageValPecuniaireAssSelectionne = AvantagesValPecuniairesAss.Where(Function(avp As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgRow) avp.Sous_type_avntg_id = AutresID).FirstOrDefault
                Else
                    _avantageValPecuniaireAssSelectionne = AvantagesValPecuniairesAss.Where(Function(avp As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgRow) avp.Sous_type_avntg_id = value.Sous_type_avntg_id).FirstOrDefault
                End If
            Else
                _avantageValPecuniaireAssSelectionne = Nothing
            End If

            ' The detail table always belongs to the selected sub-type, so it is dropped on every
            ' change of selection and reloaded when the next read happens.
            _avantagesValPecuniairesAssUserControl = Nothing
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SousTypeAvantageAssSelectionne"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantageValPecuniaireAssSelectionne"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesAssUserControl"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsAvantageAssAutreSelectionnee"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsAvantageAutreSelectionne"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsTousAvantageAssAutreAssignee"))
            SetEstEtatChange(False)
        End Set
    End Property

    Private _avantageValPecuniaireAssSelectionne As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgRow
    Public Property AvantageValPecuniaireAssSelectionne() As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgRow
        Get
            Return _avantageValPecuniaireAssSelectionne
        End Get
        Set(ByVal value As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgRow)
            ' Unlike the sub-type setter, this setter does not look up the master row again; it
            ' stores the row it is given as it is.
            _avantageValPecuniaireAssSelectionne = value
            ' A Nothing value leaves the sub-type selection as it was. The detail table is
            ' dropped only when the sub-type changes.
            If value IsNot Nothing Then
                Dim ancienSousTypeAss = _sousTypeAvantageAssSelectionne
                ' Master rows 23 to 27 all map to the single sub-type
                ' SousTypeAvantage.SousTypeAvantageValeur.AssAutre01. 23 is also the first id given to a new
                ' "other" row.
                If value.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.AssAutre01 OrElse _
                   value.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.AssAutre02 OrElse _
                   value.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.AssAutre03 OrElse _
                   value.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.AssAutre04 OrElse _
                   value.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.AssAutre05 Then
                    ' SousTypesAvantagesAssurances is rebuilt on this read, so the stored sub-type
                    ' row is a fresh instance.
                    _sousTypeAvantageAssSelectionne = SousTypesAvantagesAssurances.Where(Function(sta As V_sous_type_avantageDataSet.V_sous_type_avantageRow) sta.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.AssAutre01).FirstOrDefault
                Else
                    _sousTypeAvantageAssSelectionne = SousTypesAvantagesAssurances.Where(Function(sta As V_sous_type_avantageDataSet.V_sous_type_avantageRow) sta.Sous_type_avntg_id = value.Sous_type_avntg_id).FirstOrDefault
                End If
                ' Compares ids, not row instances. Moving between two master rows whose "other"
                ' ids both resolve to AssAutre01 keeps the loaded detail table and any unsaved
                ' edits in it.
                If ancienSousTypeAss Is Nothing OrElse _sousTypeAvantageAssSelectionne Is Nothing OrElse ancienSousTypeAss.Sous_type_avntg_id <> _sousTypeAvantageAssSelectionne.Sous_type_avntg_id Then
                    _avantagesValPecuniairesAssUserControl = Nothing
                End If
            End If
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantageValPecuniaireAssSelectionne"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SousTypeAvantageAssSelectionne"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesAssUserControl"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsTousAvantageAssAutreAssignee"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsAvantageAssAutreSelectionnee"))
            SetEstEtatChange(False)
        End Set
    End Property

    Public Sub AjouterAssurance()
        ' Passes the cached field directly, so the detail table must already have been loaded by a
        ' read of AvantagesValPecuniairesAssUserControl; the property getter is not called here.
        AjouterAssurance(_avantagesValPecuniairesAssUserControl, SousTypeAvantageAssSelectionne)
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesAssUserControl"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsTousAvantageAssAutreAssignee"))
    End Sub

    ''' <summary>
    ''' Adds an unsaved row, which has no avp_id assigned here, to the given detail table.
    ''' MettreAjourAssurances skips the delete step for it and inserts it only once its value is
    ''' non-zero.
    ''' </summary>
    Private Sub AjouterAssurance(ByRef avpDT As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable, ByVal sousTypeAvtgDR As V_sous_type_avantageDataSet.V_sous_type_avantageRow)
        Dim newAssurance As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow
        newAssurance = avpDT.NewV_avantage_val_pecuniaireRow

        newAssurance.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id

        If sousTypeAvtgDR.Sous_type_avntg_id = AutresID Then
            ' Trouver le mot-clé du dernier ajouté
            Dim lastAutreAvantage = avpDT.Where(Function(avp As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow) avp.RowState <> System.Data.DataRowState.Deleted).OrderBy(Function(avp As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow) avp.Sous_type_avntg_id).LastOrDefault

            If lastAutreAvantage IsNot Nothing Then
                ' Example: with non-deleted rows at 23 and 24, the new row gets 25.
                newAssurance.Sous_type_avntg_id = lastAutreAvantage.Sous_type_avntg_id + 1
            Else
                ' An empty table, or one whose rows are all marked Deleted, starts the sequence at
                ' AssAutre01.
                newAssurance.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.AssAutre01
            End If
            newAssurance.IsAutreAvantage = 1
        Else
            newAssurance.Sous_type_avntg_id = sousTypeAvtgDR.Sous_type_avntg_id
            newAssurance.IsAutreAvantage = 0
        End If

        ' Starts at 0, so a row the user never fills in is not stored when MettreAjourAssurances
        ' runs.
        newAssurance.avp_valeur = 0

        newAssurance.Type_avantage_id = sousTypeAvtgDR.Type_avantage_id
        newAssurance.Sous_type_avntg_desc = sousTypeAvtgDR.Sous_type_avntg_desc
        newAssurance.Type_avntg_type_donne = sousTypeAvtgDR.Type_avntg_type_donne
        avpDT.AddV_avantage_val_pecuniaireRow(newAssurance)
    End Sub

    ''' <summary>
    ''' True only when the selected sub-type is the "Autres" entry; false when nothing is selected.
    ''' </summary>
    Public ReadOnly Property IsAvantageAssAutreSelectionnee As Boolean
        Get
            Dim state As Boolean = False
            If SousTypeAvantageAssSelectionne IsNot Nothing Then
                state = SousTypeAvantageAssSelectionne.Sous_type_avntg_id = AutresID
            End If
            Return state
        End Get
    End Property

    ''' <summary>
    ''' True when any detail row still has the AutresID sub-type id. Reading the property can
    ''' trigger the lazy load of the detail table.
    ''' </summary>
    Public ReadOnly Property IsTousAvantageAssAutreAssignee As Boolean
        Get
            Dim state As Boolean = False
            If AvantagesValPecuniairesAssUserControl IsNot Nothing Then
                state = AvantagesValPecuniairesAssUserControl.Where(Function(avp As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow) avp.Sous_type_avntg_id = AutresID).FirstOrDefault IsNot Nothing
            End If
            Return state
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing when there is no error. Only the detail-table column is checked, and only
    ''' when a sub-type is selected; every other column name yields Nothing.
    ''' </summary>
    Protected Function ValidationAssurances(ByVal columnName As String) As String
        Dim messageErreur As String = Nothing
        Dim sbError As New System.Text.StringBuilder

        If SousTypeAvantageAssSelectionne IsNot Nothing Then
            Select Case columnName
                Case "AvantagesValPecuniairesAssUserControl"
                    Select Case SousTypeAvantageAssSelectionne.Sous_type_avntg_id
                        ' For these three sub-type ids, each detail row must have a non-zero value
                        ' and a data type.
                        Case 20, 21, 22
                            For Each avPecVRow As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow In AvantagesValPecuniairesAssUserControl
                                If avPecVRow.avp_valeur = 0 Then
                                    sbError.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000021"), Environment.NewLine)
                                End If
                                If avPecVRow.Isavp_typeDonneesNull Then
                                    sbError.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000020"), Environment.NewLine)
                                End If
                            Next
                        ' "Other" rows are checked field by field: a missing description or a
                        ' missing or 0 data type counts only when the value is non-zero. A row
                        ' with a description and a data type but value 0 gets the value message,
                        ' while a row left entirely empty gets no message, matching the save step
                        ' that skips zero-valued rows.
                        Case AutresID
                            For Each avPecVRow As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow In AvantagesValPecuniairesAssUserControl
                                If avPecVRow.IsAvp_descNull OrElse avPecVRow.Avp_desc = String.Empty Then
                                    If avPecVRow.avp_valeur <> 0 Then
                                        sbError.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000019"), Environment.NewLine)
                                    End If
                                End If
                                If avPecVRow.Isavp_typeDonneesNull OrElse avPecVRow.avp_typeDonnees = 0 Then
                                    If avPecVRow.avp_valeur <> 0 Then
                                        sbError.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000020"), Environment.NewLine)
                                    End If
                                End If
                                If Not avPecVRow.IsAvp_descNull AndAlso avPecVRow.Avp_desc <> String.Empty AndAlso Not avPecVRow.Isavp_typeDonneesNull AndAlso avPecVRow.avp_typeDonnees <> 0 AndAlso avPecVRow.avp_valeur = 0 Then
                                    sbError.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000021"), Environment.NewLine)
                                End If
                            Next
                    End Select
            End Select
        End If
        ' Each message starts with "- ", and Substring(2) removes only the first one. "- A" +
        ' newline + "- B" + newline becomes "A" + newline + "- B" + newline.
        If sbError.Length > 0 Then messageErreur = sbError.ToString.Substring(2)
        Return messageErreur
    End Function

    ''' <summary>
    ''' Plain storage with no change notification; nothing in this part reads it.
    ''' </summary>
    Private _categEmplIdSelectionne As Integer
    Public Property CategEmplIdSelectionne As Integer
        Get
            Return _categEmplIdSelectionne
        End Get
        Set(ByVal value As Integer)
            _categEmplIdSelectionne = value
        End Set
    End Property

    ''' <summary>
    ''' Forwards each edited column name as a property name, so validation and bindings keyed on
    ''' column names are told about cell edits. Because the field is declared WithEvents, assigning
    ''' a new table moves the handler to that table, and setting the field to Nothing detaches it.
    ''' </summary>
    Private Sub _avantagesValPecuniairesAssUserControl_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles _avantagesValPecuniairesAssUserControl.ColumnChanged
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs(e.Column.ColumnName))
    End Sub

End Class
