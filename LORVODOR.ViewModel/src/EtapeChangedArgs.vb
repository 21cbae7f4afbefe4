''' <summary>
''' Cancelable event data for a step change. The constructor copies the step's Args string into its
''' own Args property and sets Cancel to False. Handlers can then replace Args or set Cancel without
''' changing the Etape object. A Nothing step fails in the constructor when its Args is read.
''' </summary>
Public Class EtapeChangedArgs
    Inherits EventArgs
    Private _Etape As LORVODOR.Data.Entites.LORVODOR3.x.xml.Etape
    Private _Args As String
    Private _Cancel As Boolean

    Public Property Etape As LORVODOR.Data.Entites.LORVODOR3.x.xml.Etape
        Get
            Return _Etape
        End Get
        Set(value As LORVODOR.Data.Entites.LORVODOR3.x.xml.Etape)
            _Etape = value
        End Set
    End Property

    Public Property Args As String
        Get
            Return _Args
        End Get
        Set(value As String)
            _Args = value
        End Set
    End Property


    Public Property Cancel As Boolean
        Get
            Return _Cancel
        End Get
        Set(value As Boolean)
            _Cancel = value
        End Set
    End Property

    Public Sub New(etape As LORVODOR.Data.Entites.LORVODOR3.x.xml.Etape)
        Args = etape.Args
        Me.Etape = etape
        Me.Cancel = False
    End Sub
End Class
