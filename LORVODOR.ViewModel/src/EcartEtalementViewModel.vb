' Lets the user review the salary spreading gaps of the current event. The user can change either
' the first payment date of the maintenance sub-folder or the gap and number of payments of one
' job category. ChargerDonnee asks the gap service for the rows, the five payment column dates and
' its flags. From those flags it picks a bit-flag state that drives the Est... properties the view
' binds to. MettreAjour saves either the date or the selected category, depending on
' ActionMiseAJourCategorie, and then reloads everything. Selecting a row fills the edit fields
' through EcartSelectionne, and both loading and cancelling reset the changed-state flag.
Imports LORVODOR.ViewModel.Base
Imports LORVODOR.ViewModel.DataContext
Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.Data.Entites
Imports System.ComponentModel
Imports LORVODOR.Model
Imports System.Collections.ObjectModel

Public Class EcartEtalementViewModel

    Inherits ViewModelBase

#Region " Propriétés et champs"

#Region "Ecart Etalement"
    ''' <summary>
    ''' Rows shown in the grid; each load replaces the whole collection.
    ''' </summary>
    Private _listeEcarts As ObservableCollection(Of EcartEtalement)
    ''' <summary>
    ''' Selected row; setting it through EcartSelectionne refills the edit fields below.
    ''' </summary>
    Private _ecartSelectionne As EcartEtalement
    ''' <summary>
    ''' Payment count edited for the selected category; it is reset to 0 after a category save or a
    ''' deselection.
    ''' </summary>
    Private _ecartNbVersement As Integer
    ''' <summary>
    ''' First payment date held as text: yyyy-MM-dd after a load, the default date format after a
    ''' row is selected.
    ''' </summary>
    Private _ecartDatePremierVersement As String
    ''' <summary>
    ''' Gap typed for the selected category, as text; empty or "0" means no gap is saved.
    ''' </summary>
    Private _ecartSalarialeExercice As String

    ''' <summary>
    ''' Name of the selected category, copied from the row and cleared when the selection is
    ''' cleared.
    ''' </summary>
    Private _nomCategorieSelectionnee As String

    ''' <summary>
    ''' Starts at zero, which tests false for every flag, so nothing is visible or editable until
    ''' ChargerDonnee picks a state.
    ''' </summary>
    Private _etatEcartEtalement As EtatEcartEtalementEnum



#End Region

    ' Le header pour le versement contient la date
    Private _headerVersement1 As String
    Private _headerVersement2 As String
    Private _headerVersement3 As String
    Private _headerVersement4 As String
    Private _headerVersement5 As String

    ''' <summary>
    ''' Column visibility for the five payment years; ChargerDonnee sets all five to True when a
    ''' first payment date exists.
    ''' </summary>
    Private _versement1erAnneeVisible As Boolean
    Private _versement2ndAnneeVisible As Boolean
    Private _versement3eAnneeVisible As Boolean
    Private _versement4eAnneeVisible As Boolean
    Private _versement5eAnneeVisible As Boolean

    ''' <summary>
    ''' First payment date and event date of the spreading gaps, read with them.
    ''' </summary>
    Public Property DatePremierVersement As Date?
    Public Property DateEvenement As Date

#End Region

#Region "Constructeur"

    ''' <summary>
    ''' With EstChargementFinal False no service call is made, and the state stays zero until a
    ''' later load.
    ''' </summary>
    Public Sub New(ByVal mainContext As MainWindowDataContext, ByVal EstChargementFinal As Boolean)
        MyBase.New(mainContext)

        If (EstChargementFinal = True) Then
            ChargerDonnee()
        End If

    End Sub

