-- Dossier database: the views of the step pages and the calculation tool, with their readers GetV_*/Getvue* (one optional filter per column).
SET search_path = dbo, public;

-- Points of a level of a sub-factor: the sub-factor's weight (%) x 10 gives its maximum on a 1000-point scale,
-- shared evenly over its levels (level k of n = maximum x k / n).
CREATE OR REPLACE FUNCTION dbo.points_niveau(p_ponderation int, p_niveau int, p_nb_niveaux int)
RETURNS int LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE WHEN p_niveau BETWEEN 1 AND p_nb_niveaux THEN round(p_ponderation * 10.0 * p_niveau / p_nb_niveaux)::int END $$;

-- "Other" benefit sub-types (the five free entries of each type: CPAutre, RFAutre, AssAutre, RTAutre, HSAutre): 1, else 0.
CREATE OR REPLACE FUNCTION dbo.est_sous_type_autre(p_sous_type_avntg_id int)
RETURNS int LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE WHEN p_sous_type_avntg_id BETWEEN 6 AND 10 OR p_sous_type_avntg_id BETWEEN 15 AND 19
                  OR p_sous_type_avntg_id BETWEEN 23 AND 27 OR p_sous_type_avntg_id BETWEEN 30 AND 39 THEN 1 ELSE 0 END $$;

-- Evaluation: one row per category and sub-factor, with the level saved (NULL when none yet).
CREATE OR REPLACE VIEW dbo.v_categevaljusti AS
SELECT c.categ_num, c.categ_nom, c.sous_dossierid, c.categ_empl_id, cj.criter_just_id, ej.evaluation_just_valeur,
       ej.evaluation_just_texte, c.categ_decis_predomin
FROM dbo.categorie_emploi c CROSS JOIN dbo.critere_justification cj
     LEFT JOIN dbo.evaluation_justification ej ON ej.categ_emplo_id = c.categ_empl_id AND ej.criter_just_id = cj.criter_just_id;

-- Evaluation: the level of each sub-factor per category, one column per sub-factor (named by its title).
CREATE OR REPLACE VIEW dbo.vuecategorieemplois_evaluation_justificationcrosstab AS
SELECT c.sous_dossierid, c.categ_empl_id, c.categ_num, c.categ_nom, c.categ_decis_predomin,
       max(ej.evaluation_just_valeur) FILTER (WHERE ej.criter_just_id = 1) AS "Formation",
       max(ej.evaluation_just_valeur) FILTER (WHERE ej.criter_just_id = 2) AS "Expérience",
       max(ej.evaluation_just_valeur) FILTER (WHERE ej.criter_just_id = 3) AS "Dextérité et coordination",
       max(ej.evaluation_just_valeur) FILTER (WHERE ej.criter_just_id = 4) AS "Imputabilité",
       max(ej.evaluation_just_valeur) FILTER (WHERE ej.criter_just_id = 5) AS "Communications",
       max(ej.evaluation_just_valeur) FILTER (WHERE ej.criter_just_id = 6) AS "Supervision",
       max(ej.evaluation_just_valeur) FILTER (WHERE ej.criter_just_id = 7) AS "Effort intellectuel",
       max(ej.evaluation_just_valeur) FILTER (WHERE ej.criter_just_id = 8) AS "Concentration et attention sensorielle",
       max(ej.evaluation_just_valeur) FILTER (WHERE ej.criter_just_id = 9) AS "Effort physique",
       max(ej.evaluation_just_valeur) FILTER (WHERE ej.criter_just_id = 10) AS "Inconvénients et risques"
FROM dbo.categorie_emploi c LEFT JOIN dbo.evaluation_justification ej ON ej.categ_emplo_id = c.categ_empl_id
GROUP BY c.categ_empl_id;

-- Weighting: each sub-factor for each sub-file with its weight (NULL when not entered); no recommended bounds are kept.
CREATE OR REPLACE VIEW dbo.v_ponderation_justification AS
SELECT cj.criter_just_id, cj.criter_titre_facteur, cj.criter_titre_sous_facteur, cj.criter_sous_facteur_niveau,
       NULL::varchar(10) AS criter_borne_rec_facteur, NULL::varchar(10) AS criter_borne_rec_sous_facteur,
       pj.ponderation_valeur, s.sous_dossierid AS sous_dossier_id, pj.ponderation_just_texte
FROM dbo.sous_dossier s CROSS JOIN dbo.critere_justification cj
     LEFT JOIN dbo.ponderation_justification pj ON pj.sous_dossier_id = s.sous_dossierid AND pj.criter_just_id = cj.criter_just_id;

-- Points distribution: the points of each level of each weighted sub-factor (points_niveau) and its maximum.
CREATE OR REPLACE VIEW dbo.vuegetponderationsousdossier AS
SELECT pj.sous_dossier_id AS sous_dossierid, cj.criter_just_id AS criterejustificationid, cj.criter_titre_facteur,
       cj.criter_titre_sous_facteur, pj.ponderation_valeur,
       dbo.points_niveau(pj.ponderation_valeur, 1, cj.criter_sous_facteur_niveau) AS ponderation_1,
       dbo.points_niveau(pj.ponderation_valeur, 2, cj.criter_sous_facteur_niveau) AS ponderation_2,
       dbo.points_niveau(pj.ponderation_valeur, 3, cj.criter_sous_facteur_niveau) AS ponderation_3,
       dbo.points_niveau(pj.ponderation_valeur, 4, cj.criter_sous_facteur_niveau) AS ponderation_4,
       dbo.points_niveau(pj.ponderation_valeur, 5, cj.criter_sous_facteur_niveau) AS ponderation_5,
       dbo.points_niveau(pj.ponderation_valeur, 6, cj.criter_sous_facteur_niveau) AS ponderation_6,
       dbo.points_niveau(pj.ponderation_valeur, 7, cj.criter_sous_facteur_niveau) AS ponderation_7,
       pj.ponderation_valeur * 10 AS maximum
FROM dbo.ponderation_justification pj JOIN dbo.critere_justification cj ON cj.criter_just_id = pj.criter_just_id;

-- Values of the evaluation method: the points of the level of each sub-factor of a category and their total.
CREATE OR REPLACE VIEW dbo.v_categ_eval_point AS
WITH p AS (
    SELECT c.categ_empl_id, ej.criter_just_id,
           dbo.points_niveau(pj.ponderation_valeur, ej.evaluation_just_valeur, cj.criter_sous_facteur_niveau) AS points
    FROM dbo.categorie_emploi c JOIN dbo.evaluation_justification ej ON ej.categ_emplo_id = c.categ_empl_id
         JOIN dbo.critere_justification cj ON cj.criter_just_id = ej.criter_just_id
         JOIN dbo.ponderation_justification pj ON pj.sous_dossier_id = c.sous_dossierid AND pj.criter_just_id = ej.criter_just_id)
