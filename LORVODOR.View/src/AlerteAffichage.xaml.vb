''' <summary>
''' Declares the code-behind class for this alert view, with no members of its own.
''' </summary>
Public Class AlerteAffichage
End Class
