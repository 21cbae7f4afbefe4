-- Dossier database: procedures of the sub-files (Sous_dossier), of the dossier side, of the posting history and of the journal.
-- Sous_dossier: insert (the 29 columns the caller sends), the new id as the single value.
CREATE OR REPLACE FUNCTION dbo.addsous_dossier(
    p_dossierid int DEFAULT NULL,
    p_sdoss_date_effective timestamp DEFAULT NULL,
    p_sdoss_type varchar DEFAULT NULL,
    p_sdoss_taille_entreprise int DEFAULT NULL,
    p_sdoss_date_delai_real timestamp DEFAULT NULL,
    p_sdoss_mode_evaluation int DEFAULT NULL,
    p_sdoss_methode_estimation int DEFAULT NULL,
    p_sdoss_date_premier_versement timestamp DEFAULT NULL,
    p_sdoss_mode_versement char(1) DEFAULT NULL,
    p_sdoss_date_avis_affich timestamp DEFAULT NULL,
    p_sdoss_moyens_avis_affich varchar DEFAULT NULL,
    p_sdoss_emis_avis_affich boolean DEFAULT NULL,
    p_sdoss_date_affich timestamp DEFAULT NULL,
    p_sdoss_date_nouv_affich timestamp DEFAULT NULL,
    p_sdoss_repond_affich text DEFAULT NULL,
    p_sdoss_modif_nouv_affich boolean DEFAULT NULL,
    p_sdoss_precis_modif_nouv_affich text DEFAULT NULL,
    p_sdoss_description_affich_10_49 text DEFAULT NULL,
    p_sdoss_description_affich_prog text DEFAULT NULL,
    p_sdoss_description_affich_prog_autre text DEFAULT NULL,
    p_sdoss_maintien_realise_par int DEFAULT NULL,
    p_sdoss_description_affich_maintien text DEFAULT NULL,
    p_sdoss_maintien_affich_liste text DEFAULT NULL,
    p_sdoss_date_donnee timestamp DEFAULT NULL,
    p_sdoss_nbr_membre_comite int DEFAULT NULL,
    p_sdoss_presence_assoc boolean DEFAULT NULL,
    p_sdoss_modif_étapes boolean DEFAULT NULL,
    p_sdoss_precision_modif_etape text DEFAULT NULL,
    p_sdoss_nom_assoc_accredite varchar DEFAULT NULL)
RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.sous_dossier (dossierid, sdoss_date_effective, sdoss_type, sdoss_taille_entreprise, sdoss_date_delai_real, sdoss_mode_evaluation, sdoss_methode_estimation, sdoss_date_premier_versement, sdoss_mode_versement, sdoss_date_avis_affich, sdoss_moyens_avis_affich, sdoss_emis_avis_affich, sdoss_date_affich, sdoss_date_nouv_affich, sdoss_repond_affich, sdoss_modif_nouv_affich, sdoss_precis_modif_nouv_affich, sdoss_description_affich_10_49, sdoss_description_affich_prog, sdoss_description_affich_prog_autre, sdoss_maintien_realise_par, sdoss_description_affich_maintien, sdoss_maintien_affich_liste, sdoss_date_donnee, sdoss_nbr_membre_comite, sdoss_presence_assoc, sdoss_modif_étapes, sdoss_precision_modif_etape, sdoss_nom_assoc_accredite)
    VALUES (p_dossierid, p_sdoss_date_effective, p_sdoss_type, p_sdoss_taille_entreprise, p_sdoss_date_delai_real, p_sdoss_mode_evaluation, p_sdoss_methode_estimation, p_sdoss_date_premier_versement, p_sdoss_mode_versement, p_sdoss_date_avis_affich, p_sdoss_moyens_avis_affich, p_sdoss_emis_avis_affich, p_sdoss_date_affich, p_sdoss_date_nouv_affich, p_sdoss_repond_affich, p_sdoss_modif_nouv_affich, p_sdoss_precis_modif_nouv_affich, p_sdoss_description_affich_10_49, p_sdoss_description_affich_prog, p_sdoss_description_affich_prog_autre, p_sdoss_maintien_realise_par, p_sdoss_description_affich_maintien, p_sdoss_maintien_affich_liste, p_sdoss_date_donnee, p_sdoss_nbr_membre_comite, p_sdoss_presence_assoc, p_sdoss_modif_étapes, p_sdoss_precision_modif_etape, p_sdoss_nom_assoc_accredite)
    RETURNING sous_dossierid;
$$;

