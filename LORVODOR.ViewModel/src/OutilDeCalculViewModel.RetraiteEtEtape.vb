' Handles the retirement ("Retraite") part of a multi-tab calculation tool, and sends update,
' delete and validation to the method for whichever tab is shown. The selected sub-type and the
' selected grouped-benefit row track each other: setting one looks up the other by id, and both
' can clear the cached table the grid edits. That table is reloaded lazily from the selected group
' and sub-type when next read. Column edits in the cached table are raised as property-change
' notifications named after the column. After an update or delete, the summary caches are cleared
' and rebuilt on their next read.
Imports LORVODOR.Model
Imports LORVODOR.Data.Entites
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.Data.Entites.Ressource_humaineDataSet
Imports System.Windows.Data

Partial Public Class OutilDeCalculViewModel
    Inherits Base.ViewModelBase

#Region "Propriétés"

    ''' <summary>
    ''' Cached retirement rows for the selected group and sub-type; Nothing means "reload on next
    ''' read". Because the field is WithEvents, assigning it directly moves the ColumnChanged
    ''' handler from the old table to the new one.
    ''' </summary>
    Private WithEvents _avantagesValPecuniairesRTUserControl As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable

    Public Property AvantagesValPecuniairesRTUserControl As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable

        Get
            ' Loads only when both a group and a sub-type are selected; otherwise the getter
            ' returns whatever is cached, which may be Nothing.
            If _avantagesValPecuniairesRTUserControl Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing AndAlso SousTypeAvantageRTSelectionne IsNot Nothing Then
                _avantagesValPecuniairesRTUserControl = ChargerAvantagesValPecuniairesUserControl(Enums.TypeAvantage.TypeAvantageValeur.Retraite, SousTypeAvantageRTSelectionne)
            End If
            Return _avantagesValPecuniairesRTUserControl
        End Get
        Set(ByVal value As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable)

            _avantagesValPecuniairesRTUserControl = value
            ' Assigning through the property notifies the view. The selection setters write the
            ' field directly and raise their own notifications.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesRTUserControl"))

        End Set

    End Property

    Public ReadOnly Property SousTypesAvantagesRetraite As V_sous_type_avantageDataSet.V_sous_type_avantageDataTable

        Get

            ' A new table is built on every read, so rows from two reads are separate objects;
            ' lookups below therefore match by id, not by reference.
            Dim sousTypesAvantagesRT As New V_sous_type_avantageDataSet.V_sous_type_avantageDataTable
            Dim autreLigneDR As V_sous_type_avantageDataSet.V_sous_type_avantageRow

            ' ImportRow copies each retirement-domain row into the new table, leaving the shared
            ' SousTypesAvantages table untouched.
            For Each row In SousTypesAvantages.Where(Function(sta) LORVODORGlobal.DomaineRetraite.Contains(sta.Type_avantage_id))

                sousTypesAvantagesRT.ImportRow(row)

            Next

            ' Adds a synthetic "Autres" entry with id AutresID, Type_avantage_id 0 and data type
            ' 3; AjouterRetraite copies these values onto any row added under it.
            autreLigneDR = sousTypesAvantagesRT.NewV_sous_type_avantageRow()
            autreLigneDR.Sous_type_avntg_id = AutresID
            autreLigneDR.Type_avantage_id = 0
            autreLigneDR.Sous_type_avntg_desc = "Autres"
            autreLigneDR.Type_avntg_type_donne = 3
            autreLigneDR.Type_avantage_desc = String.Empty
            sousTypesAvantagesRT.AddV_sous_type_avantageRow(autreLigneDR)

            Return sousTypesAvantagesRT

        End Get

    End Property

    Public Property SousTypeAvantageRTSelectionne As V_sous_type_avantageDataSet.V_sous_type_avantageRow

        Get

            Return _sousTypeAvantageRTSelectionne

        End Get
        Set(ByVal value As V_sous_type_avantageDataSet.V_sous_type_avantageRow)

            _sousTypeAvantageRTSelectionne = value

            If Not _sousTypeAvantageRTSelectionne Is Nothing Then

                ' For "Autres", grouped rows are matched on Type_avantage_id equal to AutresID;
                ' any other sub-type matches on its own Type_avantage_id. If nothing matches, the
                ' selection becomes Nothing.
                If _sousTypeAvantageRTSelectionne.Sous_type_avntg_id = AutresID Then

                    _avantageValPecuniaireRTSelectionne = (From avp In AvantagesValPecuniairesRT
                                                            Where avp.Type_avantage_id = _sousTypeAvantageRTSelectionne.Sous_type_avntg_id).FirstOrDefault

                Else

                    _avantageValPecuniaireRTSelectionne = (From avp In AvantagesValPecuniairesRT
                                                            Where avp.Type_avantage_id = _sousTypeAvantageRTSelectionne.Type_avantage_id).FirstOrDefault

                End If

            Else

                _avantageValPecuniaireRTSelectionne = Nothing

            End If

            ' Clearing the cache on every sub-type change, including Nothing, forces the next grid
            ' read to reload for the new sub-type.
            _avantagesValPecuniairesRTUserControl = Nothing

            ' Each dependent flag is re-announced because their getters read the selection and the
            ' cache just changed.
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SousTypeAvantageRTSelectionne"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantageValPecuniaireRTSelectionne"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesRTUserControl"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsAvantageRTAutreSelectionnee"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsTousAvantageRTAutreAssignee"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsAvantageAssAutreSelectionnee"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsAvantageAutreSelectionne"))
            SetEstEtatChange(False)

        End Set

    End Property

    Public Property AvantageValPecuniaireRTSelectionne As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgRow

        Get

            Return _avantageValPecuniaireRTSelectionne

        End Get
        Set(ByVal value As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgRow)

            _avantageValPecuniaireRTSelectionne = value

            ' A Nothing value clears only the grouped-row selection; the sub-type and the cached
            ' table are kept.
            If Not _avantageValPecuniaireRTSelectionne Is Nothing Then

                ' The previous sub-type is kept to decide afterwards whether the cached rows still
                ' belong to the selection.
                Dim ancienSousTypeRT = _sousTypeAvantageRTSelectionne
                ' Rows with one of the five RTAutre sub-type ids are matched on their exact
                ' sub-type id; all others are matched on their type id, as in the opposite setter.
                If _avantageValPecuniaireRTSelectionne.Sous_type_avntg_id = Enums.SousTypeAvantage.SousTypeAvantageValeur.RTAutre01 OrElse
                    _avantageValPecuniaireRTSelectionne.Sous_type_avntg_id = Enums.SousTypeAvantage.SousTypeAvantageValeur.RTAutre02 OrElse
                    _avantageValPecuniaireRTSelectionne.Sous_type_avntg_id = Enums.SousTypeAvantage.SousTypeAvantageValeur.RTAutre03 OrElse
                    _avantageValPecuniaireRTSelectionne.Sous_type_avntg_id = Enums.SousTypeAvantage.SousTypeAvantageValeur.RTAutre04 OrElse
                    _avantageValPecuniaireRTSelectionne.Sous_type_avntg_id = Enums.SousTypeAvantage.SousTypeAvantageValeur.RTAutre05 Then

                    _sousTypeAvantageRTSelectionne = (From sta In SousTypesAvantagesRetraite
                                                    Where sta.Sous_type_avntg_id = _avantageValPecuniaireRTSelectionne.Sous_type_avntg_id).FirstOrDefault

                Else

                    _sousTypeAvantageRTSelectionne = (From sta In SousTypesAvantagesRetraite
                                                    Where sta.Type_avantage_id = _avantageValPecuniaireRTSelectionne.Type_avantage_id).FirstOrDefault

                End If
                ' The cache is dropped only when the sub-type id really changed or either side is
                ' Nothing; for example, old id 28 and new id 28 keep the unsaved rows.
                If ancienSousTypeRT Is Nothing OrElse _sousTypeAvantageRTSelectionne Is Nothing OrElse ancienSousTypeRT.Sous_type_avntg_id <> _sousTypeAvantageRTSelectionne.Sous_type_avntg_id Then
                    _avantagesValPecuniairesRTUserControl = Nothing
                End If

            End If

            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantageValPecuniaireRTSelectionne"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("SousTypeAvantageRTSelectionne"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesRTUserControl"))
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsTousAvantageRTAutreAssignee"))
            SetEstEtatChange(False)

        End Set

    End Property

#End Region

#Region "Méthodes"
    Public Sub AjouterRetraite()

        ' Works on the field rather than the property, so it doesn't trigger a reload. The ByRef
        ' overload adds to this table and the result is stored back before the view is notified.
        Dim avpDTCopy As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable = _avantagesValPecuniairesRTUserControl

        AjouterRetraite(avpDTCopy, SousTypeAvantageRTSelectionne)
        _avantagesValPecuniairesRTUserControl = avpDTCopy

        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesRTUserControl"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsTousAvantageRTAutreAssignee"))

    End Sub

    ''' <summary>
    ''' Builds one new row for the current group and sub-type and appends it to avpDT;
    ''' GroupAvantageSelectionne must be set.
    ''' </summary>
    Private Sub AjouterRetraite(ByRef avpDT As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireDataTable, sousTypeAvtgDR As V_sous_type_avantageDataSet.V_sous_type_avantageRow)

        Dim avpDR As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow = avpDT.NewV_avantage_val_pecuniaireRow

        avpDR.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id

        If sousTypeAvtgDR.Sous_type_avntg_id = AutresID Then
            ' Deleted rows are excluded because reading a column of a deleted DataRow throws.
            Dim lastAvpDR As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow = (From avp In avpDT Where avp.RowState <> System.Data.DataRowState.Deleted
                                                                                                    Order By avp.Sous_type_avntg_id).LastOrDefault

            If Not lastAvpDR Is Nothing Then

                ' The next "Autres" id is the highest sub-type id among non-deleted rows plus one;
                ' for example, rows with ids 28 and 29 give 30. An empty table starts at
                ' RTAutre01.
                avpDR.Sous_type_avntg_id = lastAvpDR.Sous_type_avntg_id + 1

            Else

                avpDR.Sous_type_avntg_id = Enums.SousTypeAvantage.SousTypeAvantageValeur.RTAutre01

            End If

            avpDR.IsAutreAvantage = 1

        Else

            avpDR.Sous_type_avntg_id = sousTypeAvtgDR.Sous_type_avntg_id
            avpDR.IsAutreAvantage = 0

        End If

        ' A new row starts at value 0 and takes type, description and data type from the chosen
        ' sub-type row.
        avpDR.avp_valeur = 0
        avpDR.Type_avantage_id = sousTypeAvtgDR.Type_avantage_id
        avpDR.Sous_type_avntg_desc = sousTypeAvtgDR.Sous_type_avntg_desc
        avpDR.Type_avntg_type_donne = sousTypeAvtgDR.Type_avntg_type_donne
        avpDT.AddV_avantage_val_pecuniaireRow(avpDR)

    End Sub

    ''' <summary>
    ''' True only when the selected sub-type is the synthetic "Autres" entry; False when nothing is
    ''' selected.
    ''' </summary>
    Public ReadOnly Property IsAvantageRTAutreSelectionnee As Boolean

        Get

            Dim result As Boolean = False

            If Not SousTypeAvantageRTSelectionne Is Nothing Then

                result = SousTypeAvantageRTSelectionne.Sous_type_avntg_id = AutresID

            End If

            Return result

        End Get

    End Property

    ''' <summary>
    ''' True when the loaded table already holds a row whose sub-type id equals AutresID; False
    ''' while the table is not loaded.
    ''' </summary>
    Public ReadOnly Property IsTousAvantageRTAutreAssignee As Boolean

        Get

            Dim result As Boolean = False

            If Not _avantagesValPecuniairesRTUserControl Is Nothing Then

                result = Not (From dr In _avantagesValPecuniairesRTUserControl
                        Where dr.Sous_type_avntg_id = AutresID).FirstOrDefault Is Nothing

            End If

            Return result

        End Get

    End Property

    ''' <summary>
    ''' Returns the error text for one bound property of the retirement tab, or Nothing when there
    ''' is no error. Only "AvantagesValPecuniairesRTUserControl" with a selected sub-type is
    ''' checked.
    ''' </summary>
    Protected Function ValidationRetraite(columnName As String) As String

        Dim result As String = Nothing
        Dim builder As New System.Text.StringBuilder
        Dim avpDR As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow
        Dim avpDRAutre As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow

        If Not SousTypeAvantageRTSelectionne Is Nothing Then

            Select Case columnName

                Case "AvantagesValPecuniairesRTUserControl"

                    Select Case SousTypeAvantageRTSelectionne.Sous_type_avntg_id

                        ' For sub-types 28 and 29, every row needs a non-zero value and a data
                        ' type.
                        Case 28, 29

                            For Each avpDR In _avantagesValPecuniairesRTUserControl

                                If avpDR.avp_valeur = 0 Then

                                    builder.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000021"), Environment.NewLine)

                                End If

                                If avpDR.Isavp_typeDonneesNull Then

                                    builder.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000020"), Environment.NewLine)

                                End If

                            Next

                        ' For "Autres" rows, a description and a data type are required only once
                        ' a value is entered. A row that has both but a zero value gets the
                        ' zero-value message instead.
                        Case AutresID

                            For Each avpDRAutre In _avantagesValPecuniairesRTUserControl

                                If avpDRAutre.IsAvp_descNull OrElse avpDRAutre.Avp_desc = String.Empty Then

                                    If avpDRAutre.avp_valeur <> 0 Then

                                        builder.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000019"), Environment.NewLine)

                                    End If

                                End If

                                If avpDRAutre.Isavp_typeDonneesNull OrElse avpDRAutre.avp_typeDonnees = 0 Then

                                    If avpDRAutre.avp_valeur <> 0 Then

                                        builder.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000020"), Environment.NewLine)

                                    End If

                                End If

                                If Not avpDRAutre.IsAvp_descNull AndAlso avpDRAutre.Avp_desc <> String.Empty AndAlso Not avpDRAutre.Isavp_typeDonneesNull AndAlso avpDRAutre.avp_typeDonnees <> 0 AndAlso avpDRAutre.avp_valeur = 0 Then

                                    builder.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000021"), Environment.NewLine)

                                End If

                            Next

                    End Select

            End Select

        End If

        If builder.Length > 0 Then

            ' Every message is written as "- text" plus a newline; Substring(2) drops the first "-
            ' ". Two messages give "A" newline "- B" newline.
            result = builder.ToString.Substring(2)

        End If

        Return result

    End Function

