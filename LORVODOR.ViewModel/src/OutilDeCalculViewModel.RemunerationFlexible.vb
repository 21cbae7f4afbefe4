' Handles the flexible-remuneration part of the calculation tool view model for five categories:
' commissions, tips, piece work, bonuses and "other". For each category, a period table is loaded
' from the database on first read for the selected benefit group, cached in a field, and announced
' to bound views through property-change events. The selected sub-type sets the current flexible
' remuneration row and raises the category flags. Changing a category's number of periods passes
' the new count and that category's cached table to InitializeRemunFlexPeriod.
' MettreAjourRemunerationFlexible saves the selected category through
' EnregistreRemunerationFlexible, then clears every cache so the next reads reload the stored
' rows.
Option Strict On

Imports LORVODOR.Utilitaires
Imports LORVODOR.Model
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.BD
Imports LORVODOR.Data.Entites
Imports System.ComponentModel
Imports System.Data

Partial Public Class OutilDeCalculViewModel
    Inherits ViewModelBase


#Region "Remuneration flexible"

#Region "Champs"
    ''' <summary>
    ''' Montant spécifié par l'utilisateur du nombre de périodes de paie par année.
    ''' </summary>
    Dim _remunNbrPeriodCommissions As Integer?

    ''' <summary>
    ''' Montant spécifié par l'utilisateur du nombre de périodes de paie par année.
    ''' </summary>
    Dim _remunNbrPeriodPourboires As Integer?

    ''' <summary>
    ''' Montant spécifié par l'utilisateur du nombre de périodes de paie par année.
    ''' </summary>
    Dim _remunNbrPeriodALaPiece As Integer?

    ''' <summary>
    ''' Clé primaire de la remuneration flexible commission.
    ''' </summary>
    Dim _remunFlexibleCommissionId As Integer

    ''' <summary>
    ''' Clé primaire de la remuneration flexible pourboires.
    ''' </summary>
    Dim _remunFlexiblePourboiresId As Integer

    ''' <summary>
    ''' Clé primaire de la remuneration flexible à la piece.
    ''' </summary>
    Dim _remunFlexibleALaPieceId As Integer

    ''' <summary>
    ''' Clé primaire de la remuneration flexible bonis.
    ''' </summary>
    Dim _remunFlexibleBonisId As Integer

    ''' <summary>
    ''' Vue des remunerations flexible commission de la periode de l'avantage sélectionné 
    ''' plus les avantages au "groupe 0" du même type d'avantage à créér pour la periode de l'avantage sélectionné.
    ''' </summary>
    Private WithEvents _remunFlexPeriodeCommissions As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable

    ''' <summary>
    ''' Vue des remunerations flexible pourboires de la periode de l'avantage sélectionné plus les avantages au "groupe 0" du 
    ''' même type d'avantage à créér pour la periode de l'avantage sélectionné.
    ''' </summary>
    Private WithEvents _remunFlexPeriodePourboires As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable

    ''' <summary>
    ''' Vue des remunerations flexible à la piece de la periode de l'avantage sélectionné plus les avantages au "groupe 0" du même 
    ''' type d'avantage à créér pour la periode de l'avantage sélectionné.
    ''' </summary>
    Private WithEvents _remunFlexPeriodeALaPiece As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable

    ''' <summary>
    ''' Vue des remunerations flexible bonis de la periode de l'avantage sélectionné plus les avantages au "groupe 0" du 
    ''' même type d'avantage à créér pour la periode de l'avantage sélectionné.
    ''' </summary>
    Private WithEvents _remunFlexPeriodeBonis As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable

    ''' <summary>
    ''' Vue des remunerations flexibles autres de la periode de l'avantage sélectionné.
    ''' </summary>
    Private WithEvents _remunFlexPeriodeAutre As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable

#End Region

