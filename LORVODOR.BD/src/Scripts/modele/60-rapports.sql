-- Dossier database: the report procedures (schema rpt) that GenererRapport calls through Model.Rapports.GetData, by name or as a report's dataSource in lorvodor3.0.xml.
SET search_path = dbo, public;

-- Postings: the sub-file with the dossier's company (catalog) and the dates the posting reports print.
CREATE OR REPLACE VIEW rpt.v_affichagesousdossier AS
SELECT s.*, d.doss_nom_entreprise, coalesce(d.doss_nom_groupe, '')::varchar AS doss_nom_groupe,
       dbo.calc_type_desc(d.textes, s.sdoss_type) AS sdoss_type_desc,
       s.sdoss_date_affich + interval '90 days' AS "DateAffichagePlus90", s.sdoss_date_affich + interval '60 days' AS "DateAffichagePlus60",
       (SELECT max(p.sdoss_date_affich) FROM dbo.sous_dossier p
        WHERE p.dossierid = s.dossierid AND p.sous_dossierid < s.sous_dossierid) AS "DateAffichageSousDossierPrecedent",
       to_char(s.sdoss_date_premier_versement, 'YYYY-MM-DD')::varchar AS "sdoss_date_premier_versement_Format"
FROM dbo.sous_dossier s LEFT JOIN LATERAL dbo.calc_catalogue() d ON true;

CREATE OR REPLACE FUNCTION rpt.getv_affichagesousdossier(p_sous_dossierid int)
RETURNS SETOF rpt.v_affichagesousdossier LANGUAGE sql STABLE AS $$
    SELECT * FROM rpt.v_affichagesousdossier WHERE sous_dossierid = p_sous_dossierid;
$$;

CREATE OR REPLACE FUNCTION rpt.getv_comite(p_sous_dossierid int)
RETURNS TABLE ("Sous_dossierID" int, "ComiteNomMembre" varchar, "ComiteRepresentant" varchar) LANGUAGE sql STABLE AS $$
    SELECT sous_dossierid, comitenommembre, comiterepresentant FROM dbo.comite WHERE sous_dossierid = p_sous_dossierid ORDER BY comiteid;
$$;

-- Signature lines of a posting: the employer, then the committee members (committee or sizes of 50 and more) or the
-- employees' side (joint work).
CREATE OR REPLACE FUNCTION rpt.getv_signature(p_sdoss_type varchar, p_sdoss_taille_entreprise int, p_sdoss_nbr_membre_comite int,
                                              p_sdoss_maintien_realise_par int)
RETURNS TABLE (ordre int, signataire varchar) LANGUAGE sql IMMUTABLE AS $$
    SELECT 0, 'Pour l''employeur'
    UNION ALL
    SELECT n, 'Membre du comité ' || n
    FROM generate_series(1, CASE WHEN p_sdoss_maintien_realise_par = 2 OR (coalesce(p_sdoss_maintien_realise_par, 0) = 0 AND p_sdoss_taille_entreprise >= 2)
                                 THEN coalesce(p_sdoss_nbr_membre_comite, 0) ELSE 0 END) n
    UNION ALL
    SELECT 99, 'Pour les personnes salariées' WHERE p_sdoss_maintien_realise_par = 3
    ORDER BY 1;
$$;

-- The company and each of its sub-files.
CREATE OR REPLACE FUNCTION rpt.getv_caracteristiquesentreprise()
RETURNS TABLE (doss_nom_entreprise varchar, doss_nom_groupe varchar, "Sous_dossierID" int, sdoss_type varchar, sdoss_type_desc varchar,
               sdoss_taille_entreprise_desc varchar, sdoss_date_effective timestamp, sdoss_date_delai_real timestamp,
               nombre_categories int, nombre_emplois int) LANGUAGE sql STABLE AS $$
    SELECT d.doss_nom_entreprise, d.doss_nom_groupe, s.sous_dossierid, s.sdoss_type, dbo.calc_type_desc(d.textes, s.sdoss_type),
           CASE s.sdoss_taille_entreprise WHEN 1 THEN '10 à 49 personnes salariées' WHEN 2 THEN '50 à 99 personnes salariées'
                WHEN 3 THEN '100 personnes salariées et plus' END,
           s.sdoss_date_effective, s.sdoss_date_delai_real,
           (SELECT count(*) FROM dbo.categorie_emploi c WHERE c.sous_dossierid = s.sous_dossierid),
           (SELECT count(*) FROM dbo.emplois e WHERE e.sous_dossierid = s.sous_dossierid)
    FROM dbo.sous_dossier s LEFT JOIN LATERAL dbo.calc_catalogue() d ON true
    ORDER BY s.sous_dossierid;