-- Sous_dossier: update of every column (sdoss_comite_equite_salariale arrives as text: 'True'/'False').
CREATE OR REPLACE FUNCTION dbo.updatesous_dossier(
    p_sous_dossierid int DEFAULT NULL,
    p_dossierid int DEFAULT NULL,
    p_sdoss_date_effective timestamp DEFAULT NULL,
    p_sdoss_type varchar DEFAULT NULL,
    p_sdoss_taille_entreprise int DEFAULT NULL,
    p_sdoss_date_delai_real timestamp DEFAULT NULL,
    p_sdoss_mode_evaluation int DEFAULT NULL,
    p_sdoss_methode_estimation int DEFAULT NULL,
    p_sdoss_date_premier_versement timestamp DEFAULT NULL,
    p_sdoss_mode_versement char(1) DEFAULT NULL,
    p_sdoss_date_avis_affich timestamp DEFAULT NULL,
    p_sdoss_moyens_avis_affich varchar DEFAULT NULL,
    p_sdoss_emis_avis_affich boolean DEFAULT NULL,
    p_sdoss_date_affich timestamp DEFAULT NULL,
    p_sdoss_date_nouv_affich timestamp DEFAULT NULL,
    p_sdoss_repond_affich text DEFAULT NULL,
    p_sdoss_modif_nouv_affich boolean DEFAULT NULL,
    p_sdoss_precis_modif_nouv_affich text DEFAULT NULL,
    p_sdoss_description_affich_10_49 text DEFAULT NULL,
    p_sdoss_description_affich_prog text DEFAULT NULL,
    p_sdoss_description_affich_prog_autre text DEFAULT NULL,
    p_sdoss_maintien_realise_par int DEFAULT NULL,
    p_sdoss_description_affich_maintien text DEFAULT NULL,
    p_sdoss_maintien_affich_liste text DEFAULT NULL,
    p_sdoss_date_donnee timestamp DEFAULT NULL,
    p_sdoss_nbr_membre_comite int DEFAULT NULL,
    p_sdoss_presence_assoc boolean DEFAULT NULL,
    p_sdoss_modif_étapes boolean DEFAULT NULL,
    p_sdoss_precision_modif_etape text DEFAULT NULL,
    p_sdoss_nom_assoc_accredite varchar DEFAULT NULL,
    p_sdoss_mode_aff_actif boolean DEFAULT NULL,
    p_sdoss_date_premier_versement_exercice timestamp DEFAULT NULL,
    p_sdoss_date_donnee_fin timestamp DEFAULT NULL,
    p_sdoss_proces_parti boolean DEFAULT NULL,
    p_sdoss_obsv_proces_parti text DEFAULT NULL,
    p_sdoss_affich_rens_addi boolean DEFAULT NULL,
    p_sdoss_obsv_rens_addi text DEFAULT NULL,
    p_sdoss_infos_proces_parti text DEFAULT NULL,
    p_sdoss_comite_equite_salariale varchar DEFAULT NULL)
RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.sous_dossier SET
        dossierid = p_dossierid,
        sdoss_date_effective = p_sdoss_date_effective,
        sdoss_type = p_sdoss_type,
        sdoss_taille_entreprise = p_sdoss_taille_entreprise,
        sdoss_date_delai_real = p_sdoss_date_delai_real,
        sdoss_mode_evaluation = p_sdoss_mode_evaluation,
        sdoss_methode_estimation = p_sdoss_methode_estimation,
        sdoss_date_premier_versement = p_sdoss_date_premier_versement,
        sdoss_mode_versement = p_sdoss_mode_versement,
        sdoss_date_avis_affich = p_sdoss_date_avis_affich,
        sdoss_moyens_avis_affich = p_sdoss_moyens_avis_affich,
        sdoss_emis_avis_affich = p_sdoss_emis_avis_affich,
        sdoss_date_affich = p_sdoss_date_affich,
        sdoss_date_nouv_affich = p_sdoss_date_nouv_affich,
        sdoss_repond_affich = p_sdoss_repond_affich,
        sdoss_modif_nouv_affich = p_sdoss_modif_nouv_affich,
        sdoss_precis_modif_nouv_affich = p_sdoss_precis_modif_nouv_affich,
        sdoss_description_affich_10_49 = p_sdoss_description_affich_10_49,
        sdoss_description_affich_prog = p_sdoss_description_affich_prog,
        sdoss_description_affich_prog_autre = p_sdoss_description_affich_prog_autre,
        sdoss_maintien_realise_par = p_sdoss_maintien_realise_par,
        sdoss_description_affich_maintien = p_sdoss_description_affich_maintien,
        sdoss_maintien_affich_liste = p_sdoss_maintien_affich_liste,
        sdoss_date_donnee = p_sdoss_date_donnee,
        sdoss_nbr_membre_comite = p_sdoss_nbr_membre_comite,
        sdoss_presence_assoc = p_sdoss_presence_assoc,
        sdoss_modif_étapes = p_sdoss_modif_étapes,
        sdoss_precision_modif_etape = p_sdoss_precision_modif_etape,
        sdoss_nom_assoc_accredite = p_sdoss_nom_assoc_accredite,
        sdoss_mode_aff_actif = p_sdoss_mode_aff_actif,
        sdoss_date_premier_versement_exercice = p_sdoss_date_premier_versement_exercice,
        sdoss_date_donnee_fin = p_sdoss_date_donnee_fin,
        sdoss_proces_parti = p_sdoss_proces_parti,
        sdoss_obsv_proces_parti = p_sdoss_obsv_proces_parti,
        sdoss_affich_rens_addi = p_sdoss_affich_rens_addi,
        sdoss_obsv_rens_addi = p_sdoss_obsv_rens_addi,
        sdoss_infos_proces_parti = p_sdoss_infos_proces_parti,
        sdoss_comite_equite_salariale = p_sdoss_comite_equite_salariale::boolean
    WHERE sous_dossierid = p_sous_dossierid;
