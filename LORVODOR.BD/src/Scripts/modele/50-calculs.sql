-- Dossier database: the pay-equity computations (global pay of a benefit group, gap-estimation methods), the spreading of gaps, the duplication of categories and the result views with their readers.
--
-- Units. Normal paid hours HNR = sum of hours a day x days a week x weeks a year over the group's periods.
-- Paid hours not worked (vacations, holidays, sick and other leaves, paid breaks) are a percentage of HNR;
-- flexible pay in dollars is its yearly amount / HNR; a pecuniary benefit is a percentage of the hourly rate
-- (avp_typedonnees 1) or dollars an hour (2). Global pay ($/h) = categ_taux_horaire + categ_remun_flexible
-- + categ_avantage_pecun - categ_ecart_autorise, as CalculDesEcartsMethodeGlobale.CalculerRemunerationGlobale reads it.
-- grp_avntg_ss_t_avntg keeps one row per (group, sub-type) with data: typedonnee 1 percentage (valeur = % of the
-- hourly rate, valeur_afich = hours a year for paid hours not worked, else the %), 2 rate (valeur = $/h,
-- valeur_afich = the yearly amount for flexible pay, else the $/h), 3 both (valeur = %, valeur_afich = $/h).

-- Periods a year of a flexible-pay period type (DomaineValeur ID 1..5, Enums/TypePeriod; its CommentaireInterne
-- is the multiplier OutilDeCalculViewModel.CalculerTotalAnnuel uses); NULL (type 0 Nulle: bonuses, others) = yearly amounts.
CREATE OR REPLACE FUNCTION dbo.calc_periodes_an(p_type varchar)
RETURNS numeric LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE btrim(p_type) WHEN '1' THEN 52 WHEN '2' THEN 26 WHEN '3' THEN 12 WHEN '4' THEN 4 WHEN '5' THEN 1 END::numeric;
$$;

-- The pay items of a benefit group, one row per sub-type: percentage part, $/h part, value shown, description.
CREATE OR REPLACE FUNCTION dbo.calc_remun_glob_elements(p_groupe_avantage_id int)
RETURNS TABLE (sous_type_avntg_id int, type_avantage_id int, typedonnee int, pourcentage numeric, taux numeric,
               valeur_afich numeric, descr text)
LANGUAGE sql STABLE AS $$
    WITH hn AS (
        SELECT coalesce(sum(nombr_hrs_jour * nombr_jrs_semaine * nombr_sem_an), 0) AS hnr,
               sum(nombr_jrs_semaine * nombr_sem_an) AS jrs, sum(nombr_sem_an) AS sem
        FROM dbo.periode_hrs_norm_renum WHERE groupe_avantage_id = p_groupe_avantage_id),
    r AS (SELECT hnr, hnr / nullif(jrs, 0) AS hj, hnr / nullif(sem, 0) AS hs FROM hn),
    -- Vacations: weeks of each service tier (inclusive years min..max) averaged over the representative years.
    hcp AS (
        SELECT a.sous_type_avntg_idsous AS st, r.hs * (SELECT sum((s.vac_nbr_an_max - s.vac_nbr_an_min + 1) * s.vac_nbr_sem)
                   FROM dbo.vacance_service s WHERE s.vac_an_id = a.vac_an_id) / nullif(a.vac_nbr_an_representatif, 0) AS heures,
               NULL::text AS descr
        FROM dbo.vacances_annuelles a, r WHERE a.groupe_avantage_id = p_groupe_avantage_id
        UNION ALL
        SELECT 3, r.hj * (ferie_vac01::int + ferie_vac02::int + ferie_vac03::int + ferie_vac04::int + ferie_vac05::int
                          + ferie_vac06::int + ferie_vac07::int + ferie_vac08::int + ferie_vac09::int + ferie_vac10::int
                          + ferie_vac11::int + ferie_vac12::int + ferie_vac13::int + ferie_vac14::int + ferie_vac15::int), NULL
        FROM dbo.conge, r WHERE groupe_avantage_id = p_groupe_avantage_id
        UNION ALL
        SELECT ac.sous_type_avntg_id, r.hj * ac.autre_conge_nbr_jrs, CASE WHEN ac.sous_type_avntg_id <> 4 THEN ac.autre_conge_desc END
        FROM dbo.autre_conge ac, r WHERE ac.groupe_avantage_id = p_groupe_avantage_id),
    -- Paid breaks (minutes a shift) count on the days worked: (HNR - the other paid hours not worked) / hours a day.
    pauses AS (
        SELECT 5 AS st, (pause_debut_quart + pause_repas + pause_fin_quart) / 60.0
                   * (r.hnr - (SELECT coalesce(sum(heures), 0) FROM hcp)) / r.hj AS heures, NULL::text AS descr
        FROM dbo.pause, r WHERE groupe_avantage_id = p_groupe_avantage_id),
    -- Flexible pay: a yearly amount = the average of the non-zero periods x periods a year, or the amounts as they are
    -- (one yearly amount) without a period type; a percentage (remun_typedonnees 1) is the sum of its rows.
    rf AS (
        SELECT f.sous_type_avntg_id AS st, f.remun_typedonnees = 1 AS pct, f.remun_desc AS descr,
               coalesce(sum(p.remun_mnt_period), 0) AS total, count(nullif(p.remun_mnt_period, 0)) AS k,
               dbo.calc_periodes_an(f.renum_type_period) AS ppa
        FROM dbo.remuneration_flexible f LEFT JOIN dbo.remun_flex_periode p ON p.remun_flex_id = f.remun_flex_id
        WHERE f.groupe_avantage_id = p_groupe_avantage_id
        GROUP BY f.remun_flex_id),
    el AS (
        SELECT st, 2 AS ta, 1 AS td, heures / nullif(r.hnr, 0) * 100 AS pc, NULL::numeric AS tx, heures AS af, descr
        FROM (SELECT * FROM hcp UNION ALL SELECT * FROM pauses) h, r
        UNION ALL
        SELECT st, 3, CASE WHEN pct THEN 1 ELSE 2 END, CASE WHEN pct THEN total END, CASE WHEN NOT pct THEN an / nullif(r.hnr, 0) END,
               CASE WHEN pct THEN total ELSE an END, descr
        FROM (SELECT *, CASE WHEN k = 0 THEN 0 WHEN ppa IS NULL THEN total ELSE total / k * ppa END AS an FROM rf) f, r
        UNION ALL
        SELECT v.sous_type_avntg_id, t.type_avantage_id,
               CASE WHEN bool_and(coalesce(v.avp_typedonnees, 1) <> 2) THEN 1 WHEN bool_and(v.avp_typedonnees = 2) THEN 2 ELSE 3 END,
               sum(v.avp_valeur) FILTER (WHERE coalesce(v.avp_typedonnees, 1) <> 2), sum(v.avp_valeur) FILTER (WHERE v.avp_typedonnees = 2),
               NULL, max(v.avp_desc)
        FROM dbo.avantage_val_pecuniaire v JOIN dbo.sous_type_avantage t ON t.sous_type_avntg_id = v.sous_type_avntg_id
        WHERE v.groupe_avantage_id = p_groupe_avantage_id
        GROUP BY v.sous_type_avntg_id, t.type_avantage_id)
    SELECT e.st, e.ta, min(e.td), sum(e.pc), sum(e.tx), coalesce(sum(e.af), sum(e.pc), sum(e.tx)),
           coalesce(min(e.descr), min(t.sous_type_avntg_desc))
    FROM el e LEFT JOIN dbo.sous_type_avantage t ON t.sous_type_avntg_id = e.st
    GROUP BY e.st, e.ta;
$$;