$$;

-- Job categories with their pay, gap and payments (all, or those of one predominance).
CREATE OR REPLACE FUNCTION rpt.getv_categories(p_sous_dossierid int, p_categ_decis_predomin varchar DEFAULT NULL)
RETURNS SETOF dbo.v_categ_calculdesversements LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_categ_calculdesversements v
    WHERE v."Sous_dossierID" = p_sous_dossierid AND (p_categ_decis_predomin IS NULL OR v.categ_decis_predomin = p_categ_decis_predomin)
    ORDER BY v.categ_num;
$$;

-- Level of each category on one sub-factor, with its justification.
CREATE OR REPLACE FUNCTION rpt.getv_niveauxcategories(p_sous_dossierid int, p_criter_just_id int)
RETURNS TABLE (categ_num int, categ_nom varchar, categ_decis_predomin varchar, criter_titre_facteur varchar, criter_titre_sous_facteur varchar,
               niveau int, justification text) LANGUAGE sql STABLE AS $$
    SELECT c.categ_num, c.categ_nom, c.categ_decis_predomin, j.criter_titre_facteur, j.criter_titre_sous_facteur,
           e.evaluation_just_valeur, e.evaluation_just_texte
    FROM dbo.categorie_emploi c JOIN dbo.critere_justification j ON j.criter_just_id = p_criter_just_id
    LEFT JOIN dbo.evaluation_justification e ON e.categ_emplo_id = c.categ_empl_id AND e.criter_just_id = j.criter_just_id
    WHERE c.sous_dossierid = p_sous_dossierid
    ORDER BY c.categ_num;
$$;

-- Points of each category per sub-factor (evaluation check).
CREATE OR REPLACE FUNCTION rpt.getv_verificationevaluation(p_sous_dossierid int)
RETURNS SETOF dbo.v_categ_eval_point LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_categ_eval_point v WHERE v.sous_dossierid = p_sous_dossierid ORDER BY v.categ_num;
$$;

-- Gap estimation of the female-predominant categories (summary, global and individual methods), with the R² text.
CREATE OR REPLACE FUNCTION rpt.getv_ecartssalariaux(p_sous_dossierid int, p_rcarrecourbe varchar DEFAULT NULL)
RETURNS TABLE (doss_nom_entreprise varchar, sdoss_type varchar, sdoss_type_desc varchar, sdoss_methode_estimation_desc varchar,
               "categ_empl_ID" int, categ_num int, categ_nom varchar, categ_valeur_pontg int, categ_taux_horaire numeric, "Renum_glob" numeric,
               methd_globl_taux_calcl float8, "Ecart_methd_globl" float8, "Paire" float8, "Ecart_methd_inv_paire" float8,
               "M_ind_point" float8, "Ecart_methd_inv_valPoint" float8, "Regle_trois" float8, "Ecart_methd_inv_RegTrois" float8,
               "rCarrecourbe" varchar) LANGUAGE sql STABLE AS $$
    SELECT v.doss_nom_entreprise, v.sdoss_type, v.sdoss_type_desc, v.sdoss_methode_estimation_desc, v."categ_empl_ID", v.categ_num, v.categ_nom,
           v.categ_valeur_pontg, v.categ_taux_horaire, v."Renum_glob", v.methd_globl_taux_calcl, v."Ecart_methd_globl", v."Paire",
           v."Ecart_methd_inv_paire", v."M_ind_point", v."Ecart_methd_inv_valPoint", v."Regle_trois", v."Ecart_methd_inv_RegTrois",
           trim(p_rcarrecourbe)
    FROM rpt.v_estimationdesecartssommaire v WHERE v."Sous_dossierID" = p_sous_dossierid ORDER BY v.categ_num;
$$;

-- Male comparators of one female-predominant category (individual method) and the points of its chart.
CREATE OR REPLACE FUNCTION rpt.getv_ecartssalariauxmetind(p_sous_dossierid int, p_categ_empl_id int)
RETURNS TABLE (categ_num int, categ_nom varchar, categ_valeur_pontg int, categ_taux_horaire numeric, categ_remun_globale numeric)
LANGUAGE sql STABLE AS $$
    SELECT DISTINCT m.categ_num, m.categ_nom, m.categ_valeur_pontg, m.categ_taux_horaire, dbo.calc_remun_globale(m)
    FROM dbo.catgr_calcl_compr k JOIN dbo.categorie_emploi m ON m.categ_empl_id = k.catgr_id_cepm
    WHERE k.sous_dossierid = p_sous_dossierid AND k.catgr_id_cepf = p_categ_empl_id
    ORDER BY m.categ_num;
