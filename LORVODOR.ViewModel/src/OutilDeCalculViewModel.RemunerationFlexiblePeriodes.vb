' Handles period-based flexible pay (commissions, tips, piece-rate) in the calculation tool's view
' model. Each of the three categories keeps a selected period type, and setting it rebuilds that
' category's per-period row table through one shared helper before notifying the bound totals. A
' filtered list of flexible-pay subtypes, plus a synthetic "Autres" entry, drives which category
' is shown through the Is...Selectionne flags. Selecting a flexible pay record maps its subtype
' onto that list, runs AmorcerProprietesRF then AssignerProprietesRF, and clears the changed
' state. Period types and flexible pay records are loaded lazily from data services scoped by
' MainContext.DossiersID.
Imports System.ComponentModel
Imports LORVODOR.Data.Entites
Imports LORVODOR.BD
Imports System.Data.Entity
Imports LORVODOR.Model
Imports LORVODOR.Utilitaires
Imports LORVODOR.Data.Entites.V_sous_type_avantageDataSet
Imports System.Windows
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.Data.Entites.V_remun_flex_periodeDataSet
Imports LORVODOR.Data.Entites.V_type_periode_renumDataSet
Imports LORVODOR.Data.Entites.V_remuneration_flexibleDataSet

Partial Public Class OutilDeCalculViewModel
    Inherits ViewModelBase

#Region "Remuneration flexibles - Commissions"
    ''' <summary>
    ''' Backing field for the commissions period type; the setter below rebuilds the commission
    ''' period rows whenever it changes.
    ''' </summary>
    Private _typesPeriodesCommissionsSelectionne As V_type_periode_renumRow
    ''' <summary>
    ''' Replaces the caller's table with a new one holding one zero-amount row per period, numbered
    ''' from 1. Because the table is passed ByRef and callers pass a backing field, that field
    ''' itself is swapped. If the count or the period type is Nothing, nothing happens and the
    ''' previous table stays in place.
    ''' </summary>
    Private Sub InitializeRemunFlexPeriod(nbrPeriod As Integer?, _
                                      typePeriodSelectionne As V_type_periode_renumRow,
                                      ByRef remunFlexPeriod As V_remun_flex_periodeDataTable, typeAvtg As SousTypeAvantage.SousTypeAvantageValeur, remunerationFlexibleId As Integer)
        ' With nbrPeriod = 0, fin becomes -1, so the loop never runs and the caller receives an
        ' empty table rather than keeping its old rows.
        If nbrPeriod IsNot Nothing AndAlso typePeriodSelectionne IsNot Nothing Then
            remunFlexPeriod = New V_remun_flex_periodeDataTable
            Dim remunFlexPeriodRow As V_remun_flex_periodeRow
            Dim debut = 0
            ' Zero-based loop bounds; the stored period number adds 1 back. For example, nbrPeriod
            ' = 4 gives indexes 0..3 and rows numbered 1..4.
            Dim fin = nbrPeriod - 1
            Dim step_index = 1

            For index As Integer? = debut To fin Step step_index
                If remunFlexPeriod.Count <> 0 Then
                    Dim maxI = remunFlexPeriod.Count
                    Dim ind = index + 1
                    If Not (maxI < ind) Then
                        Continue For
                    End If
                End If

                ' Each row takes the current group and the given subtype and flexible-pay id, so
                ' GroupAvantageSelectionne must not be Nothing when periods are built.
                remunFlexPeriodRow = remunFlexPeriod.NewV_remun_flex_periodeRow
                remunFlexPeriodRow.remun_nbr_period = nbrPeriod
                remunFlexPeriodRow.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id
                remunFlexPeriodRow.Sous_type_avntg_id = typeAvtg
                remunFlexPeriodRow.renum_type_period = typePeriodSelectionne.ID
                remunFlexPeriodRow.Remun_flex_id = remunerationFlexibleId
                remunFlexPeriodRow.SetRemun_descNull()
                ' New periods start with data type 0, amount 0 and no remark; only the number and
                ' labels differ between rows.
                remunFlexPeriodRow.remun_typeDonnees = 0
                remunFlexPeriodRow.remun_num_period = CInt(index) + 1
                remunFlexPeriodRow.remun_mnt_period = 0D
                ' The label is the period type's message followed by the 1-based number, so the
                ' third row reads Message & " 3".
                remunFlexPeriodRow.Remun_flex_periode_desc = typePeriodSelectionne.Message & " " & (index + 1).ToString()
                remunFlexPeriodRow.type_period_desc = typePeriodSelectionne.Message
                remunFlexPeriodRow.Sous_type_avntg_desc = String.Empty
                remunFlexPeriod.AddV_remun_flex_periodeRow(remunFlexPeriodRow)
            Next
        End If
    End Sub

    Public Property TypesPeriodesCommissionsSelectionne As V_type_periode_renumRow
        Get
            Return _typesPeriodesCommissionsSelectionne
        End Get
        Set(ByVal value As V_type_periode_renumRow)
            ' The field is assigned before the rebuild because the helper receives the stored
            ' selection, not the incoming value.
            _typesPeriodesCommissionsSelectionne = value
            ' Rebuilds _remunFlexPeriodeCommissions in place from the current period count. The
            ' notifications that follow cover the table and both totals, since all of them depend
            ' on the new rows.
            InitializeRemunFlexPeriod(RemunNbrPeriodCommissions, _typesPeriodesCommissionsSelectionne, _remunFlexPeriodeCommissions, SousTypeAvantage.SousTypeAvantageValeur.Commissions, RemunFlexibleCommissionId)
            OnPropertyChanged(New PropertyChangedEventArgs("TypesPeriodesCommissionsSelectionne"))
            OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeCommissions"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodeCommissions"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelCommissions"))
        End Set
    End Property