-- Run after every change to a benefit group's data (Periode_hrs_norm_renum.vb:55 and the 9 other writers):
-- rewrites the group's rows of grp_avntg_ss_t_avntg and the flexible pay and pecuniary benefits ($/h) of its
-- categories. A deleted group has no category left, so nothing changes.
CREATE OR REPLACE FUNCTION dbo.calc_remun_glob(p_groupe_avantage_id int, p_sous_dossierid int DEFAULT NULL)
RETURNS void LANGUAGE plpgsql AS $$
BEGIN
    DELETE FROM dbo.grp_avntg_ss_t_avntg
    WHERE groupe_avantage_id = p_groupe_avantage_id AND sous_type_avntg_id > 1
      AND sous_type_avntg_id NOT IN (SELECT e.sous_type_avntg_id FROM dbo.calc_remun_glob_elements(p_groupe_avantage_id) e);
    INSERT INTO dbo.grp_avntg_ss_t_avntg (groupe_avantage_id, sous_type_avntg_id, grp_avntg_ss_t_avntg_typedonnee,
                grp_avntg_ss_t_avntg_valeur, grp_avntg_ss_t_avntg_desc, grp_avntg_ss_t_avntg_valeur_afich)
    SELECT p_groupe_avantage_id, e.sous_type_avntg_id, e.typedonnee,
           round(CASE WHEN e.typedonnee = 2 THEN e.taux ELSE e.pourcentage END, 2), e.descr,
           round(CASE WHEN e.typedonnee = 3 THEN e.taux ELSE e.valeur_afich END, 2)
    FROM dbo.calc_remun_glob_elements(p_groupe_avantage_id) e
    ON CONFLICT (groupe_avantage_id, sous_type_avntg_id) DO UPDATE
        SET grp_avntg_ss_t_avntg_typedonnee = excluded.grp_avntg_ss_t_avntg_typedonnee,
            grp_avntg_ss_t_avntg_valeur = excluded.grp_avntg_ss_t_avntg_valeur,
            grp_avntg_ss_t_avntg_desc = excluded.grp_avntg_ss_t_avntg_desc,
            grp_avntg_ss_t_avntg_valeur_afich = excluded.grp_avntg_ss_t_avntg_valeur_afich;

    WITH e AS (SELECT * FROM dbo.calc_remun_glob_elements(p_groupe_avantage_id))
    UPDATE dbo.categorie_emploi c
    SET categ_remun_flexible = (SELECT round(sum(c.categ_taux_horaire * coalesce(e.pourcentage, 0) / 100 + coalesce(e.taux, 0)), 2)
                                FROM e WHERE e.type_avantage_id = 3),
        categ_avantage_pecun = (SELECT round(sum(c.categ_taux_horaire * coalesce(e.pourcentage, 0) / 100 + coalesce(e.taux, 0)), 2)
                                FROM e WHERE e.type_avantage_id <> 3)
    WHERE c.groupe_avantage_id = p_groupe_avantage_id
      AND (p_sous_dossierid IS NULL OR c.sous_dossierid = p_sous_dossierid);
END;
$$;

-- Global pay ($/h) of a category.
CREATE OR REPLACE FUNCTION dbo.calc_remun_globale(c dbo.categorie_emploi)
RETURNS numeric LANGUAGE sql IMMUTABLE AS $$
    SELECT c.categ_taux_horaire + coalesce(c.categ_remun_flexible, 0) + coalesce(c.categ_avantage_pecun, 0) - coalesce(c.categ_ecart_autorise, 0);
$$;

-- Fills categ_reslt_calcl (one row per category) and the comparators of catgr_calcl_compr for the sub-file.
-- Global method: least squares over the male-predominant categories, x = points (NULL as 0, as Rapport.CalculerR2),
-- y = global pay, with the sums of Graphique/MoindreCarre: m = (Sxy - Sx.Sy/n) / (Sxx - Sx^2/n), b = (Sy - m.Sx) / n;
-- none when fewer than 2 of them or all on the same points. methd_globl_taux_calcl = m.points + b.
-- Individual method, female-predominant categories with points, against male ones: pair (modality 3) = the average
-- pay of the male categories of equal points; point value (1) = points x (sum of pay / sum of points) of every male
-- category; rule of three (2) = the average of pay x points / their points over the male categories of the closest points.
-- Points: under the LORVODOR evaluation method (sdoss_mode_evaluation 1) the evaluated ones (V_categ_eval_point.total_pointage).
CREATE OR REPLACE FUNCTION dbo.calc_toute_methd(p_sdosr int)
RETURNS void LANGUAGE plpgsql AS $$
DECLARE
    v_m float8;
    v_b float8;
BEGIN
    UPDATE dbo.categorie_emploi c SET categ_valeur_pontg = p.total_pointage
    FROM dbo.v_categ_eval_point p JOIN dbo.sous_dossier s ON s.sous_dossierid = p.sous_dossierid AND s.sdoss_mode_evaluation = 1
    WHERE p.categ_empl_id = c.categ_empl_id AND p.sous_dossierid = p_sdosr;

    SELECT m, (sy - m * sx) / n INTO v_m, v_b
    FROM (SELECT CASE WHEN count(*) >= 2 AND sum(x * x) - sum(x) ^ 2 / count(*) > 0
                      THEN (sum(x * y) - sum(x) * sum(y) / count(*)) / (sum(x * x) - sum(x) ^ 2 / count(*)) END AS m,
                 sum(y) AS sy, sum(x) AS sx, count(*) AS n
          FROM (SELECT coalesce(categ_valeur_pontg, 0)::float8 AS x, dbo.calc_remun_globale(c)::float8 AS y
                FROM dbo.categorie_emploi c WHERE sous_dossierid = p_sdosr AND categ_decis_predomin = 'M') h) s;

    DELETE FROM dbo.catgr_calcl_compr WHERE sous_dossierid = p_sdosr;
    INSERT INTO dbo.catgr_calcl_compr (sous_dossierid, categ_choix_mod_ind, catgr_id_cepf, catgr_id_cepm)
    SELECT p_sdosr, mode, f.categ_empl_id, h.categ_empl_id
    FROM dbo.categorie_emploi f
    JOIN dbo.categorie_emploi h ON h.sous_dossierid = p_sdosr AND h.categ_decis_predomin = 'M' AND h.categ_valeur_pontg > 0
    CROSS JOIN LATERAL (VALUES (1), (2), (3)) AS modes(mode)
    WHERE f.sous_dossierid = p_sdosr AND f.categ_decis_predomin = 'F' AND f.categ_valeur_pontg IS NOT NULL
      AND (mode = 1
           OR mode = 3 AND h.categ_valeur_pontg = f.categ_valeur_pontg
           OR mode = 2 AND abs(h.categ_valeur_pontg - f.categ_valeur_pontg) = (
                  SELECT min(abs(h2.categ_valeur_pontg - f.categ_valeur_pontg)) FROM dbo.categorie_emploi h2
                  WHERE h2.sous_dossierid = p_sdosr AND h2.categ_decis_predomin = 'M' AND h2.categ_valeur_pontg > 0));

    DELETE FROM dbo.categ_reslt_calcl WHERE sous_dossierid = p_sdosr;
    INSERT INTO dbo.categ_reslt_calcl (sous_dossierid, categ_empl_id, methd_globl_m, methd_globl_b, methd_globl_taux_calcl,
                                       methd_indiv_paire, methd_indiv_regle_trois, methd_indiv_valr_point)
    SELECT p_sdosr, c.categ_empl_id, v_m, v_b, v_m * c.categ_valeur_pontg + v_b,
           avg(dbo.calc_remun_globale(h)) FILTER (WHERE k.categ_choix_mod_ind = 3),
           avg(dbo.calc_remun_globale(h) * c.categ_valeur_pontg / h.categ_valeur_pontg) FILTER (WHERE k.categ_choix_mod_ind = 2),
           c.categ_valeur_pontg * sum(dbo.calc_remun_globale(h)) FILTER (WHERE k.categ_choix_mod_ind = 1)
               / sum(h.categ_valeur_pontg) FILTER (WHERE k.categ_choix_mod_ind = 1)
    FROM dbo.categorie_emploi c
    LEFT JOIN dbo.catgr_calcl_compr k ON k.sous_dossierid = p_sdosr AND k.catgr_id_cepf = c.categ_empl_id
    LEFT JOIN dbo.categorie_emploi h ON h.categ_empl_id = k.catgr_id_cepm
    WHERE c.sous_dossierid = p_sdosr
    GROUP BY c.categ_empl_id;
END;
$$;

-- Count > 0 when the global method applies to the sub-file (its line exists: 2 male categories or more, not all
-- on the same points). Categ_reslt_calcl.GetIsMethodeGlobaleDispo reads V_categ_Reslt first, which computes.
CREATE OR REPLACE FUNCTION dbo.getismethodeglobaledispo(p_sous_dossierid int)
RETURNS int LANGUAGE sql STABLE AS $$
    SELECT count(*)::int FROM dbo.categ_reslt_calcl WHERE sous_dossierid = p_sous_dossierid AND methd_globl_m IS NOT NULL;
$$;

-- Gap of a method: the pay it gives - the category's pay, to the cent, 0 when negative, NULL without the method's pay.
CREATE OR REPLACE FUNCTION dbo.calc_ecart(p_taux float8, p_renum numeric)
RETURNS float8 LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE WHEN p_taux IS NOT NULL THEN round(greatest(p_taux - p_renum::float8, 0)::numeric, 2)::float8 END;
$$;

