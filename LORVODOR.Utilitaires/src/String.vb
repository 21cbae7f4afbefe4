' Removes every space, then every character outside ASCII letters and digits, plus any s directly
' after a quote.
Imports System.Text.RegularExpressions

Public Class [String]
       Public Shared Function RetirerCaracteresSpeciaux(ByVal input As String) As String
           input = input.Replace(" ", "")
           ' Example: "l'été's" becomes "lt".
           Dim rgx As New Regex("(?:[^a-z0-9 ]|(?<=['""])s)", RegexOptions.IgnoreCase Or RegexOptions.Compiled Or RegexOptions.CultureInvariant)

           Return rgx.Replace(input, String.Empty)
       End Function
   End Class