#End Region
    ''' <summary>
    ''' Chooses which save MettreAjour performs and whether the payment count rule in Validation
    ''' applies: True saves the selected category, False saves the date.
    ''' </summary>
    Public Property ActionMiseAJourCategorie As Boolean
    ''' <summary>
    ''' These are bit flags tested with And in the Est... properties. ModeExercice 39 holds bits 2,
    ''' 4 and 32, so the grid is visible and the date and the selected category (payments of the
    ''' exercise gap) editable. ModePremierEvenementMaintien 5 holds 4
    ''' but not 2, so the date is editable and the grid hidden. ModeDateNull 4 alone makes only the
    ''' date editable.
    ''' </summary>
    Private Enum EtatEcartEtalementEnum

        GrilleVisible = 2
        ModeDateNull = 4

        ModeExercice = 39
        ModePremierEvenementMaintien = 5


        ModeSpecial = 9

        CategorieVisible = 16
        CategorieEditable = 32


    End Enum

    Private Property EtatEcartEtalement As EtatEcartEtalementEnum

        Get
            Return _etatEcartEtalement
        End Get

        Set(value As EtatEcartEtalementEnum)
            ' Only a real change raises notifications. They go to the four derived flags the view
            ' binds to, not to the state itself.
            If value <> _etatEcartEtalement Then
                _etatEcartEtalement = value
                OnPropertyChanged(New PropertyChangedEventArgs("EstGrilleVisible"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstDateEditable"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstCategorieVisible"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstCategorieEditable"))
            End If
        End Set

    End Property

    Public ReadOnly Property EstGrilleVisible As Boolean
        Get
            ' Example: ModeExercice 39 And 2 is 2, so the grid shows; ModePremierEvenementMaintien
            ' 5 And 2 is 0, so it is hidden.
            Return ((EtatEcartEtalement And EtatEcartEtalementEnum.GrilleVisible) = EtatEcartEtalementEnum.GrilleVisible)
        End Get
    End Property

    Public ReadOnly Property EstDateEditable As Boolean
        Get
            ' Each of 39, 5 and 4 contains the bit 4, so every state ChargerDonnee picks makes the
            ' date editable.
            Return ((EtatEcartEtalement And EtatEcartEtalementEnum.ModeDateNull) = EtatEcartEtalementEnum.ModeDateNull)
        End Get
    End Property


    Public ReadOnly Property EstCategorieVisible As Boolean
        Get
            ' 39 And 16 is 0, so under ModeExercice the category block reports as hidden.
            Return ((EtatEcartEtalement And EtatEcartEtalementEnum.CategorieVisible) = EtatEcartEtalementEnum.CategorieVisible)
        End Get
    End Property

    Public ReadOnly Property EstCategorieEditable As Boolean
        Get

            ' Without a selected row nothing can be edited, whatever the state; this also gives
            ' SetEstEtatChange a False value after a deselection.
            If EcartSelectionne Is Nothing Then
                Return False
            End If

            ' 39 And 32 is 32, so a selected row is editable under ModeExercice; under 5 or 4 it
            ' is not.
            Return ((EtatEcartEtalement And EtatEcartEtalementEnum.CategorieEditable) = EtatEcartEtalementEnum.CategorieEditable)


        End Get
    End Property

    Protected Overrides Sub AmorcerProprietes()

    End Sub

    ''' <summary>
    ''' Loads the gaps for the current sub-folder and its current maintenance sub-folder, fills the
    ''' headers and the grid, then picks the state and marks the step unchanged.
    ''' </summary>
    Private Sub ChargerDonnee()
        Dim myservice As IServiceEcartEtalement = New ServiceEcartEtalement(MainContext.DossiersID)

        Dim ExtrantEcarts As ExtrantObtenirEcartEtalementEvenement = myservice.ObtenirEcartEtalementEvenement(New IntrantObtenirEcartEtalementEvenement With {
            .IdSousDossierEvenement = MainContext.SousDossierID,
            .IdSousDossierMaintient = MainContext.SousDossierMaintienCourantID
        })


        'La date premier versement existe et a une date
        If (ExtrantEcarts.EstDatePremierVersementPresent = True) Then

            ' When the service reports a date as present, the list must hold at least one row and
            ' the first row's DatePremierVersement must have a value, because both are read
            ' without checks.
            DatePremierVersement = ExtrantEcarts.ListeEcartEtalement(0).DatePremierVersement
            DateEvenement = ExtrantEcarts.ListeEcartEtalement(0).DateEvenement

            ' Valeur à afficher dans les headers de la grille
            HeaderVersement1 = $"Versement dû le {System.Environment.NewLine}{ExtrantEcarts.ZoneDateVersement.Date1Affichage}"
            HeaderVersement2 = $"Versement dû le {System.Environment.NewLine}{ExtrantEcarts.ZoneDateVersement.Date2Affichage}"
            HeaderVersement3 = $"Versement dû le {System.Environment.NewLine}{ExtrantEcarts.ZoneDateVersement.Date3Affichage}"
            HeaderVersement4 = $"Versement dû le {System.Environment.NewLine}{ExtrantEcarts.ZoneDateVersement.Date4Affichage}"
            HeaderVersement5 = $"Versement dû le {System.Environment.NewLine}{ExtrantEcarts.ZoneDateVersement.Date5Affichage}"

            Versement1erAnneeVisible = True
            Versement2ndAnneeVisible = True
            Versement3eAnneeVisible = True
            Versement4eAnneeVisible = True
            Versement5eAnneeVisible = True

            ' Grille contenant les écarts
            ListeEcarts = New ObservableCollection(Of EcartEtalement)(ExtrantEcarts.ListeEcartEtalement)

            ' Pour la première année
            EcartDatePremierVersement = ExtrantEcarts.ListeEcartEtalement.First().DatePremierVersement.Value.ToString("yyyy-MM-dd")


            ' An existing fiscal-year value, or any event but the first of the maintenance, shows
            ' the grid, the date and the category (39). Only the first event without one hides the grid (5).
            If (ExtrantEcarts.EstExercicePresent = True) Then

                EtatEcartEtalement = EtatEcartEtalementEnum.ModeExercice

            Else
                'Premier évènement du maintien on met un placeholder pour la date du premier versement
                If (ExtrantEcarts.EstPremierEvenement) Then
                    EtatEcartEtalement = EtatEcartEtalementEnum.ModePremierEvenementMaintien
                Else
                    EtatEcartEtalement = EtatEcartEtalementEnum.ModeExercice
                End If

            End If

        Else
            ' Without a date, only the first event of the maintenance gets a state (ModeDateNull
            ' 4). In other cases the previous state is kept, which is zero on a first load.
            If (ExtrantEcarts.EstPremierEvenement) Then
                'LORVODOR-894
                'On permet d'avoir le placeholderText puisqu'on a pas encore de date de versement
                EtatEcartEtalement = EtatEcartEtalementEnum.ModeDateNull
            End If

        End If

        ' A load counts as a fresh start, so the changed flag is cleared even when a save
        ' triggered the reload.
        SetEstEtatChange(False)
    End Sub


#Region " Méthodes Base"

    Protected Overrides Sub AssignerProprietesSpecifique()
    End Sub


    Protected Overrides ReadOnly Property Domaine As String
        Get
            Return "EcartEtalement"
        End Get
    End Property

    Protected Overrides Sub EtapeIDChanged()

    End Sub

    Protected Overrides Sub InitierClasse()

    End Sub

    ''' <summary>
    ''' On success the data is reloaded, so the headers, grid and state reflect the recalculated
    ''' gaps; on failure the fields keep what was typed.
    ''' </summary>
    Protected Overrides Function MettreAjour() As Boolean
        Dim ResultatValide As Boolean

        If (ActionMiseAJourCategorie) Then
            ResultatValide = MettreAjourCategorie()
        Else
            ResultatValide = MettreAjourDate()
        End If

        If ResultatValide Then
            ChargerDonnee()


        End If
        Return ResultatValide
    End Function

    ''' <summary>
    ''' Returns False and writes nothing when the date text is Nothing.
    ''' </summary>
    Private Function MettreAjourDate() As Boolean

        Dim ResultatValide As Boolean = False

        If Not IsNothing(EcartDatePremierVersement) Then

            ' The date is written on the maintenance sub-folder, with its effective date cleared,
            ' before the gaps of the current sub-folder are recalculated, so the calculation uses
            ' the new date.
            Dim s = New Sous_dossier(MainContext.DossiersID)
            ' CDate parses the text with the current culture. A load supplies yyyy-MM-dd, while
            ' selecting a row supplies the default ToString form of the date.
            s.MiseAJourAutreDossier(New IntrantMiseAJourAutreDossier With {.EstSousDossierDateEffectiveNull = True,
                                                                           .EstSousDossierDatePremierVersementExcerciceNull = False,
                                                                           .SousDossierDatePremierVersementExcercice = CDate(EcartDatePremierVersement),
                                                                           .IdSousDossierAutre = MainContext.SousDossierMaintienCourantID})

            Dim service As New Categorie_Emploi(MainContext.DossiersID)
            service.CalculerEcartEtalement(New IntrantCalculerEcartEtalement With {.IdSousDossier = MainContext.SousDossierID})

            ResultatValide = True

        End If
        Return ResultatValide

    End Function

    ''' <summary>
    ''' Saves the gap and the number of payments for the selected row's category; returns False when
    ''' no row is selected.
    ''' </summary>
    Private Function MettreAjourCategorie() As Boolean

        Dim ResultatValide As Boolean = False
        Dim EcartEtalementValue As Decimal? = Nothing

        If EcartSelectionne IsNot Nothing Then

            ' An empty entry or exactly "0" saves no gap (Nothing). "12" saves 12, and "0.0" is
            ' not equal to "0", so it is converted and saved as zero.
            If Not String.IsNullOrEmpty(EcartSalarialeExercice) AndAlso String.Compare(EcartSalarialeExercice, "0") <> 0 Then

                ' Convert.ToDecimal follows the current culture and throws on text that is not a
                ' number.
                EcartEtalementValue = Convert.ToDecimal(EcartSalarialeExercice)

            End If

            Dim service As New Categorie_Emploi(MainContext.DossiersID)
            service.MiseajourEcartEtalementCategorieEmploi(New IntrantMiseAjourEcartEtalementCategorieEmploi With {
                                                               .EcartEtalement = EcartEtalementValue,
                                                               .IdSousDossier = MainContext.SousDossierID,
                                                               .NombreVersement = EcartNbVersement,
                                                               .NumeroCategorie = EcartSelectionne.NumeroCategorieEmploi
                                                               })
            ' Clearing the selection runs RemplirChampsEcart(Nothing) and SetEstEtatChange(False)
            ' through the setter. The two lines after it then set the gap to an empty string
            ' instead of Nothing.
            EcartSelectionne = Nothing

            ResultatValide = True

            EcartSalarialeExercice = String.Empty
            EcartNbVersement = 0

        End If

        Return ResultatValide

    End Function


    ''' <summary>
    ''' Cancelling drops the selection, which blanks the edit fields, and marks the step unchanged;
    ''' the date field keeps its value.
    ''' </summary>
    Public Sub Annuler()
        EcartSelectionne = Nothing
        SetEstEtatChange(False)

    End Sub

    ''' <summary>
    ''' Only the payment count and the date are listed here; the gap text is not.
    ''' </summary>
    Protected Overrides ReadOnly Property ProprietesListe As List(Of String)
        Get
            Dim ListeProprietesValides As New List(Of String)

            ListeProprietesValides.Add("EcartNbVersement")
            ListeProprietesValides.Add("EcartDatePremierVersement")

            Return ListeProprietesValides
        End Get

    End Property

    Protected Overrides Function SupprimerElement() As Boolean
        ' Returns True without writing anything.
        Return True
    End Function

    Default Protected Overrides ReadOnly Property Validation(columnName As String) As String
        Get
            Dim result As String = Nothing
            Select Case (columnName)
                Case "EcartNbVersement"
                    ' The count must be at least 1 only while a category save is active and a row
                    ' is editable. For example, 0 with a selected row under ModeExercice gives
                    ' message OUV-090200.
                    If ActionMiseAJourCategorie AndAlso EstCategorieEditable() AndAlso EcartNbVersement < 1 Then
                        result = GetDomaineValeurMessage("OUV-090200")
                    End If
                Case "EcartDatePremierVersement"
                    ' An empty or missing date text is an error in every mode.
                    If String.IsNullOrEmpty(EcartDatePremierVersement) Then
                        result = GetDomaineValeurMessage("OUV-090201")
                    End If
            End Select

            Return result
        End Get
    End Property

    ''' <summary>
    ''' Validation de l'étape
    ''' </summary>
    Public Overrides Function ValiderEtape(args As String) As PropertyExceptionArgs
        Dim ValidationAcces As PropertyExceptionArgs
        Dim ValidationListeEcartAvecEmploi As PropertyExceptionArgs
        ' Page access is checked first. The employment and category check runs only after access
        ' passes, and its result, possibly Nothing, is returned as is.
        ValidationAcces = RMU_00_ValiderAccesPage()
        If Not IsNothing(ValidationAcces) Then
            Return ValidationAcces
        End If
        ValidationListeEcartAvecEmploi = RMU_02_ValiderEmploisEtCategorie()
        Return ValidationListeEcartAvecEmploi
    End Function

    Private Sub RemplirChampsEcart(ByVal value As EcartEtalement)

        ' A non-null row copies its values into the fields; Nothing resets the count, the gap and
        ' the category name but leaves the date.
        If Not IsNothing(value) Then

            ' A gap of 0 or less shows as an empty field, so saving it again stores no gap.
            If value.EcartEtalementSaisi > 0D Then

                EcartSalarialeExercice = value.EcartEtalementSaisi.ToString()

            Else
                EcartSalarialeExercice = String.Empty

            End If

            ' Without a row date, the previous date text is kept.
            If Not IsNothing(value.DatePremierVersement) Then

                ' ToString here gives the default date format, not yyyy-MM-dd.
                EcartDatePremierVersement = value.DatePremierVersement.ToString()

            End If

            EcartNbVersement = value.NombreVersement

        Else
            EcartNbVersement = 0
            EcartSalarialeExercice = Nothing
            NomCategorieSelectionnee = Nothing

        End If

    End Sub

