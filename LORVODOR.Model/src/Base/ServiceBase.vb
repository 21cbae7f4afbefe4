Imports LORVODOR.Data.Entites.Base

Namespace Base
    ''' <summary>
    ''' Base for typed-dataset services. Each subclass maps one table to stored procedures, keyed by
    ''' KeyType, against the database class DataBase.
    ''' </summary>
    Public MustInherit Class ServiceBase(Of LORVODORDataSet As {New, DataSet},
                                            LORVODORDataTable As {DataTable},
                                            LORVODORDataRow As {DataRow},
                                            SearchCriteria As {CritereRechercheBase, New},
                                            KeyType,
                                            DataBase As {LORVODOR.BD.Base.BDBase, New})

        ''' <summary>
        ''' Stays 0 until set. It is read only when BD is first built.
        ''' </summary>
        Private _dossierID As Integer
        Private _bD As DataBase

        ''' <summary>
        ''' DossierID.
        ''' Déclaration automatique si le Dossier ID est donné
        ''' </summary>
        Protected Property DossierID() As Integer
            Get
                Return _dossierID
            End Get
            Set(ByVal value As Integer)
                _dossierID = value
            End Set
        End Property

        Sub New(ByVal dossierIdEnCours As Integer)
            _dossierID = dossierIdEnCours
        End Sub

        ''' <summary>
        ''' Leaves DossierID at 0, so it must be set before the first use of BD or Connexion.
        ''' </summary>
        Sub New()
        End Sub

        ''' <summary>
        ''' Intialisation des Paramètre du dossier de sauvegarde.
        ''' </summary>
        Protected ReadOnly Property BD As DataBase
            Get
                ' DossierID is copied only when BD is first built. Changing DossierID afterwards
                ' does not move an existing BD to another dossier.
                If _bD Is Nothing Then

                    _bD = New DataBase
                    _bD.DossierID = DossierID

                End If

                Return _bD
            End Get
        End Property

        Protected ReadOnly Property Connexion As SqlClient.SqlConnection
            Get
                Return BD.Connexion
            End Get
        End Property

        Public Function GetData(ByVal criteria As SearchCriteria) As LORVODORDataTable
            Dim _lorvodorDataSet As New LORVODORDataSet

            Me.Fill(_lorvodorDataSet, criteria)

            ' First() throws InvalidOperationException if the dataset has no table of this type.
            ' The sort that Fill sets applies to DefaultView, not to this table.
            Return _lorvodorDataSet.Tables.OfType(Of LORVODORDataTable).First()
        End Function

        ''' <summary>
        ''' Insert a new element
        ''' </summary>
        Public MustOverride Sub Insert(ByVal newElement As LORVODORDataRow)

        ''' <summary>
        ''' Obtain a data set of element using empty or complete criteria
        ''' </summary>
        Public MustOverride Sub Fill(ByRef sourceDataset As LORVODORDataSet, ByVal criteria As SearchCriteria)

        ''' <summary>
        ''' Update the row
        ''' </summary>
        ''' <param name="updatedElement">The modified row</param>
        Public MustOverride Sub Update(ByVal updatedElement As LORVODORDataRow)

        ''' <summary>
        ''' Delete a row
        ''' </summary>
        ''' <param name="elementKey">The ID of the row to delete</param>
        Public MustOverride Sub Delete(ByVal elementKey As KeyType)

    End Class

End Namespace