#End Region

    Public Sub New(mainContext As MainWindowDataContext)

        MyBase.New(mainContext)

    End Sub

    ''' <summary>
    ''' Forwards each cell edit as a notification named after the column, for example "avp_valeur",
    ''' so bindings keyed on that name refresh.
    ''' </summary>
    Private Sub _avantagesValPecuniairesRTUserControl_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles _avantagesValPecuniairesRTUserControl.ColumnChanged

        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs(e.Column.ColumnName))

    End Sub

    ''' <summary>
    ''' Drops the cached tables first, so the per-tab initialisers that follow read fresh data. They
    ''' run in tab order.
    ''' </summary>
    Protected Overrides Sub AmorcerProprietes()

        _periodesHrsNormRenum = Nothing
        _hresChomeesPayees = Nothing
        _remunerationsFlexibles = Nothing
        _avantagesValPecuniairesAss = Nothing
        _avantagesValPecuniairesRT = Nothing
        _avantagesValPecuniairesHS = Nothing
        _sommaireRemunAVP = Nothing
        _sommaire = Nothing

        AmorcerProprietesGroupeVise()
        AmorcerProprietesHeuresNormales()
        AmorcerProprietesCP()
        AmorcerProprietesRF()
        AmorcerProprietesAss()
        AmorcerProprietesRT()
        AmorcerProprietesHS()

    End Sub

    ''' <summary>
    ''' Runs per-tab assignment in the same tab order, then refreshes the summary that depends on
    ''' all tabs.
    ''' </summary>
    Protected Overrides Sub AssignerProprietesSpecifique()

        AssignerProprietesGroupeVise()
        AssignerProprietesHeuresNormales()
        AssignerProprietesCP()
        AssignerProprietesRF()
        AssignerProprietesAss()
        AssignerProprietesRT()
        AssignerProprietesHS()
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Sommaire"))

    End Sub

    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "Outil calcul"
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()


    End Sub

    Protected Overrides Sub InitierClasse()


    End Sub

    ''' <summary>
    ''' Saves only the tab currently shown. The summary caches are then cleared so they reload, and
    ''' the calculation results for the current sub-file are reset. Returns True whatever the tab.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean

        ' A tab not listed here skips the save but still clears the summary and resets the
        ' results.
        Select Case TabAffiche

            Case Tabs.TabGroupeVise

                MettreAjourGroupeVise()

            Case Tabs.TabHeuresNormales

                MettreAjourHeuresNormales()

            Case Tabs.TabHeuresChomeesEtPayees

                MettreAjourHeuresChomeesEtPayees()

            Case Tabs.TabRemunerationFlexible

                MettreAjourRemunerationFlexible()

            Case Tabs.TabAssurances

                MettreAjourAssurances()

            Case Tabs.TabRetraite

                MettreAjourRetraite()

            Case Tabs.TabAvantagesHorsSalaire

                MettreAjourAutresAvantagesHorsSalaire()

        End Select

        _sommaireRemunAVP = Nothing
        _sommaire = Nothing

        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Sommaire"))

        Dim ResultatCalculator = New Model.Categ_reslt_calcl(MainContext.DossiersID)
        ResultatCalculator.ReinitialiserTout(MainContext.SousDossierID)

        Return True

    End Function

    ''' <summary>
    ''' Builds a new list of property names on each read.
    ''' </summary>
    Protected Overrides ReadOnly Property ProprietesListe As System.Collections.Generic.List(Of String)
        Get

            Dim listPropriete As New System.Collections.Generic.List(Of String)

            listPropriete.Add("NomGroupAvantage")

            listPropriete.Add("HrsNormDesc")
            listPropriete.Add("NombrHrsJour")
            listPropriete.Add("NombrJrsSemaine")
            listPropriete.Add("NombrSemAn")

            listPropriete.Add("VacNbrAnRepresentatif")
            listPropriete.Add("VacNbrAnRepresentatif")
            listPropriete.Add("VacancesServices")
            listPropriete.Add("MaladieNbrJrs")

            listPropriete.Add("PauseDebutQuart")
            listPropriete.Add("PauseRepas")
            listPropriete.Add("PauseFinQuart")
            listPropriete.Add("AutreConge")

            listPropriete.Add("AvantagesValPecuniairesAssUserControl")
            listPropriete.Add("AvantagesValPecuniairesRTUserControl")
            listPropriete.Add("AvantagesValPecuniairesHSUserControl")

            listPropriete.Add("RemunNbrPeriodCommissions")
            listPropriete.Add("RemunNbrPeriodPourboires")
            listPropriete.Add("RemunNbrPeriodALaPiece")

            listPropriete.Add("RemunFlexPeriodeCommissions")
            listPropriete.Add("RemunFlexPeriodePourboires")
            listPropriete.Add("RemunFlexPeriodeALaPiece")
            listPropriete.Add("RemunFlexPeriodeBonis")
            listPropriete.Add("RemunFlexPeriodeAutre")

            Return listPropriete

        End Get
    End Property

    ''' <summary>
    ''' Deletes through the method for the current tab; every one except the target-group tab is
    ''' passed Nothing. The summary caches are then cleared as in MettreAjour. Returns True.
    ''' </summary>
    Protected Overrides Function SupprimerElement() As Boolean

        Select Case TabAffiche

            Case Tabs.TabGroupeVise

                SupprimerGroupeVise()

            Case Tabs.TabHeuresNormales

                SupprimerHeuresNormales(Nothing)

            Case Tabs.TabHeuresChomeesEtPayees

                SupprimerHeuresChomeesEtPayees(Nothing)

            Case Tabs.TabRemunerationFlexible

                SupprimerRemunerationFlexible(Nothing)

            Case Tabs.TabAssurances

                SupprimerAssurances(Nothing)

            Case Tabs.TabRetraite

                SupprimerRetraite(Nothing)

            Case Tabs.TabAvantagesHorsSalaire

                SupprimerAutresAvantagesHorsSalaire(Nothing)

        End Select

        _sommaireRemunAVP = Nothing
        _sommaire = Nothing

        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("Sommaire"))
        SetEstEtatChange(False)
        Return True

    End Function

    ''' <summary>
    ''' Indexer that returns the validation text for a property name, routed to the current tab's
    ''' method; it is Nothing for an unlisted tab.
    ''' </summary>
    Default Protected Overrides ReadOnly Property Validation(ByVal columnName As String) As String
        Get

            Dim result As String = Nothing

            Select Case TabAffiche

                Case Tabs.TabGroupeVise

                    result = ValidationGroupeVise(columnName)

                Case Tabs.TabHeuresNormales

                    result = ValidationHeuresNormales(columnName)

                Case Tabs.TabHeuresChomeesEtPayees

                    result = ValidationHeuresChomeesEtPayees(columnName)

                Case Tabs.TabRemunerationFlexible

                    result = ValidationRemunerationFlexible(columnName)

                Case Tabs.TabAssurances

                    result = ValidationAssurances(columnName)

                Case Tabs.TabRetraite

                    result = ValidationRetraite(columnName)

                Case Tabs.TabAvantagesHorsSalaire

                    result = ValidationAutresAvantagesHorsSalaire(columnName)

            End Select

            Return result

        End Get
    End Property

    ''' <summary>
    ''' True when valeur is Nothing or equals valeurVide. For example, (Nothing, 0) and (0D, 0)
    ''' give True, and (5D, 0) gives False. valeur must be convertible to Decimal, or CType
    ''' throws.
    ''' </summary>
    Private Function EstVideOuEgal(valeur As Object, valeurVide As Decimal) As Boolean

        If valeur IsNot Nothing Then

            If CType(valeur, Decimal).Equals(valeurVide) = False Then

                Return False

            End If

        End If

        Return True

    End Function

    ''' <summary>
    ''' Always returns Nothing, whatever args holds.
    ''' </summary>
    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs

        Return Nothing

    End Function