SELECT c.categ_num, c.categ_nom, c.categ_empl_id, c.sous_dossierid,
       max(p.points) FILTER (WHERE p.criter_just_id = 1) AS formation,
       max(p.points) FILTER (WHERE p.criter_just_id = 2) AS experience,
       max(p.points) FILTER (WHERE p.criter_just_id = 3) AS dexterite,
       max(p.points) FILTER (WHERE p.criter_just_id = 4) AS imputabilite,
       max(p.points) FILTER (WHERE p.criter_just_id = 5) AS communications,
       max(p.points) FILTER (WHERE p.criter_just_id = 6) AS supervision,
       max(p.points) FILTER (WHERE p.criter_just_id = 7) AS effortintellectuel,
       max(p.points) FILTER (WHERE p.criter_just_id = 8) AS concentration,
       max(p.points) FILTER (WHERE p.criter_just_id = 9) AS effortphysique,
       max(p.points) FILTER (WHERE p.criter_just_id = 10) AS inconvenients,
       coalesce(sum(p.points), 0)::int AS total_pointage
FROM dbo.categorie_emploi c LEFT JOIN p ON p.categ_empl_id = c.categ_empl_id
GROUP BY c.categ_empl_id;

-- Categories with their benefit group and global pay ($/h: rate + flexible pay + pecuniary benefits - authorised gap;
-- categ_remun_globale_initial before the authorised gap).
CREATE OR REPLACE VIEW dbo.vuecategorie_emploi_groupe_avantage AS
SELECT c.categ_empl_id, c.sous_dossierid, c.categ_num, c.categ_nom, c.categ_taux_horaire, c.categ_ecart_calc_dollar,
       c.categ_ecart_calc_pourcen, c.categ_nbr_versement, c.categ_choix_mod_ind, c.categ_resp_semb, c.categ_taux_unique,
       c.categ_meme_echelle, c.categ_progression, c.categ_flex_av_semb, c.categ_justification, c.categ_nbr_femme,
       c.categ_nbr_homme, c.categ_stereotype, c.categ_historique, c.categ_pourcen_effectif, c.categ_decis_predomin,
       c.categ_just_decis_predomin, c.categ_valeur_pontg, c.groupe_avantage_id, c.categ_remun_flexible, c.categ_avantage_pecun,
       c.categ_ecart_autorise, g.num_group_avantage, g.nom_group_avantage,
       c.categ_taux_horaire + coalesce(c.categ_remun_flexible, 0) + coalesce(c.categ_avantage_pecun, 0) - coalesce(c.categ_ecart_autorise, 0) AS categ_remun_globale,
       c.categ_just_ecart_autorise, c.categ_ecart_calc_exercice,
       c.categ_taux_horaire + coalesce(c.categ_remun_flexible, 0) + coalesce(c.categ_avantage_pecun, 0) AS categ_remun_globale_initial
FROM dbo.categorie_emploi c LEFT JOIN dbo.groupe_avantage g ON g.groupe_avantage_id = c.groupe_avantage_id;

-- Benefit sub-types with their type and the part of global pay they belong to.
CREATE OR REPLACE VIEW dbo.v_sous_type_avantage AS
SELECT st.sous_type_avntg_id, st.type_avantage_id, st.sous_type_avntg_desc, st.type_avntg_type_donne, t.type_avantage_desc,
       (CASE st.type_avantage_id WHEN 1 THEN 'Heures normales' WHEN 3 THEN 'Rémunération flexible'
                                 ELSE 'Avantages à valeur pécuniaire' END)::varchar(50) AS type_renum
FROM dbo.sous_type_avantage st JOIN dbo.type_avantage t ON t.type_avantage_id = st.type_avantage_id;

-- Benefits of a category, one row per sub-type (IsGroupeAvantage 0: the values entered for the category, NULL when none),
-- followed by the values of its benefit group (IsGroupeAvantage 1, from the calculation tool).
CREATE OR REPLACE VIEW dbo.vuecategorie_emploi_avantage_sous_type_avantage AS
SELECT st.sous_type_avntg_id, st.type_avantage_id, st.sous_type_avntg_desc, st.type_avntg_type_donne, c.categ_empl_id,
       c.groupe_avantage_id, a.categorie_emploi_avantagetypedonnee AS typedonnee, a.categorie_emploi_avantagevaleur AS valeur,
       a.categorie_emploi_avantagedesc AS descrip, a.categorie_emploi_avantagejustification AS justification, c.categ_taux_horaire,
       dbo.est_sous_type_autre(st.sous_type_avntg_id) AS issous_type_avantageautre, 0 AS isgroupeavantage,
       a.categorie_emploi_avantagevaleur::text AS categorie_emploi_avantagevaleur
FROM dbo.categorie_emploi c CROSS JOIN dbo.sous_type_avantage st
     LEFT JOIN dbo.categorie_emploi_avantage a ON a.categ_empl_id = c.categ_empl_id AND a.sous_type_avntg_id = st.sous_type_avntg_id
WHERE st.type_avantage_id > 1
UNION ALL
SELECT st.sous_type_avntg_id, st.type_avantage_id, st.sous_type_avntg_desc, st.type_avntg_type_donne, c.categ_empl_id,
       c.groupe_avantage_id, g.grp_avntg_ss_t_avntg_typedonnee, g.grp_avntg_ss_t_avntg_valeur,
       coalesce(g.grp_avntg_ss_t_avntg_desc, st.sous_type_avntg_desc), g.grp_avntg_ss_t_avntg_justification, c.categ_taux_horaire,
       dbo.est_sous_type_autre(st.sous_type_avntg_id), 1, g.grp_avntg_ss_t_avntg_valeur::text
FROM dbo.categorie_emploi c JOIN dbo.grp_avntg_ss_t_avntg g ON g.groupe_avantage_id = c.groupe_avantage_id
     JOIN dbo.sous_type_avantage st ON st.sous_type_avntg_id = g.sous_type_avntg_id;

-- Calculation tool. Values of a benefit group by sub-type (written by calc_remun_glob) with their description.
CREATE OR REPLACE VIEW dbo.v_grp_avntg_ss_t_avntg AS
SELECT g.groupe_avantage_id, g.sous_type_avntg_id, g.grp_avntg_ss_t_avntg_typedonnee, g.grp_avntg_ss_t_avntg_valeur,
       g.grp_avntg_ss_t_avntg_desc, st.sous_type_avntg_desc, coalesce(nullif(g.grp_avntg_ss_t_avntg_desc, ''), st.sous_type_avntg_desc) AS descrip,
       st.type_avantage_id
FROM dbo.grp_avntg_ss_t_avntg g JOIN dbo.sous_type_avantage st ON st.sous_type_avntg_id = g.sous_type_avntg_id;