$$;

-- Sous_dossier: the rows matching every filter given (NULL: no filter).
CREATE OR REPLACE FUNCTION dbo.getsous_dossier(
    p_sous_dossierid int DEFAULT NULL,
    p_dossierid int DEFAULT NULL,
    p_sdoss_date_effective timestamp DEFAULT NULL,
    p_sdoss_type varchar DEFAULT NULL,
    p_sdoss_taille_entreprise int DEFAULT NULL,
    p_sdoss_date_delai_real timestamp DEFAULT NULL,
    p_sdoss_mode_evaluation int DEFAULT NULL,
    p_sdoss_methode_estimation int DEFAULT NULL,
    p_sdoss_date_premier_versement timestamp DEFAULT NULL,
    p_sdoss_mode_versement char(1) DEFAULT NULL,
    p_sdoss_date_avis_affich timestamp DEFAULT NULL,
    p_sdoss_moyens_avis_affich varchar DEFAULT NULL,
    p_sdoss_emis_avis_affich boolean DEFAULT NULL,
    p_sdoss_date_affich timestamp DEFAULT NULL,
    p_sdoss_date_nouv_affich timestamp DEFAULT NULL,
    p_sdoss_repond_affich text DEFAULT NULL,
    p_sdoss_modif_nouv_affich boolean DEFAULT NULL,
    p_sdoss_precis_modif_nouv_affich text DEFAULT NULL,
    p_sdoss_description_affich_10_49 text DEFAULT NULL,
    p_sdoss_description_affich_prog text DEFAULT NULL,
    p_sdoss_description_affich_prog_autre text DEFAULT NULL,
    p_sdoss_maintien_realise_par int DEFAULT NULL,
    p_sdoss_description_affich_maintien text DEFAULT NULL,
    p_sdoss_maintien_affich_liste text DEFAULT NULL,
    p_sdoss_date_donnee timestamp DEFAULT NULL,
    p_sdoss_nbr_membre_comite int DEFAULT NULL,
    p_sdoss_presence_assoc boolean DEFAULT NULL,
    p_sdoss_modif_étapes boolean DEFAULT NULL,
    p_sdoss_precision_modif_etape text DEFAULT NULL,
    p_sdoss_nom_assoc_accredite varchar DEFAULT NULL,
    p_sdoss_comite_equite_salariale boolean DEFAULT NULL)
