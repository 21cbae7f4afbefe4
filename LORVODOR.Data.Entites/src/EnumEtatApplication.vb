''' <summary>
''' État courant de l'application (MainWindowDataContext.EtatApplication) et état d'un sous-dossier, consulté dans
''' l'historique ou courant (AU, CA, CB, CD, que ContexteHistorique décide selon le type du sous-dossier; les pages
''' Rapports et Affichage les nomment autrement). DossierSelectionne vaut 0 : c'est l'état de départ, que rien ne change à
''' l'ouverture d'un dossier (ses scénarios suivent l'activité du sous-dossier); EtapeDemarrage et ModeEdition
''' suivent un événement, et les états qui refusent l'accès aux pages (AucunDossier_00, AucunSousDossierSelectionne_01)
''' ne sont pas la valeur par défaut.
''' </summary>
Public Enum EnumEtatApplication
    DossierSelectionne = 0
    EtapeDemarrage
    AucunDossier_00
    AucunSousDossierSelectionne_01
    ResultatPremierCalcul_04
    ResultatDeuxiemeCalcul_08
    ModeEdition
    Creation
    Modification
    LECTURE
    ESTIME
    Simulation
    InformationsGenerales
    Nouveau
    NouveauMaintien
    NouvelEvenement
    Maintient
    MaintiendLiens
    Exercice
    ConsultationHistorique
    ConsultationDossierTerminé
    ''' <summary>Historique : sous-dossier d'événement.</summary>
    AU
    ''' <summary>Historique : sous-dossier de maintien avec affichage (M{n}A).</summary>
    CA
    ''' <summary>Historique : sous-dossier d'exercice initial (EA, ENA ...).</summary>
    CB
    ''' <summary>Historique : sous-dossier de maintien avec nouvel affichage (M{n}NA).</summary>
    CD
    ''' <summary>Page Rapports (sous-dossier courant) : les mêmes états que l'historique.</summary>
    Harmonisation = AU
    Equite = CA
    RMU = CD
    Implantation = CB
    ''' <summary>Page Affichage : sous-dossier d'exercice, dont on journalise les modifications.</summary>
    COMPL_2014 = CB
End Enum