#End Region

#Region "Remuneration flexibles - Pourboires"

    ''' <summary>
    ''' Backing field for the tips period type, handled exactly like the commissions one.
    ''' </summary>
    Private _typesPeriodesPourboiresSelectionne As V_type_periode_renumRow
    Public Property TypesPeriodesPourboiresSelectionne As V_type_periode_renumRow
        Get
            Return _typesPeriodesPourboiresSelectionne
        End Get
        Set(ByVal value As V_type_periode_renumRow)
            ' Same sequence as commissions: store, rebuild _remunFlexPeriodePourboires with the
            ' tips subtype and id, then notify the table and totals.
            _typesPeriodesPourboiresSelectionne = value
            InitializeRemunFlexPeriod(RemunNbrPeriodPourboires, _typesPeriodesPourboiresSelectionne, _remunFlexPeriodePourboires, SousTypeAvantage.SousTypeAvantageValeur.Pourboires, RemunFlexiblePourboiresId)
            OnPropertyChanged(New PropertyChangedEventArgs("TypesPeriodesPourboiresSelectionne"))
            OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodePourboires"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodePourboires"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelPourboires"))
        End Set
    End Property

#End Region

#Region "Remuneration flexibles - ALaPiece"

    ''' <summary>
    ''' Backing field for the piece-rate period type.
    ''' </summary>
    Private _typesPeriodesALaPieceSelectionne As V_type_periode_renumRow
    Public Property TypesPeriodesALaPieceSelectionne As V_type_periode_renumRow
        Get
            Return _typesPeriodesALaPieceSelectionne
        End Get
        Set(ByVal value As V_type_periode_renumRow)
            ' Same sequence again for piece-rate pay, rebuilding _remunFlexPeriodeALaPiece.
            _typesPeriodesALaPieceSelectionne = value
            InitializeRemunFlexPeriod(RemunNbrPeriodALaPiece, _typesPeriodesALaPieceSelectionne, _remunFlexPeriodeALaPiece, SousTypeAvantage.SousTypeAvantageValeur.ALaPiece, RemunFlexibleALaPieceId)
            OnPropertyChanged(New PropertyChangedEventArgs("TypesPeriodesALaPieceSelectionne"))
            OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeALaPiece"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodeALaPiece"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelALaPiece"))
        End Set
    End Property

#End Region

