' Edits the normal-hours periods of the selected benefit group and resets the flexible-pay fields
' in the calculation view model. Selecting a period copies its values into editable backing
' fields, and the edited values are then validated by property name. MettreAjourHeuresNormales
' saves the edits and SupprimerHeuresNormales deletes periods. After a save or delete, the period
' and flexible-pay caches are cleared and change notifications are raised, so the next read
' reloads them. The Amorcer methods clear the flexible-pay backing fields without notifying, and
' the Assigner methods refill them from stored rows and notify the bound view.
Imports System.ComponentModel
Imports LORVODOR.Data.Entites

Partial Public Class OutilDeCalculViewModel
    Inherits Base.ViewModelBase

#Region " Assignations des propriétés "

    ''' <summary>
    ''' Copies the selected period into the backing fields directly, so the setters' range checks
    ''' and single-property notifications do not run. It then raises every affected notification in
    ''' one batch, including the derived TotalNombrHrsAn and IsHeureNormaleEnregistree.
    ''' </summary>
    Private Sub AssignerProprietesHeuresNormales()

        ' With no selection, the backing fields keep whatever values they already held, but the
        ' notifications below are still raised.
        If PeriodeHrsNormRenumSelectionne IsNot Nothing Then
            _hrsNormId = PeriodeHrsNormRenumSelectionne.Hrs_norm_id
            _hrsNormDesc = PeriodeHrsNormRenumSelectionne.Hrs_norm_desc
            _nombrHrsJour = PeriodeHrsNormRenumSelectionne.nombr_hrs_jour
            _nombrJrsSemaine = PeriodeHrsNormRenumSelectionne.nombr_jrs_semaine
            _nombrSemAn = PeriodeHrsNormRenumSelectionne.nombr_sem_an
        End If

        OnPropertyChanged(New PropertyChangedEventArgs("PeriodesHrsNormRenum"))
        OnPropertyChanged(New PropertyChangedEventArgs("HrsNormId"))
        OnPropertyChanged(New PropertyChangedEventArgs("HrsNormDesc"))
        OnPropertyChanged(New PropertyChangedEventArgs("NombrHrsJour"))
        OnPropertyChanged(New PropertyChangedEventArgs("NombrJrsSemaine"))
        OnPropertyChanged(New PropertyChangedEventArgs("NombrSemAn"))
        OnPropertyChanged(New PropertyChangedEventArgs("IsHeureNormaleEnregistree"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalNombrHrsAn"))

    End Sub

    ''' <summary>
    ''' Saves the edited fields as a period of the selected group. GroupAvantageSelectionne must be
    ''' set, because its id is read while building the model and again for the row.
    ''' </summary>
    Private Sub MettreAjourHeuresNormales()

        Dim periodeHrsNormRenumRow As Periode_hrs_norm_renumDataSet.periode_hrs_norm_renumRow = Nothing

        Dim periodeHrsNormRenumModel As New Model.Periode_hrs_norm_renum(MainContext.DossiersID, _
                                                                         GroupAvantageSelectionne.Groupe_avantage_id, _
                                                                         MainContext.SousDossierID)

        ' The stored row is looked up by the selected period's id. Without a selection, the lookup
        ' is skipped and a new row is built below.
        If PeriodeHrsNormRenumSelectionne IsNot Nothing Then
            periodeHrsNormRenumRow = periodeHrsNormRenumModel.GetData( _
                              New Data.Entites.periode_hrs_norm_renumCritere() _
                              With {.Hrs_norm_id = PeriodeHrsNormRenumSelectionne.Hrs_norm_id}).FirstOrDefault()
        End If

        ' A missing row, or one whose id is 0, is replaced by a new detached row from a fresh
        ' typed table. That row is never added to the table here.
        If periodeHrsNormRenumRow Is Nothing OrElse periodeHrsNormRenumRow.Hrs_norm_id = 0 Then
            periodeHrsNormRenumRow = New Periode_hrs_norm_renumDataSet.periode_hrs_norm_renumDataTable().Newperiode_hrs_norm_renumRow()
        End If

        periodeHrsNormRenumRow.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id
        periodeHrsNormRenumRow.Hrs_norm_desc = HrsNormDesc
        periodeHrsNormRenumRow.nombr_hrs_jour = NombrHrsJour
        periodeHrsNormRenumRow.nombr_jrs_semaine = NombrJrsSemaine
        periodeHrsNormRenumRow.nombr_sem_an = NombrSemAn

        ' A non-negative id goes to Update and a negative one to Insert. Only an insert also
        ' clears _groupesAvantages.
        If periodeHrsNormRenumRow.Hrs_norm_id >= 0 Then
            periodeHrsNormRenumModel.Update(periodeHrsNormRenumRow)
        Else
            periodeHrsNormRenumModel.Insert(periodeHrsNormRenumRow)
            _groupesAvantages = Nothing
        End If

        ' The backing fields are cleared so the PeriodesHrsNormRenum getter queries again on its
        ' next read. The selection is cleared through its field, so the setter's reset and copy
        ' steps do not run here.
        _periodesHrsNormRenum = Nothing
        _periodeHrsNormRenumSelectionne = Nothing

        _remunerationsFlexibles = Nothing
        _remunerationFlexibleSelectionne = Nothing

        OnPropertyChanged(New PropertyChangedEventArgs("RemunerationsFlexibles"))
        OnPropertyChanged(New PropertyChangedEventArgs("PeriodesHrsNormRenum"))
        OnPropertyChanged(New PropertyChangedEventArgs("PeriodeHrsNormRenumSelectionne"))

    End Sub

    ''' <summary>
    ''' With a group argument, deletes every period stored for that group. Otherwise it deletes only
    ''' the selected period. The model is always built with GroupAvantageSelectionne's id, even when
    ''' another group is passed.
    ''' </summary>
    Private Sub SupprimerHeuresNormales(Optional ByVal groupeAvantage As Groupe_avantageDataSet.Groupe_avantageRow = Nothing)

        Dim periodeHrsNormRenumModel As New Model.Periode_hrs_norm_renum(MainContext.DossiersID, _
                                                                         GroupAvantageSelectionne.Groupe_avantage_id, _
                                                                         MainContext.SousDossierID)

        If groupeAvantage IsNot Nothing Then

            Dim periodeHrsNormDT = periodeHrsNormRenumModel.GetData( _
                                New Data.Entites.periode_hrs_norm_renumCritere() _
                                With {.Groupe_avantage_id = groupeAvantage.Groupe_avantage_id})

            For Each periodeHrsNormDR In periodeHrsNormDT

                periodeHrsNormRenumModel.Delete(periodeHrsNormDR.Hrs_norm_id)

            Next

        ElseIf PeriodeHrsNormRenumSelectionne IsNot Nothing Then

            Dim periodeHrsNormDR As Periode_hrs_norm_renumDataSet.periode_hrs_norm_renumRow = periodeHrsNormRenumModel.GetData( _
                                                                            New Data.Entites.periode_hrs_norm_renumCritere() _
                                                                            With {.Hrs_norm_id = PeriodeHrsNormRenumSelectionne.Hrs_norm_id}).FirstOrDefault()

            periodeHrsNormRenumModel.Delete(periodeHrsNormDR.Hrs_norm_id)

        End If
        _periodesHrsNormRenum = Nothing
        ' The selection is cleared through the property here, unlike in MettreAjourHeuresNormales.
        ' The setter therefore runs the reset, copy and SetEstEtatChange(False) steps after the
        ' period cache has been emptied.
        PeriodeHrsNormRenumSelectionne = Nothing

        _remunerationsFlexibles = Nothing
        _remunerationFlexibleSelectionne = Nothing

        OnPropertyChanged(New PropertyChangedEventArgs("RemunerationsFlexibles"))
        OnPropertyChanged(New PropertyChangedEventArgs("PeriodesHrsNormRenum"))

    End Sub

    ''' <summary>
    ''' Returns Nothing when the named property passes, or else its messages joined by new lines.
    ''' Names not listed below always pass.
    ''' </summary>
    Protected Function ValidationHeuresNormales(ByVal columnName As String) As String

        Dim message As String = Nothing
        Dim messagesValidations As New Text.StringBuilder

        Select Case columnName

            Case "HrsNormDesc"
                If Not String.IsNullOrEmpty(HrsNormDesc) Then
                    ' A description is a duplicate only when another row, with a different id from
                    ' HrsNormId, carries the same text. Editing a period therefore never clashes
                    ' with its own stored description.
                    Dim query = From R In PeriodesHrsNormRenum.Where(
                              Function(row) row.Hrs_norm_desc = HrsNormDesc)
                    If query.Count > 0 Then
                        Dim countDescHeuresNormales As Integer = query.Where(
                                  Function(row) row.Hrs_norm_id <> HrsNormId).Count
                        If countDescHeuresNormales > 0 Then
                            messagesValidations.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000007"), Environment.NewLine)
                        End If
                    End If
                Else

                    messagesValidations.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000026"), Environment.NewLine)

                End If

            Case "NombrHrsJour"

                ' OrElse stops before the comparison when the value is Nothing, and both cases get
                ' the same required-value message.
                If NombrHrsJour Is Nothing OrElse NombrHrsJour = 0 Then
                    messagesValidations.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000026"), Environment.NewLine)
                End If

                ' A Nothing value makes this comparison Nothing, which If treats as False, so an
                ' empty field gets only the message above.
                If NombrHrsJour > 24 Then
                    messagesValidations.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000009"), Environment.NewLine)
                End If

            Case "NombrJrsSemaine"

                If NombrJrsSemaine Is Nothing OrElse NombrJrsSemaine = 0 Then
                    messagesValidations.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000026"), Environment.NewLine)
                End If

                If NombrJrsSemaine > 7 Then
                    messagesValidations.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000010"), Environment.NewLine)
                End If


            Case "NombrSemAn"

                If NombrSemAn Is Nothing OrElse NombrSemAn = 0 Then
                    messagesValidations.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000026"), Environment.NewLine)
                End If

                If NombrSemAn > 52 Then
                    messagesValidations.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000011"), Environment.NewLine)
                End If

                ' For an unsaved period (HrsNormId <= 0), its weeks are added to the stored total,
                ' since they are not in it yet. A saved period counts only the stored total, which
                ' already holds its stored weeks. Example: stored periods total 40 weeks and a new
                ' period has 15, so 55 > 52 and OCC-000008 is added.
                If CDec(IIf(HrsNormId <= 0, NombrSemAn, 0)) + TotalNombrSemAn > 52 Then
                    messagesValidations.AppendFormat("- {0}{1}", GetDomaineValeurMessage("OCC-000008"), Environment.NewLine)
                End If

        End Select

        If messagesValidations.Length > 0 Then
            ' Every message starts with "- ", and removing the first two characters drops only the
            ' first one's prefix. Example: two errors A and B give "A", a new line, "- B" and a
            ' trailing new line.
            message = messagesValidations.ToString().Substring(2)
        End If

        Return message

    End Function

