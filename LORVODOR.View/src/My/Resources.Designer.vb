Option Strict On
Option Explicit On


Namespace My.Resources

    ''' <summary>
    ''' Textes de l'interface (My/Resources.resx) que les XAML lisent par x:Static.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Public Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("LORVODOR.View.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Public ReadOnly Property Afficher_Rapport_Historique() As String
            Get
                Return ResourceManager.GetString("Afficher_Rapport_Historique")
            End Get
        End Property

        Public ReadOnly Property Bouton_Consulter() As String
            Get
                Return ResourceManager.GetString("Bouton_Consulter")
            End Get
        End Property

        Public ReadOnly Property Bouton_Fermer() As String
            Get
                Return ResourceManager.GetString("Bouton_Fermer")
            End Get
        End Property

        Public ReadOnly Property Bouton_Imprimer() As String
            Get
                Return ResourceManager.GetString("Bouton_Imprimer")
            End Get
        End Property

        Public ReadOnly Property Fermer_Historique() As String
            Get
                Return ResourceManager.GetString("Fermer_Historique")
            End Get
        End Property

        Public ReadOnly Property Historique_SelectionnerRapports() As String
            Get
                Return ResourceManager.GetString("Historique_SelectionnerRapports")
            End Get
        End Property

        Public ReadOnly Property Imprimer_Rapport_Historique() As String
            Get
                Return ResourceManager.GetString("Imprimer_Rapport_Historique")
            End Get
        End Property
    End Module
End Namespace