#Region "Remuneration flexibles - Informations generales"
    ''' <summary>
    ''' Each read builds a new table, so rows returned by two reads are different objects. ImportRow
    ''' copies the matching rows rather than moving them out of SousTypesAvantages.
    ''' </summary>
    Public ReadOnly Property SousTypesAvantagesRemunerationFlexible As V_sous_type_avantageDataSet.V_sous_type_avantageDataTable
        Get
            Dim sousTypeAvantageDataTable As New V_sous_type_avantageDataSet.V_sous_type_avantageDataTable
            ' Keeps only the four flexible-pay subtypes: commissions, tips, piece-rate and
            ' bonuses.
            For Each sousTypeAvantageRow As V_sous_type_avantageDataSet.V_sous_type_avantageRow In SousTypesAvantages.Where(Function(s) s.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.Commissions OrElse _
                                                                                                                                          s.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.Pourboires OrElse _
                                                                                                                                          s.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.ALaPiece OrElse _
                                                                                                                                          s.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.Bonis)
                sousTypeAvantageDataTable.ImportRow(sousTypeAvantageRow)
            Next

            ' Adds one synthetic entry under AutresID that stands for every "other" flexible pay.
            ' It gets type id 0 and data type 3 and has no source row.
            Dim autre = sousTypeAvantageDataTable.NewV_sous_type_avantageRow
            autre.Sous_type_avntg_id = AutresID
            autre.Type_avantage_id = 0
            autre.Sous_type_avntg_desc = "Autres"
            autre.Type_avntg_type_donne = 3
            autre.Type_avantage_desc = String.Empty
            sousTypeAvantageDataTable.AddV_sous_type_avantageRow(autre)
            Return sousTypeAvantageDataTable
        End Get
    End Property
    ''' <summary>
    ''' Each of these flags is False when no subtype is selected, otherwise it compares the selected
    ''' id with one subtype value.
    ''' </summary>
    Public ReadOnly Property IsSousTypeAvantageRFCommissionsSelectionne As Boolean
        Get
            Dim result As Boolean = False
            If SousTypeAvantageRFSelectionne IsNot Nothing Then
                result = SousTypeAvantageRFSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.Commissions
            End If
            Return result
        End Get
    End Property
    Public ReadOnly Property IsSousTypeAvantageRFPourboiresSelectionne As Boolean
        Get
            Dim result As Boolean = False
            If SousTypeAvantageRFSelectionne IsNot Nothing Then
                result = SousTypeAvantageRFSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.Pourboires
            End If
            Return result
        End Get
    End Property
    Public ReadOnly Property IsSousTypeAvantageRFALaPieceSelectionne As Boolean
        Get
            Dim result As Boolean = False
            If SousTypeAvantageRFSelectionne IsNot Nothing Then
                result = SousTypeAvantageRFSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.ALaPiece
            End If
            Return result
        End Get
    End Property
    Public ReadOnly Property IsSousTypeAvantageRFBonisSelectionne As Boolean
        Get
            Dim result As Boolean = False
            If SousTypeAvantageRFSelectionne IsNot Nothing Then
                result = SousTypeAvantageRFSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.Bonis
            End If
            Return result
        End Get
    End Property
    ''' <summary>
    ''' Matches only the synthetic AutresID entry, which is what RFAutre01 to RFAutre05 records are
    ''' mapped onto when selected.
    ''' </summary>
    Public ReadOnly Property IsSousTypeAvantageRFAutreSelectionne As Boolean
        Get
            Dim result As Boolean = False
            If SousTypeAvantageRFSelectionne IsNot Nothing Then
                result = SousTypeAvantageRFSelectionne.Sous_type_avntg_id = AutresID
            End If
            Return result
        End Get
    End Property