-- Gap display: two decimals when positive, "-" otherwise (as CalculDesEcartsMethodeIndividuelleViewModel.EcartMetIndPointAffiche).
CREATE OR REPLACE FUNCTION dbo.calc_ecart_affiche(p_ecart float8)
RETURNS varchar LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE WHEN p_ecart > 0 THEN to_char(p_ecart, 'FM9999990.00') WHEN p_ecart IS NOT NULL THEN '-' END;
$$;

-- Results of the female-predominant categories (the ones whose gap is estimated), gaps against Renum_glob: the global
-- pay, plus in an event sub-file the exercise gap still to be paid at the event ("Taux de comparaison" on the pages).
CREATE OR REPLACE VIEW dbo.v_categ_reslt AS
SELECT r.*,
       dbo.calc_ecart_affiche("Ecart_methd_globl") AS "Ecart_methd_globlAffiche",
       dbo.calc_ecart_affiche("Ecart_methd_inv_paire") AS "Ecart_methd_inv_paireAffiche",
       dbo.calc_ecart_affiche("Ecart_methd_inv_valPoint") AS "Ecart_methd_inv_valPointAffiche",
       dbo.calc_ecart_affiche("Ecart_methd_inv_RegTrois") AS "Ecart_methd_inv_RegTroisAffiche",
       (SELECT string_agg(h.categ_num || ' - ' || h.categ_nom, ', ' ORDER BY h.categ_num) FROM dbo.catgr_calcl_compr k
        JOIN dbo.categorie_emploi h ON h.categ_empl_id = k.catgr_id_cepm
        WHERE k.catgr_id_cepf = r."categ_empl_ID" AND k.categ_choix_mod_ind = 1)::varchar(3000) AS "comparateurValPtLong",
       (SELECT string_agg(h.categ_num || ' - ' || h.categ_nom, ', ' ORDER BY h.categ_num) FROM dbo.catgr_calcl_compr k
        JOIN dbo.categorie_emploi h ON h.categ_empl_id = k.catgr_id_cepm
        WHERE k.catgr_id_cepf = r."categ_empl_ID" AND k.categ_choix_mod_ind = 2)::varchar(3000) AS "comparateurRegle3Long",
       (SELECT string_agg(h.categ_num::text, ', ' ORDER BY h.categ_num) FROM dbo.catgr_calcl_compr k
        JOIN dbo.categorie_emploi h ON h.categ_empl_id = k.catgr_id_cepm
        WHERE k.catgr_id_cepf = r."categ_empl_ID" AND k.categ_choix_mod_ind = CASE WHEN r."Paire" IS NOT NULL THEN 3 ELSE r.categ_choix_mod_ind END)::varchar(3003) AS "comparateurCourt",
       (SELECT string_agg(h.categ_num || ' - ' || h.categ_nom, ', ' ORDER BY h.categ_num) FROM dbo.catgr_calcl_compr k
        JOIN dbo.categorie_emploi h ON h.categ_empl_id = k.catgr_id_cepm
        WHERE k.catgr_id_cepf = r."categ_empl_ID" AND k.categ_choix_mod_ind = CASE WHEN r."Paire" IS NOT NULL THEN 3 ELSE r.categ_choix_mod_ind END)::varchar(3000) AS "comparateurLong"
FROM (SELECT c.sous_dossierid AS "Sous_dossierID", c.categ_empl_id AS "categ_empl_ID", c.categ_num, c.categ_nom,
             c.categ_valeur_pontg, c.categ_choix_mod_ind, c.categ_taux_horaire, g.renum AS "Renum_glob",
             x.methd_globl_taux_calcl, dbo.calc_ecart(x.methd_globl_taux_calcl, g.renum) AS "Ecart_methd_globl",
             x.methd_indiv_paire AS "Paire", dbo.calc_ecart(x.methd_indiv_paire, g.renum) AS "Ecart_methd_inv_paire",
             x.methd_indiv_valr_point AS "M_ind_point", dbo.calc_ecart(x.methd_indiv_valr_point, g.renum) AS "Ecart_methd_inv_valPoint",
             x.methd_indiv_regle_trois AS "Regle_trois", dbo.calc_ecart(x.methd_indiv_regle_trois, g.renum) AS "Ecart_methd_inv_RegTrois"
      FROM dbo.categorie_emploi c
      CROSS JOIN LATERAL (SELECT dbo.calc_remun_globale(c) + coalesce(c.categ_ecart_calc_exercice, 0) AS renum) g
      LEFT JOIN dbo.categ_reslt_calcl x ON x.sous_dossierid = c.sous_dossierid AND x.categ_empl_id = c.categ_empl_id
      WHERE c.categ_decis_predomin = 'F') r;

-- Reader of V_categ_Reslt; with a sub-file given, its results are computed first (the readers that discard the rows,
-- Categ_reslt_calcl.GetIsMethodeGlobaleDispo, CalculDesEcartsChoixViewModel.InitierClasse and GenererRapport before a
-- "validerEcart" report, rely on it). The other parameters are the reader's filters on the columns of the same name.
CREATE OR REPLACE FUNCTION dbo.getv_categ_reslt(
    p_sous_dossierid int DEFAULT NULL, p_categ_empl_id int DEFAULT NULL, p_categ_num int DEFAULT NULL, p_categ_nom varchar DEFAULT NULL,
    p_categ_valeur_pontg int DEFAULT NULL, p_categ_choix_mod_ind int DEFAULT NULL, p_categ_taux_horaire numeric DEFAULT NULL,
    p_renum_glob numeric DEFAULT NULL, p_methd_globl_taux_calcl float8 DEFAULT NULL, p_ecart_methd_globl float8 DEFAULT NULL,
    p_paire float8 DEFAULT NULL, p_ecart_methd_inv_paire float8 DEFAULT NULL, p_m_ind_point float8 DEFAULT NULL,
    p_ecart_methd_inv_valpoint float8 DEFAULT NULL, p_regle_trois float8 DEFAULT NULL, p_ecart_methd_inv_regtrois float8 DEFAULT NULL,
    p_ecart_methd_globlaffiche varchar DEFAULT NULL, p_ecart_methd_inv_paireaffiche varchar DEFAULT NULL,
    p_ecart_methd_inv_valpointaffiche varchar DEFAULT NULL, p_ecart_methd_inv_regtroisaffiche varchar DEFAULT NULL,
    p_comparateurvalptlong varchar DEFAULT NULL, p_comparateurregle3long varchar DEFAULT NULL,
    p_comparateurcourt varchar DEFAULT NULL, p_comparateurlong varchar DEFAULT NULL)
RETURNS SETOF dbo.v_categ_reslt LANGUAGE plpgsql AS $$
BEGIN
    IF p_sous_dossierid IS NOT NULL THEN
        PERFORM dbo.calc_toute_methd(p_sous_dossierid);
    END IF;
    RETURN QUERY SELECT * FROM dbo.v_categ_reslt v
    WHERE (p_sous_dossierid IS NULL OR v."Sous_dossierID" = p_sous_dossierid)
      AND (p_categ_empl_id IS NULL OR v."categ_empl_ID" = p_categ_empl_id)
      AND (p_categ_num IS NULL OR v.categ_num = p_categ_num)
      AND (p_categ_nom IS NULL OR v.categ_nom = p_categ_nom)
      AND (p_categ_valeur_pontg IS NULL OR v.categ_valeur_pontg = p_categ_valeur_pontg)
      AND (p_categ_choix_mod_ind IS NULL OR v.categ_choix_mod_ind = p_categ_choix_mod_ind)
      AND (p_categ_taux_horaire IS NULL OR v.categ_taux_horaire = p_categ_taux_horaire)
      AND (p_renum_glob IS NULL OR v."Renum_glob" = p_renum_glob)
      AND (p_methd_globl_taux_calcl IS NULL OR v.methd_globl_taux_calcl = p_methd_globl_taux_calcl)
      AND (p_ecart_methd_globl IS NULL OR v."Ecart_methd_globl" = p_ecart_methd_globl)
      AND (p_paire IS NULL OR v."Paire" = p_paire)
      AND (p_ecart_methd_inv_paire IS NULL OR v."Ecart_methd_inv_paire" = p_ecart_methd_inv_paire)
      AND (p_m_ind_point IS NULL OR v."M_ind_point" = p_m_ind_point)
      AND (p_ecart_methd_inv_valpoint IS NULL OR v."Ecart_methd_inv_valPoint" = p_ecart_methd_inv_valpoint)
      AND (p_regle_trois IS NULL OR v."Regle_trois" = p_regle_trois)
      AND (p_ecart_methd_inv_regtrois IS NULL OR v."Ecart_methd_inv_RegTrois" = p_ecart_methd_inv_regtrois)
      AND (p_ecart_methd_globlaffiche IS NULL OR v."Ecart_methd_globlAffiche" = p_ecart_methd_globlaffiche)
      AND (p_ecart_methd_inv_paireaffiche IS NULL OR v."Ecart_methd_inv_paireAffiche" = p_ecart_methd_inv_paireaffiche)
      AND (p_ecart_methd_inv_valpointaffiche IS NULL OR v."Ecart_methd_inv_valPointAffiche" = p_ecart_methd_inv_valpointaffiche)
      AND (p_ecart_methd_inv_regtroisaffiche IS NULL OR v."Ecart_methd_inv_RegTroisAffiche" = p_ecart_methd_inv_regtroisaffiche)
      AND (p_comparateurvalptlong IS NULL OR v."comparateurValPtLong" = p_comparateurvalptlong)
      AND (p_comparateurregle3long IS NULL OR v."comparateurRegle3Long" = p_comparateurregle3long)
      AND (p_comparateurcourt IS NULL OR v."comparateurCourt" = p_comparateurcourt)
      AND (p_comparateurlong IS NULL OR v."comparateurLong" = p_comparateurlong)
    ORDER BY v.categ_num;
