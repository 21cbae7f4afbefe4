' Groups sub-dossier-level operations on calculation results, each opening its own connection: a
' yes/no check of whether the global method is available, a full recalculation through
' dbo.calc_toute_methd, and a reset that deletes the sub-dossier's stored results. None of these
' methods calls another or relies on one having run first.
Imports LORVODOR.Data.Entites

Public Class Categ_reslt_calcl
    Inherits LORVODOR.Model.Base.Categ_reslt_calcl_Base

    Public Sub New(ByVal dossierID As Integer)
        MyBase.New(dossierId)
    End Sub

    ''' <summary>
    ''' True when dbo.GetIsMethodeGlobaleDispo returns a count above zero; if it returns no row,
    ''' ExecuteScalar gives Nothing, which CType turns into 0, so the answer is False.
    ''' </summary>
    Public Function GetIsMethodeGlobaleDispo(ByVal sous_dossierID As Integer) As Boolean

        Dim nombre As Integer = 0

        ''####     L'utilisation de la méthode globale ne s'applique que pour un étalement non linéaire
        Dim objV_categ_Reslt As New V_categ_Reslt(Me.DossierID)
        objV_categ_Reslt.GetData(New V_categ_ResltCritere With {.Sous_dossierID = sous_dossierID})

        Using cn As SqlClient.SqlConnection = Connexion

            cn.Open()

            Using cmd As New SqlClient.SqlCommand("dbo.GetIsMethodeGlobaleDispo", cn)
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Parameters.Add("@sous_dossierID", SqlDbType.Int).Value = sous_dossierID

                nombre = CType(cmd.ExecuteScalar(), Integer)

            End Using

            cn.Close()

        End Using

        Return nombre > 0
    End Function

#Region "Traitements des données avec procédures STOCKÉES"

#Region "Calculer les résultats de toutes les méthodes de calcul"

    Public Sub CalculerTout(ByVal sousDossierID As Integer)
        Using cn As SqlClient.SqlConnection = Connexion

            cn.Open()

            Using cmdEnregCalculer As New SqlClient.SqlCommand("dbo.calc_toute_methd", cn)

                cmdEnregCalculer.CommandType = CommandType.StoredProcedure
                cmdEnregCalculer.Parameters.Add("@sdosr", SqlDbType.Int).Value = sousDossierID
                cmdEnregCalculer.ExecuteScalar()

            End Using

            cn.Close()
        End Using
    End Sub
#End Region

    Public Sub ReinitialiserTout(ByVal sousDossierID As Integer)
        Using cn As SqlClient.SqlConnection = Connexion

            cn.Open()

            ' A parameterized text command rather than a procedure: it removes every
            ' categ_reslt_calcl row of the sub-dossier, and the number of deleted rows is not
            ' read.
            Using cmdEnregCalculer As New SqlClient.SqlCommand("Delete from [dbo].[categ_reslt_calcl] where [sous_dossierID] = @sdosr", cn)

                cmdEnregCalculer.CommandType = CommandType.Text
                cmdEnregCalculer.Parameters.Add("@sdosr", SqlDbType.Int).Value = sousDossierID
                cmdEnregCalculer.ExecuteScalar()

            End Using

            cn.Close()
        End Using
    End Sub

#End Region

End Class
