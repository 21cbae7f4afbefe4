''' <summary>
''' Les cinq dates d'échéance des versements : la date du premier versement puis ses quatre
''' anniversaires, au format aaaa-MM-jj.
''' </summary>
Public Class ZoneDateVersement

    ''' <summary>
    ''' Sets how many strings the constructor builds, but the DateN and DateNAffichage properties
    ''' are written out for five; with a value below 5, Date5Affichage would throw
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public Const NOMBRE_VERSEMENTS_MAXIMUM As Integer = 5

    Public Sub New(datePremierVersement As Date)
        DateVersement1 = datePremierVersement
        DatesPourAffichage = New List(Of String)
        ' For annee 0 to 4, each offset is added to the first date itself, not to the previous
        ' result, so a 29 February start gives 28 February in non-leap years and 29 February again
        ' in leap years.
        For annee As Integer = 0 To NOMBRE_VERSEMENTS_MAXIMUM - 1
            ' The custom pattern fixes year, month, day order with hyphens, whatever the current
            ' culture's short date pattern is.
            DatesPourAffichage.Add(datePremierVersement.AddYears(annee).ToString("yyyy-MM-dd"))
        Next
    End Sub

    Public ReadOnly Property DatesPourAffichage As List(Of String)

    ''' <summary>
    ''' Date du premier versement; DateVersement2 à 5 sont ses anniversaires.
    ''' </summary>
    Public ReadOnly Property DateVersement1 As Date
    ''' <summary>
    ''' Computed on each read from DateVersement1, so these always match the DatesPourAffichage
    ''' strings; AddYears returns a Date, so the Date? never holds Nothing.
    ''' </summary>
    Public ReadOnly Property DateVersement2 As Date?
        Get
            Return DateVersement1.AddYears(1)
        End Get
    End Property
    Public ReadOnly Property DateVersement3 As Date?
        Get
            Return DateVersement1.AddYears(2)
        End Get
    End Property
    Public ReadOnly Property DateVersement4 As Date?
        Get
            Return DateVersement1.AddYears(3)
        End Get
    End Property
    Public ReadOnly Property DateVersement5 As Date?
        Get
            Return DateVersement1.AddYears(4)
        End Get
    End Property

    Public ReadOnly Property Date1Affichage As String
        Get
            ' Indexes 0 to 4 hold the same dates as DateVersement1 to DateVersement5, formatted
            ' once in the constructor.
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
