Imports System.Data
Imports System.Globalization
Imports System.Windows.Data
Imports System.Windows

Namespace Converter
''' <summary>
''' Recherche une premiere valeur non nulle parmi les items de la collectionViewgroup selon un nom de colonne.
''' parameter : nom de la colonne a rechercher.
''' </summary>
''' <remarks></remarks>
Public Class ColonneCollectionViewGroupConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.Convert
        Dim group As CollectionViewGroup = TryCast(value, CollectionViewGroup)
        Dim colName As String = TryCast(parameter, String)

        ' Items are scanned in group order and the first non-DBNull value of the column wins. An
        ' empty group or an all-DBNull column yields Nothing. Every item must be a DataRowView
        ' that has that column.
        Return group.Items.Where(Function(x) Not (TryCast(x, DataRowView)(colName).Equals(DBNull.Value))).Select(Function(x) TryCast(x, DataRowView).Row(colName)).FirstOrDefault
    End Function

    Public Function ConvertBack(value As Object, targetType As System.Type, parameter As Object, culture As System.Globalization.CultureInfo) As Object Implements System.Windows.Data.IValueConverter.ConvertBack
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
