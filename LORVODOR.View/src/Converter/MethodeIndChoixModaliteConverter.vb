Imports System.Windows.Data
Imports LORVODOR.Data.Entites.V_categ_ResltDataSet

Namespace Converter
''' <summary>
''' Convertisseur qui retourne la méthode d'individualisation sélectionnée 
''' </summary>
Public Class MethodeIndChoixModaliteConverter
    Implements IValueConverter

#Region "Méthodes Implémentées"

    ''' <summary>
    ''' Convertie une valeur
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert

        Dim aResult As String = Nothing

        If value IsNot Nothing Then
            ' The value must be a DataRowView over a V_categ_ResltRow; any other type fails the
            ' cast.
            Dim aRow As V_categ_ResltRow = CType(CType(value, System.Data.DataRowView).Row, V_categ_ResltRow)

            ' A non-null Paire column wins, so the pair method is shown whatever
            ' categ_choix_mod_ind holds.
            If Not aRow.IsPaireNull Then
                aResult = ViewModel.Enums.MethodeIndChoixModalite.GetDescription(ViewModel.Enums.MethodeIndChoixModalite.MethodeChoixModalite.Paire)
            ElseIf Not aRow.Iscateg_choix_mod_indNull Then
                ' Reached only without Paire. If both columns are null, the result stays Nothing
                ' and the field is blank.
                aResult = ViewModel.Enums.MethodeIndChoixModalite.GetDescription(aRow.categ_choix_mod_ind)
            End If
            
        End If

        Return aResult
    End Function

    ''' <summary>
    ''' Converti en arrière pour sauvegarder
    ''' </summary>
    ''' <param name="value">Valeur</param>
    ''' <param name="targetType">Type cible</param>
    ''' <param name="parameter">Paramètre</param>
    ''' <param name="culture">Culture</param>
    Public Function ConvertBack(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException
    End Function

#End Region

End Class
End Namespace