-- Pecuniary benefits entered for a group, with their sub-type (IsAutreAvantage 1 for the free "other" entries).
CREATE OR REPLACE VIEW dbo.v_avantage_val_pecuniaire AS
SELECT v.groupe_avantage_id, v.sous_type_avntg_id, v.avp_id, v.avp_desc, v.avp_typedonnees, v.avp_valeur, st.type_avantage_id,
       st.sous_type_avntg_desc, st.type_avntg_type_donne, dbo.est_sous_type_autre(v.sous_type_avntg_id) AS isautreavantage
FROM dbo.avantage_val_pecuniaire v JOIN dbo.sous_type_avantage st ON st.sous_type_avntg_id = v.sous_type_avntg_id;

-- Normal paid hours of each period of a group, with its hours a year (hours a day x days a week x weeks a year).
CREATE OR REPLACE VIEW dbo.v_periode_hrs_norm_renum AS
SELECT groupe_avantage_id, hrs_norm_id, hrs_norm_desc, nombr_hrs_jour, nombr_jrs_semaine, nombr_sem_an,
       nombr_hrs_jour * nombr_jrs_semaine * nombr_sem_an AS nombr_hrs_an
FROM dbo.periode_hrs_norm_renum;

-- Paid hours not worked of a group (vacations, holidays, sick and other leaves, breaks): hours a year and their share
-- of the normal hours as text, from calc_remun_glob's rows; an "other" leave's row has Autre_conge_id -1 (the calculation
-- tool's line "Autres"), the others 0.
CREATE OR REPLACE VIEW dbo.v_hre_chome_paye AS
SELECT g.groupe_avantage_id, g.sous_type_avntg_id,
       coalesce(nullif(g.grp_avntg_ss_t_avntg_desc, ''), st.sous_type_avntg_desc) AS grp_avntg_ss_t_avntg_desc,
       g.grp_avntg_ss_t_avntg_valeur_afich AS nb_hres,
       (to_char(g.grp_avntg_ss_t_avntg_valeur, 'FM999990D00') || ' %')::varchar(32) AS valeur,
       (CASE WHEN dbo.est_sous_type_autre(g.sous_type_avntg_id) = 1 THEN -1 ELSE 0 END) AS autre_conge_id
FROM dbo.grp_avntg_ss_t_avntg g JOIN dbo.sous_type_avantage st ON st.sous_type_avntg_id = g.sous_type_avntg_id
WHERE st.type_avantage_id = 2;

-- Period types of flexible pay, shaped as DomaineValeur rows (CommentaireInterne: periods a year).
CREATE OR REPLACE VIEW dbo.v_type_periode_renum AS
SELECT t.id::varchar(10) AS id, 'TypePeriode'::varchar(25) AS domaine, t.message::varchar AS message,
       t.periodes::varchar(255) AS commentaireinterne, timestamp '2012-01-01' AS datecreation, t.message::varchar AS description
FROM (VALUES ('1', 'Semaines', '52'), ('2', 'Deux Semaines', '26'), ('3', 'Mois', '12'), ('4', 'Trimestres', '4'), ('5', 'Années', '1'))
     AS t(id, message, periodes);

-- Flexible pay entered for a group (one header per sub-type) with the value calc_remun_glob gives it.
CREATE OR REPLACE VIEW dbo.v_remuneration_flexible AS
SELECT r.groupe_avantage_id, r.sous_type_avntg_id, g.grp_avntg_ss_t_avntg_typedonnee, g.grp_avntg_ss_t_avntg_valeur,
       g.grp_avntg_ss_t_avntg_desc,
       (CASE g.grp_avntg_ss_t_avntg_typedonnee WHEN 1 THEN '%' WHEN 2 THEN '$' WHEN 3 THEN '%$' END)::varchar(3) AS grp_avntg_ss_t_avntg_typedonneedesc,
       st.sous_type_avntg_desc, coalesce(nullif(r.remun_desc, ''), st.sous_type_avntg_desc) AS descriptionremunflexible, r.remun_nbr_period
FROM dbo.remuneration_flexible r JOIN dbo.sous_type_avantage st ON st.sous_type_avntg_id = r.sous_type_avntg_id
     LEFT JOIN dbo.grp_avntg_ss_t_avntg g ON g.groupe_avantage_id = r.groupe_avantage_id AND g.sous_type_avntg_id = r.sous_type_avntg_id;

-- Amounts of each period of the flexible pay of a group ("Mois 3").
CREATE OR REPLACE VIEW dbo.v_remun_flex_periode AS
SELECT p.remun_flex_id, p.remun_flex_periode_int, p.remun_mnt_period, p.remun_num_period, r.renum_type_period, r.remun_nbr_period,
       r.remun_typedonnees, r.remun_desc, r.groupe_avantage_id, t.message AS type_period_desc,
       concat_ws(' ', t.message, p.remun_num_period) AS remun_flex_periode_desc, r.sous_type_avntg_id, st.sous_type_avntg_desc
FROM dbo.remun_flex_periode p JOIN dbo.remuneration_flexible r ON r.remun_flex_id = p.remun_flex_id
     JOIN dbo.sous_type_avantage st ON st.sous_type_avntg_id = r.sous_type_avntg_id
     LEFT JOIN dbo.v_type_periode_renum t ON t.id = btrim(r.renum_type_period);

-- Summary of the calculation tool for a group: each computed value with its percentage (of the hourly rate) and its
-- $/h value, ordered by type then sub-type.
CREATE OR REPLACE VIEW dbo.v_sommaire_remun_avp AS
SELECT (st.type_avantage_id * 100 + st.sous_type_avntg_id) AS reforder,
       (CASE st.type_avantage_id WHEN 3 THEN 'Rémunération flexible' ELSE 'Avantages à valeur pécuniaire' END)::varchar(50) AS type_gen,
       t.type_avantage_desc, coalesce(nullif(g.grp_avntg_ss_t_avntg_desc, ''), st.sous_type_avntg_desc) AS description,
       g.grp_avntg_ss_t_avntg_valeur, g.grp_avntg_ss_t_avntg_typedonnee,
       CASE WHEN g.grp_avntg_ss_t_avntg_typedonnee IN (1, 3) THEN g.grp_avntg_ss_t_avntg_valeur END AS pourcentage,
       CASE g.grp_avntg_ss_t_avntg_typedonnee WHEN 2 THEN g.grp_avntg_ss_t_avntg_valeur WHEN 3 THEN g.grp_avntg_ss_t_avntg_valeur_afich END AS valeur,
       g.groupe_avantage_id
FROM dbo.grp_avntg_ss_t_avntg g JOIN dbo.sous_type_avantage st ON st.sous_type_avntg_id = g.sous_type_avntg_id
     JOIN dbo.type_avantage t ON t.type_avantage_id = st.type_avantage_id;

-- History of the sub-files: each sub-file with its event (title), posting date and time limit. ordre sorts them by
-- effective date (the open one last: 9999), an event's starting with its type ("V2 ..."); ordre2 is that of the
-- closed sub-files other than events (the history list).
CREATE OR REPLACE VIEW dbo.v_historique AS
SELECT s.sous_dossierid, s.dossierid, s.sdoss_date_effective, s.sdoss_type, s.sdoss_taille_entreprise, s.sdoss_date_delai_real,
       s.sdoss_mode_evaluation, s.sdoss_methode_estimation, s.sdoss_date_premier_versement, s.sdoss_mode_versement,
       s.sdoss_date_avis_affich, s.sdoss_moyens_avis_affich, s.sdoss_emis_avis_affich, s.sdoss_date_affich, s.sdoss_date_nouv_affich,
       s.sdoss_repond_affich, s.sdoss_modif_nouv_affich, s.sdoss_precis_modif_nouv_affich, s.sdoss_description_affich_10_49,
       s.sdoss_description_affich_prog, s.sdoss_description_affich_prog_autre, s.sdoss_maintien_realise_par,
       s.sdoss_description_affich_maintien, s.sdoss_maintien_affich_liste, s.sdoss_date_donnee, s.sdoss_nbr_membre_comite,
       s.sdoss_presence_assoc, s.sdoss_modif_étapes, s.sdoss_precision_modif_etape, s.sdoss_nom_assoc_accredite,
       localtimestamp(0) AS datecourant, o.ordre::varchar(255) AS ordre,
       s.sdoss_type AS typ_affichage, ev.evnt_titre_evenement AS nom_evenement,
       coalesce(s.sdoss_date_nouv_affich, s.sdoss_date_affich) AS date_affichage, s.sdoss_date_delai_real AS delai_realise,
       CASE WHEN s.sdoss_date_effective IS NOT NULL AND s.sdoss_type NOT LIKE 'V%' THEN o.ordre END::varchar(255) AS ordre2
FROM dbo.sous_dossier s LEFT JOIN dbo.evenement ev ON ev.sous_dossierid = s.sous_dossierid
     CROSS JOIN LATERAL (SELECT CASE WHEN s.sdoss_type LIKE 'V%' THEN s.sdoss_type || ' ' ELSE '' END
                                || coalesce(to_char(s.sdoss_date_effective, 'YYYY-MM-DD HH24:MI:SS'), '9999') || ' '
                                || lpad(s.sous_dossierid::text, 10, '0') AS ordre) o;


-- Readers: every column of the view is an optional filter (NULL: no filter).
CREATE OR REPLACE FUNCTION dbo.getv_categevaljusti(p_categ_num int DEFAULT NULL, p_categ_nom text DEFAULT NULL, p_sous_dossierid int DEFAULT NULL, p_categ_empl_id int DEFAULT NULL, p_criter_just_id int DEFAULT NULL, p_evaluation_just_valeur int DEFAULT NULL, p_evaluation_just_texte text DEFAULT NULL, p_categ_decis_predomin text DEFAULT NULL)
RETURNS SETOF dbo.v_categevaljusti LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_categevaljusti
    WHERE (p_categ_num IS NULL OR categ_num = p_categ_num)
      AND (p_categ_nom IS NULL OR categ_nom = p_categ_nom)
      AND (p_sous_dossierid IS NULL OR sous_dossierid = p_sous_dossierid)
      AND (p_categ_empl_id IS NULL OR categ_empl_id = p_categ_empl_id)
      AND (p_criter_just_id IS NULL OR criter_just_id = p_criter_just_id)
      AND (p_evaluation_just_valeur IS NULL OR evaluation_just_valeur = p_evaluation_just_valeur)
      AND (p_evaluation_just_texte IS NULL OR evaluation_just_texte = p_evaluation_just_texte)
      AND (p_categ_decis_predomin IS NULL OR categ_decis_predomin = p_categ_decis_predomin)
    ORDER BY categ_num, criter_just_id $$;
CREATE OR REPLACE FUNCTION dbo.getvuecategorieemplois_evaluation_justificationcrosstab(p_sous_dossierid int DEFAULT NULL, p_categ_empl_id int DEFAULT NULL, p_categ_num int DEFAULT NULL, p_categ_nom text DEFAULT NULL, p_categ_decis_predomin text DEFAULT NULL, p_formation int DEFAULT NULL, p_experience int DEFAULT NULL, p_dexteriteetcoordination int DEFAULT NULL, p_imputabilite int DEFAULT NULL, p_communications int DEFAULT NULL, p_supervision int DEFAULT NULL, p_effortintellectuel int DEFAULT NULL, p_concentrationetattentionsensorielle int DEFAULT NULL, p_effortphysique int DEFAULT NULL, p_inconvenientsetrisques int DEFAULT NULL)
RETURNS SETOF dbo.vuecategorieemplois_evaluation_justificationcrosstab LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.vuecategorieemplois_evaluation_justificationcrosstab
    WHERE (p_sous_dossierid IS NULL OR sous_dossierid = p_sous_dossierid)
      AND (p_categ_empl_id IS NULL OR categ_empl_id = p_categ_empl_id)
      AND (p_categ_num IS NULL OR categ_num = p_categ_num)
      AND (p_categ_nom IS NULL OR categ_nom = p_categ_nom)
      AND (p_categ_decis_predomin IS NULL OR categ_decis_predomin = p_categ_decis_predomin)
      AND (p_formation IS NULL OR "Formation" = p_formation)
      AND (p_experience IS NULL OR "Expérience" = p_experience)
      AND (p_dexteriteetcoordination IS NULL OR "Dextérité et coordination" = p_dexteriteetcoordination)
      AND (p_imputabilite IS NULL OR "Imputabilité" = p_imputabilite)
      AND (p_communications IS NULL OR "Communications" = p_communications)
      AND (p_supervision IS NULL OR "Supervision" = p_supervision)
      AND (p_effortintellectuel IS NULL OR "Effort intellectuel" = p_effortintellectuel)
      AND (p_concentrationetattentionsensorielle IS NULL OR "Concentration et attention sensorielle" = p_concentrationetattentionsensorielle)
      AND (p_effortphysique IS NULL OR "Effort physique" = p_effortphysique)
      AND (p_inconvenientsetrisques IS NULL OR "Inconvénients et risques" = p_inconvenientsetrisques)
    ORDER BY categ_num, categ_empl_id $$;
CREATE OR REPLACE FUNCTION dbo.getv_ponderation_justification(p_criter_just_id int DEFAULT NULL, p_criter_titre_facteur text DEFAULT NULL, p_criter_titre_sous_facteur text DEFAULT NULL, p_criter_sous_facteur_niveau int DEFAULT NULL, p_criter_borne_rec_facteur text DEFAULT NULL, p_criter_borne_rec_sous_facteur text DEFAULT NULL, p_ponderation_valeur int DEFAULT NULL, p_sous_dossier_id int DEFAULT NULL, p_ponderation_just_texte text DEFAULT NULL)
RETURNS SETOF dbo.v_ponderation_justification LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_ponderation_justification
    WHERE (p_criter_just_id IS NULL OR criter_just_id = p_criter_just_id)
      AND (p_criter_titre_facteur IS NULL OR criter_titre_facteur = p_criter_titre_facteur)
      AND (p_criter_titre_sous_facteur IS NULL OR criter_titre_sous_facteur = p_criter_titre_sous_facteur)
      AND (p_criter_sous_facteur_niveau IS NULL OR criter_sous_facteur_niveau = p_criter_sous_facteur_niveau)
      AND (p_criter_borne_rec_facteur IS NULL OR criter_borne_rec_facteur = p_criter_borne_rec_facteur)
      AND (p_criter_borne_rec_sous_facteur IS NULL OR criter_borne_rec_sous_facteur = p_criter_borne_rec_sous_facteur)
      AND (p_ponderation_valeur IS NULL OR ponderation_valeur = p_ponderation_valeur)
      AND (p_sous_dossier_id IS NULL OR sous_dossier_id = p_sous_dossier_id)
      AND (p_ponderation_just_texte IS NULL OR ponderation_just_texte = p_ponderation_just_texte)
    ORDER BY sous_dossier_id, criter_just_id $$;
CREATE OR REPLACE FUNCTION dbo.getvuegetponderationsousdossier(p_sous_dossierid int DEFAULT NULL, p_criterejustificationid int DEFAULT NULL, p_criter_titre_facteur text DEFAULT NULL, p_criter_titre_sous_facteur text DEFAULT NULL, p_ponderation_valeur int DEFAULT NULL, p_ponderation_1 int DEFAULT NULL, p_ponderation_2 int DEFAULT NULL, p_ponderation_3 int DEFAULT NULL, p_ponderation_4 int DEFAULT NULL, p_ponderation_5 int DEFAULT NULL, p_ponderation_6 int DEFAULT NULL, p_ponderation_7 int DEFAULT NULL, p_maximum int DEFAULT NULL)
RETURNS SETOF dbo.vuegetponderationsousdossier LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.vuegetponderationsousdossier
    WHERE (p_sous_dossierid IS NULL OR sous_dossierid = p_sous_dossierid)
      AND (p_criterejustificationid IS NULL OR criterejustificationid = p_criterejustificationid)
      AND (p_criter_titre_facteur IS NULL OR criter_titre_facteur = p_criter_titre_facteur)
      AND (p_criter_titre_sous_facteur IS NULL OR criter_titre_sous_facteur = p_criter_titre_sous_facteur)
      AND (p_ponderation_valeur IS NULL OR ponderation_valeur = p_ponderation_valeur)
      AND (p_ponderation_1 IS NULL OR ponderation_1 = p_ponderation_1)
      AND (p_ponderation_2 IS NULL OR ponderation_2 = p_ponderation_2)
      AND (p_ponderation_3 IS NULL OR ponderation_3 = p_ponderation_3)
      AND (p_ponderation_4 IS NULL OR ponderation_4 = p_ponderation_4)
      AND (p_ponderation_5 IS NULL OR ponderation_5 = p_ponderation_5)
      AND (p_ponderation_6 IS NULL OR ponderation_6 = p_ponderation_6)
      AND (p_ponderation_7 IS NULL OR ponderation_7 = p_ponderation_7)
      AND (p_maximum IS NULL OR maximum = p_maximum)
    ORDER BY sous_dossierid, criterejustificationid $$;
CREATE OR REPLACE FUNCTION dbo.getv_categ_eval_point(p_categ_num int DEFAULT NULL, p_categ_nom text DEFAULT NULL, p_categ_empl_id int DEFAULT NULL, p_sous_dossierid int DEFAULT NULL, p_formation int DEFAULT NULL, p_experience int DEFAULT NULL, p_dexterite int DEFAULT NULL, p_imputabilite int DEFAULT NULL, p_communications int DEFAULT NULL, p_supervision int DEFAULT NULL, p_effortintellectuel int DEFAULT NULL, p_concentration int DEFAULT NULL, p_effortphysique int DEFAULT NULL, p_inconvenients int DEFAULT NULL, p_total_pointage int DEFAULT NULL)
RETURNS SETOF dbo.v_categ_eval_point LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_categ_eval_point
    WHERE (p_categ_num IS NULL OR categ_num = p_categ_num)
      AND (p_categ_nom IS NULL OR categ_nom = p_categ_nom)
      AND (p_categ_empl_id IS NULL OR categ_empl_id = p_categ_empl_id)
      AND (p_sous_dossierid IS NULL OR sous_dossierid = p_sous_dossierid)
      AND (p_formation IS NULL OR formation = p_formation)
      AND (p_experience IS NULL OR experience = p_experience)
      AND (p_dexterite IS NULL OR dexterite = p_dexterite)
      AND (p_imputabilite IS NULL OR imputabilite = p_imputabilite)
      AND (p_communications IS NULL OR communications = p_communications)
      AND (p_supervision IS NULL OR supervision = p_supervision)
      AND (p_effortintellectuel IS NULL OR effortintellectuel = p_effortintellectuel)
      AND (p_concentration IS NULL OR concentration = p_concentration)
      AND (p_effortphysique IS NULL OR effortphysique = p_effortphysique)
      AND (p_inconvenients IS NULL OR inconvenients = p_inconvenients)
      AND (p_total_pointage IS NULL OR total_pointage = p_total_pointage)
    ORDER BY categ_num, categ_empl_id $$;
CREATE OR REPLACE FUNCTION dbo.getvuecategorie_emploi_groupe_avantage(p_categ_empl_id int DEFAULT NULL, p_sous_dossierid int DEFAULT NULL, p_categ_num int DEFAULT NULL, p_categ_nom text DEFAULT NULL, p_categ_taux_horaire numeric DEFAULT NULL, p_categ_ecart_calc_dollar numeric DEFAULT NULL, p_categ_ecart_calc_pourcen numeric DEFAULT NULL, p_categ_nbr_versement int DEFAULT NULL, p_categ_choix_mod_ind int DEFAULT NULL, p_categ_resp_semb boolean DEFAULT NULL, p_categ_taux_unique boolean DEFAULT NULL, p_categ_meme_echelle boolean DEFAULT NULL, p_categ_progression boolean DEFAULT NULL, p_categ_flex_av_semb boolean DEFAULT NULL, p_categ_justification text DEFAULT NULL, p_categ_nbr_femme int DEFAULT NULL, p_categ_nbr_homme int DEFAULT NULL, p_categ_stereotype text DEFAULT NULL, p_categ_historique text DEFAULT NULL, p_categ_pourcen_effectif text DEFAULT NULL, p_categ_decis_predomin text DEFAULT NULL, p_categ_just_decis_predomin text DEFAULT NULL, p_categ_valeur_pontg int DEFAULT NULL, p_groupe_avantage_id int DEFAULT NULL, p_categ_remun_flexible numeric DEFAULT NULL, p_categ_avantage_pecun numeric DEFAULT NULL, p_categ_ecart_autorise numeric DEFAULT NULL, p_num_group_avantage int DEFAULT NULL, p_nom_group_avantage text DEFAULT NULL, p_categ_remun_globale numeric DEFAULT NULL, p_categ_just_ecart_autorise text DEFAULT NULL)
RETURNS SETOF dbo.vuecategorie_emploi_groupe_avantage LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.vuecategorie_emploi_groupe_avantage
    WHERE (p_categ_empl_id IS NULL OR categ_empl_id = p_categ_empl_id)
      AND (p_sous_dossierid IS NULL OR sous_dossierid = p_sous_dossierid)
      AND (p_categ_num IS NULL OR categ_num = p_categ_num)
      AND (p_categ_nom IS NULL OR categ_nom = p_categ_nom)
      AND (p_categ_taux_horaire IS NULL OR categ_taux_horaire = p_categ_taux_horaire)
      AND (p_categ_ecart_calc_dollar IS NULL OR categ_ecart_calc_dollar = p_categ_ecart_calc_dollar)
      AND (p_categ_ecart_calc_pourcen IS NULL OR categ_ecart_calc_pourcen = p_categ_ecart_calc_pourcen)
      AND (p_categ_nbr_versement IS NULL OR categ_nbr_versement = p_categ_nbr_versement)
      AND (p_categ_choix_mod_ind IS NULL OR categ_choix_mod_ind = p_categ_choix_mod_ind)
      AND (p_categ_resp_semb IS NULL OR categ_resp_semb = p_categ_resp_semb)
      AND (p_categ_taux_unique IS NULL OR categ_taux_unique = p_categ_taux_unique)
      AND (p_categ_meme_echelle IS NULL OR categ_meme_echelle = p_categ_meme_echelle)
      AND (p_categ_progression IS NULL OR categ_progression = p_categ_progression)
      AND (p_categ_flex_av_semb IS NULL OR categ_flex_av_semb = p_categ_flex_av_semb)
      AND (p_categ_justification IS NULL OR categ_justification = p_categ_justification)
      AND (p_categ_nbr_femme IS NULL OR categ_nbr_femme = p_categ_nbr_femme)
      AND (p_categ_nbr_homme IS NULL OR categ_nbr_homme = p_categ_nbr_homme)
      AND (p_categ_stereotype IS NULL OR categ_stereotype = p_categ_stereotype)
      AND (p_categ_historique IS NULL OR categ_historique = p_categ_historique)
      AND (p_categ_pourcen_effectif IS NULL OR categ_pourcen_effectif = p_categ_pourcen_effectif)
      AND (p_categ_decis_predomin IS NULL OR categ_decis_predomin = p_categ_decis_predomin)
      AND (p_categ_just_decis_predomin IS NULL OR categ_just_decis_predomin = p_categ_just_decis_predomin)
      AND (p_categ_valeur_pontg IS NULL OR categ_valeur_pontg = p_categ_valeur_pontg)
      AND (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_categ_remun_flexible IS NULL OR categ_remun_flexible = p_categ_remun_flexible)
      AND (p_categ_avantage_pecun IS NULL OR categ_avantage_pecun = p_categ_avantage_pecun)
      AND (p_categ_ecart_autorise IS NULL OR categ_ecart_autorise = p_categ_ecart_autorise)
      AND (p_num_group_avantage IS NULL OR num_group_avantage = p_num_group_avantage)
      AND (p_nom_group_avantage IS NULL OR nom_group_avantage = p_nom_group_avantage)
      AND (p_categ_remun_globale IS NULL OR categ_remun_globale = p_categ_remun_globale)
      AND (p_categ_just_ecart_autorise IS NULL OR categ_just_ecart_autorise = p_categ_just_ecart_autorise)
    ORDER BY categ_num, categ_empl_id $$;
CREATE OR REPLACE FUNCTION dbo.getv_sous_type_avantage(p_sous_type_avntg_id int DEFAULT NULL, p_type_avantage_id int DEFAULT NULL, p_sous_type_avntg_desc text DEFAULT NULL, p_type_avntg_type_donne int DEFAULT NULL, p_type_avantage_desc text DEFAULT NULL, p_type_renum text DEFAULT NULL)
RETURNS SETOF dbo.v_sous_type_avantage LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_sous_type_avantage
    WHERE (p_sous_type_avntg_id IS NULL OR sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_type_avantage_id IS NULL OR type_avantage_id = p_type_avantage_id)
      AND (p_sous_type_avntg_desc IS NULL OR sous_type_avntg_desc = p_sous_type_avntg_desc)
      AND (p_type_avntg_type_donne IS NULL OR type_avntg_type_donne = p_type_avntg_type_donne)
      AND (p_type_avantage_desc IS NULL OR type_avantage_desc = p_type_avantage_desc)
      AND (p_type_renum IS NULL OR type_renum = p_type_renum)
    ORDER BY sous_type_avntg_id $$;
CREATE OR REPLACE FUNCTION dbo.getvuecategorie_emploi_avantage_sous_type_avantage(p_sous_type_avntg_id int DEFAULT NULL, p_type_avantage_id int DEFAULT NULL, p_sous_type_avntg_desc text DEFAULT NULL, p_type_avntg_type_donne int DEFAULT NULL, p_categ_empl_id int DEFAULT NULL, p_groupe_avantage_id int DEFAULT NULL, p_typedonnee int DEFAULT NULL, p_valeur numeric DEFAULT NULL, p_descrip text DEFAULT NULL, p_justification text DEFAULT NULL, p_categ_taux_horaire numeric DEFAULT NULL, p_issous_type_avantageautre int DEFAULT NULL, p_isgroupeavantage int DEFAULT NULL)
RETURNS SETOF dbo.vuecategorie_emploi_avantage_sous_type_avantage LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.vuecategorie_emploi_avantage_sous_type_avantage
    WHERE (p_sous_type_avntg_id IS NULL OR sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_type_avantage_id IS NULL OR type_avantage_id = p_type_avantage_id)
      AND (p_sous_type_avntg_desc IS NULL OR sous_type_avntg_desc = p_sous_type_avntg_desc)
      AND (p_type_avntg_type_donne IS NULL OR type_avntg_type_donne = p_type_avntg_type_donne)
      AND (p_categ_empl_id IS NULL OR categ_empl_id = p_categ_empl_id)
      AND (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_typedonnee IS NULL OR typedonnee = p_typedonnee)
      AND (p_valeur IS NULL OR valeur = p_valeur)
      AND (p_descrip IS NULL OR descrip = p_descrip)
      AND (p_justification IS NULL OR justification = p_justification)
      AND (p_categ_taux_horaire IS NULL OR categ_taux_horaire = p_categ_taux_horaire)
      AND (p_issous_type_avantageautre IS NULL OR issous_type_avantageautre = p_issous_type_avantageautre)
      AND (p_isgroupeavantage IS NULL OR isgroupeavantage = p_isgroupeavantage)
    ORDER BY categ_empl_id, isgroupeavantage, sous_type_avntg_id $$;
CREATE OR REPLACE FUNCTION dbo.getv_grp_avntg_ss_t_avntg(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_grp_avntg_ss_t_avntg_typedonnee int DEFAULT NULL, p_grp_avntg_ss_t_avntg_valeur numeric DEFAULT NULL, p_grp_avntg_ss_t_avntg_desc text DEFAULT NULL, p_sous_type_avntg_desc text DEFAULT NULL, p_descrip text DEFAULT NULL)
RETURNS SETOF dbo.v_grp_avntg_ss_t_avntg LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_grp_avntg_ss_t_avntg
    WHERE (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_sous_type_avntg_id IS NULL OR sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_grp_avntg_ss_t_avntg_typedonnee IS NULL OR grp_avntg_ss_t_avntg_typedonnee = p_grp_avntg_ss_t_avntg_typedonnee)
      AND (p_grp_avntg_ss_t_avntg_valeur IS NULL OR grp_avntg_ss_t_avntg_valeur = p_grp_avntg_ss_t_avntg_valeur)
      AND (p_grp_avntg_ss_t_avntg_desc IS NULL OR grp_avntg_ss_t_avntg_desc = p_grp_avntg_ss_t_avntg_desc)
      AND (p_sous_type_avntg_desc IS NULL OR sous_type_avntg_desc = p_sous_type_avntg_desc)
      AND (p_descrip IS NULL OR descrip = p_descrip)
    ORDER BY groupe_avantage_id, sous_type_avntg_id $$;
CREATE OR REPLACE FUNCTION dbo.getv_avantage_val_pecuniaire(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_avp_id int DEFAULT NULL, p_avp_desc text DEFAULT NULL, p_avp_typedonnees int DEFAULT NULL, p_avp_valeur numeric DEFAULT NULL, p_type_avantage_id int DEFAULT NULL, p_sous_type_avntg_desc text DEFAULT NULL, p_type_avntg_type_donne int DEFAULT NULL, p_isautreavantage int DEFAULT NULL)
RETURNS SETOF dbo.v_avantage_val_pecuniaire LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_avantage_val_pecuniaire
    WHERE (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_sous_type_avntg_id IS NULL OR sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_avp_id IS NULL OR avp_id = p_avp_id)
      AND (p_avp_desc IS NULL OR avp_desc = p_avp_desc)
      AND (p_avp_typedonnees IS NULL OR avp_typedonnees = p_avp_typedonnees)
      AND (p_avp_valeur IS NULL OR avp_valeur = p_avp_valeur)
      AND (p_type_avantage_id IS NULL OR type_avantage_id = p_type_avantage_id)
      AND (p_sous_type_avntg_desc IS NULL OR sous_type_avntg_desc = p_sous_type_avntg_desc)
      AND (p_type_avntg_type_donne IS NULL OR type_avntg_type_donne = p_type_avntg_type_donne)
      AND (p_isautreavantage IS NULL OR isautreavantage = p_isautreavantage)
    ORDER BY groupe_avantage_id, sous_type_avntg_id, avp_id $$;
CREATE OR REPLACE FUNCTION dbo.getv_periode_hrs_norm_renum(p_groupe_avantage_id int DEFAULT NULL, p_hrs_norm_id int DEFAULT NULL, p_hrs_norm_desc text DEFAULT NULL, p_nombr_hrs_jour numeric DEFAULT NULL, p_nombr_jrs_semaine numeric DEFAULT NULL, p_nombr_sem_an numeric DEFAULT NULL, p_nombr_hrs_an numeric DEFAULT NULL)
RETURNS SETOF dbo.v_periode_hrs_norm_renum LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_periode_hrs_norm_renum
    WHERE (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_hrs_norm_id IS NULL OR hrs_norm_id = p_hrs_norm_id)
      AND (p_hrs_norm_desc IS NULL OR hrs_norm_desc = p_hrs_norm_desc)
      AND (p_nombr_hrs_jour IS NULL OR nombr_hrs_jour = p_nombr_hrs_jour)
      AND (p_nombr_jrs_semaine IS NULL OR nombr_jrs_semaine = p_nombr_jrs_semaine)
      AND (p_nombr_sem_an IS NULL OR nombr_sem_an = p_nombr_sem_an)
      AND (p_nombr_hrs_an IS NULL OR nombr_hrs_an = p_nombr_hrs_an)
    ORDER BY groupe_avantage_id, hrs_norm_id $$;
CREATE OR REPLACE FUNCTION dbo.getv_hre_chome_paye(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_grp_avntg_ss_t_avntg_desc text DEFAULT NULL, p_nb_hres numeric DEFAULT NULL, p_valeur text DEFAULT NULL)
RETURNS SETOF dbo.v_hre_chome_paye LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_hre_chome_paye
    WHERE (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_sous_type_avntg_id IS NULL OR sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_grp_avntg_ss_t_avntg_desc IS NULL OR grp_avntg_ss_t_avntg_desc = p_grp_avntg_ss_t_avntg_desc)
      AND (p_nb_hres IS NULL OR nb_hres = p_nb_hres)
      AND (p_valeur IS NULL OR valeur = p_valeur)
    ORDER BY groupe_avantage_id, sous_type_avntg_id $$;
CREATE OR REPLACE FUNCTION dbo.getv_type_periode_renum(p_id text DEFAULT NULL, p_domaine text DEFAULT NULL, p_message text DEFAULT NULL, p_commentaireinterne text DEFAULT NULL, p_datecreation timestamp DEFAULT NULL)
RETURNS SETOF dbo.v_type_periode_renum LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_type_periode_renum
    WHERE (p_id IS NULL OR id = p_id)
      AND (p_domaine IS NULL OR domaine = p_domaine)
      AND (p_message IS NULL OR message = p_message)
      AND (p_commentaireinterne IS NULL OR commentaireinterne = p_commentaireinterne)
      AND (p_datecreation IS NULL OR datecreation = p_datecreation)
    ORDER BY id $$;
CREATE OR REPLACE FUNCTION dbo.getv_remuneration_flexible(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_grp_avntg_ss_t_avntg_typedonnee int DEFAULT NULL, p_grp_avntg_ss_t_avntg_valeur numeric DEFAULT NULL, p_grp_avntg_ss_t_avntg_desc text DEFAULT NULL, p_grp_avntg_ss_t_avntg_typedonneedesc text DEFAULT NULL, p_sous_type_avntg_desc text DEFAULT NULL, p_descriptionremunflexible text DEFAULT NULL)
RETURNS SETOF dbo.v_remuneration_flexible LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_remuneration_flexible
    WHERE (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_sous_type_avntg_id IS NULL OR sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_grp_avntg_ss_t_avntg_typedonnee IS NULL OR grp_avntg_ss_t_avntg_typedonnee = p_grp_avntg_ss_t_avntg_typedonnee)
      AND (p_grp_avntg_ss_t_avntg_valeur IS NULL OR grp_avntg_ss_t_avntg_valeur = p_grp_avntg_ss_t_avntg_valeur)
      AND (p_grp_avntg_ss_t_avntg_desc IS NULL OR grp_avntg_ss_t_avntg_desc = p_grp_avntg_ss_t_avntg_desc)
      AND (p_grp_avntg_ss_t_avntg_typedonneedesc IS NULL OR grp_avntg_ss_t_avntg_typedonneedesc = p_grp_avntg_ss_t_avntg_typedonneedesc)
      AND (p_sous_type_avntg_desc IS NULL OR sous_type_avntg_desc = p_sous_type_avntg_desc)
      AND (p_descriptionremunflexible IS NULL OR descriptionremunflexible = p_descriptionremunflexible)
    ORDER BY groupe_avantage_id, sous_type_avntg_id $$;
CREATE OR REPLACE FUNCTION dbo.getv_remun_flex_periode(p_remun_flex_id int DEFAULT NULL, p_remun_flex_periode_int int DEFAULT NULL, p_remun_mnt_period numeric DEFAULT NULL, p_remun_num_period int DEFAULT NULL, p_renum_type_period text DEFAULT NULL, p_remun_nbr_period int DEFAULT NULL, p_remun_typedonnees int DEFAULT NULL, p_remun_desc text DEFAULT NULL, p_groupe_avantage_id int DEFAULT NULL, p_type_period_desc text DEFAULT NULL, p_remun_flex_periode_desc text DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_sous_type_avntg_desc text DEFAULT NULL)
RETURNS SETOF dbo.v_remun_flex_periode LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_remun_flex_periode
    WHERE (p_remun_flex_id IS NULL OR remun_flex_id = p_remun_flex_id)
      AND (p_remun_flex_periode_int IS NULL OR remun_flex_periode_int = p_remun_flex_periode_int)
      AND (p_remun_mnt_period IS NULL OR remun_mnt_period = p_remun_mnt_period)
      AND (p_remun_num_period IS NULL OR remun_num_period = p_remun_num_period)
      AND (p_renum_type_period IS NULL OR renum_type_period = p_renum_type_period)
      AND (p_remun_nbr_period IS NULL OR remun_nbr_period = p_remun_nbr_period)
      AND (p_remun_typedonnees IS NULL OR remun_typedonnees = p_remun_typedonnees)
      AND (p_remun_desc IS NULL OR remun_desc = p_remun_desc)
      AND (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_type_period_desc IS NULL OR type_period_desc = p_type_period_desc)
      AND (p_remun_flex_periode_desc IS NULL OR remun_flex_periode_desc = p_remun_flex_periode_desc)
      AND (p_sous_type_avntg_id IS NULL OR sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_sous_type_avntg_desc IS NULL OR sous_type_avntg_desc = p_sous_type_avntg_desc)
    ORDER BY remun_flex_id, remun_num_period, remun_flex_periode_int $$;
CREATE OR REPLACE FUNCTION dbo.getv_sommaire_remun_avp(p_reforder int DEFAULT NULL, p_type_gen text DEFAULT NULL, p_type_avantage_desc text DEFAULT NULL, p_description text DEFAULT NULL, p_grp_avntg_ss_t_avntg_valeur numeric DEFAULT NULL, p_grp_avntg_ss_t_avntg_typedonnee int DEFAULT NULL, p_pourcentage numeric DEFAULT NULL, p_valeur numeric DEFAULT NULL, p_groupe_avantage_id int DEFAULT NULL)
RETURNS SETOF dbo.v_sommaire_remun_avp LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_sommaire_remun_avp
    WHERE (p_reforder IS NULL OR reforder = p_reforder)
      AND (p_type_gen IS NULL OR type_gen = p_type_gen)
      AND (p_type_avantage_desc IS NULL OR type_avantage_desc = p_type_avantage_desc)
      AND (p_description IS NULL OR description = p_description)
      AND (p_grp_avntg_ss_t_avntg_valeur IS NULL OR grp_avntg_ss_t_avntg_valeur = p_grp_avntg_ss_t_avntg_valeur)
      AND (p_grp_avntg_ss_t_avntg_typedonnee IS NULL OR grp_avntg_ss_t_avntg_typedonnee = p_grp_avntg_ss_t_avntg_typedonnee)
      AND (p_pourcentage IS NULL OR pourcentage = p_pourcentage)
      AND (p_valeur IS NULL OR valeur = p_valeur)
      AND (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
    ORDER BY groupe_avantage_id, reforder $$;
CREATE OR REPLACE FUNCTION dbo.getv_historique(p_sous_dossierid int DEFAULT NULL, p_dossierid int DEFAULT NULL, p_sdoss_date_effective timestamp DEFAULT NULL, p_sdoss_type text DEFAULT NULL, p_sdoss_taille_entreprise int DEFAULT NULL, p_sdoss_date_delai_real timestamp DEFAULT NULL, p_sdoss_mode_evaluation int DEFAULT NULL, p_sdoss_methode_estimation int DEFAULT NULL, p_sdoss_date_premier_versement timestamp DEFAULT NULL, p_sdoss_mode_versement text DEFAULT NULL, p_sdoss_date_avis_affich timestamp DEFAULT NULL, p_sdoss_moyens_avis_affich text DEFAULT NULL, p_sdoss_emis_avis_affich boolean DEFAULT NULL, p_sdoss_date_affich timestamp DEFAULT NULL, p_sdoss_date_nouv_affich timestamp DEFAULT NULL, p_sdoss_repond_affich text DEFAULT NULL, p_sdoss_modif_nouv_affich boolean DEFAULT NULL, p_sdoss_precis_modif_nouv_affich text DEFAULT NULL, p_sdoss_description_affich_10_49 text DEFAULT NULL, p_sdoss_description_affich_prog text DEFAULT NULL, p_sdoss_description_affich_prog_autre text DEFAULT NULL, p_sdoss_maintien_realise_par int DEFAULT NULL, p_sdoss_description_affich_maintien text DEFAULT NULL, p_sdoss_maintien_affich_liste text DEFAULT NULL, p_sdoss_date_donnee timestamp DEFAULT NULL, p_sdoss_nbr_membre_comite int DEFAULT NULL, p_sdoss_presence_assoc boolean DEFAULT NULL, p_sdoss_modif_étapes boolean DEFAULT NULL, p_sdoss_precision_modif_etape text DEFAULT NULL, p_sdoss_nom_assoc_accredite text DEFAULT NULL, p_datecourant timestamp DEFAULT NULL, p_ordre text DEFAULT NULL)
RETURNS SETOF dbo.v_historique LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_historique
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
      AND (p_datecourant IS NULL OR datecourant = p_datecourant)
      AND (p_ordre IS NULL OR ordre = p_ordre)
    ORDER BY sous_dossierid $$;