#Region "Données entreprise"

    ''' <summary>
    ''' Loaded once with empty criteria and kept for the object's life; AmorcerProprietes does not
    ''' clear it.
    ''' </summary>
    Public ReadOnly Property SousTypesAvantages As V_sous_type_avantageDataSet.V_sous_type_avantageDataTable

        Get

            If _sousTypesAvantages Is Nothing Then

                Dim sousTypeAvtgModel As New V_sous_type_avantage(MainContext.DossiersID)

                _sousTypesAvantages = sousTypeAvtgModel.GetData(New V_sous_type_avantageCritere)

            End If

            Return _sousTypesAvantages

        End Get

    End Property

    Private _sousTypesAvantages As V_sous_type_avantageDataSet.V_sous_type_avantageDataTable

#End Region

    Private _tabAffiche As Tabs

    ''' <summary>
    ''' The shown tab selects which save, delete and validation method runs.
    ''' </summary>
    Public Property TabAffiche As Tabs

        Get

            Return _tabAffiche

        End Get
        Set(ByVal value As Tabs)

            _tabAffiche = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsAvantageAutreSelectionne"))
            SetEstEtatChange(False)

        End Set

    End Property

    Public Sub SelectionnerGroupeAvantage(groupeAvantageId As Integer)

        ' FirstOrDefault yields Nothing when no group has this id.
        GroupAvantageSelectionne = (From grpAvtg In GroupesAvantages
                                        Where grpAvtg.Groupe_avantage_id = groupeAvantageId).FirstOrDefault

        ' Group id 0 with a selected employee category hands off to AssignerCategorie for that
        ' category.
        If GroupAvantageSelectionne.Groupe_avantage_id = 0 AndAlso CategEmplIdSelectionne <> 0 Then

            AssignerCategorie(CategEmplIdSelectionne)

        End If

    End Sub

    Private _UriAppelante As Uri
    Public Property UriAppelante As Uri
        Get
            Return _UriAppelante
        End Get
        Set(ByVal value As Uri)
            _UriAppelante = value
        End Set
    End Property

    Private _sommaireRemunAVP As V_Sommaire_Remun_AVPDataSet.V_Sommaire_Remun_AVPDataTable
    Public ReadOnly Property SommaireRemunAVP As V_Sommaire_Remun_AVPDataSet.V_Sommaire_Remun_AVPDataTable
        Get
            ' Loaded for the selected group on first read after a clear; MettreAjour,
            ' SupprimerElement and AmorcerProprietes reset it to Nothing.
            If Not GroupAvantageSelectionne Is Nothing AndAlso _sommaireRemunAVP Is Nothing Then

                Dim GroupAVPModel As New V_Sommaire_Remun_AVP(MainContext.DossiersID)
                Dim GroupAVPCriteres As New V_Sommaire_Remun_AVPCritere
                GroupAVPCriteres.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id
                _sommaireRemunAVP = GroupAVPModel.GetData(GroupAVPCriteres)

            End If

            Return _sommaireRemunAVP

        End Get
    End Property

    Private _sommaire As System.ComponentModel.ICollectionView
    Public ReadOnly Property Sommaire As ListCollectionView
        Get
            ' Wraps the summary rows in a view grouped by benefit type description; the view is
            ' rebuilt only after _sommaire is cleared.
            If Not SommaireRemunAVP Is Nothing AndAlso _sommaire Is Nothing Then

                _sommaire = New ListCollectionView(SommaireRemunAVP.AsDataView)
                _sommaire.GroupDescriptions.Add(New PropertyGroupDescription("Type_avantage_desc"))

            End If

            Return _sommaire
        End Get
    End Property

    Private Function RemoveDiacritics(ByVal text As String) As String
        ' FormD splits accented letters into a base letter plus combining marks; the marks are
        ' dropped and FormC recomposes the rest, so "é" becomes "e".
        Return New String(text.Normalize(System.Text.NormalizationForm.FormD).
            Where(Function(c)
                      Return Not Globalization.CharUnicodeInfo.GetUnicodeCategory(c) = Globalization.UnicodeCategory.NonSpacingMark
                  End Function).
            ToArray()).
            Normalize(System.Text.NormalizationForm.FormC)
    End Function
End Class
