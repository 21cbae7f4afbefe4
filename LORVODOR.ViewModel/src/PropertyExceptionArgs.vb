' Event data for an error tied to a property: a message, an optional column name and a result type
' that starts at NonDefini. Two operators combine instances. The + operator merges both into a new
' object, while Or simply picks the first operand that is not Nothing. Both operators return
' Nothing when both sides are Nothing.
Imports System.Text

Public Class PropertyExceptionArgs
    Inherits EventArgs

    Private _Message As String
    Private _ColumnName As String
    Private _Type As Enums.ResultatOperation.ResultatEnum

    ''' <summary>
    ''' Chains to the one-argument constructor first, so Type is NonDefini here as well.
    ''' </summary>
    Public Sub New(ByVal message As String, ByVal columnName As String)
        Me.New(message)
        Me.ColumnName = columnName
    End Sub
    Public Sub New(ByVal message As String)
        MyBase.New()
        Me.Message = message
        Me.Type = Enums.ResultatOperation.ResultatEnum.NonDefini
    End Sub

    Public Property Message() As String
        Get
            Return _Message
        End Get
        Set(ByVal value As String)
            _Message = value
        End Set
    End Property
    Public Property ColumnName() As String
        Get
            Return _ColumnName
        End Get
        Set(ByVal value As String)
            _ColumnName = value
        End Set
    End Property
    Public Property Type() As Enums.ResultatOperation.ResultatEnum
        Get
            Return _Type
        End Get
        Set(ByVal value As Enums.ResultatOperation.ResultatEnum)
            _Type = value
        End Set
    End Property

    Public Shared Operator +(ByVal e1 As ViewModel.PropertyExceptionArgs, ByVal e2 As ViewModel.PropertyExceptionArgs) As ViewModel.PropertyExceptionArgs
        Dim rs As PropertyExceptionArgs = Nothing
        If e1 IsNot Nothing AndAlso e2 IsNot Nothing Then
            ' Messages are joined with no separator, so "a" and "b" give "ab". Column names "X"
            ' and "Y" become "X+Y", and String.Format renders a Nothing name as empty text.
            Dim resultatFusionMessage As StringBuilder = New StringBuilder(e1.Message)
            Dim resultatFusionNomColonne As String
            resultatFusionMessage.Append(e2.Message)
            resultatFusionNomColonne = String.Format("{0}+{1}", e1.ColumnName, e2.ColumnName)
            rs = New PropertyExceptionArgs(resultatFusionMessage.ToString, resultatFusionNomColonne)
            ' Keeps the bits set in either of the two types.
            rs.Type = (e1.Type Or e2.Type)
        ElseIf e1 IsNot Nothing Then
            ' When one side is Nothing, the other operand is returned as the same instance, not a
            ' copy.
            rs = e1
        ElseIf e2 IsNot Nothing Then
            rs = e2
        End If
        Return rs
    End Operator
    Public Shared Operator Or(ByVal e1 As ViewModel.PropertyExceptionArgs, ByVal e2 As ViewModel.PropertyExceptionArgs) As ViewModel.PropertyExceptionArgs
        Dim rs As PropertyExceptionArgs = Nothing
        If e1 IsNot Nothing Then
            rs = e1
        ElseIf e2 IsNot Nothing Then
            rs = e2
        End If
        Return rs
    End Operator
End Class