END;
$$;

-- Global pay of every category (the client recomputes Renum_global from the same parts).
CREATE OR REPLACE VIEW dbo.v_categ_reslt_renmr_globl AS
SELECT c.sous_dossierid AS "Sous_dossierID", c.categ_empl_id AS "categ_empl_ID", c.categ_num, c.categ_nom, c.categ_decis_predomin,
       c.categ_taux_horaire, c.categ_valeur_pontg, c.categ_remun_flexible AS "Renum_flex_dolrd", c.categ_remun_flexible,
       c.categ_remun_flexible::float8 AS "Renum_Flex", c.categ_avantage_pecun::float8 AS avant_pecn,
       c.categ_ecart_autorise AS "Ecart_autorise", dbo.calc_remun_globale(c)::float8 AS "Renum_global"
FROM dbo.categorie_emploi c;

CREATE OR REPLACE FUNCTION dbo.getv_categ_reslt_renmr_globl(
    p_sous_dossierid int DEFAULT NULL, p_categ_empl_id int DEFAULT NULL, p_categ_num int DEFAULT NULL, p_categ_nom varchar DEFAULT NULL,
    p_categ_decis_predomin char(1) DEFAULT NULL, p_categ_taux_horaire numeric DEFAULT NULL, p_categ_valeur_pontg int DEFAULT NULL,
    p_renum_flex_dolrd numeric DEFAULT NULL, p_categ_remun_flexible numeric DEFAULT NULL, p_renum_flex float8 DEFAULT NULL,
    p_avant_pecn float8 DEFAULT NULL, p_ecart_autorise numeric DEFAULT NULL, p_renum_global float8 DEFAULT NULL)
RETURNS SETOF dbo.v_categ_reslt_renmr_globl LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_categ_reslt_renmr_globl v
    WHERE (p_sous_dossierid IS NULL OR v."Sous_dossierID" = p_sous_dossierid)
      AND (p_categ_empl_id IS NULL OR v."categ_empl_ID" = p_categ_empl_id)
      AND (p_categ_num IS NULL OR v.categ_num = p_categ_num)
      AND (p_categ_nom IS NULL OR v.categ_nom = p_categ_nom)
      AND (p_categ_decis_predomin IS NULL OR v.categ_decis_predomin = p_categ_decis_predomin)
      AND (p_categ_taux_horaire IS NULL OR v.categ_taux_horaire = p_categ_taux_horaire)
      AND (p_categ_valeur_pontg IS NULL OR v.categ_valeur_pontg = p_categ_valeur_pontg)
      AND (p_renum_flex_dolrd IS NULL OR v."Renum_flex_dolrd" = p_renum_flex_dolrd)
      AND (p_categ_remun_flexible IS NULL OR v.categ_remun_flexible = p_categ_remun_flexible)
      AND (p_renum_flex IS NULL OR v."Renum_Flex" = p_renum_flex)
      AND (p_avant_pecn IS NULL OR v.avant_pecn = p_avant_pecn)
      AND (p_ecart_autorise IS NULL OR v."Ecart_autorise" = p_ecart_autorise)
      AND (p_renum_global IS NULL OR v."Renum_global" = p_renum_global)
    ORDER BY v.categ_num;
$$;

-- Payments of the gaps: an exercise pays its gap in 1 to 5 equal yearly payments (categ_nbr_versement), a
-- maintenance in one (CalculDesVersementsViewModel: "sous-dossier maintien il y a égalité des versements").
-- Amounts in the sub-file's mode: "$" the gap in $/h, "%" the gap in percent (categ_ecart_calc_pourcen x 100).
CREATE OR REPLACE VIEW dbo.v_categ_calculdesversements AS
SELECT p.categ_num, p.categ_nom, p.categ_remun_globale, p.categ_ecart_calc_dollar, p.categ_ecart_calc_pourcen, p.categ_nbr_versement,
       p.sdoss_date_premier_versement, p.calcul_versement, p."categ_empl_ID", p."Sous_dossierID", p.categ_taux_horaire,
       p.categ_choix_mod_ind, p.categ_resp_semb, p.categ_taux_unique, p.categ_meme_echelle, p.categ_progression, p.categ_flex_av_semb,
       p.categ_justification, p.categ_nbr_femme, p.categ_nbr_homme, p.categ_stereotype, p.categ_historique, p.categ_pourcen_effectif,
       p.categ_decis_predomin, p.categ_just_decis_predomin, p.categ_valeur_pontg, p.groupe_avantage_id, p.categ_remun_flexible,
       p.categ_avantage_pecun, p.categ_ecart_autorise, p.categ_just_ecart_autorise, p.sdoss_mode_versement,
       CASE WHEN p.categ_nbr_versement >= 1 THEN p.calcul_versement END AS "Versement_1",
       CASE WHEN p.categ_nbr_versement >= 2 THEN p.calcul_versement END AS "Versement_2",
       CASE WHEN p.categ_nbr_versement >= 3 THEN p.calcul_versement END AS "Versement_3",
       CASE WHEN p.categ_nbr_versement >= 4 THEN p.calcul_versement END AS "Versement_4",
       CASE WHEN p.categ_nbr_versement >= 5 THEN p.calcul_versement END AS "Versement_5",
       (CASE WHEN p.categ_nbr_versement >= 1 THEN to_char(p.calcul_versement, 'FM9999990.00') || ' ' || p.unite END)::varchar(29) AS "VersementAffiche_1",
       (CASE WHEN p.categ_nbr_versement >= 2 THEN to_char(p.calcul_versement, 'FM9999990.00') || ' ' || p.unite END)::varchar(29) AS "VersementAffiche_2",
       (CASE WHEN p.categ_nbr_versement >= 3 THEN to_char(p.calcul_versement, 'FM9999990.00') || ' ' || p.unite END)::varchar(29) AS "VersementAffiche_3",
       (CASE WHEN p.categ_nbr_versement >= 4 THEN to_char(p.calcul_versement, 'FM9999990.00') || ' ' || p.unite END)::varchar(29) AS "VersementAffiche_4",
       (CASE WHEN p.categ_nbr_versement >= 5 THEN to_char(p.calcul_versement, 'FM9999990.00') || ' ' || p.unite END)::varchar(29) AS "VersementAffiche_5"
