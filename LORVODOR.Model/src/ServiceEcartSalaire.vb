Imports System.Data.SqlClient
Imports LORVODOR.Data.Entites

''' <summary>
''' Salary gaps of the job categories at each event of a maintenance. One procedure gives one row
''' per category and event (EcartSalarial in dollars, EcartSalarialPourcentage, and EcartMaintien,
''' the category's gap at the maintenance evaluation); the exclusions, the grouping by category
''' and the report table with one column per event are done here.
''' </summary>
Public Class ServiceEcartSalaire
    Inherits LORVODOR.Model.Base.ServiceBase2(Of LORVODOR.BD.Entreprise)
    Implements IServiceEcartSalaire

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

#Region "Services"

    Public Function ObtenirEcartSalaireEvenement(ByVal pIntrant As IntrantObtenirEcartSalaireEvenement) As ExtrantObtenirEcartSalaireEvenement Implements IServiceEcartSalaire.ObtenirEcartSalaireEvenement
        Dim ecarts As List(Of DataRow) = FiltrerEcarts(LireEcarts(pIntrant.IdSousDossier), pIntrant.ExclureEvenementSansEcart, pIntrant.ExclureCategorieSansEcart)
        Return New ExtrantObtenirEcartSalaireEvenement With {.ListeEvenementCategorie = GrouperParCategorie(ecarts)}
    End Function

    Public Function ObtenirEcartSalaireEvenementPourRapport(ByVal pIntrant As IntrantObtenirEcartSalaireEvenement) As ExtrantObtenirEcartSalaireEvenementPourRapport Implements IServiceEcartSalaire.ObtenirEcartSalaireEvenementPourRapport
        Return ObtenirPourRapport(pIntrant, "EcartSalarial", "EcartMaintien", "{0:N2} $")
    End Function

    Public Function ObtenirEcartSalaireEvenementPourRapportPourcentage(ByVal pIntrant As IntrantObtenirEcartSalaireEvenement) As ExtrantObtenirEcartSalaireEvenementPourRapport Implements IServiceEcartSalaire.ObtenirEcartSalaireEvenementPourRapportPourcentage
        Return ObtenirPourRapport(pIntrant, "EcartSalarialPourcentage", "EcartMaintienPourcentage", "{0:N2} %")
    End Function

    ''' <summary>
    ''' Tous : un écart non nul à un événement, pour n'importe quelle catégorie. EcartExistant :
    ''' seulement pour les catégories qui ont aussi un écart à l'évaluation du maintien.
    ''' </summary>
    Public Function EstEcartSalarialPresent(ByVal pIntrant As IntrantEstEcartSalarialPresent) As Boolean Implements IServiceEcartSalaire.EstEcartSalarialPresent
        Return LireEcarts(pIntrant.IdSousDossierMaintient).AsEnumerable().Any(
            Function(r) Valeur(r, "EcartSalarial") <> 0D AndAlso
                        (pIntrant.CategorieEcartCalcul = EnumCategorieEcartCalcul.Tous OrElse Valeur(r, "EcartMaintien") <> 0D))
    End Function

#End Region