RETURNS SETOF dbo.sous_dossier LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.sous_dossier
    WHERE (p_sous_dossierid IS NULL OR sous_dossierid = p_sous_dossierid)
      AND (p_dossierid IS NULL OR dossierid = p_dossierid)
      AND (p_sdoss_date_effective IS NULL OR sdoss_date_effective = p_sdoss_date_effective)
      AND (p_sdoss_type IS NULL OR sdoss_type = p_sdoss_type)
      AND (p_sdoss_taille_entreprise IS NULL OR sdoss_taille_entreprise = p_sdoss_taille_entreprise)
      AND (p_sdoss_date_delai_real IS NULL OR sdoss_date_delai_real = p_sdoss_date_delai_real)
      AND (p_sdoss_mode_evaluation IS NULL OR sdoss_mode_evaluation = p_sdoss_mode_evaluation)
      AND (p_sdoss_methode_estimation IS NULL OR sdoss_methode_estimation = p_sdoss_methode_estimation)
      AND (p_sdoss_date_premier_versement IS NULL OR sdoss_date_premier_versement = p_sdoss_date_premier_versement)
      AND (p_sdoss_mode_versement IS NULL OR sdoss_mode_versement = p_sdoss_mode_versement)
      AND (p_sdoss_date_avis_affich IS NULL OR sdoss_date_avis_affich = p_sdoss_date_avis_affich)
      AND (p_sdoss_moyens_avis_affich IS NULL OR sdoss_moyens_avis_affich = p_sdoss_moyens_avis_affich)
      AND (p_sdoss_emis_avis_affich IS NULL OR sdoss_emis_avis_affich = p_sdoss_emis_avis_affich)
      AND (p_sdoss_date_affich IS NULL OR sdoss_date_affich = p_sdoss_date_affich)
      AND (p_sdoss_date_nouv_affich IS NULL OR sdoss_date_nouv_affich = p_sdoss_date_nouv_affich)
      AND (p_sdoss_repond_affich IS NULL OR sdoss_repond_affich = p_sdoss_repond_affich)
      AND (p_sdoss_modif_nouv_affich IS NULL OR sdoss_modif_nouv_affich = p_sdoss_modif_nouv_affich)
      AND (p_sdoss_precis_modif_nouv_affich IS NULL OR sdoss_precis_modif_nouv_affich = p_sdoss_precis_modif_nouv_affich)
      AND (p_sdoss_description_affich_10_49 IS NULL OR sdoss_description_affich_10_49 = p_sdoss_description_affich_10_49)
      AND (p_sdoss_description_affich_prog IS NULL OR sdoss_description_affich_prog = p_sdoss_description_affich_prog)
      AND (p_sdoss_description_affich_prog_autre IS NULL OR sdoss_description_affich_prog_autre = p_sdoss_description_affich_prog_autre)
      AND (p_sdoss_maintien_realise_par IS NULL OR sdoss_maintien_realise_par = p_sdoss_maintien_realise_par)
      AND (p_sdoss_description_affich_maintien IS NULL OR sdoss_description_affich_maintien = p_sdoss_description_affich_maintien)
      AND (p_sdoss_maintien_affich_liste IS NULL OR sdoss_maintien_affich_liste = p_sdoss_maintien_affich_liste)
      AND (p_sdoss_date_donnee IS NULL OR sdoss_date_donnee = p_sdoss_date_donnee)
      AND (p_sdoss_nbr_membre_comite IS NULL OR sdoss_nbr_membre_comite = p_sdoss_nbr_membre_comite)
      AND (p_sdoss_presence_assoc IS NULL OR sdoss_presence_assoc = p_sdoss_presence_assoc)
      AND (p_sdoss_modif_étapes IS NULL OR sdoss_modif_étapes = p_sdoss_modif_étapes)
      AND (p_sdoss_precision_modif_etape IS NULL OR sdoss_precision_modif_etape = p_sdoss_precision_modif_etape)
      AND (p_sdoss_nom_assoc_accredite IS NULL OR sdoss_nom_assoc_accredite = p_sdoss_nom_assoc_accredite)
      AND (p_sdoss_comite_equite_salariale IS NULL OR sdoss_comite_equite_salariale = p_sdoss_comite_equite_salariale)
    ORDER BY sous_dossierid;
$$;

-- Sous_dossier: removes the sub-file and everything that hangs on it (foreign keys cascade).
CREATE OR REPLACE FUNCTION dbo.deletesous_dossier(p_sous_dossierid int)
RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.sous_dossier WHERE sous_dossierid = p_sous_dossierid;
$$;

-- After an import or a migration: every sub-file belongs to the dossier's new id in the catalog.
CREATE OR REPLACE FUNCTION dbo.updateallsousdossier_dossierid(p_dossierid int)
RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.sous_dossier SET dossierid = p_dossierid;
$$;

-- Moves the committee members of one sub-file to another.
CREATE OR REPLACE FUNCTION dbo.assignercomiteasousdossier(p_sous_dossieridsource int, p_sous_dossieriddestination int)
RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.comite SET sous_dossierid = p_sous_dossieriddestination WHERE sous_dossierid = p_sous_dossieridsource;
$$;

-- 1 when each sub-factor has a weight for the sub-file and the weights add up to 100.
CREATE OR REPLACE FUNCTION dbo.getvaliderponderationsousdossier(p_sous_dossierid int)
RETURNS boolean LANGUAGE sql STABLE AS $$
    SELECT count(p.ponderation_valeur) = count(*) AND coalesce(sum(p.ponderation_valeur), 0) = 100
    FROM dbo.critere_justification c
    LEFT JOIN dbo.ponderation_justification p ON p.criter_just_id = c.criter_just_id AND p.sous_dossier_id = p_sous_dossierid;
$$;