FROM (SELECT q.*, round(CASE WHEN q.unite = '%' THEN q.categ_ecart_calc_pourcen ELSE q.categ_ecart_calc_dollar END
                        / nullif(q.categ_nbr_versement, 0), 2) AS calcul_versement
      FROM (SELECT c.categ_num, c.categ_nom, dbo.calc_remun_globale(c) AS categ_remun_globale, c.categ_ecart_calc_dollar,
                   round(c.categ_ecart_calc_pourcen * 100, 2) AS categ_ecart_calc_pourcen,
                   CASE WHEN regexp_replace(s.sdoss_type, '[0-9-]', '', 'g') IN ('MA', 'MNA') THEN 1 ELSE c.categ_nbr_versement END AS categ_nbr_versement,
                   s.sdoss_date_premier_versement, c.categ_empl_id AS "categ_empl_ID", c.sous_dossierid AS "Sous_dossierID",
                   c.categ_taux_horaire, c.categ_choix_mod_ind, c.categ_resp_semb, c.categ_taux_unique, c.categ_meme_echelle,
                   c.categ_progression, c.categ_flex_av_semb, c.categ_justification, c.categ_nbr_femme, c.categ_nbr_homme,
                   c.categ_stereotype, c.categ_historique, c.categ_pourcen_effectif, c.categ_decis_predomin, c.categ_just_decis_predomin,
                   c.categ_valeur_pontg, c.groupe_avantage_id, c.categ_remun_flexible, c.categ_avantage_pecun, c.categ_ecart_autorise,
                   c.categ_just_ecart_autorise, s.sdoss_mode_versement, CASE WHEN s.sdoss_mode_versement = '%' THEN '%' ELSE '$' END AS unite
            FROM dbo.categorie_emploi c JOIN dbo.sous_dossier s ON s.sous_dossierid = c.sous_dossierid) q) p;

CREATE OR REPLACE FUNCTION dbo.getv_categ_calculdesversements(
    p_categ_num int DEFAULT NULL, p_categ_nom varchar DEFAULT NULL, p_categ_remun_globale numeric DEFAULT NULL,
    p_categ_ecart_calc_dollar numeric DEFAULT NULL, p_categ_ecart_calc_pourcen numeric DEFAULT NULL, p_categ_nbr_versement int DEFAULT NULL,
    p_sdoss_date_premier_versement timestamp DEFAULT NULL, p_calcul_versement numeric DEFAULT NULL, p_categ_empl_id int DEFAULT NULL,
    p_sous_dossierid int DEFAULT NULL, p_categ_taux_horaire numeric DEFAULT NULL, p_categ_choix_mod_ind int DEFAULT NULL,
    p_categ_resp_semb boolean DEFAULT NULL, p_categ_taux_unique boolean DEFAULT NULL, p_categ_meme_echelle boolean DEFAULT NULL,
    p_categ_progression boolean DEFAULT NULL, p_categ_flex_av_semb boolean DEFAULT NULL, p_categ_justification varchar DEFAULT NULL,
    p_categ_nbr_femme int DEFAULT NULL, p_categ_nbr_homme int DEFAULT NULL, p_categ_stereotype char(1) DEFAULT NULL,
    p_categ_historique char(1) DEFAULT NULL, p_categ_pourcen_effectif char(1) DEFAULT NULL, p_categ_decis_predomin char(1) DEFAULT NULL,
    p_categ_just_decis_predomin varchar DEFAULT NULL, p_categ_valeur_pontg int DEFAULT NULL, p_groupe_avantage_id int DEFAULT NULL,
    p_categ_remun_flexible numeric DEFAULT NULL, p_categ_avantage_pecun numeric DEFAULT NULL, p_categ_ecart_autorise numeric DEFAULT NULL,
    p_categ_just_ecart_autorise varchar DEFAULT NULL, p_sdoss_mode_versement char(1) DEFAULT NULL,
    p_versement_1 numeric DEFAULT NULL, p_versement_2 numeric DEFAULT NULL, p_versement_3 numeric DEFAULT NULL,
    p_versement_4 numeric DEFAULT NULL, p_versement_5 numeric DEFAULT NULL, p_versementaffiche_1 varchar DEFAULT NULL,
    p_versementaffiche_2 varchar DEFAULT NULL, p_versementaffiche_3 varchar DEFAULT NULL, p_versementaffiche_4 varchar DEFAULT NULL,
    p_versementaffiche_5 varchar DEFAULT NULL)
RETURNS SETOF dbo.v_categ_calculdesversements LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_categ_calculdesversements v
    WHERE (p_categ_num IS NULL OR v.categ_num = p_categ_num)
      AND (p_categ_nom IS NULL OR v.categ_nom = p_categ_nom)
      AND (p_categ_remun_globale IS NULL OR v.categ_remun_globale = p_categ_remun_globale)
      AND (p_categ_ecart_calc_dollar IS NULL OR v.categ_ecart_calc_dollar = p_categ_ecart_calc_dollar)
      AND (p_categ_ecart_calc_pourcen IS NULL OR v.categ_ecart_calc_pourcen = p_categ_ecart_calc_pourcen)
      AND (p_categ_nbr_versement IS NULL OR v.categ_nbr_versement = p_categ_nbr_versement)
      AND (p_sdoss_date_premier_versement IS NULL OR v.sdoss_date_premier_versement = p_sdoss_date_premier_versement)
      AND (p_calcul_versement IS NULL OR v.calcul_versement = p_calcul_versement)
      AND (p_categ_empl_id IS NULL OR v."categ_empl_ID" = p_categ_empl_id)
      AND (p_sous_dossierid IS NULL OR v."Sous_dossierID" = p_sous_dossierid)
      AND (p_categ_taux_horaire IS NULL OR v.categ_taux_horaire = p_categ_taux_horaire)
      AND (p_categ_choix_mod_ind IS NULL OR v.categ_choix_mod_ind = p_categ_choix_mod_ind)
      AND (p_categ_resp_semb IS NULL OR v.categ_resp_semb = p_categ_resp_semb)
      AND (p_categ_taux_unique IS NULL OR v.categ_taux_unique = p_categ_taux_unique)
      AND (p_categ_meme_echelle IS NULL OR v.categ_meme_echelle = p_categ_meme_echelle)
      AND (p_categ_progression IS NULL OR v.categ_progression = p_categ_progression)
      AND (p_categ_flex_av_semb IS NULL OR v.categ_flex_av_semb = p_categ_flex_av_semb)
      AND (p_categ_justification IS NULL OR v.categ_justification = p_categ_justification)
      AND (p_categ_nbr_femme IS NULL OR v.categ_nbr_femme = p_categ_nbr_femme)
      AND (p_categ_nbr_homme IS NULL OR v.categ_nbr_homme = p_categ_nbr_homme)
      AND (p_categ_stereotype IS NULL OR v.categ_stereotype = p_categ_stereotype)
      AND (p_categ_historique IS NULL OR v.categ_historique = p_categ_historique)
      AND (p_categ_pourcen_effectif IS NULL OR v.categ_pourcen_effectif = p_categ_pourcen_effectif)
      AND (p_categ_decis_predomin IS NULL OR v.categ_decis_predomin = p_categ_decis_predomin)
      AND (p_categ_just_decis_predomin IS NULL OR v.categ_just_decis_predomin = p_categ_just_decis_predomin)
      AND (p_categ_valeur_pontg IS NULL OR v.categ_valeur_pontg = p_categ_valeur_pontg)
      AND (p_groupe_avantage_id IS NULL OR v.groupe_avantage_id = p_groupe_avantage_id)
      AND (p_categ_remun_flexible IS NULL OR v.categ_remun_flexible = p_categ_remun_flexible)
      AND (p_categ_avantage_pecun IS NULL OR v.categ_avantage_pecun = p_categ_avantage_pecun)
      AND (p_categ_ecart_autorise IS NULL OR v.categ_ecart_autorise = p_categ_ecart_autorise)
      AND (p_categ_just_ecart_autorise IS NULL OR v.categ_just_ecart_autorise = p_categ_just_ecart_autorise)
      AND (p_sdoss_mode_versement IS NULL OR v.sdoss_mode_versement = p_sdoss_mode_versement)
      AND (p_versement_1 IS NULL OR v."Versement_1" = p_versement_1)
      AND (p_versement_2 IS NULL OR v."Versement_2" = p_versement_2)
      AND (p_versement_3 IS NULL OR v."Versement_3" = p_versement_3)
      AND (p_versement_4 IS NULL OR v."Versement_4" = p_versement_4)
      AND (p_versement_5 IS NULL OR v."Versement_5" = p_versement_5)
      AND (p_versementaffiche_1 IS NULL OR v."VersementAffiche_1" = p_versementaffiche_1)
      AND (p_versementaffiche_2 IS NULL OR v."VersementAffiche_2" = p_versementaffiche_2)
      AND (p_versementaffiche_3 IS NULL OR v."VersementAffiche_3" = p_versementaffiche_3)
      AND (p_versementaffiche_4 IS NULL OR v."VersementAffiche_4" = p_versementaffiche_4)
      AND (p_versementaffiche_5 IS NULL OR v."VersementAffiche_5" = p_versementaffiche_5)
    ORDER BY v.categ_num;
$$;