#Region "Proprietes"

    ''' <summary>
    ''' Assigning a sub-type also chooses the current flexible remuneration from
    ''' RemunerationsFlexibles, so one assignment updates both selections and the category flags
    ''' that views read.
    ''' </summary>
    Public Property SousTypeAvantageRFSelectionne As V_sous_type_avantageDataSet.V_sous_type_avantageRow
        Get
            Return _sousTypeAvantageRFSelectionne
        End Get
        Set(value As V_sous_type_avantageDataSet.V_sous_type_avantageRow)
            _sousTypeAvantageRFSelectionne = value
            If (_sousTypeAvantageRFSelectionne IsNot Nothing) Then
                ' When the "other" sub-type (AutresID) is selected, the row is not matched by id:
                ' the first row whose remun_nbr_period is not DBNull is taken. Any other sub-type
                ' takes the first row with the same sub-type id. FirstOrDefault leaves the
                ' selection Nothing when no row qualifies.
                If _sousTypeAvantageRFSelectionne.Sous_type_avntg_id = AutresID Then
                    _remunerationFlexibleSelectionne = RemunerationsFlexibles.Where(Function(im) Not (TypeOf (im.remun_nbr_period) Is DBNull)).FirstOrDefault
                Else

                    _remunerationFlexibleSelectionne = RemunerationsFlexibles.Where(Function(ir) ir.Sous_type_avntg_id = _sousTypeAvantageRFSelectionne.Sous_type_avntg_id).FirstOrDefault
                End If
            Else
                ' Clearing the sub-type also clears the selected remuneration, so the two never
                ' disagree.
                _remunerationFlexibleSelectionne = Nothing
            End If
            ' Notifications are raised only after both backing fields are set, so a binding that
            ' reads RemunerationFlexibleSelectionne during the event already sees the new row.
            OnPropertyChanged(New PropertyChangedEventArgs("SousTypeAvantageRFSelectionne"))
            OnPropertyChanged(New PropertyChangedEventArgs("RemunerationFlexibleSelectionne"))
            OnPropertyChanged(New PropertyChangedEventArgs("IsSousTypeAvantageRFCommissionsSelectionne"))
            OnPropertyChanged(New PropertyChangedEventArgs("IsSousTypeAvantageRFPourboiresSelectionne"))
            OnPropertyChanged(New PropertyChangedEventArgs("IsSousTypeAvantageRFALaPieceSelectionne"))
            OnPropertyChanged(New PropertyChangedEventArgs("IsSousTypeAvantageRFBonisSelectionne"))
            OnPropertyChanged(New PropertyChangedEventArgs("IsSousTypeAvantageRFAutreSelectionne"))

            OnPropertyChanged(New PropertyChangedEventArgs("IsSousTypeAvantageRFAutreSelectionne"))
            ' Runs after every notification above, on each assignment including Nothing.
            SetEstEtatChange(False)
        End Set
    End Property

    ''' <summary>
    ''' On the first read with a group selected, the view is queried for that group and the literal
    ''' sub-type id 11. Later reads return the cached table until the field is set back to Nothing,
    ''' as MettreAjourRemunerationFlexible does. With no group selected, the field is returned
    ''' unchanged and may be Nothing.
    ''' </summary>
    Public Property RemunFlexPeriodeCommissions As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable
        Get
            If _remunFlexPeriodeCommissions Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing Then
                _remunFlexPeriodeCommissions = (New V_remun_flex_periode(MainContext.DossiersID)).GetData(New V_remun_flex_periodeCritere With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id, .Sous_type_avntg_id = 11})
            End If
            Return _remunFlexPeriodeCommissions
        End Get
        Set(value As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable)
            ' Replacing the table also raises both commission totals, so bound totals are re-read
            ' against the new table.
            _remunFlexPeriodeCommissions = value
            OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeCommissions"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodeCommissions"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelCommissions"))
        End Set

    End Property

    ''' <summary>
    ''' Uses the same lazy load and caching as the commissions table, with the literal sub-type id
    ''' 12.
    ''' </summary>
    Public Property RemunFlexPeriodePourboires As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable
        Get
            If _remunFlexPeriodePourboires Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing Then
                _remunFlexPeriodePourboires = (New V_remun_flex_periode(MainContext.DossiersID)).GetData(New V_remun_flex_periodeCritere With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id, .Sous_type_avntg_id = 12})
            End If
            Return _remunFlexPeriodePourboires
        End Get
        Set(value As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable)
            _remunFlexPeriodePourboires = value
            OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodePourboires"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodePourboires"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelPourboires"))
        End Set

    End Property

    ''' <summary>
    ''' Uses the same lazy load and caching as the commissions table, with the literal sub-type id
    ''' 13.
    ''' </summary>
    Public Property RemunFlexPeriodeALaPiece As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable
        Get
            If _remunFlexPeriodeALaPiece Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing Then
                _remunFlexPeriodeALaPiece = (New V_remun_flex_periode(MainContext.DossiersID)).GetData(New V_remun_flex_periodeCritere With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id, .Sous_type_avntg_id = 13})
            End If
            Return _remunFlexPeriodeALaPiece
        End Get
        Set(value As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable)
            _remunFlexPeriodeALaPiece = value
            OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeALaPiece"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodeALaPiece"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelALaPiece"))
        End Set

    End Property

    ''' <summary>
    ''' Uses the same lazy load as the other categories, with the literal sub-type id 14. An empty
    ''' result is first passed to AjouterRemunFlexPeriode with the Bonis sub-type, and only then is
    ''' it cached and returned.
    ''' </summary>
    Public Property RemunFlexPeriodeBonis As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable
        Get
            If _remunFlexPeriodeBonis Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing Then
                _remunFlexPeriodeBonis = (New V_remun_flex_periode(MainContext.DossiersID)).GetData(New V_remun_flex_periodeCritere With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id, .Sous_type_avntg_id = 14})
                If _remunFlexPeriodeBonis.Count = 0 Then
                    AjouterRemunFlexPeriode(_remunFlexPeriodeBonis, SousTypeAvantage.SousTypeAvantageValeur.Bonis)
                End If
            End If
            Return _remunFlexPeriodeBonis
        End Get
        Set(value As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable)
            ' Unlike the other category setters, this one raises no total properties.
            _remunFlexPeriodeBonis = value
            OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeBonis"))
        End Set
    End Property

    ''' <summary>
    ''' Loaded on first read for the selected group (sub-types RFAutre01 to RFAutre05); otherwise it holds
    ''' whatever was last assigned. MettreAjourRemunerationFlexible reads the field directly.
    ''' IsAjouterAutresRemunFlexibleEnabled depends on this table, so it is raised as well.
    ''' </summary>
    Public Property RemunFlexPeriodeAutre As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable
        Get
            If _remunFlexPeriodeAutre Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing Then
                Dim autres As New V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable
                ' Each sub-type is queried separately and merged into one new table. The loop
                ' visits every integer from RFAutre01 to RFAutre05, so any enum value that falls
                ' between them is queried as well.
                For sousType As Integer = SousTypeAvantage.SousTypeAvantageValeur.RFAutre01 To SousTypeAvantage.SousTypeAvantageValeur.RFAutre05
                    autres.Merge((New V_remun_flex_periode(MainContext.DossiersID)).GetData(New V_remun_flex_periodeCritere With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id, .Sous_type_avntg_id = sousType}))
                Next
                _remunFlexPeriodeAutre = autres
            End If
            Return _remunFlexPeriodeAutre
        End Get
        Set(value As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable)
            _remunFlexPeriodeAutre = value
            OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeAutre"))
            OnPropertyChanged(New PropertyChangedEventArgs("IsAjouterAutresRemunFlexibleEnabled"))

        End Set
    End Property

    ''' <summary>
    ''' The count is stored before InitializeRemunFlexPeriod runs, so that call and later reads see
    ''' the new value. The backing field is passed rather than the property, so no lazy load happens
    ''' here; if the table was never read, the field is still Nothing.
    ''' </summary>
    Public Property RemunNbrPeriodCommissions As Integer?
        Get
            Return _remunNbrPeriodCommissions
        End Get
        Set(value As Integer?)
            _remunNbrPeriodCommissions = value
            InitializeRemunFlexPeriod(_remunNbrPeriodCommissions, TypesPeriodesCommissionsSelectionne, _remunFlexPeriodeCommissions, SousTypeAvantage.SousTypeAvantageValeur.Commissions, RemunFlexibleCommissionId)
            ' Raised after the call, so views re-read the count, the table and both totals once
            ' any change to the periods is done.
            OnPropertyChanged(New PropertyChangedEventArgs("RemunNbrPeriodCommissions"))
            OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeCommissions"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodeCommissions"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelCommissions"))
        End Set
    End Property

    ''' <summary>
    ''' Follows the same order as RemunNbrPeriodCommissions, using the tips period type, table and
    ''' id.
    ''' </summary>
    Public Property RemunNbrPeriodPourboires As Integer?
        Get
            Return _remunNbrPeriodPourboires
        End Get
        Set(value As Integer?)
            _remunNbrPeriodPourboires = value
            InitializeRemunFlexPeriod(_remunNbrPeriodPourboires, TypesPeriodesPourboiresSelectionne, _remunFlexPeriodePourboires, SousTypeAvantage.SousTypeAvantageValeur.Pourboires, RemunFlexiblePourboiresId)
            OnPropertyChanged(New PropertyChangedEventArgs("RemunNbrPeriodPourboires"))
            OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodePourboires"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodePourboires"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelPourboires"))
        End Set
    End Property

    ''' <summary>
    ''' Follows the same order as RemunNbrPeriodCommissions, using the piece-work period type, table
    ''' and id.
    ''' </summary>
    Public Property RemunNbrPeriodALaPiece As Integer?
        Get
            Return _remunNbrPeriodALaPiece
        End Get
        Set(value As Integer?)
            _remunNbrPeriodALaPiece = value
            InitializeRemunFlexPeriod(_remunNbrPeriodALaPiece, TypesPeriodesALaPieceSelectionne, _remunFlexPeriodeALaPiece, SousTypeAvantage.SousTypeAvantageValeur.ALaPiece, RemunFlexibleALaPieceId)
            OnPropertyChanged(New PropertyChangedEventArgs("RemunNbrPeriodALaPiece"))
            OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeALaPiece"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodeALaPiece"))
            OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelALaPiece"))
        End Set
    End Property


    ''' <summary>
    ''' These four id accessors raise no change notification, so views bound to them are not
    ''' refreshed when a value is assigned.
    ''' </summary>
    Public Property RemunFlexibleCommissionId As Integer
        Get
            Return _remunFlexibleCommissionId
        End Get
        Set(value As Integer)
            _remunFlexibleCommissionId = value
        End Set
    End Property

    Public Property RemunFlexiblePourboiresId As Integer
        Get
            Return _remunFlexiblePourboiresId
        End Get
        Set(value As Integer)
            _remunFlexiblePourboiresId = value
        End Set
    End Property


    Public Property RemunFlexibleALaPieceId As Integer
        Get
            Return _remunFlexibleALaPieceId
        End Get
        Set(value As Integer)
            _remunFlexibleALaPieceId = value
        End Set
    End Property


    Public Property RemunFlexibleBonisId As Integer
        Get
            Return _remunFlexibleBonisId
        End Get
        Set(value As Integer)
            _remunFlexibleBonisId = value
        End Set
    End Property