#Region "Traitements"

    ''' <summary>
    ''' Lit les écarts d'un maintien (ou d'un sous-dossier d'événement, dont le maintien est pris),
    ''' triés par catégorie puis par date d'événement.
    ''' </summary>
    Private Function LireEcarts(ByVal idSousDossier As Integer) As DataTable
        Dim ecarts As New DataTable("EcartSalaireEvenement")
        Using cn As SqlConnection = Connexion
            cn.Open()
            Using adapter As New SqlDataAdapter("V2_ObtenirEcartSalaireEvenement", cn)
                adapter.SelectCommand.CommandType = CommandType.StoredProcedure
                adapter.SelectCommand.Parameters.Add("@IdSousDossier", SqlDbType.Int).Value = idSousDossier
                adapter.Fill(ecarts)
            End Using
            cn.Close()
        End Using
        Return ecarts
    End Function

    Private Function ObtenirPourRapport(ByVal pIntrant As IntrantObtenirEcartSalaireEvenement, ByVal colonneEcart As String, ByVal colonneTotal As String, ByVal format As String) As ExtrantObtenirEcartSalaireEvenementPourRapport
        Dim ecarts As List(Of DataRow) = FiltrerEcarts(LireEcarts(pIntrant.IdSousDossier), pIntrant.ExclureEvenementSansEcart, pIntrant.ExclureCategorieSansEcart)
        Return New ExtrantObtenirEcartSalaireEvenementPourRapport With {.ListeEvenementCategorie = GrouperParCategorie(ecarts),
                                                                        .TableEvenementCategorie = ConstruireTableRapport(ecarts, colonneEcart, colonneTotal, format)}
    End Function

    ''' <summary>
    ''' Retire les événements où aucune catégorie n'a d'écart, puis les catégories sans écart à
    ''' aucun des événements qui restent. L'écart en dollars décide.
    ''' </summary>
    Private Shared Function FiltrerEcarts(ByVal ecarts As DataTable, ByVal exclureEvenementSansEcart As Boolean, ByVal exclureCategorieSansEcart As Boolean) As List(Of DataRow)
        Dim lignes As List(Of DataRow) = ecarts.AsEnumerable().ToList()
        If exclureEvenementSansEcart Then
            lignes = lignes.GroupBy(Function(r) r("EvenementID")).Where(Function(g) g.Any(Function(r) Valeur(r, "EcartSalarial") <> 0D)).SelectMany(Function(g) g).ToList()
        End If
        If exclureCategorieSansEcart Then
            lignes = lignes.GroupBy(Function(r) r("categ_num")).Where(Function(g) g.Any(Function(r) Valeur(r, "EcartSalarial") <> 0D)).SelectMany(Function(g) g).ToList()
        End If
        Return lignes
    End Function

    ''' <summary>
    ''' Les événements retenus, dans l'ordre des colonnes : par date, puis par identifiant.
    ''' </summary>
    Private Shared Function OrdonnerEvenements(ByVal ecarts As List(Of DataRow)) As List(Of DataRow)
        Return ecarts.GroupBy(Function(r) r("EvenementID")).Select(Function(g) g.First()) _
                     .OrderBy(Function(r) CDate(r("DateEvenement"))).ThenBy(Function(r) r("EvenementID")).ToList()
    End Function

    ''' <summary>
    ''' Une entrée par catégorie, dans l'ordre des numéros, chacune avec tous les événements
    ''' retenus par date, pour que les en-têtes lus sur la première catégorie valent pour toutes.
    ''' </summary>
    Private Shared Function GrouperParCategorie(ByVal ecarts As List(Of DataRow)) As List(Of EvenementCategorie)
        Dim evenements As List(Of DataRow) = OrdonnerEvenements(ecarts)
        Return ecarts.GroupBy(Function(r) r("categ_num")).OrderBy(Function(g) g.Key) _
                     .Select(Function(g) New EvenementCategorie With {
                         .ListeEcartSalaireEvenement = evenements.Select(Function(ev) New EcartSalaireEvenement With {.DateEvenement = CDate(ev("DateEvenement"))}).ToList()}) _
                     .ToList()
    End Function

    ''' <summary>
    ''' Table du rapport : une ligne par catégorie (categ_num, categ_nom), EcartSalarial1 à
    ''' EcartSalarialN pour les événements dans l'ordre des colonnes, et EcartSalarialTotal pour
    ''' l'écart à l'évaluation du maintien. Les valeurs sont mises en forme; une valeur absente
    ''' reste vide.
    ''' </summary>
    Private Shared Function ConstruireTableRapport(ByVal ecarts As List(Of DataRow), ByVal colonneEcart As String, ByVal colonneTotal As String, ByVal format As String) As DataTable
        Dim evenements As List(Of Object) = OrdonnerEvenements(ecarts).Select(Function(r) r("EvenementID")).ToList()
        Dim table As New DataTable("EvenementCategorie")
        table.Columns.Add("categ_num", GetType(Integer))
        table.Columns.Add("categ_nom", GetType(String))
        For index As Integer = 1 To evenements.Count
            table.Columns.Add("EcartSalarial" & index.ToString(), GetType(String))
        Next
        table.Columns.Add("EcartSalarialTotal", GetType(String))

        For Each categorie In ecarts.GroupBy(Function(r) r("categ_num")).OrderBy(Function(g) g.Key)
            Dim ligne As DataRow = table.NewRow()
            ligne("categ_num") = categorie.Key
            ligne("categ_nom") = categorie.First()("categ_nom")
            For Each ecart As DataRow In categorie
                Dim colonne As Integer = evenements.IndexOf(ecart("EvenementID")) + 1
                ligne("EcartSalarial" & colonne.ToString()) = Formater(ecart(colonneEcart), format)
            Next
            ligne("EcartSalarialTotal") = Formater(categorie.First()(colonneTotal), format)
            table.Rows.Add(ligne)
        Next
        Return table
    End Function

    Private Shared Function Valeur(ByVal ligne As DataRow, ByVal colonne As String) As Decimal
        Return If(ligne.IsNull(colonne), 0D, Convert.ToDecimal(ligne(colonne)))
    End Function

    Private Shared Function Formater(ByVal valeur As Object, ByVal format As String) As String
        If valeur Is Nothing OrElse IsDBNull(valeur) Then Return String.Empty
        Return String.Format(format, Convert.ToDecimal(valeur))
    End Function

#End Region

End Class
