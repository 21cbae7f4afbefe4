''' <summary>
''' Les cinq dates d'échéance des versements : la date du premier versement puis ses quatre
''' anniversaires, au format aaaa-MM-jj.
''' </summary>
Public Class ZoneDateVersement

    Public Const NOMBRE_VERSEMENTS_MAXIMUM As Integer = 5

    Public Sub New(datePremierVersement As Date)
        DatesPourAffichage = New List(Of String)
        For annee As Integer = 0 To NOMBRE_VERSEMENTS_MAXIMUM - 1
            DatesPourAffichage.Add(datePremierVersement.AddYears(annee).ToString("yyyy-MM-dd"))
        Next
    End Sub

    Public ReadOnly Property DatesPourAffichage As List(Of String)

    Public ReadOnly Property Date1Affichage As String
        Get
            Return DatesPourAffichage(0)
        End Get
    End Property
    Public ReadOnly Property Date2Affichage As String
        Get
            Return DatesPourAffichage(1)
        End Get
    End Property
    Public ReadOnly Property Date3Affichage As String
        Get
            Return DatesPourAffichage(2)
        End Get
    End Property
    Public ReadOnly Property Date4Affichage As String
        Get
            Return DatesPourAffichage(3)
        End Get
    End Property
    Public ReadOnly Property Date5Affichage As String
        Get
            Return DatesPourAffichage(4)
        End Get
    End Property

End Class