#Region "methodes privées"

    ''' <summary>
    ''' Saves exactly one category per call: the flags are tested in order and the first true one
    ''' decides which table is saved. If no flag is true, nothing is saved, but the caches are still
    ''' cleared.
    ''' </summary>
    Private Sub MettreAjourRemunerationFlexible()
        If SousTypeAvantageRFSelectionne IsNot Nothing Then
            ' Called before the save, and only when a sub-type is selected, because the selected
            ' sub-type is passed in.
            InitializerCategorieEmploiAvantage(TypeAvantage.TypeAvantageValeur.RemunerationFlexible, SousTypeAvantageRFSelectionne)
        End If
        If IsSousTypeAvantageRFCommissionsSelectionne Then
            EnregistreRemunerationFlexible(RemunFlexPeriodeCommissions)
        ElseIf IsSousTypeAvantageRFPourboiresSelectionne Then
            EnregistreRemunerationFlexible(RemunFlexPeriodePourboires)
        ElseIf IsSousTypeAvantageRFALaPieceSelectionne Then
            EnregistreRemunerationFlexible(RemunFlexPeriodeALaPiece)
        ElseIf IsSousTypeAvantageRFBonisSelectionne Then
            EnregistreRemunerationFlexible(RemunFlexPeriodeBonis)
        ElseIf IsSousTypeAvantageRFAutreSelectionne Then
            EnregistreRemunerationFlexible(_remunFlexPeriodeAutre)
        End If
        ' Clearing every cached table and RemunerationsFlexibles makes the getters query the
        ' database again on their next read. The notifications below trigger those reads in bound
        ' views, which then show the stored rows, including ids assigned on insert.
        _remunFlexPeriodeCommissions = Nothing
        _remunFlexPeriodePourboires = Nothing
        _remunFlexPeriodeALaPiece = Nothing
        _remunFlexPeriodeBonis = Nothing
        _remunFlexPeriodeAutre = Nothing
        _remunerationsFlexibles = Nothing
        OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeCommissions"))
        OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodePourboires"))
        OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeALaPiece"))
        OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeBonis"))
        OnPropertyChanged(New PropertyChangedEventArgs("RemunFlexPeriodeAutre"))
        OnPropertyChanged(New PropertyChangedEventArgs("RemunerationsFlexibles"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodeCommissions"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelCommissions"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodePourboires"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelPourboires"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalPeriodeALaPiece"))
        OnPropertyChanged(New PropertyChangedEventArgs("TotalAnnuelALaPiece"))
        OnPropertyChanged(New PropertyChangedEventArgs("IsAjouterAutresRemunFlexibleEnabled"))
    End Sub

    ''' <summary>
    ''' Writes one remuneration_flexible header for each sub-type found in the table and replaces
    ''' that header's period rows. GroupAvantageSelectionne must be set, because both data-access
    ''' objects and every query use its id. The work is done in two passes: the first updates or
    ''' inserts the headers and deletes their old periods, and the second inserts the new periods.
    ''' </summary>
    Private Sub EnregistreRemunerationFlexible(remunerationFlexPeriod As V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable)
        Dim remunerationFlexible As New Remuneration_flexible(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)
        Dim remunFlexPeriode As New Remun_flex_periode(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)

        For Each periode As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In remunerationFlexPeriod
            Dim aEnregistrer As Boolean = True
            ' When the "other" category is selected, a row with a zero amount is skipped in both
            ' passes. A sub-type whose rows are all zero keeps its stored header and periods. For
            ' example, with "other" rows of 0 and 150, only the sub-type of the 150 row is
            ' written.
            If IsSousTypeAvantageRFAutreSelectionne AndAlso periode.remun_mnt_period = 0 Then
                aEnregistrer = False
            End If
            If aEnregistrer Then
                ' The existing header is looked up by group and sub-type. If none exists, a new
                ' detached row is created, and its fields are then copied from the view row.
                Dim remunerationFlexibleRow As Remuneration_flexibleDataSet.remuneration_flexibleRow = remunerationFlexible.GetData(New Remuneration_flexibleCritere With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id, .Sous_type_avntg_id = periode.Sous_type_avntg_id}).FirstOrDefault
                If remunerationFlexibleRow Is Nothing Then
                    remunerationFlexibleRow = (New Remuneration_flexibleDataSet.remuneration_flexibleDataTable).Newremuneration_flexibleRow
                End If
                remunerationFlexibleRow.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id
                remunerationFlexibleRow.Sous_type_avntg_id = periode.Sous_type_avntg_id
                ' The description is copied only when it is not null, so a stored description
                ' survives a null in the view.
                If Not periode.IsRemun_descNull Then
                    remunerationFlexibleRow.Remun_desc = periode.Remun_desc
                End If
                remunerationFlexibleRow.remun_nbr_period = periode.remun_nbr_period
                remunerationFlexibleRow.renum_type_period = periode.renum_type_period
                remunerationFlexibleRow.remun_typeDonnees = periode.remun_typeDonnees
                ' A positive Remun_flex_id means the header came from the database and is updated.
                ' A new row gets remun_flex_num set to 0 and is inserted.
                If remunerationFlexibleRow.Remun_flex_id > 0 Then
                    remunerationFlexible.Update(remunerationFlexibleRow)
                Else
                    remunerationFlexibleRow.remun_flex_num = 0
                    remunerationFlexible.Insert(remunerationFlexibleRow)
                End If
                ' All stored periods of the header are deleted here, before any insert happens in
                ' the second pass. When several rows share a sub-type, for example commission
                ' periods 1, 2 and 3, the first row deletes the old periods and the next two find
                ' none. The second pass then inserts all three periods. If deletes and inserts
                ' were interleaved, the row for period 2 would delete the period 1 just inserted.
                Dim periodesExistantes As Remun_flex_periodeDataSet.Remun_flex_periodeDataTable = remunFlexPeriode.GetData(New Remun_flex_periodeCritere With {.Remun_flex_id = remunerationFlexibleRow.Remun_flex_id})
                For Each periodeExistante As Remun_flex_periodeDataSet.Remun_flex_periodeRow In periodesExistantes
                    remunFlexPeriode.Delete(periodeExistante.Remun_flex_periode_int)
                Next
            End If
        Next

        ' Repeats the same skip test, so periods are inserted for exactly the rows whose headers
        ' the first pass wrote.
        For Each periode As V_remun_flex_periodeDataSet.V_remun_flex_periodeRow In remunerationFlexPeriod
            Dim aEnregistrer As Boolean = True
            If IsSousTypeAvantageRFAutreSelectionne AndAlso periode.remun_mnt_period = 0 Then
                aEnregistrer = False
            End If
            If aEnregistrer Then
                ' The header is read back from the database instead of being reused from the first
                ' pass. This gives Remun_flex_id from the stored row, whether that header was
                ' updated or newly inserted.
                Dim remunerationFlexibleRow As Remuneration_flexibleDataSet.remuneration_flexibleRow = remunerationFlexible.GetData(New Remuneration_flexibleCritere With {.Groupe_avantage_id = GroupAvantageSelectionne.Groupe_avantage_id, .Sous_type_avntg_id = periode.Sous_type_avntg_id}).FirstOrDefault
                ' Each kept view row becomes one new period row that carries its period number and
                ' amount.
                Dim nouvellePeriode As Remun_flex_periodeDataSet.Remun_flex_periodeRow = (New Remun_flex_periodeDataSet.Remun_flex_periodeDataTable).NewRemun_flex_periodeRow
                nouvellePeriode.Remun_flex_id = remunerationFlexibleRow.Remun_flex_id
                nouvellePeriode.remun_num_period = periode.remun_num_period
                nouvellePeriode.remun_mnt_period = periode.remun_mnt_period
                remunFlexPeriode.Insert(nouvellePeriode)
            End If
        Next
    End Sub

#End Region
#End Region

#End Region

End Class
