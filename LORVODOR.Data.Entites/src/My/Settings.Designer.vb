Option Strict On
Option Explicit On


Namespace My

    ''' <summary>
    ''' Chaînes de connexion lues par les TableAdapters : chacune est la connexion "DB" du programme
    ''' (LORVODOR.Utilitaires.BD.GetConnectionString) vers le catalogue que nomme le paramètre.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        Public ReadOnly Property _MODELEConnectionString() As String
            Get
                Return Global.LORVODOR.Utilitaires.BD.GetConnectionString("_MODELE")
            End Get
        End Property

        Public ReadOnly Property _MODELEConnectionString1() As String
            Get
                Return Global.LORVODOR.Utilitaires.BD.GetConnectionString("_MODELE")
            End Get
        End Property

        Public ReadOnly Property _MODELEConnectionString2() As String
            Get
                Return Global.LORVODOR.Utilitaires.BD.GetConnectionString("_MODELE")
            End Get
        End Property

        Public ReadOnly Property LORVODOR_B2AC9654_D116_4752_8DEA_7969E899A476ConnectionString() As String
            Get
                Return Global.LORVODOR.Utilitaires.BD.GetConnectionString("LORVODOR_B2AC9654_D116_4752_8DEA_7969E899A476")
            End Get
        End Property

        Public ReadOnly Property LORVODOR_164A813B_787F_4021_9814_0AAC3762AF43ConnectionString() As String
            Get
                Return Global.LORVODOR.Utilitaires.BD.GetConnectionString("LORVODOR_164A813B_787F_4021_9814_0AAC3762AF43")
            End Get
        End Property

        Public ReadOnly Property LORVODOR_35BEBE1A_A329_4B0E_9DDF_4D8EA5D8DBF9ConnectionString() As String
            Get
                Return Global.LORVODOR.Utilitaires.BD.GetConnectionString("LORVODOR_35BEBE1A_A329_4B0E_9DDF_4D8EA5D8DBF9")
            End Get
        End Property

        Public ReadOnly Property LORVODOR_3C4C1F58_D075_4B8D_8A91_6063CA79043EConnectionString() As String
            Get
                Return Global.LORVODOR.Utilitaires.BD.GetConnectionString("LORVODOR_3C4C1F58_D075_4B8D_8A91_6063CA79043E")
            End Get
        End Property

        Public ReadOnly Property ConnexionGuy() As String
            Get
                Return Global.LORVODOR.Utilitaires.BD.GetConnectionString("ConnexionGuy")
            End Get
        End Property

        Public ReadOnly Property DossierGroupeConnectionString() As String
            Get
                Return Global.LORVODOR.Utilitaires.BD.GetConnectionString("DossierGroupe")
            End Get
        End Property

        Public ReadOnly Property Entreprise1Group1ConnectionString() As String
            Get
                Return Global.LORVODOR.Utilitaires.BD.GetConnectionString("Entreprise1Group1")
            End Get
        End Property

        Public ReadOnly Property ProgicielLORVODORConnectionString1() As String
            Get
                Return Global.LORVODOR.Utilitaires.BD.GetConnectionString("ProgicielLORVODOR")
            End Get
        End Property
    End Class
End Namespace