-- Copy of a sub-file (type p_sdoss_type, or the source's) with the data hanging on it; the new id.
CREATE OR REPLACE FUNCTION dbo.dupliquersous_dossier(p_sous_dossierid int, p_sdoss_type varchar DEFAULT NULL)
RETURNS int LANGUAGE plpgsql AS $$
DECLARE
    v_id int := nextval(pg_get_serial_sequence('dbo.sous_dossier', 'sous_dossierid'));
    v_new int;
    m_groupe jsonb := '{}';
    m_categ jsonb := '{}';
    m_flex jsonb := '{}';
    m_vac jsonb := '{}';
    g dbo.groupe_avantage;
    c dbo.categorie_emploi;
    f dbo.remuneration_flexible;
    v dbo.vacances_annuelles;
BEGIN
    INSERT INTO dbo.sous_dossier
    SELECT r.* FROM dbo.sous_dossier s, jsonb_populate_record(s, jsonb_build_object('sous_dossierid', v_id, 'sdoss_type', coalesce(p_sdoss_type, s.sdoss_type))) r
    WHERE s.sous_dossierid = p_sous_dossierid;

    FOR g IN SELECT * FROM dbo.groupe_avantage WHERE sous_dossierid = p_sous_dossierid ORDER BY groupe_avantage_id LOOP
        v_new := nextval(pg_get_serial_sequence('dbo.groupe_avantage', 'groupe_avantage_id'));
        m_groupe := m_groupe || jsonb_build_object(g.groupe_avantage_id::text, v_new);
        INSERT INTO dbo.groupe_avantage SELECT * FROM jsonb_populate_record(g, jsonb_build_object('groupe_avantage_id', v_new, 'sous_dossierid', v_id));
    END LOOP;

    FOR c IN SELECT * FROM dbo.categorie_emploi WHERE sous_dossierid = p_sous_dossierid ORDER BY categ_empl_id LOOP
        v_new := nextval(pg_get_serial_sequence('dbo.categorie_emploi', 'categ_empl_id'));
        m_categ := m_categ || jsonb_build_object(c.categ_empl_id::text, v_new);
        INSERT INTO dbo.categorie_emploi SELECT * FROM jsonb_populate_record(c, jsonb_build_object('categ_empl_id', v_new, 'sous_dossierid', v_id,
            'groupe_avantage_id', m_groupe -> (c.groupe_avantage_id::text)));
    END LOOP;

    INSERT INTO dbo.emplois SELECT r.* FROM dbo.emplois e, jsonb_populate_record(e, jsonb_build_object('empl_id', nextval(pg_get_serial_sequence('dbo.emplois', 'empl_id')),
        'sous_dossierid', v_id, 'categ_empl_id', m_categ -> (e.categ_empl_id::text))) r
    WHERE e.sous_dossierid = p_sous_dossierid ORDER BY e.empl_id;

    INSERT INTO dbo.evaluation_justification SELECT r.* FROM dbo.evaluation_justification e, jsonb_populate_record(e, jsonb_build_object('categ_emplo_id', m_categ -> (e.categ_emplo_id::text))) r
    WHERE m_categ ? e.categ_emplo_id::text;

    INSERT INTO dbo.categorie_emploi_avantage SELECT r.* FROM dbo.categorie_emploi_avantage a, jsonb_populate_record(a, jsonb_build_object('categ_empl_id', m_categ -> (a.categ_empl_id::text))) r
    WHERE m_categ ? a.categ_empl_id::text;

    INSERT INTO dbo.ponderation_justification SELECT r.* FROM dbo.ponderation_justification p, jsonb_populate_record(p, jsonb_build_object('sous_dossier_id', v_id)) r
    WHERE p.sous_dossier_id = p_sous_dossierid;

    INSERT INTO dbo.comite SELECT r.* FROM dbo.comite x, jsonb_populate_record(x, jsonb_build_object('comiteid', nextval(pg_get_serial_sequence('dbo.comite', 'comiteid')), 'sous_dossierid', v_id)) r
    WHERE x.sous_dossierid = p_sous_dossierid ORDER BY x.comiteid;

    INSERT INTO dbo.grp_avntg_ss_t_avntg SELECT r.* FROM dbo.grp_avntg_ss_t_avntg x, jsonb_populate_record(x, jsonb_build_object('groupe_avantage_id', m_groupe -> (x.groupe_avantage_id::text))) r
    WHERE m_groupe ? x.groupe_avantage_id::text;
    INSERT INTO dbo.conge SELECT r.* FROM dbo.conge x, jsonb_populate_record(x, jsonb_build_object('groupe_avantage_id', m_groupe -> (x.groupe_avantage_id::text))) r
    WHERE m_groupe ? x.groupe_avantage_id::text;
    INSERT INTO dbo.pause SELECT r.* FROM dbo.pause x, jsonb_populate_record(x, jsonb_build_object('groupe_avantage_id', m_groupe -> (x.groupe_avantage_id::text))) r
    WHERE m_groupe ? x.groupe_avantage_id::text;
    INSERT INTO dbo.autre_conge SELECT r.* FROM dbo.autre_conge x, jsonb_populate_record(x, jsonb_build_object('groupe_avantage_id', m_groupe -> (x.groupe_avantage_id::text),
        'autre_conge_id', nextval(pg_get_serial_sequence('dbo.autre_conge', 'autre_conge_id')))) r
    WHERE m_groupe ? x.groupe_avantage_id::text ORDER BY x.autre_conge_id;
    INSERT INTO dbo.avantage_val_pecuniaire SELECT r.* FROM dbo.avantage_val_pecuniaire x, jsonb_populate_record(x, jsonb_build_object('groupe_avantage_id', m_groupe -> (x.groupe_avantage_id::text),
        'avp_id', nextval(pg_get_serial_sequence('dbo.avantage_val_pecuniaire', 'avp_id')))) r
    WHERE m_groupe ? x.groupe_avantage_id::text ORDER BY x.avp_id;
    INSERT INTO dbo.periode_hrs_norm_renum SELECT r.* FROM dbo.periode_hrs_norm_renum x, jsonb_populate_record(x, jsonb_build_object('groupe_avantage_id', m_groupe -> (x.groupe_avantage_id::text),
        'hrs_norm_id', nextval(pg_get_serial_sequence('dbo.periode_hrs_norm_renum', 'hrs_norm_id')))) r
    WHERE m_groupe ? x.groupe_avantage_id::text ORDER BY x.hrs_norm_id;

    FOR f IN SELECT * FROM dbo.remuneration_flexible x WHERE m_groupe ? x.groupe_avantage_id::text ORDER BY remun_flex_id LOOP
        v_new := nextval(pg_get_serial_sequence('dbo.remuneration_flexible', 'remun_flex_id'));
        m_flex := m_flex || jsonb_build_object(f.remun_flex_id::text, v_new);
        INSERT INTO dbo.remuneration_flexible SELECT * FROM jsonb_populate_record(f, jsonb_build_object('remun_flex_id', v_new,
            'groupe_avantage_id', m_groupe -> (f.groupe_avantage_id::text)));
    END LOOP;
    INSERT INTO dbo.remun_flex_periode SELECT r.* FROM dbo.remun_flex_periode x, jsonb_populate_record(x, jsonb_build_object('remun_flex_id', m_flex -> (x.remun_flex_id::text),
        'remun_flex_periode_int', nextval(pg_get_serial_sequence('dbo.remun_flex_periode', 'remun_flex_periode_int')))) r
    WHERE m_flex ? x.remun_flex_id::text ORDER BY x.remun_flex_periode_int;

    FOR v IN SELECT * FROM dbo.vacances_annuelles x WHERE m_groupe ? x.groupe_avantage_id::text ORDER BY vac_an_id LOOP
        v_new := nextval(pg_get_serial_sequence('dbo.vacances_annuelles', 'vac_an_id'));
        m_vac := m_vac || jsonb_build_object(v.vac_an_id::text, v_new);
        INSERT INTO dbo.vacances_annuelles SELECT * FROM jsonb_populate_record(v, jsonb_build_object('vac_an_id', v_new,
            'groupe_avantage_id', m_groupe -> (v.groupe_avantage_id::text)));
    END LOOP;
    INSERT INTO dbo.vacance_service SELECT r.* FROM dbo.vacance_service x, jsonb_populate_record(x, jsonb_build_object('vac_an_id', m_vac -> (x.vac_an_id::text),
        'vac_serv_id', nextval(pg_get_serial_sequence('dbo.vacance_service', 'vac_serv_id')))) r
    WHERE m_vac ? x.vac_an_id::text ORDER BY x.vac_serv_id;

    INSERT INTO dbo.categ_reslt_calcl SELECT r.* FROM dbo.categ_reslt_calcl x, jsonb_populate_record(x, jsonb_build_object('sous_dossierid', v_id, 'categ_empl_id', m_categ -> (x.categ_empl_id::text))) r
    WHERE x.sous_dossierid = p_sous_dossierid AND m_categ ? x.categ_empl_id::text;
    INSERT INTO dbo.catgr_calcl_compr SELECT r.* FROM dbo.catgr_calcl_compr x, jsonb_populate_record(x, jsonb_build_object('sous_dossierid', v_id,
        'catgr_id_cepf', m_categ -> (x.catgr_id_cepf::text), 'catgr_id_cepm', m_categ -> (x.catgr_id_cepm::text))) r
    WHERE x.sous_dossierid = p_sous_dossierid AND m_categ ? x.catgr_id_cepf::text AND m_categ ? x.catgr_id_cepm::text;

    RETURN v_id;
END;
$$;

-- Journal of the open sub-file: one row per job category change since the last closed sub-file.
CREATE OR REPLACE FUNCTION dbo.addjournalisationsous_dossierprecedent(p_sous_dossierid int, p_sous_dossieridprecedent int)
RETURNS void LANGUAGE plpgsql AS $$
DECLARE
    r record;
    v_cat text;
BEGIN
    DELETE FROM dbo.journalisation WHERE sous_dossier_id = p_sous_dossierid;
    FOR r IN
        SELECT coalesce(n.categ_num, a.categ_num) AS num, a.categ_nom AS anc_nom, n.categ_nom AS nouv_nom,
               a.categ_empl_id AS anc_id, n.categ_empl_id AS nouv_id,
               a.categ_taux_horaire AS anc_taux, n.categ_taux_horaire AS nouv_taux,
               a.categ_valeur_pontg AS anc_pontg, n.categ_valeur_pontg AS nouv_pontg,
               a.categ_decis_predomin AS anc_predo, n.categ_decis_predomin AS nouv_predo,
               a.categ_ecart_calc_dollar AS anc_ecart, n.categ_ecart_calc_dollar AS nouv_ecart
        FROM (SELECT * FROM dbo.categorie_emploi WHERE sous_dossierid = p_sous_dossieridprecedent) a
        FULL JOIN (SELECT * FROM dbo.categorie_emploi WHERE sous_dossierid = p_sous_dossierid) n ON n.categ_num = a.categ_num
        ORDER BY 1
    LOOP
        v_cat := format('Catégorie %s (%s)', r.num, coalesce(r.nouv_nom, r.anc_nom));
        IF r.anc_id IS NULL THEN
            INSERT INTO dbo.journalisation (sous_dossier_id, journ_date_evenement, journ_descrip_evenement, journ_anc_valeur, journ_nouv_valeur)
            VALUES (p_sous_dossierid, localtimestamp, v_cat || ' : catégorie ajoutée', NULL, left(r.nouv_nom, 50));
        ELSIF r.nouv_id IS NULL THEN
            INSERT INTO dbo.journalisation (sous_dossier_id, journ_date_evenement, journ_descrip_evenement, journ_anc_valeur, journ_nouv_valeur)
            VALUES (p_sous_dossierid, localtimestamp, v_cat || ' : catégorie retirée', left(r.anc_nom, 50), NULL);
        ELSE
            INSERT INTO dbo.journalisation (sous_dossier_id, journ_date_evenement, journ_descrip_evenement, journ_anc_valeur, journ_nouv_valeur)
            SELECT p_sous_dossierid, localtimestamp, v_cat || ' : ' || x.quoi, left(x.anc, 50), left(x.nouv, 50)
            FROM (VALUES ('nom modifié', r.anc_nom::text, r.nouv_nom::text),
                         ('taux horaire modifié', r.anc_taux::text, r.nouv_taux::text),
                         ('valeur en points modifiée', r.anc_pontg::text, r.nouv_pontg::text),
                         ('prédominance modifiée', r.anc_predo::text, r.nouv_predo::text),
                         ('écart salarial modifié', r.anc_ecart::text, r.nouv_ecart::text)) AS x(quoi, anc, nouv)
            WHERE x.anc IS DISTINCT FROM x.nouv;
        END IF;
    END LOOP;
END;
$$;

-- Historique_Affichage (posting reports produced).
CREATE OR REPLACE FUNCTION dbo.addhistorique_affichage(p_sous_dossier_id int, p_histo_date_prod_rap_affich timestamp,
    p_histo_nom_pdf_rap_affich varchar, p_rapportid varchar DEFAULT NULL)
RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.historique_affichage (sous_dossier_id, histo_date_prod_rap_affich, histo_nom_pdf_rap_affich, rapportid)
    VALUES (p_sous_dossier_id, p_histo_date_prod_rap_affich, p_histo_nom_pdf_rap_affich, p_rapportid)
    RETURNING histo_id;
$$;

CREATE OR REPLACE FUNCTION dbo.gethistorique_affichage(p_histo_id int DEFAULT NULL, p_sous_dossier_id int DEFAULT NULL,
    p_histo_date_prod_rap_affich timestamp DEFAULT NULL, p_histo_nom_pdf_rap_affich varchar DEFAULT NULL, p_rapportid varchar DEFAULT NULL)
RETURNS SETOF dbo.historique_affichage LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.historique_affichage
    WHERE (p_histo_id IS NULL OR histo_id = p_histo_id)
      AND (p_sous_dossier_id IS NULL OR sous_dossier_id = p_sous_dossier_id)
      AND (p_histo_date_prod_rap_affich IS NULL OR histo_date_prod_rap_affich = p_histo_date_prod_rap_affich)
      AND (p_histo_nom_pdf_rap_affich IS NULL OR histo_nom_pdf_rap_affich = p_histo_nom_pdf_rap_affich)
      AND (p_rapportid IS NULL OR rapportid = p_rapportid)
    ORDER BY histo_id;
$$;

CREATE OR REPLACE FUNCTION dbo.updatehistorique_affichage(p_histo_id int, p_sous_dossier_id int, p_histo_date_prod_rap_affich timestamp,
    p_histo_nom_pdf_rap_affich varchar, p_rapportid varchar DEFAULT NULL)
RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.historique_affichage SET sous_dossier_id = p_sous_dossier_id, histo_date_prod_rap_affich = p_histo_date_prod_rap_affich,
        histo_nom_pdf_rap_affich = p_histo_nom_pdf_rap_affich, rapportid = p_rapportid
    WHERE histo_id = p_histo_id;
$$;

CREATE OR REPLACE FUNCTION dbo.deletehistorique_affichage(p_histo_id int)
RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.historique_affichage WHERE histo_id = p_histo_id;
$$;

CREATE OR REPLACE FUNCTION dbo.deletehistorique_affichagebysous_dossier_id(p_sous_dossier_id int)
RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.historique_affichage WHERE sous_dossier_id = p_sous_dossier_id;
$$;

-- Copies the posting history of one sub-file to another (parameter name as the caller spells it).
CREATE OR REPLACE FUNCTION dbo.dupliquerhistorique(p_sous_dossieridsource int, p_sous_dossieriddestinaton int)
RETURNS void LANGUAGE sql AS $$
    INSERT INTO dbo.historique_affichage (sous_dossier_id, histo_date_prod_rap_affich, histo_nom_pdf_rap_affich, rapportid)
    SELECT p_sous_dossieriddestinaton, histo_date_prod_rap_affich, histo_nom_pdf_rap_affich, rapportid
    FROM dbo.historique_affichage WHERE sous_dossier_id = p_sous_dossieridsource ORDER BY histo_id;
$$;

-- Journalisation (journal of a sub-file).
CREATE OR REPLACE FUNCTION dbo.addjournalisation(p_sous_dossier_id int, p_journ_date_evenement timestamp DEFAULT NULL,
    p_journ_descrip_evenement varchar DEFAULT NULL, p_journ_anc_valeur varchar DEFAULT NULL, p_journ_nouv_valeur varchar DEFAULT NULL,
    p_journ_commentaire varchar DEFAULT NULL)
RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.journalisation (sous_dossier_id, journ_date_evenement, journ_descrip_evenement, journ_anc_valeur, journ_nouv_valeur, journ_commentaire)
    VALUES (p_sous_dossier_id, p_journ_date_evenement, p_journ_descrip_evenement, p_journ_anc_valeur, p_journ_nouv_valeur, p_journ_commentaire)
    RETURNING journ_id;
$$;

CREATE OR REPLACE FUNCTION dbo.getjournalisation(p_journ_id int DEFAULT NULL, p_sous_dossier_id int DEFAULT NULL,
    p_journ_date_evenement timestamp DEFAULT NULL, p_journ_descrip_evenement varchar DEFAULT NULL, p_journ_anc_valeur varchar DEFAULT NULL,
    p_journ_nouv_valeur varchar DEFAULT NULL, p_journ_commentaire varchar DEFAULT NULL)
RETURNS SETOF dbo.journalisation LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.journalisation
    WHERE (p_journ_id IS NULL OR journ_id = p_journ_id)
      AND (p_sous_dossier_id IS NULL OR sous_dossier_id = p_sous_dossier_id)
      AND (p_journ_date_evenement IS NULL OR journ_date_evenement = p_journ_date_evenement)
      AND (p_journ_descrip_evenement IS NULL OR journ_descrip_evenement = p_journ_descrip_evenement)
      AND (p_journ_anc_valeur IS NULL OR journ_anc_valeur = p_journ_anc_valeur)
      AND (p_journ_nouv_valeur IS NULL OR journ_nouv_valeur = p_journ_nouv_valeur)
      AND (p_journ_commentaire IS NULL OR journ_commentaire = p_journ_commentaire)
    ORDER BY journ_id;
$$;

CREATE OR REPLACE FUNCTION dbo.updatejournalisation(p_journ_id int, p_sous_dossier_id int, p_journ_date_evenement timestamp DEFAULT NULL,
    p_journ_descrip_evenement varchar DEFAULT NULL, p_journ_anc_valeur varchar DEFAULT NULL, p_journ_nouv_valeur varchar DEFAULT NULL,
    p_journ_commentaire varchar DEFAULT NULL)
RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.journalisation SET sous_dossier_id = p_sous_dossier_id, journ_date_evenement = p_journ_date_evenement,
        journ_descrip_evenement = p_journ_descrip_evenement, journ_anc_valeur = p_journ_anc_valeur,
        journ_nouv_valeur = p_journ_nouv_valeur, journ_commentaire = p_journ_commentaire
    WHERE journ_id = p_journ_id;
$$;

CREATE OR REPLACE FUNCTION dbo.deletejournalisation(p_journ_id int)
RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.journalisation WHERE journ_id = p_journ_id;
$$;