-- Spread rows of a new event sub-file: one per category number it shares with its maintenance sub-file; the
-- RETURN value is the count created (ServiceGestionEvenement.InscrireEvenement computes them when > 0).
CREATE OR REPLACE FUNCTION dbo.v2_gererecartetalement(p_idsousdossierevenement int, p_idsousdossiermaintient int, OUT return_value int)
LANGUAGE plpgsql AS $$
BEGIN
    INSERT INTO dbo.ecart_etalement (sous_dossierid, categ_num, versement1, versement2, versement3, versement4, versement5)
    SELECT p_idsousdossierevenement, c.categ_num, 0, 0, 0, 0, 0 FROM dbo.categorie_emploi c
    WHERE c.sous_dossierid = p_idsousdossierevenement
      AND EXISTS (SELECT 1 FROM dbo.categorie_emploi m WHERE m.sous_dossierid = p_idsousdossiermaintient AND m.categ_num = c.categ_num)
    ON CONFLICT DO NOTHING;
    GET DIAGNOSTICS return_value = ROW_COUNT;
END;
$$;

-- Spread of the exercise gap entered for the categories of a sub-file (all, or the one number): up to 5 yearly
-- payments from the first payment date of the maintenance (of its exercise, else its own, as ServiceEcartEtalement),
-- equal to the cent, the last one taking the rounding. categ_ecart_calc_exercice = the payments due after the event.
CREATE OR REPLACE FUNCTION dbo.v2_calculerecartetalement(p_idsousdossier int, p_nocategorieemploi int DEFAULT NULL)
RETURNS void LANGUAGE plpgsql AS $$
DECLARE
    v_premier date;
    v_evenement timestamp;
BEGIN
    SELECT coalesce(m.sdoss_date_premier_versement_exercice, m.sdoss_date_premier_versement::date), e.evnt_date_evenement
    INTO v_premier, v_evenement
    FROM dbo.evenement e JOIN dbo.sous_dossier m ON m.sous_dossierid = e.evnt_sousdossiermaintient
    WHERE e.sous_dossierid = p_idsousdossier;

    INSERT INTO dbo.ecart_etalement AS x (sous_dossierid, categ_num, versement1, versement2, versement3, versement4, versement5)
    SELECT p_idsousdossier, categ_num, v[1], v[2], v[3], v[4], v[5]
    FROM (SELECT c.categ_num, ARRAY(SELECT CASE WHEN c.s IS NULL OR i > c.n THEN 0 WHEN i < c.n THEN round(c.s / c.n, 2)
                                                ELSE c.s - round(c.s / c.n, 2) * (c.n - 1) END
                                     FROM generate_series(1, 5) i ORDER BY i) AS v
          FROM (SELECT DISTINCT ON (categ_num) categ_num, categ_ecart_saisi_exercice AS s, least(coalesce(categ_nbr_versement_exercice, 0), 5) AS n
                FROM dbo.categorie_emploi
                WHERE sous_dossierid = p_idsousdossier AND categ_num IS NOT NULL
                  AND (p_nocategorieemploi IS NULL OR categ_num = p_nocategorieemploi)) c) t
    ON CONFLICT (sous_dossierid, categ_num) DO UPDATE
        SET versement1 = excluded.versement1, versement2 = excluded.versement2, versement3 = excluded.versement3,
            versement4 = excluded.versement4, versement5 = excluded.versement5;

    UPDATE dbo.categorie_emploi c
    SET categ_ecart_calc_exercice = CASE WHEN c.categ_ecart_saisi_exercice IS NOT NULL AND c.categ_nbr_versement_exercice > 0 THEN
            (SELECT sum(u.montant) FROM dbo.ecart_etalement x,
                    unnest(ARRAY[x.versement1, x.versement2, x.versement3, x.versement4, x.versement5]) WITH ORDINALITY AS u(montant, i)
             WHERE x.sous_dossierid = c.sous_dossierid AND x.categ_num = c.categ_num
               AND (v_premier IS NULL OR v_evenement IS NULL OR v_premier + (u.i - 1) * interval '1 year' > v_evenement)) END
    WHERE c.sous_dossierid = p_idsousdossier AND (p_nocategorieemploi IS NULL OR c.categ_num = p_nocategorieemploi);
END;
$$;

-- Copy of the category of that number of the maintenance sub-file into the destination sub-file, with its
-- evaluation; the five flags given replace the copied ones, the benefit group is the destination's group of the
-- same number. RETURN value: the new categ_empl_ID.
CREATE OR REPLACE FUNCTION dbo.v2_dupliquecategorie(p_sousdossieriddest int, p_numerocategorie int, p_sousdossieridmaintien int,
    p_categ_resp_semb boolean DEFAULT NULL, p_categ_meme_echelle boolean DEFAULT NULL, p_categ_progression boolean DEFAULT NULL,
    p_categ_taux_unique boolean DEFAULT NULL, p_categ_flex_av_semb boolean DEFAULT NULL, OUT return_value int)
LANGUAGE plpgsql AS $$
DECLARE
    v_source int;
BEGIN
    SELECT categ_empl_id INTO v_source FROM dbo.categorie_emploi
    WHERE sous_dossierid = p_sousdossieridmaintien AND categ_num = p_numerocategorie ORDER BY categ_empl_id LIMIT 1;

    INSERT INTO dbo.categorie_emploi
    SELECT (jsonb_populate_record(c, jsonb_build_object(
        'categ_empl_id', nextval(pg_get_serial_sequence('dbo.categorie_emploi', 'categ_empl_id')),
        'sous_dossierid', p_sousdossieriddest,
        'groupe_avantage_id', (SELECT d.groupe_avantage_id FROM dbo.groupe_avantage g JOIN dbo.groupe_avantage d
                               ON d.sous_dossierid = p_sousdossieriddest AND d.num_group_avantage = g.num_group_avantage
                               WHERE g.groupe_avantage_id = c.groupe_avantage_id ORDER BY d.groupe_avantage_id LIMIT 1),
        'categ_resp_semb', coalesce(p_categ_resp_semb, c.categ_resp_semb),
        'categ_meme_echelle', coalesce(p_categ_meme_echelle, c.categ_meme_echelle),
        'categ_progression', coalesce(p_categ_progression, c.categ_progression),
        'categ_taux_unique', coalesce(p_categ_taux_unique, c.categ_taux_unique),
        'categ_flex_av_semb', coalesce(p_categ_flex_av_semb, c.categ_flex_av_semb)))).*
    FROM dbo.categorie_emploi c WHERE c.categ_empl_id = v_source
    RETURNING categ_empl_id INTO return_value;

    INSERT INTO dbo.evaluation_justification (categ_emplo_id, criter_just_id, evaluation_just_texte, evaluation_just_valeur)
    SELECT return_value, criter_just_id, evaluation_just_texte, evaluation_just_valeur
    FROM dbo.evaluation_justification WHERE categ_emplo_id = v_source AND return_value IS NOT NULL;
END;
$$;

-- The dossier's row of the catalog (ProgicielLORVODOR.dbo.Dossiers, found by this database's name) and the
-- "Commun" texts of DomaineValeur, read through dblink; nothing when the catalog cannot be reached.
CREATE EXTENSION IF NOT EXISTS dblink SCHEMA public;

CREATE OR REPLACE FUNCTION dbo.calc_catalogue(OUT dossiersid int, OUT doss_nom_entreprise varchar, OUT doss_nom_groupe varchar, OUT textes jsonb)
LANGUAGE plpgsql STABLE AS $$
DECLARE
    v_cnx text := format('host=%s port=%s dbname=progiciellorvodor user=%s', coalesce(host(inet_server_addr()),
                         split_part(current_setting('unix_socket_directories'), ',', 1)), current_setting('port'), current_user);
BEGIN
    SELECT t.a, t.b, t.c INTO dossiersid, doss_nom_entreprise, doss_nom_groupe
    FROM public.dblink(v_cnx, format('SELECT dossiersid, doss_nom_entreprise, doss_nom_groupe FROM dbo.dossiers WHERE lower(doss_nom_bd) = lower(%L)',
                                     current_database())) AS t(a int, b varchar, c varchar);
    SELECT jsonb_object_agg(t.id, t.message) INTO textes
    FROM public.dblink(v_cnx, 'SELECT id, message FROM dbo.domainevaleur WHERE lower(domaine) = ''commun''') AS t(id varchar, message text);
EXCEPTION WHEN OTHERS THEN
    RETURN;
END;
$$;

