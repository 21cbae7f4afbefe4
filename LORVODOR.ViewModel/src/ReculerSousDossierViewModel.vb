' Lets the user step the file back through its sub-file history. It loads the history view once,
' hides rows whose ordre starts with V, and derives from the remaining rows whether going back or
' redoing is allowed. SousDossierPrecedent is likewise loaded once and cached.
Imports System.Linq
Imports LORVODOR.Data.Entites
Imports LORVODOR.Data.Entites.DataExtensions
Imports LORVODOR.Model
Imports LORVODOR.ViewModel.DataContext

Public Class ReculerSousDossierViewModel
	Inherits Base.ViewModelBase

	''' <summary>
	''' Retourner la table Sous_dossier ordonnée par date effective
	''' </summary>
	Public ReadOnly Property SousDossiers As V_historiqueDataSet.V_historiqueDataTable
		Get
			' Loaded with an empty criterion and cached; the row filter applies only to
			' DefaultView, so the table itself still holds the hidden rows.
			If (Me._sousDossiers Is Nothing) Then

				Dim _service As New V_historique(Me.MainContext.DossiersID)

				Dim critere As New Data.Entites.V_historiqueCritere()

				Me._sousDossiers = _service.GetData(critere)

				Me._sousDossiers.DefaultView.RowFilter = "ordre not like 'V%'"
			End If
			Return Me._sousDossiers
		End Get
	End Property

	Private _sousDossiers As Data.Entites.V_historiqueDataSet.V_historiqueDataTable

	Public Sub New(mainContext As MainWindowDataContext)
		MyBase.New(mainContext)
	End Sub

	Protected Overrides Sub AmorcerProprietes()
		'rien à faire
	End Sub

	Protected Overrides Sub AssignerProprietesSpecifique()

	End Sub

	Protected Overrides ReadOnly Property Domaine As String
		Get
			Return "ReculerSousDossier"
		End Get
	End Property

	Protected Overrides Sub EtapeIDChanged()

	End Sub

	Protected Overrides Sub InitierClasse()

	End Sub

	Protected Overrides Function MettreAjour() As Boolean
		Return True
	End Function

	Protected Overrides ReadOnly Property ProprietesListe As System.Collections.Generic.List(Of String)
		Get
			Return Nothing
		End Get
	End Property

	Public ReadOnly Property EstRetourArrierePossible As Boolean
		Get
			' Going back needs at least two visible history rows.
			Return Not (Me.SousDossiers Is Nothing OrElse Me.SousDossiers.DefaultView.Count < 2)
		End Get
	End Property


	Public ReadOnly Property EstRefaireAffichagePossible As Boolean
		Get
			' Same two-row rule as EstRetourArrierePossible, then limited further to the
			' Implantation and Equite states.
			Dim delegAllowed As Boolean = Not (Me.SousDossiers Is Nothing OrElse Me.SousDossiers.DefaultView.Count < 2)
			If delegAllowed Then
				'Impossible de refaire après un retour avant que les CD soit réévalué
				Dim etat As EnumEtatApplication = New ContexteHistorique(Me.MainContext.SousDossier).EtatApplication
				If etat = EnumEtatApplication.Implantation OrElse etat = EnumEtatApplication.Equite Then

					' Built on the table rather than DefaultView, so rows whose ordre starts with
					' V count too; it keeps rows whose sdoss_type contains N and whose effective
					' date is null, read from their original values.
					Dim sousDossiersNonEvalues As New System.Data.DataView(Me.SousDossiers, "sdoss_type like '%N%' AND sdoss_date_effective is null", "", DataViewRowState.OriginalRows)

					Return sousDossiersNonEvalues.Count > 0 	  'Reset à permis de remettre en jeu le dernier CD.  

				End If
			End If
			Return False
		End Get
	End Property

	Protected Overrides Function SupprimerElement() As Boolean
		Throw New NotImplementedException()
	End Function

	Public ReadOnly Property SousDossierPrecedent As Data.Entites.Sous_dossierDataSet.Sous_dossierRow
		Get
			' Fetched once for the main context's file and kept; if the service returns Nothing,
			' the next read calls it again.
			If (Me._sousDossierPrecedent Is Nothing) Then

				Dim _service As New Sous_dossier(Me.MainContext.DossiersID)

				Dim critere As New Data.Entites.Sous_dossierCritere()
				critere.DossierID = Me.MainContext.DossiersID

				Me._sousDossierPrecedent = _service.GetSousDossierPrecedent(critere)
			End If
			Return Me._sousDossierPrecedent
		End Get

	End Property

	Private _sousDossierPrecedent As Data.Entites.Sous_dossierDataSet.Sous_dossierRow

	''' <summary>Permet de valider une propriété de l'objet actuel.</summary>
	''' <param name="columnName">Nom de la propriété à valider.</param>
	''' <returns>Le message d'erreur trouvé lors de la validation.</returns>
	Protected Overrides ReadOnly Property Validation(columnName As String) As String
		Get
			Return Nothing
		End Get
	End Property

	Public Overrides Function ValiderEtape(ByVal args As String) As PropertyExceptionArgs
		Return Nothing
	End Function
End Class