#End Region

#Region "Encapsulations"

    Public Property ListeEcarts As ObservableCollection(Of EcartEtalement)

        Get
            Return _listeEcarts
        End Get

        Set(value As ObservableCollection(Of EcartEtalement))
            ' Notifies only when a different collection instance is set; the ObservableCollection
            ' reports changes inside itself.
            If Not _listeEcarts Is value Then
                _listeEcarts = value
                OnPropertyChanged(New PropertyChangedEventArgs("ListeEcarts"))
            End If
        End Set

    End Property

    Public Property EcartSelectionne As EcartEtalement

        Get
            Return _ecartSelectionne
        End Get

        Set(value As EcartEtalement)
            ' The comparison uses the <> operator of EcartEtalement. The name is updated only for
            ' a non-null value, and on deselection RemplirChampsEcart clears it instead.
            If _ecartSelectionne <> value Then
                _ecartSelectionne = value
                OnPropertyChanged(New PropertyChangedEventArgs("EcartSelectionne"))
                OnPropertyChanged(New PropertyChangedEventArgs("EstCategorieEditable"))
                If Not IsNothing(value) Then
                    NomCategorieSelectionnee = value.NomCategorieEmploi
                End If

            End If
            ' These two lines run even when the same row is set again, so reselecting reloads the
            ' fields from the row and recomputes the changed flag from EstCategorieEditable.
            RemplirChampsEcart(value)
            SetEstEtatChange(EstCategorieEditable)
        End Set

    End Property

    Public Property EcartNbVersement As Integer

        Get
            Return _ecartNbVersement
        End Get

        Set(value As Integer)
            If Not _ecartNbVersement = value Then
                _ecartNbVersement = value
                OnPropertyChanged(New PropertyChangedEventArgs("EcartNbVersement"))
            End If
        End Set

    End Property

    Public Property EcartDatePremierVersement As String

        Get
            Return _ecartDatePremierVersement
        End Get

        Set(value As String)
            ' VB string = treats Nothing and an empty string as equal, so switching between the
            ' two raises no notification; the other string setters here behave the same way.
            If Not _ecartDatePremierVersement = value Then
                _ecartDatePremierVersement = value
                OnPropertyChanged(New PropertyChangedEventArgs("EcartDatePremierVersement"))
            End If
        End Set

    End Property

    Public Property EcartSalarialeExercice As String

        Get
            Return _ecartSalarialeExercice
        End Get

        Set(value As String)
            If Not _ecartSalarialeExercice = value Then
                _ecartSalarialeExercice = value
                OnPropertyChanged(New PropertyChangedEventArgs("EcartSalarialeExercice"))
            End If
        End Set

    End Property

    Public Property NomCategorieSelectionnee As String

        Get
            Return _nomCategorieSelectionnee
        End Get

        Set(value As String)
            If Not _nomCategorieSelectionnee = value Then
                _nomCategorieSelectionnee = value
                OnPropertyChanged(New PropertyChangedEventArgs("NomCategorieSelectionnee"))
            End If
        End Set

    End Property

