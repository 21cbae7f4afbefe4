''' <summary>
''' Carries a list of message code strings, which stays Nothing until assigned.
''' </summary>
Public Class ExtrantRafraichirMaintient


    Public Property ListeCodeMessage As List(Of String)

End Class
