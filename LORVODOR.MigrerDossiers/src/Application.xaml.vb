Imports System.Windows

''' <summary>
''' Interaction logic for Application.xaml
''' </summary>
Partial Public Class Application
    Inherits System.Windows.Application


End Class