$$;

CREATE OR REPLACE FUNCTION rpt.getv_ecartssalariauxmetindgraphique(p_sous_dossierid int, p_categ_empl_id int)
RETURNS TABLE (categ_num int, categ_decis_predomin varchar, x int, y numeric) LANGUAGE sql STABLE AS $$
    SELECT c.categ_num, c.categ_decis_predomin, c.categ_valeur_pontg, dbo.calc_remun_globale(c)
    FROM dbo.categorie_emploi c
    WHERE c.sous_dossierid = p_sous_dossierid
      AND (c.categ_empl_id = p_categ_empl_id OR c.categ_empl_id IN (SELECT k.catgr_id_cepm FROM dbo.catgr_calcl_compr k
                                                                   WHERE k.sous_dossierid = p_sous_dossierid AND k.catgr_id_cepf = p_categ_empl_id))
    ORDER BY c.categ_valeur_pontg;
$$;

-- Calculation tool report: the benefit groups of the sub-file, then per group its categories and benefits.
CREATE OR REPLACE FUNCTION rpt.getv_outildecalcul(p_sous_dossierid int)
RETURNS TABLE (groupe_avantage_id int, num_group_avantage int, nom_group_avantage varchar, nombre_categories int) LANGUAGE sql STABLE AS $$
    SELECT g.groupe_avantage_id, g.num_group_avantage, g.nom_group_avantage,
           (SELECT count(*) FROM dbo.categorie_emploi c WHERE c.groupe_avantage_id = g.groupe_avantage_id)
    FROM dbo.groupe_avantage g WHERE g.sous_dossierid = p_sous_dossierid ORDER BY g.num_group_avantage;
$$;

CREATE OR REPLACE FUNCTION rpt.getv_categories_groupe_avantage(p_groupe_avantage_id int, p_sous_dossierid int DEFAULT NULL)
RETURNS TABLE (categ_num int, categ_nom varchar, categ_taux_horaire numeric) LANGUAGE sql STABLE AS $$
    SELECT categ_num, categ_nom, categ_taux_horaire FROM dbo.categorie_emploi
    WHERE groupe_avantage_id = p_groupe_avantage_id AND (p_sous_dossierid IS NULL OR sous_dossierid = p_sous_dossierid)
    ORDER BY categ_num;
$$;

CREATE OR REPLACE FUNCTION rpt.getv_periode_hrs_norm_renum(p_groupe_avantage_id int)
RETURNS SETOF dbo.v_periode_hrs_norm_renum LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_periode_hrs_norm_renum WHERE groupe_avantage_id = p_groupe_avantage_id ORDER BY hrs_norm_id;
$$;

-- Values saved for a group for the sub-types of one benefit type (2 paid hours not worked, 3 flexible pay).
CREATE OR REPLACE FUNCTION rpt.getv_grp_avntg_ss_t_avntg_enregistree(p_type_avantage_id int, p_groupe_avantage_id int)
RETURNS TABLE (sous_type_avntg_id int, descrip text, valeur numeric, valeur_afich numeric) LANGUAGE sql STABLE AS $$
    SELECT g.sous_type_avntg_id, coalesce(nullif(g.grp_avntg_ss_t_avntg_desc, ''), st.sous_type_avntg_desc),
           g.grp_avntg_ss_t_avntg_valeur, g.grp_avntg_ss_t_avntg_valeur_afich
    FROM dbo.grp_avntg_ss_t_avntg g JOIN dbo.sous_type_avantage st ON st.sous_type_avntg_id = g.sous_type_avntg_id
    WHERE g.groupe_avantage_id = p_groupe_avantage_id AND st.type_avantage_id = p_type_avantage_id
    ORDER BY g.sous_type_avntg_id;
$$;

CREATE OR REPLACE FUNCTION rpt.getv_heurescpvacances(p_groupe_avantage_id int)
RETURNS TABLE (vac_nbr_an_representatif int, vac_nbr_an_min numeric, vac_nbr_an_max numeric, vac_nbr_sem numeric) LANGUAGE sql STABLE AS $$
    SELECT a.vac_nbr_an_representatif, s.vac_nbr_an_min, s.vac_nbr_an_max, s.vac_nbr_sem
    FROM dbo.vacances_annuelles a JOIN dbo.vacance_service s ON s.vac_an_id = a.vac_an_id
    WHERE a.groupe_avantage_id = p_groupe_avantage_id ORDER BY a.vac_an_num, s.vac_nbr_an_min;
