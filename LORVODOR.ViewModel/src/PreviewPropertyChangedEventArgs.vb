' Extends PropertyChangedEventArgs with a Cancel flag, a Value and an Args array that handlers can
' read and set. Only Cancel is set by the constructor, to False; Value and Args stay Nothing until
' assigned.
Imports System.ComponentModel

Public Class PreviewPropertyChangedEventArgs
    Inherits PropertyChangedEventArgs

    Private _Cancel As Boolean
    Private _Value As Object
    Private _Args As String()

    ''' <summary>
    ''' Passes the name on to the base class, which exposes it as PropertyName.
    ''' </summary>
    Public Sub New(ByVal propertyName As String)
        MyBase.New(propertyName)
        Me.Cancel = False
    End Sub

    Public Property Cancel() As Boolean
        Get
            Return _Cancel
        End Get
        Set(ByVal value As Boolean)
            _Cancel = value
        End Set
    End Property
    Public Property Value() As Object
        Get
            Return _Value
        End Get
        Set(ByVal value As Object)
            _Value = value
        End Set
    End Property
    Public Property Args() As String()
        Get
            Return _Args
        End Get
        Set(ByVal value As String())
            _Args = value
        End Set
    End Property

End Class
