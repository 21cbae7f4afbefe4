' Defines the ten sub-factors of the justification criterion, plus NonDefini, and converts them to
' and from the stored integers 0 to 10. The two conversions undo each other over that range and
' throw ArgumentException outside it. DescriptionNiveaux gives the French wording of each level of
' one sub-factor, ordered from least to most demanding, so the array length is the number of
' levels that sub-factor offers. No state is kept; every call builds its result afresh.
Namespace Enums
''' <summary>
''' Les sous_facteurs de critère justification
''' </summary>
''' <remarks></remarks>
Public NotInheritable Class SousFacteurCritereJustification

    ''' <summary>
    ''' These numbers are repeated literally in both conversion functions, so renumbering a member
    ''' means editing both Select blocks as well.
    ''' </summary>
    Public Enum SousFacteurCritereJustificationValeur
        NonDefini = 0
        Formation = 1
        Experience = 2
        Dexterite = 3
        Imputabilite = 4
        Communication = 5
        Supervision = 6
        EffortIntellectuel = 7
        Concentration = 8
        EffortPhysique = 9
        Inconvenient = 10
    End Enum

    ''' <summary>
    ''' Each member maps to its own declared number, so the result equals the enum's value; for
    ''' example, Supervision gives 6. NonDefini is accepted and gives 0, unlike DescriptionNiveaux.
    ''' A value outside 0 to 10, reachable only through a cast, throws ArgumentException.
    ''' </summary>
    Public Shared Function ToInteger(ByVal value As SousFacteurCritereJustificationValeur) As Integer
        Select Case value
            Case SousFacteurCritereJustificationValeur.NonDefini
                Return 0
            Case SousFacteurCritereJustificationValeur.Formation
                Return 1
            Case SousFacteurCritereJustificationValeur.Experience
                Return 2
            Case SousFacteurCritereJustificationValeur.Dexterite
                Return 3
            Case SousFacteurCritereJustificationValeur.Imputabilite
                Return 4
            Case SousFacteurCritereJustificationValeur.Communication
                Return 5
            Case SousFacteurCritereJustificationValeur.Supervision
                Return 6
            Case SousFacteurCritereJustificationValeur.EffortIntellectuel
                Return 7
            Case SousFacteurCritereJustificationValeur.Concentration
                Return 8
            Case SousFacteurCritereJustificationValeur.EffortPhysique
                Return 9
            Case SousFacteurCritereJustificationValeur.Inconvenient
                Return 10
            Case Else
                Throw New ArgumentException
        End Select
    End Function

    ''' <summary>
    ''' Reverses ToInteger: for example, 7 gives EffortIntellectuel. Any integer outside 0 to 10,
    ''' such as 11 or -1, throws ArgumentException instead of being cast into an undefined member.
    ''' </summary>
    Public Shared Function ToSousFacteurCritereJustification(ByVal value As Integer) As SousFacteurCritereJustificationValeur
        Select Case value
            Case 0
                Return SousFacteurCritereJustificationValeur.NonDefini
            Case 1
                Return SousFacteurCritereJustificationValeur.Formation
            Case 2
                Return SousFacteurCritereJustificationValeur.Experience
            Case 3
                Return SousFacteurCritereJustificationValeur.Dexterite
            Case 4
                Return SousFacteurCritereJustificationValeur.Imputabilite
            Case 5
                Return SousFacteurCritereJustificationValeur.Communication
            Case 6
                Return SousFacteurCritereJustificationValeur.Supervision
            Case 7
                Return SousFacteurCritereJustificationValeur.EffortIntellectuel
            Case 8
                Return SousFacteurCritereJustificationValeur.Concentration
            Case 9
                Return SousFacteurCritereJustificationValeur.EffortPhysique
            Case 10
                Return SousFacteurCritereJustificationValeur.Inconvenient
            Case Else
                Throw New ArgumentException
        End Select
    End Function

    ''' <summary>
    ''' Returns a new array on each call. Formation and Experience have seven levels and the other
    ''' eight sub-factors have five. NonDefini throws ArgumentException, so callers must pass a
    ''' defined sub-factor.
    ''' </summary>
    Public Shared Function DescriptionNiveaux(ByVal sousFacteur As SousFacteurCritereJustificationValeur) As String()
        ' Starts as Nothing, but every path through the Select either assigns an array or throws,
        ' so the function never returns Nothing.
        Dim description() As String = Nothing

        Select Case sousFacteur

            Case SousFacteurCritereJustificationValeur.Formation

                ' Seven schooling levels, from below secondary up to a first-cycle university
                ' degree. The three college-based levels differ only by zero, one or two added
                ' university certificates.
                description = {"Connaissances théoriques équivalentes à un niveau moindre qu’un diplôme d’études secondaires.",
        "Connaissances théoriques équivalentes à un niveau d’études secondaires.",
        "Connaissances théoriques équivalentes à un niveau d’études secondaires auxquelles s'ajoute un programme de formation professionnelle.",
        "Connaissances théoriques équivalentes à un niveau d’études collégiales (DEC, diplôme d'école technique, diplôme de collège communautaire).",
        "Connaissances théoriques équivalentes à un niveau d’études collégiales (DEC, diplôme d'école technique, diplôme de collège communautaire) auxquelles s’ajoute un certificat universitaire.",
        "Connaissances théoriques équivalentes à un niveau d’études collégiales (DEC, diplôme d'école technique, diplôme de collège communautaire) auxquelles s’ajoutent deux certificats universitaires.",
        "Connaissances théoriques équivalentes à un niveau universitaire de premier cycle (baccalauréat)."}

            Case SousFacteurCritereJustificationValeur.Experience

                ' Seven touching bands, each with an inclusive lower bound and an exclusive upper
                ' one. Exactly 12 months falls in entry 3 ("De un (1) an à moins de deux (2)
                ' ans"), not entry 2.
                description = {"Moins de 3 mois.",
        "De 3 mois à moins de 6 mois.",
        "De 6 mois à moins de 12 mois.",
        "De un (1) an à moins de deux (2) ans.",
        "De deux (2) ans à moins de trois (3) ans.",
        "De trois ans (3) à moins de cinq (5) ans.",
        "Cinq (5) ans et plus"}

            Case SousFacteurCritereJustificationValeur.Dexterite

                ' Five levels combining precision, speed and synchronism. Entry 3 needs very high
                ' precision and synchronism without speed, and entry 4 adds speed on top.
                description = {"Précision et vitesse d’exécution non essentielles.",
        "Précision essentielle. Vitesse d’exécution non essentielle.",
        "Précision et vitesse d’exécution essentielles.",
        "Très grande précision et synchronisme. Vitesse d’exécution non essentielle.",
        "Très grande précision, synchronisme et vitesse d’exécution essentiels."}

            Case SousFacteurCritereJustificationValeur.Imputabilite

                ' Five levels in which the weight of consequences and the level of responsibility
                ' rise together, from very limited to major.
                description = {"Conséquences des décisions et actions très limitées. Très faible niveau de responsabilité.",
        "Conséquences des décisions et actions limitées. Faible niveau de responsabilité.",
        "Conséquences des décisions et actions moyennement importantes. Niveau de responsabilité moyen.",
        "Conséquences des décisions et actions importantes. Niveau de responsabilité élevé.",
        "Conséquences des décisions et actions majeures. Niveau de responsabilité très élevé."}

            Case SousFacteurCritereJustificationValeur.Communication

                ' Five levels, each prefixed by the verbs that name it. They run from exchanging
                ' routine information up to persuading and negotiating.
                description = {"Échanger : donner et/ou recevoir des informations sur des aspects routiniers du travail.",
        "Transmettre et recevoir : assurer la diffusion et la circulation d’informations variées et de nature courante.",
        "Interroger, répondre et expliquer : interroger pour comprendre et expliquer des informations de nature particulière ou inhabituelle.",
        "Collaborer et conseiller : collaborer avec des personnes afin de les guider en s’appuyant sur son expérience professionnelle et ses connaissances spécialisées.",
        "Persuader et négocier : présenter des arguments afin de convaincre les personnes de prendre certaines mesures ou décisions afin d'en arriver à une entente ou à une solution."}

            Case SousFacteurCritereJustificationValeur.Supervision

                ' A headcount of 5 splits both the coordinating and the supervising steps: fewer
                ' than 5 people is the lower entry and 5 or more the higher one. Coordinating
                ' exactly 5 people is therefore entry 2.
                description = {"Aider : orienter, au besoin, d’autres personnes dans leur travail, leur démontrer des méthodes, des techniques, des procédures de travail, etc.",
        "Coordonner : assigner, répartir et s’assurer que le travail de moins de 5 personnes soit conforme aux normes ou aux spécifications reçues.",
        "Coordonner : assigner, répartir et s’assurer que le travail de 5 personnes et plus soit conforme aux normes ou aux spécifications reçues.",
        "Superviser : planifier le travail, établir les exigences, évaluer le rendement et prendre les mesures disciplinaires pour moins de 5 personnes.",
        "Superviser : planifier le travail, établir les exigences, évaluer le rendement et prendre les mesures disciplinaires pour 5 personnes et plus."}

            Case SousFacteurCritereJustificationValeur.EffortIntellectuel

                ' Five levels in which job complexity and the required autonomy and judgment rise
                ' together.
                description = {"Emploi relativement simple; requiert un très faible niveau d’autonomie et de jugement.",
        "Emploi légèrement complexe; requiert un faible niveau d’autonomie et de jugement.",
        "Emploi moyennement complexe; requiert un niveau moyen d’autonomie et de jugement.",
        "Emploi complexe; requiert un niveau élevé d’autonomie et de jugement.",
        "Emploi très complexe; requiert un niveau très élevé d’autonomie et de jugement."}

            Case SousFacteurCritereJustificationValeur.Concentration

                ' Each of the three middle entries offers two alternatives joined by OU. Each one
                ' trades difficult conditions with frequent interruptions against a higher base
                ' concentration under normal conditions.
                description = {"Concentration et attention sensorielle très faibles.",
        "Concentration et attention sensorielle faibles dans des conditions normales; peu ou pas d’interruptions .",
        "Concentration et attention sensorielle faibles dans des conditions difficiles, interruptions(fréquentes.  OU  Concentration et attention sensorielle moyennes dans des conditions normales; peu ou pas d'interruptions.",
        "Concentration et attention sensorielle moyennes dans des conditions difficiles; interruptions fréquentes.  OU  Concentration et attention sensorielle élevées dans des conditions normales; peu ou pas d’interruptions.",
        "Concentration et attention sensorielle élevées dans des conditions difficiles; interruptions fréquentes. OU  Concentration et attention sensorielle très élevées et soutenue dans des conditions normales; peu ou pas d’interruptions."}

            Case SousFacteurCritereJustificationValeur.EffortPhysique

                ' Five levels worded only by intensity, from very low to very high physical
                ' effort.
                description = {"Très faible niveau d’effort physique.",
        "Faible niveau d’effort physique.",
        "Niveau moyen d’effort physique.",
        "Niveau élevé d’effort physique.",
        "Niveau très élevé d’effort physique."}
            Case SousFacteurCritereJustificationValeur.Inconvenient
                ' The same five-step intensity scale as physical effort, applied to
                ' inconveniences.
                description = {"Très faible niveau d’inconvénients.",
         "Faible niveau d’inconvénients.",
         "Niveau moyen d’inconvénients.",
         "Niveau élevé d’inconvénients.",
         "Niveau très élevé d’inconvénients."}
            ' Reached by NonDefini and by any value outside the enum, since no level wording
            ' exists for them.
            Case Else
                Throw New ArgumentException
        End Select

        Return description
    End Function


End Class
End Namespace