-- Description of a sub-file type as MainWindowDataContext.GetDomaineValeurMessageCommun / TypeSousDossier.DescriptionSousDossier:
-- the text of the type, else the text of its letters with {0} = its number.
CREATE OR REPLACE FUNCTION dbo.calc_type_desc(p_textes jsonb, p_type varchar)
RETURNS varchar LANGUAGE sql IMMUTABLE AS $$
    SELECT coalesce(p_textes ->> p_type, replace(p_textes ->> upper(regexp_replace(p_type, '[0-9-]', '', 'g')), '{0}',
                                                 coalesce(substring(p_type FROM '[0-9-]+'), '')), p_type);
$$;

-- Chart of the global method: the categories (pay and points, split by predominance) and the male line at their points.
CREATE OR REPLACE VIEW rpt.v_estimationdesecartsgraphique AS
SELECT c.categ_empl_id AS "categ_empl_ID", c.categ_num, c.sous_dossierid AS "Sous_dossierID", c.categ_valeur_pontg,
       CASE WHEN c.categ_decis_predomin = 'M' THEN c.categ_valeur_pontg END AS "categ_valeur_pontgMasc",
       CASE WHEN c.categ_decis_predomin = 'F' THEN c.categ_valeur_pontg END AS "categ_valeur_pontgFem",
       dbo.calc_remun_globale(c) AS categ_taux_horaire,
       CASE WHEN c.categ_decis_predomin = 'M' THEN dbo.calc_remun_globale(c) END AS "categ_taux_horaireMasc",
       CASE WHEN c.categ_decis_predomin = 'F' THEN dbo.calc_remun_globale(c) END AS "categ_taux_horaireFem",
       c.categ_decis_predomin::varchar(1) AS categ_decis_predomin, coalesce(c.categ_valeur_pontg, 0) AS "courbeX",
       x.methd_globl_m AS "TauxPente", x.methd_globl_b AS "OrdonneOrigine",
       x.methd_globl_m * coalesce(c.categ_valeur_pontg, 0) + x.methd_globl_b AS "courbeY"
FROM dbo.categorie_emploi c
LEFT JOIN dbo.categ_reslt_calcl x ON x.sous_dossierid = c.sous_dossierid AND x.categ_empl_id = c.categ_empl_id;

CREATE OR REPLACE FUNCTION rpt.getv_estimationdesecartsgraphique(
    p_categ_empl_id int DEFAULT NULL, p_categ_num int DEFAULT NULL, p_sous_dossierid int DEFAULT NULL, p_categ_valeur_pontg int DEFAULT NULL,
    p_categ_valeur_pontgmasc int DEFAULT NULL, p_categ_valeur_pontgfem int DEFAULT NULL, p_categ_taux_horaire numeric DEFAULT NULL,
    p_categ_taux_horairemasc numeric DEFAULT NULL, p_categ_taux_horairefem numeric DEFAULT NULL, p_categ_decis_predomin varchar DEFAULT NULL,
    p_courbex int DEFAULT NULL, p_tauxpente float8 DEFAULT NULL, p_ordonneorigine float8 DEFAULT NULL, p_courbey float8 DEFAULT NULL)
RETURNS SETOF rpt.v_estimationdesecartsgraphique LANGUAGE sql STABLE AS $$
    SELECT * FROM rpt.v_estimationdesecartsgraphique v
    WHERE (p_categ_empl_id IS NULL OR v."categ_empl_ID" = p_categ_empl_id)
      AND (p_categ_num IS NULL OR v.categ_num = p_categ_num)
      AND (p_sous_dossierid IS NULL OR v."Sous_dossierID" = p_sous_dossierid)
      AND (p_categ_valeur_pontg IS NULL OR v.categ_valeur_pontg = p_categ_valeur_pontg)
      AND (p_categ_valeur_pontgmasc IS NULL OR v."categ_valeur_pontgMasc" = p_categ_valeur_pontgmasc)
      AND (p_categ_valeur_pontgfem IS NULL OR v."categ_valeur_pontgFem" = p_categ_valeur_pontgfem)
      AND (p_categ_taux_horaire IS NULL OR v.categ_taux_horaire = p_categ_taux_horaire)
      AND (p_categ_taux_horairemasc IS NULL OR v."categ_taux_horaireMasc" = p_categ_taux_horairemasc)
      AND (p_categ_taux_horairefem IS NULL OR v."categ_taux_horaireFem" = p_categ_taux_horairefem)
      AND (p_categ_decis_predomin IS NULL OR v.categ_decis_predomin = p_categ_decis_predomin)
      AND (p_courbex IS NULL OR v."courbeX" = p_courbex)
      AND (p_tauxpente IS NULL OR v."TauxPente" = p_tauxpente)
      AND (p_ordonneorigine IS NULL OR v."OrdonneOrigine" = p_ordonneorigine)
      AND (p_courbey IS NULL OR v."courbeY" = p_courbey)
    ORDER BY v."courbeX", v.categ_num;
$$;

-- Summary of the gap estimation: the dossier, the sub-file and the results of V_categ_Reslt.
CREATE OR REPLACE VIEW rpt.v_estimationdesecartssommaire AS
SELECT s.dossierid AS "DossiersID", d.doss_nom_entreprise, d.doss_nom_groupe, s.sdoss_date_delai_real, s.sdoss_date_effective,
       s.sdoss_type, dbo.calc_type_desc(d.textes, s.sdoss_type) AS sdoss_type_desc, s.sdoss_taille_entreprise,
       (CASE s.sdoss_taille_entreprise WHEN 1 THEN '10 à 49 personnes salariées' WHEN 2 THEN '50 à 99 personnes salariées'
            WHEN 3 THEN '100 personnes salariées et plus' END)::varchar AS sdoss_taille_entreprise_desc,
       r."Sous_dossierID", r."Sous_dossierID" AS "Expr1", r."categ_empl_ID", r.categ_num, r.categ_nom, r.categ_valeur_pontg,
       r.categ_choix_mod_ind, r.categ_taux_horaire, r."Renum_glob", r.methd_globl_taux_calcl, r."Ecart_methd_globl", r."Paire",
       r."Ecart_methd_inv_paire", r."M_ind_point", r."Ecart_methd_inv_valPoint", r."Regle_trois", r."Ecart_methd_inv_RegTrois",
       (CASE s.sdoss_methode_estimation WHEN 1 THEN 'Globale' WHEN 2 THEN 'Individuelle' END)::varchar(20) AS sdoss_methode_estimation_desc,
       s.sdoss_methode_estimation, x.methd_globl_m, x.methd_globl_b
FROM dbo.v_categ_reslt r
JOIN dbo.sous_dossier s ON s.sous_dossierid = r."Sous_dossierID"
LEFT JOIN dbo.categ_reslt_calcl x ON x.sous_dossierid = r."Sous_dossierID" AND x.categ_empl_id = r."categ_empl_ID"
LEFT JOIN LATERAL dbo.calc_catalogue() d ON true;

CREATE OR REPLACE FUNCTION rpt.getv_estimationdesecartssommaire(
    p_dossiersid int DEFAULT NULL, p_doss_nom_entreprise varchar DEFAULT NULL, p_doss_nom_groupe varchar DEFAULT NULL,
    p_sdoss_date_delai_real timestamp DEFAULT NULL, p_sdoss_date_effective timestamp DEFAULT NULL, p_sdoss_type varchar DEFAULT NULL,
    p_sdoss_type_desc varchar DEFAULT NULL, p_sdoss_taille_entreprise int DEFAULT NULL, p_sdoss_taille_entreprise_desc varchar DEFAULT NULL,
    p_sous_dossierid int DEFAULT NULL, p_expr1 int DEFAULT NULL, p_categ_empl_id int DEFAULT NULL, p_categ_num int DEFAULT NULL,
    p_categ_nom varchar DEFAULT NULL, p_categ_valeur_pontg int DEFAULT NULL, p_categ_choix_mod_ind int DEFAULT NULL,
    p_categ_taux_horaire numeric DEFAULT NULL, p_renum_glob numeric DEFAULT NULL, p_methd_globl_taux_calcl float8 DEFAULT NULL,
    p_ecart_methd_globl float8 DEFAULT NULL, p_paire float8 DEFAULT NULL, p_ecart_methd_inv_paire float8 DEFAULT NULL,
    p_m_ind_point float8 DEFAULT NULL, p_ecart_methd_inv_valpoint float8 DEFAULT NULL, p_regle_trois float8 DEFAULT NULL,
    p_ecart_methd_inv_regtrois float8 DEFAULT NULL, p_sdoss_methode_estimation_desc varchar DEFAULT NULL,
    p_sdoss_methode_estimation int DEFAULT NULL)