#Region "Header versement"
    ''' <summary>
    ''' ChargerDonnee sets each header to a fixed label, a line break and the display date from the
    ''' service's ZoneDateVersement.
    ''' </summary>
    Public Property HeaderVersement1 As String

        Get
            Return _headerVersement1
        End Get

        Set(value As String)
            If Not _headerVersement1 = value Then
                _headerVersement1 = value
                OnPropertyChanged(New PropertyChangedEventArgs("HeaderVersement1"))
            End If
        End Set

    End Property

    Public Property HeaderVersement2 As String

        Get
            Return _headerVersement2
        End Get

        Set(value As String)
            If Not _headerVersement2 = value Then
                _headerVersement2 = value
                OnPropertyChanged(New PropertyChangedEventArgs("HeaderVersement2"))
            End If
        End Set

    End Property

    Public Property HeaderVersement3 As String

        Get
            Return _headerVersement3
        End Get

        Set(value As String)
            If Not _headerVersement3 = value Then
                _headerVersement3 = value
                OnPropertyChanged(New PropertyChangedEventArgs("HeaderVersement3"))
            End If
        End Set

    End Property

    Public Property HeaderVersement4 As String

        Get
            Return _headerVersement4
        End Get

        Set(value As String)
            If Not _headerVersement4 = value Then
                _headerVersement4 = value
                OnPropertyChanged(New PropertyChangedEventArgs("HeaderVersement4"))
            End If
        End Set

    End Property

    Public Property HeaderVersement5 As String

        Get
            Return _headerVersement5
        End Get

        Set(value As String)
            If Not _headerVersement5 = value Then
                _headerVersement5 = value
                OnPropertyChanged(New PropertyChangedEventArgs("HeaderVersement5"))
            End If
        End Set

    End Property