#End Region


    Private _typesPeriodes As V_type_periode_renumDataTable
    Public ReadOnly Property TypesPeriodes As V_type_periode_renumDataTable
        Get
            ' Loaded on first read and then cached for the life of the view model; later reads
            ' never query again.
            If _typesPeriodes Is Nothing Then
                Dim serviceVRemunFlexPeriode = New V_type_periode_renum(MainContext.DossiersID)
                _typesPeriodes = serviceVRemunFlexPeriode.GetData(New V_type_periode_renumCritere())
            End If
            Return _typesPeriodes
        End Get
    End Property

    Private WithEvents _remunerationsFlexibles As V_remuneration_flexibleDataTable
    Public Property RemunerationsFlexibles As V_remuneration_flexibleDataTable
        Get
            ' Loads only when a group is selected. Otherwise it returns Nothing and tries again on
            ' the next read, once a group exists.
            If _remunerationsFlexibles Is Nothing Then
                Dim vRemunerationFlexModel As New V_remuneration_flexible(MainContext.DossiersID)
                If GroupAvantageSelectionne IsNot Nothing Then
                    _remunerationsFlexibles = vRemunerationFlexModel.GetData(New V_remuneration_flexibleCritere With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id})
                End If
            End If
            Return _remunerationsFlexibles
        End Get
        Set(value As V_remuneration_flexibleDataTable)
            _remunerationsFlexibles = value
            OnPropertyChanged(New PropertyChangedEventArgs("RemunerationsFlexibles"))
        End Set
    End Property

    Private _remunerationFlexibleSelectionne As V_remuneration_flexibleRow
    Public Property RemunerationFlexibleSelectionne As V_remuneration_flexibleRow
        Get
            Return _remunerationFlexibleSelectionne
        End Get
        Set(value As V_remuneration_flexibleRow)
            ' When value is Nothing, the subtype selection is left as it was, but the RF
            ' properties are still re-initialised and reassigned below.
            _remunerationFlexibleSelectionne = value

            If _remunerationFlexibleSelectionne IsNot Nothing Then
                ' The five RFAutre subtypes all collapse onto the single "Autres" entry, so the
                ' subtype list shows one choice for any of them.
                If _remunerationFlexibleSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.RFAutre01 OrElse _
                        _remunerationFlexibleSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.RFAutre02 OrElse _
                        _remunerationFlexibleSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.RFAutre03 OrElse _
                        _remunerationFlexibleSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.RFAutre04 OrElse _
                        _remunerationFlexibleSelectionne.Sous_type_avntg_id = SousTypeAvantage.SousTypeAvantageValeur.RFAutre05 Then
                    ' Writes the backing field directly, not the public property; the notification
                    ' for SousTypeAvantageRFSelectionne is raised further down instead.
                    _sousTypeAvantageRFSelectionne = SousTypesAvantagesRemunerationFlexible.Where(Function(ss) ss.Sous_type_avntg_id = AutresID).FirstOrDefault()
                Else
                    _sousTypeAvantageRFSelectionne = SousTypesAvantagesRemunerationFlexible.Where(Function(ss) ss.Sous_type_avntg_id = _remunerationFlexibleSelectionne.Sous_type_avntg_id).FirstOrDefault()
                End If
            End If
            ' Initialisation runs before assignment, and the changed-state flag is cleared only
            ' after both. As a result, the flag ends False whatever these calls set.
            AmorcerProprietesRF()
            AssignerProprietesRF()
            OnPropertyChanged(New PropertyChangedEventArgs("RemunerationFlexibleSelectionne"))
            OnPropertyChanged(New PropertyChangedEventArgs("SousTypeAvantageRFSelectionne"))
            SetEstEtatChange(False)
        End Set
    End Property

    ''' <summary>
    ''' Appends one placeholder row with a single period of type Nulle and zero ids, number and
    ''' amount. The group must be selected, and the resulting subtype id must exist in
    ''' SousTypesAvantages so its description can be read.
    ''' </summary>
    Public Sub AjouterRemunFlexPeriode(ByRef remunFlexPeriodDT As V_remun_flex_periodeDataTable, Optional ByVal sousTypeAvantage As SousTypeAvantage.SousTypeAvantageValeur = Nothing)
        Dim remunFlexPeriodRow As V_remun_flex_periodeRow = remunFlexPeriodDT.NewV_remun_flex_periodeRow
        remunFlexPeriodRow.remun_nbr_period = 1
        remunFlexPeriodRow.renum_type_period = Enums.TypePeriod.TypePeriodValeur.Nulle
        remunFlexPeriodRow.type_period_desc = Enums.TypePeriod.TypePeriodToString(Enums.TypePeriod.TypePeriodValeur.Nulle)
        remunFlexPeriodRow.remun_typeDonnees = 0
        remunFlexPeriodRow.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id

        ' The optional enum defaults to Nothing, which is 0, so passing 0 takes the same branch as
        ' omitting the argument.
        If sousTypeAvantage <> Nothing Then
            remunFlexPeriodRow.Sous_type_avntg_id = sousTypeAvantage
        Else
            ' Without a subtype, the row takes the highest subtype id already in the table plus
            ' one. For example, rows with ids 3 and 7 give 8.
            remunFlexPeriodRow.Sous_type_avntg_id = remunFlexPeriodDT.OrderBy(Function(s) s.Sous_type_avntg_id).LastOrDefault().Sous_type_avntg_id + 1
        End If
        remunFlexPeriodRow.Sous_type_avntg_desc = SousTypesAvantages.Where(Function(ss) ss.Sous_type_avntg_id = remunFlexPeriodRow.Sous_type_avntg_id).FirstOrDefault().Sous_type_avntg_desc
        remunFlexPeriodRow.Remun_flex_id = 0
        remunFlexPeriodRow.Remun_flex_periode_int = 0
        remunFlexPeriodRow.remun_num_period = 0
        remunFlexPeriodRow.remun_mnt_period = 0
        remunFlexPeriodDT.AddV_remun_flex_periodeRow(remunFlexPeriodRow)
    End Sub

    ''' <summary>
    ''' Enabled when no "other" table exists. Otherwise it allows adding up to five rows: 4 rows
    ''' gives True and 5 gives False, matching the five RFAutre subtypes.
    ''' </summary>
    Public ReadOnly Property IsAjouterAutresRemunFlexibleEnabled As Boolean
        Get
            Dim result As Boolean = True
            If _remunFlexPeriodeAutre IsNot Nothing Then
                result = _remunFlexPeriodeAutre.Count < 5
            End If
            Return result
        End Get
    End Property

End Class