RETURNS SETOF rpt.v_estimationdesecartssommaire LANGUAGE sql STABLE AS $$
    SELECT * FROM rpt.v_estimationdesecartssommaire v
    WHERE (p_dossiersid IS NULL OR v."DossiersID" = p_dossiersid)
      AND (p_doss_nom_entreprise IS NULL OR v.doss_nom_entreprise = p_doss_nom_entreprise)
      AND (p_doss_nom_groupe IS NULL OR v.doss_nom_groupe = p_doss_nom_groupe)
      AND (p_sdoss_date_delai_real IS NULL OR v.sdoss_date_delai_real = p_sdoss_date_delai_real)
      AND (p_sdoss_date_effective IS NULL OR v.sdoss_date_effective = p_sdoss_date_effective)
      AND (p_sdoss_type IS NULL OR v.sdoss_type = p_sdoss_type)
      AND (p_sdoss_type_desc IS NULL OR v.sdoss_type_desc = p_sdoss_type_desc)
      AND (p_sdoss_taille_entreprise IS NULL OR v.sdoss_taille_entreprise = p_sdoss_taille_entreprise)
      AND (p_sdoss_taille_entreprise_desc IS NULL OR v.sdoss_taille_entreprise_desc = p_sdoss_taille_entreprise_desc)
      AND (p_sous_dossierid IS NULL OR v."Sous_dossierID" = p_sous_dossierid)
      AND (p_expr1 IS NULL OR v."Expr1" = p_expr1)
      AND (p_categ_empl_id IS NULL OR v."categ_empl_ID" = p_categ_empl_id)
      AND (p_categ_num IS NULL OR v.categ_num = p_categ_num)
      AND (p_categ_nom IS NULL OR v.categ_nom = p_categ_nom)
      AND (p_categ_valeur_pontg IS NULL OR v.categ_valeur_pontg = p_categ_valeur_pontg)
      AND (p_categ_choix_mod_ind IS NULL OR v.categ_choix_mod_ind = p_categ_choix_mod_ind)
      AND (p_categ_taux_horaire IS NULL OR v.categ_taux_horaire = p_categ_taux_horaire)
      AND (p_renum_glob IS NULL OR v."Renum_glob" = p_renum_glob)
      AND (p_methd_globl_taux_calcl IS NULL OR v.methd_globl_taux_calcl = p_methd_globl_taux_calcl)
      AND (p_ecart_methd_globl IS NULL OR v."Ecart_methd_globl" = p_ecart_methd_globl)
      AND (p_paire IS NULL OR v."Paire" = p_paire)
      AND (p_ecart_methd_inv_paire IS NULL OR v."Ecart_methd_inv_paire" = p_ecart_methd_inv_paire)
      AND (p_m_ind_point IS NULL OR v."M_ind_point" = p_m_ind_point)
      AND (p_ecart_methd_inv_valpoint IS NULL OR v."Ecart_methd_inv_valPoint" = p_ecart_methd_inv_valpoint)
      AND (p_regle_trois IS NULL OR v."Regle_trois" = p_regle_trois)
      AND (p_ecart_methd_inv_regtrois IS NULL OR v."Ecart_methd_inv_RegTrois" = p_ecart_methd_inv_regtrois)
      AND (p_sdoss_methode_estimation_desc IS NULL OR v.sdoss_methode_estimation_desc = p_sdoss_methode_estimation_desc)
      AND (p_sdoss_methode_estimation IS NULL OR v.sdoss_methode_estimation = p_sdoss_methode_estimation)
    ORDER BY v.categ_num;
$$;

-- Detailed global pay: one row per category and pay item (its group's items of grp_avntg_ss_t_avntg, then its own
-- items of Categorie_Emploi_Avantage), a category without item once; every column as text (the DataSet reads text).
-- ValeurRemunFlexible / ValeurValPecun: the item in $/h for the category; Pourcentage: a flexible pay or pecuniary
-- benefit given as a percentage of the hourly rate (paid hours not worked are not counted there).
CREATE OR REPLACE VIEW dbo.v_remunerationglobaledetaillee AS
SELECT c.categ_empl_id::text AS "categ_empl_ID", c.sous_dossierid::text AS "Sous_dossierID", d.doss_nom_groupe::text,
       d.doss_nom_entreprise::text, dbo.calc_type_desc(d.textes, s.sdoss_type)::text AS sdoss_type_desc,
       s.sdoss_date_delai_real::text, s.sdoss_date_effective::text, c.categ_num::text, c.categ_nom::text, c.categ_taux_horaire::text,
       c.categ_remun_flexible::text, c.categ_avantage_pecun::text, c.categ_ecart_autorise::text,
       dbo.calc_remun_globale(c)::text AS categ_remun_globale, g.nom_group_avantage::text, c.categ_just_ecart_autorise::text,
       i.descr AS "Descrip", i.afich::text AS "Valeur", i.td::text AS "TypeDonnee",
       CASE WHEN i.ta = 3 THEN round(i.part, 2)::text END AS "ValeurRemunFlexible",
       CASE WHEN i.ta <> 3 THEN round(i.part, 2)::text END AS "ValeurValPecun",
       CASE WHEN i.ta <> 2 AND i.td IN (1, 3) THEN i.v::text END AS "Pourcentage",
       i.st::text AS "Sous_type_avntg_id", i.justification AS "Justification"
FROM dbo.categorie_emploi c
JOIN dbo.sous_dossier s ON s.sous_dossierid = c.sous_dossierid
LEFT JOIN dbo.groupe_avantage g ON g.groupe_avantage_id = c.groupe_avantage_id
LEFT JOIN LATERAL dbo.calc_catalogue() d ON true
LEFT JOIN LATERAL (
    SELECT a.sous_type_avntg_id AS st, t.type_avantage_id AS ta, a.grp_avntg_ss_t_avntg_typedonnee AS td,
           a.grp_avntg_ss_t_avntg_valeur AS v, a.grp_avntg_ss_t_avntg_valeur_afich AS afich,
           coalesce(a.grp_avntg_ss_t_avntg_desc, t.sous_type_avntg_desc) AS descr, a.grp_avntg_ss_t_avntg_justification AS justification,
           CASE a.grp_avntg_ss_t_avntg_typedonnee WHEN 2 THEN a.grp_avntg_ss_t_avntg_valeur
                WHEN 3 THEN c.categ_taux_horaire * a.grp_avntg_ss_t_avntg_valeur / 100 + a.grp_avntg_ss_t_avntg_valeur_afich
                ELSE c.categ_taux_horaire * a.grp_avntg_ss_t_avntg_valeur / 100 END AS part, 1 AS ordre
    FROM dbo.grp_avntg_ss_t_avntg a JOIN dbo.sous_type_avantage t ON t.sous_type_avntg_id = a.sous_type_avntg_id
    WHERE a.groupe_avantage_id = c.groupe_avantage_id
    UNION ALL
    SELECT a.sous_type_avntg_id, t.type_avantage_id, a.categorie_emploi_avantagetypedonnee, a.categorie_emploi_avantagevaleur,
           a.categorie_emploi_avantagevaleur, coalesce(a.categorie_emploi_avantagedesc, t.sous_type_avntg_desc),
           a.categorie_emploi_avantagejustification,
           CASE WHEN a.categorie_emploi_avantagetypedonnee = 2 THEN a.categorie_emploi_avantagevaleur
                ELSE c.categ_taux_horaire * a.categorie_emploi_avantagevaleur / 100 END, 2
    FROM dbo.categorie_emploi_avantage a JOIN dbo.sous_type_avantage t ON t.sous_type_avntg_id = a.sous_type_avntg_id
    WHERE a.categ_empl_id = c.categ_empl_id AND a.categorie_emploi_avantagevaleur IS NOT NULL
    ORDER BY ordre, st) i ON true;

CREATE OR REPLACE FUNCTION dbo.getv_remunerationglobaledetaillee()
RETURNS SETOF dbo.v_remunerationglobaledetaillee LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.v_remunerationglobaledetaillee;
$$;

-- Count of the sub-file's pay items given as a percentage (Pourcentage not null).
CREATE OR REPLACE FUNCTION dbo.getnbv_remunerationglobaledetaillee_pct(p_sous_dossierid int)
RETURNS int LANGUAGE sql STABLE AS $$
    SELECT count(*)::int FROM dbo.v_remunerationglobaledetaillee
    WHERE "Sous_dossierID" = p_sous_dossierid::text AND "Pourcentage" IS NOT NULL;
$$;
