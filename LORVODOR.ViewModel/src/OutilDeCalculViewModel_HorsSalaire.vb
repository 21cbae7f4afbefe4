Imports LORVODOR.ViewModel.Enums
Imports LORVODOR.Data.Entites

Partial Public Class OutilDeCalculViewModel

#Region " INITIALISER LES PROPRIETES "
    ''' <summary>
    ''' Clears the detail source without notification. AssignerProprietesHS raises it.
    ''' </summary>
    Protected Sub AmorcerProprietesHS()
        _avantagesValPecuniairesHSUserControl = Nothing
    End Sub

    Private Sub AssignerProprietesHS()
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesHS"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesHSUserControl"))
    End Sub
#End Region

    ''' <summary>
    ''' Saves hors-salaire rows with the same rule as insurances: stored rows are deleted and
    ''' non-zero rows reinserted. There is no sub-type guard, and the detail table must be
    ''' loaded or the loop throws.
    ''' </summary>
    Private Sub MettreAjourAutresAvantagesHorsSalaire()
        ' remettre à zéro la catégorie d'emploi (avec 0 séparement)
        InitializerCategorieEmploiAvantage(TypeAvantage.TypeAvantageValeur.AutresAvantagesHorsSalaire, Nothing)

        ' Unlike the insurance save, this leaves EstCalculRemunGlobalAutomatique as the
        ' service sets it and does not call CalculerRemunGlobale.
        Dim dossier As New Model.Avantage_val_pecuniaire(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)

        For Each avantage In AvantagesValPecuniairesHSUserControl
            ' A row whose value was set to 0 is deleted and not reinserted, and an unsaved
            ' zero row is dropped.
            If avantage.avp_id > 0 Then dossier.Delete(avantage.avp_id)
            If avantage.avp_valeur <> 0 Then
                Dim av = New Avantage_val_pecuniaireDataSet.Avantage_val_pecuniaireDataTable().NewAvantage_val_pecuniaireRow
                av.Groupe_avantage_id = avantage.Groupe_avantage_id
                av.Sous_type_avntg_id = avantage.Sous_type_avntg_id
                av.avp_id = avantage.avp_id
                If Not avantage.IsAvp_descNull Then av.Avp_desc = avantage.Avp_desc
                av.avp_typeDonnees = avantage.avp_typeDonnees
                av.avp_valeur = avantage.avp_valeur
                dossier.Insert(av)
            End If
        Next

        ' Raf de la datasource de la vue master/details
        _avantagesValPecuniairesHS = Nothing

        ' Raf de la datasource de la vue détail (user control)
        _avantagesValPecuniairesHSUserControl = Nothing

        ' OnPropertyChanged datasource
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesHS"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesHSUserControl"))
    End Sub

    ''' <summary>
    ''' Same rules as SupprimerAssurances: GroupAvantageSelectionne must be set, and without a
    ''' group row the detail table must hold at least one row.
    ''' </summary>
    Private Sub SupprimerAutresAvantagesHorsSalaire(Optional ByVal groupeAvantage As Groupe_avantageDataSet.Groupe_avantageRow = Nothing)
        Dim avantageValPecuniaireService As New Model.Avantage_val_pecuniaire(MainContext.DossiersID, GroupAvantageSelectionne.Groupe_avantage_id, MainContext.SousDossierID)

        If groupeAvantage IsNot Nothing Then
            ' récupérer les avantages val pec associés au groupe avantage
            Dim avantageValPecs = avantageValPecuniaireService.GetData(New Avantage_val_pecuniaireCritere With {.Groupe_avantage_id = groupeAvantage.Groupe_avantage_id})

            ' Supprimer les avantages val pecs appartenant au groupe avantage
            '  sans appeler la propriété Delete de la sous vue (pour éviter l'exev 305.. le delete est géré ici)
            For Each avantageValPecuniaire In avantageValPecs
                avantageValPecuniaireService.Delete(avantageValPecuniaire.avp_id)
            Next
        Else
            ' Matches on avp_id, so the first row sharing the last row's avp_id is the one
            ' deleted.
            Dim avantage As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow = AvantagesValPecuniairesHSUserControl.Where(Function(avp As V_avantage_val_pecuniaireDataSet.V_avantage_val_pecuniaireRow) avp.avp_id = AvantagesValPecuniairesHSUserControl.Item(AvantagesValPecuniairesHSUserControl.Count - 1).avp_id).FirstOrDefault
            ' Supprimer l'avantages val pec
            avantageValPecuniaireService.Delete(avantage.avp_id)
        End If

        ' Raf de la datasource de la vue master/detail
        _avantagesValPecuniairesHS = Nothing
        ' Raf de la datasource de la vue détail (user control)
        _avantagesValPecuniairesHSUserControl = Nothing

        ' OnPropertyChanged datasource
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesHS"))
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesHSUserControl"))
        ' Raised because a removal can change this flag.
        OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("IsTousAvantageHSAutreAssignee"))
    End Sub

    ' REPRESENTE LA SOURCE POUR LA VUE MASTER/DETAIL
    Public Property AvantagesValPecuniairesHS As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgDataTable
        Get
            If _avantagesValPecuniairesHS Is Nothing AndAlso GroupAvantageSelectionne IsNot Nothing Then
                _avantagesValPecuniairesHS = ChargerAvantagesValPecuniaires(TypeAvantage.TypeAvantageValeur.AutresAvantagesHorsSalaire)
            End If
            Return _avantagesValPecuniairesHS
        End Get
        Set(ByVal value As V_grp_avntg_ss_t_avntgDataSet.V_grp_avntg_ss_t_avntgDataTable)
            _avantagesValPecuniairesHS = value
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("AvantagesValPecuniairesHS"))
        End Set
    End Property

End Class