$$;

CREATE OR REPLACE FUNCTION rpt.getv_heurescpconges(p_groupe_avantage_id int)
RETURNS TABLE (nombre_jours_feries int) LANGUAGE sql STABLE AS $$
    SELECT ferie_vac01::int + ferie_vac02::int + ferie_vac03::int + ferie_vac04::int + ferie_vac05::int + ferie_vac06::int + ferie_vac07::int
           + ferie_vac08::int + ferie_vac09::int + ferie_vac10::int + ferie_vac11::int + ferie_vac12::int + ferie_vac13::int
           + ferie_vac14::int + ferie_vac15::int
    FROM dbo.conge WHERE groupe_avantage_id = p_groupe_avantage_id;
$$;

-- Sick leave (a sub-type) or the free "other" leaves (p_estautre 1) of a group.
CREATE OR REPLACE FUNCTION rpt.getv_heurescpmaladieetautres(p_groupe_avantage_id int, p_sous_type_avntg_id int DEFAULT NULL, p_estautre int DEFAULT NULL)
RETURNS TABLE (autre_conge_desc varchar, autre_conge_nbr_jrs numeric) LANGUAGE sql STABLE AS $$
    SELECT autre_conge_desc, autre_conge_nbr_jrs FROM dbo.autre_conge
    WHERE groupe_avantage_id = p_groupe_avantage_id AND (p_sous_type_avntg_id IS NULL OR sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_estautre IS NULL OR dbo.est_sous_type_autre(sous_type_avntg_id) = p_estautre)
    ORDER BY autre_conge_id;
$$;

CREATE OR REPLACE FUNCTION rpt.getv_heurescppauses(p_groupe_avantage_id int)
RETURNS TABLE (pause_debut_quart int, pause_repas int, pause_fin_quart int) LANGUAGE sql STABLE AS $$
    SELECT pause_debut_quart, pause_repas, pause_fin_quart FROM dbo.pause WHERE groupe_avantage_id = p_groupe_avantage_id;
$$;

-- Flexible pay of a group for a sub-type (or its free "other" entries), with the total of its periods.
CREATE OR REPLACE FUNCTION rpt.getv_remunflex(p_groupe_avantage_id int, p_sous_type_avntg_id int DEFAULT NULL, p_estautre int DEFAULT NULL)
RETURNS TABLE (remun_desc varchar, remun_nbr_period int, renum_type_period varchar, montant_total numeric) LANGUAGE sql STABLE AS $$
    SELECT r.remun_desc, r.remun_nbr_period, r.renum_type_period,
           (SELECT coalesce(sum(p.remun_mnt_period), 0) FROM dbo.remun_flex_periode p WHERE p.remun_flex_id = r.remun_flex_id)
    FROM dbo.remuneration_flexible r
    WHERE r.groupe_avantage_id = p_groupe_avantage_id AND (p_sous_type_avntg_id IS NULL OR r.sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_estautre IS NULL OR dbo.est_sous_type_autre(r.sous_type_avntg_id) = p_estautre)
    ORDER BY r.remun_flex_num, r.remun_flex_id;
$$;

CREATE OR REPLACE FUNCTION rpt.getv_avantagepecun(p_groupe_avantage_id int)
RETURNS SETOF dbo.v_avantage_val_pecuniaire LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_avantage_val_pecuniaire WHERE groupe_avantage_id = p_groupe_avantage_id ORDER BY sous_type_avntg_id, avp_id;
$$;

-- Changes logged for a sub-file (report of the modifications).
CREATE OR REPLACE FUNCTION rpt.getv_journalisation(p_sous_dossierid int)
RETURNS TABLE (journ_date_evenement timestamp, journ_descrip_evenement text, journ_anc_valeur varchar, journ_nouv_valeur varchar,
               journ_commentaire text) LANGUAGE sql STABLE AS $$
    SELECT journ_date_evenement, journ_descrip_evenement, journ_anc_valeur, journ_nouv_valeur, journ_commentaire
    FROM dbo.journalisation WHERE sous_dossier_id = p_sous_dossierid ORDER BY journ_date_evenement, journ_id;
$$;