#End Region
    Public Property Versement1erAnneeVisible As Boolean

        Get
            Return _versement1erAnneeVisible
        End Get

        Set(value As Boolean)
            If Not _versement1erAnneeVisible = value Then
                _versement1erAnneeVisible = value
                OnPropertyChanged(New PropertyChangedEventArgs("Versement1erAnneeVisible"))
            End If
        End Set

    End Property

    Public Property Versement2ndAnneeVisible As Boolean

        Get
            Return _versement2ndAnneeVisible
        End Get

        Set(value As Boolean)
            If Not _versement2ndAnneeVisible = value Then
                _versement2ndAnneeVisible = value
                OnPropertyChanged(New PropertyChangedEventArgs("Versement2ndAnneeVisible"))
            End If
        End Set

    End Property

    Public Property Versement3eAnneeVisible As Boolean

        Get
            Return _versement3eAnneeVisible
        End Get

        Set(value As Boolean)
            If Not _versement3eAnneeVisible = value Then
                _versement3eAnneeVisible = value
                OnPropertyChanged(New PropertyChangedEventArgs("Versement3eAnneeVisible"))
            End If
        End Set

    End Property

    Public Property Versement4eAnneeVisible As Boolean

        Get
            Return _versement4eAnneeVisible
        End Get

        Set(value As Boolean)
            If Not _versement4eAnneeVisible = value Then
                _versement4eAnneeVisible = value
                OnPropertyChanged(New PropertyChangedEventArgs("Versement4eAnneeVisible"))
            End If
        End Set

    End Property

    Public Property Versement5eAnneeVisible As Boolean

        Get
            Return _versement5eAnneeVisible
        End Get

        Set(value As Boolean)
            If Not _versement5eAnneeVisible = value Then
                _versement5eAnneeVisible = value
                OnPropertyChanged(New PropertyChangedEventArgs("Versement5eAnneeVisible"))
            End If
        End Set

    End Property

    Public ReadOnly Property TextePasDeDatePremierVersement As String

        Get
            ' The message is looked up on each read; it is the text for the case with no first
            ' payment date yet, as in the ModeDateNull state.
            Return GetDomaineValeurMessage("OUV-090203")
        End Get

    End Property

#End Region

End Class