#End Region

#Region "Proprietes"

#Region "Périodes d'heures normales"

    ''' <summary>
    ''' Id of the period being edited. Validation compares it with stored ids, and a value &lt;= 0
    ''' means the period is not saved yet.
    ''' </summary>
    Private _hrsNormId As Integer
    Public Property HrsNormId() As Integer
        Get
            Return _hrsNormId
        End Get
        Set(value As Integer)
            _hrsNormId = value
            OnPropertyChanged(New PropertyChangedEventArgs("HrsNormId"))
        End Set
    End Property

    Private _hrsNormDesc As String
    Public Property HrsNormDesc() As String
        Get
            Return _hrsNormDesc
        End Get
        Set(value As String)
            _hrsNormDesc = value
            OnPropertyChanged(New PropertyChangedEventArgs("HrsNormDesc"))
        End Set
    End Property

    ''' <summary>
    ''' Hours per day. The value is stored and notified even above 24, and only then is a range
    ''' exception raised with OCC-000009.
    ''' </summary>
    Private _nombrHrsJour As Decimal?
    Public Property NombrHrsJour() As Decimal?
        Get
            Return _nombrHrsJour
        End Get
        Set(value As Decimal?)

            _nombrHrsJour = value
            OnPropertyChanged(New PropertyChangedEventArgs("NombrHrsJour"))

            If _nombrHrsJour.HasValue AndAlso _nombrHrsJour > 24D Then

                OnPropertyException(New PropertyExceptionArgs(GetDomaineValeurMessage("OCC-000009")))

            End If

        End Set
    End Property

    ''' <summary>
    ''' Days per week. A value above 7 is still kept, then OCC-000010 is raised as a property
    ''' exception.
    ''' </summary>
    Private _nombrJrsSemaine As Decimal?
    Public Property NombrJrsSemaine() As Decimal?
        Get
            Return _nombrJrsSemaine
        End Get
        Set(value As Decimal?)


            _nombrJrsSemaine = value
            OnPropertyChanged(New PropertyChangedEventArgs("NombrJrsSemaine"))

            If _nombrJrsSemaine.HasValue AndAlso _nombrJrsSemaine > 7D Then

                OnPropertyException(New PropertyExceptionArgs(GetDomaineValeurMessage("OCC-000010")))

            End If

        End Set
    End Property

    ''' <summary>
    ''' Weeks per year. A value above 52 is still kept, then OCC-000011 is raised. The cross-period
    ''' week limit is checked only in ValidationHeuresNormales.
    ''' </summary>
    Private _nombrSemAn As Decimal?
    Public Property NombrSemAn() As Decimal?
        Get
            Return _nombrSemAn
        End Get
        Set(value As Decimal?)

            _nombrSemAn = value
            OnPropertyChanged(New PropertyChangedEventArgs("NombrSemAn"))

            If _nombrSemAn.HasValue AndAlso _nombrSemAn > 52D Then

                OnPropertyException(New PropertyExceptionArgs(GetDomaineValeurMessage("OCC-000011")))

            End If

        End Set
    End Property

    Private WithEvents _periodesHrsNormRenum As Data.Entites.V_periode_hrs_norm_renumDataSet.V_periode_hrs_norm_renumDataTable
    Public Property PeriodesHrsNormRenum() As Data.Entites.V_periode_hrs_norm_renumDataSet.V_periode_hrs_norm_renumDataTable
        Get
            ' Loads the group's periods on first read. With no group selected, it returns Nothing
            ' and stays unloaded, so the next read tries again.
            If _periodesHrsNormRenum Is Nothing Then

                Dim _periodeHrsNormRenumModel As New Model.V_periode_hrs_norm_renum(MainContext.DossiersID)

                If GroupAvantageSelectionne IsNot Nothing Then
                    _periodesHrsNormRenum = _periodeHrsNormRenumModel.GetData( _
                      New Data.Entites.V_periode_hrs_norm_renumCritere() _
                      With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id})
                End If

            End If
            Return _periodesHrsNormRenum
        End Get
        Set(value As Data.Entites.V_periode_hrs_norm_renumDataSet.V_periode_hrs_norm_renumDataTable)

            _periodesHrsNormRenum = value
            OnPropertyChanged(New PropertyChangedEventArgs("PeriodesHrsNormRenum"))

        End Set
    End Property

    ''' <summary>
    ''' Row the user picked from the period list. Setting it reloads the edit fields from that row.
    ''' </summary>
    Private _periodeHrsNormRenumSelectionne As Data.Entites.V_periode_hrs_norm_renumDataSet.V_periode_hrs_norm_renumRow
    Public Property PeriodeHrsNormRenumSelectionne() As Data.Entites.V_periode_hrs_norm_renumDataSet.V_periode_hrs_norm_renumRow
        Get
            Return _periodeHrsNormRenumSelectionne
        End Get
        Set(value As Data.Entites.V_periode_hrs_norm_renumDataSet.V_periode_hrs_norm_renumRow)

            ' The order matters: store the row, notify, reset the fields, copy the row into them,
            ' and then mark the state unchanged. The copy is loaded data, not a user edit.
            _periodeHrsNormRenumSelectionne = value

            OnPropertyChanged(New PropertyChangedEventArgs("PeriodeHrsNormRenumSelectionne"))

            AmorcerProprietesHeuresNormales()

            AssignerProprietesHeuresNormales()

            SetEstEtatChange(False)

        End Set
    End Property

    ''' <summary>
    ''' Weeks per year summed over the group's stored periods, or 0 when none are loaded. Reading it
    ''' may trigger the load in PeriodesHrsNormRenum.
    ''' </summary>
    Private ReadOnly Property TotalNombrSemAn() As Decimal

        Get

            Dim total As Decimal = 0D

            If PeriodesHrsNormRenum IsNot Nothing Then
                total = PeriodesHrsNormRenum.Sum(Function(row) row.nombr_sem_an)
            End If

            Return total

        End Get

    End Property

    ''' <summary>
    ''' Annual normal hours of the group's periods: the sum of hours a day × days a week × weeks a
    ''' year. Example: one period of 7.5 × 5 × 52 gives 1950. 0 when no group is selected.
    ''' </summary>
    Public ReadOnly Property TotalNombrHrsAn() As Decimal
        Get
            If PeriodesHrsNormRenum Is Nothing Then Return 0D
            Return PeriodesHrsNormRenum.Sum(Function(row) row.nombr_hrs_jour * row.nombr_jrs_semaine * row.nombr_sem_an)
        End Get
    End Property

    ''' <summary>
    ''' Reads the backing field rather than the property, so it never triggers a load and stays
    ''' False until the table has been loaded and has rows.
    ''' </summary>
    Public ReadOnly Property IsHeureNormaleEnregistree() As Boolean
        Get

            Dim isEnregistree As Boolean = False

            If _periodesHrsNormRenum IsNot Nothing Then
                isEnregistree = _periodesHrsNormRenum.Count > 0
            End If

            Return isEnregistree

        End Get

    End Property

#End Region

#Region "Remunérations flexibles"

    ''' <summary>
    ''' Clears the flexible-pay fields of all five kinds without raising notifications. The matching
    ''' Assigner methods raise them afterwards.
    ''' </summary>
    Protected Sub AmorcerProprietesRF()

        AmorcerProprietesCommissions()
        AmorcerProprietesPourboires()
        AmorcerProprietesALaPiece()
        AmorcerProprietesBonis()
        AmorcerProprietesAutre()

    End Sub

    Protected Sub AmorcerProprietesCommissions()

        ' Resets period count, period type, stored rows and flex id together, so no value from the
        ' previously selected record is left behind.
        _remunNbrPeriodCommissions = Nothing
        _typesPeriodesCommissionsSelectionne = Nothing
        _remunFlexPeriodeCommissions = Nothing
        _remunFlexibleCommissionId = 0

    End Sub
    Protected Sub AmorcerProprietesPourboires()

        _remunNbrPeriodPourboires = Nothing
        _typesPeriodesPourboiresSelectionne = Nothing
        _remunFlexPeriodePourboires = Nothing
        _remunFlexiblePourboiresId = 0

    End Sub

    Protected Sub AmorcerProprietesALaPiece()

        _remunNbrPeriodALaPiece = Nothing
        _typesPeriodesALaPieceSelectionne = Nothing
        _remunFlexPeriodeALaPiece = Nothing
        _remunFlexibleALaPieceId = 0

    End Sub

    ''' <summary>
    ''' Bonuses only have stored rows and an id to clear, with no period count or period type.
    ''' </summary>
    Protected Sub AmorcerProprietesBonis()

        _remunFlexPeriodeBonis = Nothing
        _remunFlexibleBonisId = 0

    End Sub

    ''' <summary>
    ''' The other kind only has stored rows to clear.
    ''' </summary>
    Protected Sub AmorcerProprietesAutre()

        _remunFlexPeriodeAutre = Nothing

    End Sub

    ''' <summary>
    ''' Fills each kind from its stored rows, then notifies the selected sub-type and the
    ''' flexible-pay list once for all kinds.
    ''' </summary>
    Private Sub AssignerProprietesRF()

        AssignerProprietesCommissions()
        AssignerProprietesPourboires()
        AssignerProprietesALaPiece()
        AssignerProprietesBonis()
        AssignerProprietesAutre()

        OnPropertyChanged(New PropertyChangedEventArgs("SousTypeAvantageRFSelectionne"))
        OnPropertyChanged(New PropertyChangedEventArgs("RemunerationsFlexibles"))

    End Sub

    Private Sub AssignerProprietesCommissions()

        ' Only when stored rows exist does it take the count from the first row and set the period
        ' type to the entry whose description equals TYPE_PERIODE_ANNUEL_DESC. The id is set
        ' through its property rather than its field.
        If RemunFlexPeriodeCommissions IsNot Nothing AndAlso RemunFlexPeriodeCommissions.Count > 0 Then
            _remunNbrPeriodCommissions = RemunFlexPeriodeCommissions.FirstOrDefault().remun_nbr_period
            _typesPeriodesCommissionsSelectionne = TypesPeriodes.Where(Function(row) row.Description = TYPE_PERIODE_ANNUEL_DESC).FirstOrDefault()
            RemunFlexibleCommissionId = RemunFlexPeriodeCommissions.FirstOrDefault().Remun_flex_id
        End If

        ' Notified even when nothing was copied, so the view also refreshes the period and annual
        ' totals that come from these values.
        OnPropertyChanged(New PropertyChangedEventArgs("RemunNbrPeriodCommissions"))
        OnPropertyChanged(New PropertyChangedEventArgs("TypesPeriodesCommissionsSelectionne"))
        OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeCommissions"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodeCommissions"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelCommissions"))

    End Sub

    Private Sub AssignerProprietesPourboires()

        ' Same steps as for commissions, applied to the tip fields.
        If RemunFlexPeriodePourboires IsNot Nothing AndAlso RemunFlexPeriodePourboires.Count > 0 Then
            _remunNbrPeriodPourboires = RemunFlexPeriodePourboires.FirstOrDefault().remun_nbr_period
            _typesPeriodesPourboiresSelectionne = TypesPeriodes.Where(Function(row) row.Description = TYPE_PERIODE_ANNUEL_DESC).FirstOrDefault()
            RemunFlexiblePourboiresId = RemunFlexPeriodePourboires.FirstOrDefault().Remun_flex_id
        End If

        OnPropertyChanged(New PropertyChangedEventArgs("RemunNbrPeriodPourboires"))
        OnPropertyChanged(New PropertyChangedEventArgs("TypesPeriodesPourboiresSelectionne"))
        OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodePourboires"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodePourboires"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelPourboires"))

    End Sub

    Private Sub AssignerProprietesALaPiece()

        ' Same steps as for commissions, applied to the piece-rate fields.
        If RemunFlexPeriodeALaPiece IsNot Nothing AndAlso RemunFlexPeriodeALaPiece.Count > 0 Then
            _remunNbrPeriodALaPiece = RemunFlexPeriodeALaPiece.FirstOrDefault().remun_nbr_period
            _typesPeriodesALaPieceSelectionne = TypesPeriodes.Where(Function(row) row.Description = TYPE_PERIODE_ANNUEL_DESC).FirstOrDefault()
            RemunFlexibleALaPieceId = RemunFlexPeriodeALaPiece.FirstOrDefault().Remun_flex_id
        End If

        OnPropertyChanged(New PropertyChangedEventArgs("RemunNbrPeriodALaPiece"))
        OnPropertyChanged(New PropertyChangedEventArgs("TypesPeriodesALaPieceSelectionne"))
        OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeALaPiece"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodeALaPiece"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelALaPiece"))

    End Sub

    Private Sub AssignerProprietesBonis()

        ' For bonuses, only the flex id is taken from the first stored row.
        If RemunFlexPeriodeBonis IsNot Nothing AndAlso RemunFlexPeriodeBonis.Count > 0 Then
            RemunFlexibleBonisId = RemunFlexPeriodeBonis.FirstOrDefault().Remun_flex_id
        End If

        OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeBonis"))

    End Sub

    ''' <summary>
    ''' Copies no values and only raises notifications for the stored rows and for whether another
    ''' entry may be added.
    ''' </summary>
    Private Sub AssignerProprietesAutre()

        OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeAutre"))
        OnPropertyChanged(New PropertyChangedEventArgs("IsAjouterAutresRemunFlexibleEnabled"))

    End Sub

#End Region

#End Region

End Class
