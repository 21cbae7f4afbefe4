-- Dossier database: the procedures of the steps (CRUD of the step tables, numbering, categories, events, lump sums, step checks).
SET search_path = dbo, public;

-- Emplois (jobs)
CREATE OR REPLACE FUNCTION dbo.addemplois(p_sous_dossierid int DEFAULT NULL, p_categ_empl_id int DEFAULT NULL, p_empl_titre text DEFAULT NULL, p_empl_titulaire text DEFAULT NULL, p_empl_sexe text DEFAULT NULL, p_empl_taux_horaire numeric DEFAULT NULL, p_empl_justification text DEFAULT NULL, p_empl_num int DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.emplois (sous_dossierid, categ_empl_id, empl_titre, empl_titulaire, empl_sexe, empl_taux_horaire, empl_justification, empl_num) VALUES (p_sous_dossierid, p_categ_empl_id, p_empl_titre, p_empl_titulaire, p_empl_sexe, p_empl_taux_horaire, p_empl_justification, p_empl_num) RETURNING empl_id $$;
CREATE OR REPLACE FUNCTION dbo.getemplois(p_empl_id int DEFAULT NULL, p_sous_dossierid int DEFAULT NULL, p_categ_empl_id int DEFAULT NULL, p_empl_titre text DEFAULT NULL, p_empl_titulaire text DEFAULT NULL, p_empl_sexe text DEFAULT NULL, p_empl_taux_horaire numeric DEFAULT NULL, p_empl_justification text DEFAULT NULL, p_empl_num int DEFAULT NULL)
RETURNS SETOF dbo.emplois LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.emplois
    WHERE (p_empl_id IS NULL OR empl_id = p_empl_id)
      AND (p_sous_dossierid IS NULL OR sous_dossierid = p_sous_dossierid)
      AND (p_categ_empl_id IS NULL OR categ_empl_id = p_categ_empl_id)
      AND (p_empl_titre IS NULL OR empl_titre = p_empl_titre)
      AND (p_empl_titulaire IS NULL OR empl_titulaire = p_empl_titulaire)
      AND (p_empl_sexe IS NULL OR empl_sexe = p_empl_sexe)
      AND (p_empl_taux_horaire IS NULL OR empl_taux_horaire = p_empl_taux_horaire)
      AND (p_empl_justification IS NULL OR empl_justification = p_empl_justification)
      AND (p_empl_num IS NULL OR empl_num = p_empl_num)
    ORDER BY empl_num, empl_id $$;
CREATE OR REPLACE FUNCTION dbo.updateemplois(p_empl_id int DEFAULT NULL, p_sous_dossierid int DEFAULT NULL, p_categ_empl_id int DEFAULT NULL, p_empl_titre text DEFAULT NULL, p_empl_titulaire text DEFAULT NULL, p_empl_sexe text DEFAULT NULL, p_empl_taux_horaire numeric DEFAULT NULL, p_empl_justification text DEFAULT NULL, p_empl_num int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.emplois SET sous_dossierid = p_sous_dossierid, categ_empl_id = p_categ_empl_id, empl_titre = p_empl_titre, empl_titulaire = p_empl_titulaire, empl_sexe = p_empl_sexe, empl_taux_horaire = p_empl_taux_horaire, empl_justification = p_empl_justification, empl_num = p_empl_num WHERE empl_id = p_empl_id $$;
CREATE OR REPLACE FUNCTION dbo.deleteemplois(p_empl_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.emplois WHERE empl_id = p_empl_id $$;

-- Categorie_Emploi (job categories); the model inserts through AjouterCategorie_Emploi and deletes through SupprimerCategorie_Emploi (below)
CREATE OR REPLACE FUNCTION dbo.addcategorie_emploi(p_sous_dossierid int DEFAULT NULL, p_categ_num int DEFAULT NULL, p_categ_nom text DEFAULT NULL, p_categ_taux_horaire numeric DEFAULT NULL, p_categ_ecart_calc_dollar numeric DEFAULT NULL, p_categ_ecart_calc_pourcen numeric DEFAULT NULL, p_categ_nbr_versement int DEFAULT NULL, p_categ_choix_mod_ind int DEFAULT NULL, p_categ_resp_semb boolean DEFAULT NULL, p_categ_taux_unique boolean DEFAULT NULL, p_categ_meme_echelle boolean DEFAULT NULL, p_categ_progression boolean DEFAULT NULL, p_categ_flex_av_semb boolean DEFAULT NULL, p_categ_justification text DEFAULT NULL, p_categ_nbr_femme int DEFAULT NULL, p_categ_nbr_homme int DEFAULT NULL, p_categ_stereotype text DEFAULT NULL, p_categ_historique text DEFAULT NULL, p_categ_pourcen_effectif text DEFAULT NULL, p_categ_decis_predomin text DEFAULT NULL, p_categ_just_decis_predomin text DEFAULT NULL, p_categ_valeur_pontg int DEFAULT NULL, p_groupe_avantage_id int DEFAULT NULL, p_categ_remun_flexible numeric DEFAULT NULL, p_categ_avantage_pecun numeric DEFAULT NULL, p_categ_ecart_autorise numeric DEFAULT NULL, p_categ_just_ecart_autorise text DEFAULT NULL, p_categ_ecart_calc_exercice numeric DEFAULT NULL, p_categ_nbr_versement_exercice int DEFAULT NULL, p_categ_ecart_saisi_exercice numeric DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.categorie_emploi (sous_dossierid, categ_num, categ_nom, categ_taux_horaire, categ_ecart_calc_dollar, categ_ecart_calc_pourcen, categ_nbr_versement, categ_choix_mod_ind, categ_resp_semb, categ_taux_unique, categ_meme_echelle, categ_progression, categ_flex_av_semb, categ_justification, categ_nbr_femme, categ_nbr_homme, categ_stereotype, categ_historique, categ_pourcen_effectif, categ_decis_predomin, categ_just_decis_predomin, categ_valeur_pontg, groupe_avantage_id, categ_remun_flexible, categ_avantage_pecun, categ_ecart_autorise, categ_just_ecart_autorise, categ_ecart_calc_exercice, categ_nbr_versement_exercice, categ_ecart_saisi_exercice) VALUES (p_sous_dossierid, p_categ_num, p_categ_nom, p_categ_taux_horaire, p_categ_ecart_calc_dollar, p_categ_ecart_calc_pourcen, p_categ_nbr_versement, p_categ_choix_mod_ind, p_categ_resp_semb, p_categ_taux_unique, p_categ_meme_echelle, p_categ_progression, p_categ_flex_av_semb, p_categ_justification, p_categ_nbr_femme, p_categ_nbr_homme, p_categ_stereotype, p_categ_historique, p_categ_pourcen_effectif, p_categ_decis_predomin, p_categ_just_decis_predomin, p_categ_valeur_pontg, p_groupe_avantage_id, p_categ_remun_flexible, p_categ_avantage_pecun, p_categ_ecart_autorise, p_categ_just_ecart_autorise, p_categ_ecart_calc_exercice, p_categ_nbr_versement_exercice, p_categ_ecart_saisi_exercice) RETURNING categ_empl_id $$;
CREATE OR REPLACE FUNCTION dbo.getcategorie_emploi(p_categ_empl_id int DEFAULT NULL, p_sous_dossierid int DEFAULT NULL, p_categ_num int DEFAULT NULL, p_categ_nom text DEFAULT NULL, p_categ_taux_horaire numeric DEFAULT NULL, p_categ_ecart_calc_dollar numeric DEFAULT NULL, p_categ_ecart_calc_pourcen numeric DEFAULT NULL, p_categ_nbr_versement int DEFAULT NULL, p_categ_choix_mod_ind int DEFAULT NULL, p_categ_resp_semb boolean DEFAULT NULL, p_categ_taux_unique boolean DEFAULT NULL, p_categ_meme_echelle boolean DEFAULT NULL, p_categ_progression boolean DEFAULT NULL, p_categ_flex_av_semb boolean DEFAULT NULL, p_categ_justification text DEFAULT NULL, p_categ_nbr_femme int DEFAULT NULL, p_categ_nbr_homme int DEFAULT NULL, p_categ_stereotype text DEFAULT NULL, p_categ_historique text DEFAULT NULL, p_categ_pourcen_effectif text DEFAULT NULL, p_categ_decis_predomin text DEFAULT NULL, p_categ_just_decis_predomin text DEFAULT NULL, p_categ_valeur_pontg int DEFAULT NULL, p_groupe_avantage_id int DEFAULT NULL, p_categ_remun_flexible numeric DEFAULT NULL, p_categ_avantage_pecun numeric DEFAULT NULL, p_categ_ecart_autorise numeric DEFAULT NULL, p_categ_just_ecart_autorise text DEFAULT NULL, p_categ_ecart_calc_exercice numeric DEFAULT NULL, p_categ_nbr_versement_exercice int DEFAULT NULL, p_categ_ecart_saisi_exercice numeric DEFAULT NULL)
RETURNS SETOF dbo.categorie_emploi LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.categorie_emploi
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
      AND (p_categ_just_ecart_autorise IS NULL OR categ_just_ecart_autorise = p_categ_just_ecart_autorise)
      AND (p_categ_ecart_calc_exercice IS NULL OR categ_ecart_calc_exercice = p_categ_ecart_calc_exercice)
      AND (p_categ_nbr_versement_exercice IS NULL OR categ_nbr_versement_exercice = p_categ_nbr_versement_exercice)
      AND (p_categ_ecart_saisi_exercice IS NULL OR categ_ecart_saisi_exercice = p_categ_ecart_saisi_exercice)
    ORDER BY categ_num, categ_empl_id $$;
CREATE OR REPLACE FUNCTION dbo.updatecategorie_emploi(p_categ_empl_id int DEFAULT NULL, p_sous_dossierid int DEFAULT NULL, p_categ_num int DEFAULT NULL, p_categ_nom text DEFAULT NULL, p_categ_taux_horaire numeric DEFAULT NULL, p_categ_ecart_calc_dollar numeric DEFAULT NULL, p_categ_ecart_calc_pourcen numeric DEFAULT NULL, p_categ_nbr_versement int DEFAULT NULL, p_categ_choix_mod_ind int DEFAULT NULL, p_categ_resp_semb boolean DEFAULT NULL, p_categ_taux_unique boolean DEFAULT NULL, p_categ_meme_echelle boolean DEFAULT NULL, p_categ_progression boolean DEFAULT NULL, p_categ_flex_av_semb boolean DEFAULT NULL, p_categ_justification text DEFAULT NULL, p_categ_nbr_femme int DEFAULT NULL, p_categ_nbr_homme int DEFAULT NULL, p_categ_stereotype text DEFAULT NULL, p_categ_historique text DEFAULT NULL, p_categ_pourcen_effectif text DEFAULT NULL, p_categ_decis_predomin text DEFAULT NULL, p_categ_just_decis_predomin text DEFAULT NULL, p_categ_valeur_pontg int DEFAULT NULL, p_groupe_avantage_id int DEFAULT NULL, p_categ_remun_flexible numeric DEFAULT NULL, p_categ_avantage_pecun numeric DEFAULT NULL, p_categ_ecart_autorise numeric DEFAULT NULL, p_categ_just_ecart_autorise text DEFAULT NULL, p_categ_ecart_calc_exercice numeric DEFAULT NULL, p_categ_nbr_versement_exercice int DEFAULT NULL, p_categ_ecart_saisi_exercice numeric DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.categorie_emploi SET sous_dossierid = p_sous_dossierid, categ_num = p_categ_num, categ_nom = p_categ_nom, categ_taux_horaire = p_categ_taux_horaire, categ_ecart_calc_dollar = p_categ_ecart_calc_dollar, categ_ecart_calc_pourcen = p_categ_ecart_calc_pourcen, categ_nbr_versement = p_categ_nbr_versement, categ_choix_mod_ind = p_categ_choix_mod_ind, categ_resp_semb = p_categ_resp_semb, categ_taux_unique = p_categ_taux_unique, categ_meme_echelle = p_categ_meme_echelle, categ_progression = p_categ_progression, categ_flex_av_semb = p_categ_flex_av_semb, categ_justification = p_categ_justification, categ_nbr_femme = p_categ_nbr_femme, categ_nbr_homme = p_categ_nbr_homme, categ_stereotype = p_categ_stereotype, categ_historique = p_categ_historique, categ_pourcen_effectif = p_categ_pourcen_effectif, categ_decis_predomin = p_categ_decis_predomin, categ_just_decis_predomin = p_categ_just_decis_predomin, categ_valeur_pontg = p_categ_valeur_pontg, groupe_avantage_id = p_groupe_avantage_id, categ_remun_flexible = p_categ_remun_flexible, categ_avantage_pecun = p_categ_avantage_pecun, categ_ecart_autorise = p_categ_ecart_autorise, categ_just_ecart_autorise = p_categ_just_ecart_autorise, categ_ecart_calc_exercice = p_categ_ecart_calc_exercice, categ_nbr_versement_exercice = p_categ_nbr_versement_exercice, categ_ecart_saisi_exercice = p_categ_ecart_saisi_exercice WHERE categ_empl_id = p_categ_empl_id $$;
CREATE OR REPLACE FUNCTION dbo.deletecategorie_emploi(p_categ_empl_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.categorie_emploi WHERE categ_empl_id = p_categ_empl_id $$;
CREATE OR REPLACE FUNCTION dbo.ajoutercategorie_emploi(p_sous_dossierid int DEFAULT NULL, p_categ_num int DEFAULT NULL, p_categ_nom text DEFAULT NULL, p_categ_taux_horaire numeric DEFAULT NULL, p_categ_ecart_calc_dollar numeric DEFAULT NULL, p_categ_ecart_calc_pourcen numeric DEFAULT NULL, p_categ_nbr_versement int DEFAULT NULL, p_categ_choix_mod_ind int DEFAULT NULL, p_categ_resp_semb boolean DEFAULT NULL, p_categ_taux_unique boolean DEFAULT NULL, p_categ_meme_echelle boolean DEFAULT NULL, p_categ_progression boolean DEFAULT NULL, p_categ_flex_av_semb boolean DEFAULT NULL, p_categ_justification text DEFAULT NULL, p_categ_nbr_femme int DEFAULT NULL, p_categ_nbr_homme int DEFAULT NULL, p_categ_stereotype text DEFAULT NULL, p_categ_historique text DEFAULT NULL, p_categ_pourcen_effectif text DEFAULT NULL, p_categ_decis_predomin text DEFAULT NULL, p_categ_just_decis_predomin text DEFAULT NULL, p_categ_valeur_pontg int DEFAULT NULL, p_groupe_avantage_id int DEFAULT NULL, p_categ_remun_flexible numeric DEFAULT NULL, p_categ_avantage_pecun numeric DEFAULT NULL, p_categ_ecart_autorise numeric DEFAULT NULL, p_categ_just_ecart_autorise text DEFAULT NULL, p_categ_ecart_calc_exercice numeric DEFAULT NULL, p_categ_nbr_versement_exercice int DEFAULT NULL, p_categ_ecart_saisi_exercice numeric DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.categorie_emploi (sous_dossierid, categ_num, categ_nom, categ_taux_horaire, categ_ecart_calc_dollar, categ_ecart_calc_pourcen, categ_nbr_versement, categ_choix_mod_ind, categ_resp_semb, categ_taux_unique, categ_meme_echelle, categ_progression, categ_flex_av_semb, categ_justification, categ_nbr_femme, categ_nbr_homme, categ_stereotype, categ_historique, categ_pourcen_effectif, categ_decis_predomin, categ_just_decis_predomin, categ_valeur_pontg, groupe_avantage_id, categ_remun_flexible, categ_avantage_pecun, categ_ecart_autorise, categ_just_ecart_autorise, categ_ecart_calc_exercice, categ_nbr_versement_exercice, categ_ecart_saisi_exercice) VALUES (p_sous_dossierid, p_categ_num, p_categ_nom, p_categ_taux_horaire, p_categ_ecart_calc_dollar, p_categ_ecart_calc_pourcen, p_categ_nbr_versement, p_categ_choix_mod_ind, p_categ_resp_semb, p_categ_taux_unique, p_categ_meme_echelle, p_categ_progression, p_categ_flex_av_semb, p_categ_justification, p_categ_nbr_femme, p_categ_nbr_homme, p_categ_stereotype, p_categ_historique, p_categ_pourcen_effectif, p_categ_decis_predomin, p_categ_just_decis_predomin, p_categ_valeur_pontg, p_groupe_avantage_id, p_categ_remun_flexible, p_categ_avantage_pecun, p_categ_ecart_autorise, p_categ_just_ecart_autorise, p_categ_ecart_calc_exercice, p_categ_nbr_versement_exercice, p_categ_ecart_saisi_exercice) RETURNING categ_empl_id $$;

-- Comite (committee members)
CREATE OR REPLACE FUNCTION dbo.addcomite(p_sous_dossierid int DEFAULT NULL, p_comitenommembre text DEFAULT NULL, p_comiterepresentant text DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.comite (sous_dossierid, comitenommembre, comiterepresentant) VALUES (p_sous_dossierid, p_comitenommembre, p_comiterepresentant) RETURNING comiteid $$;
CREATE OR REPLACE FUNCTION dbo.getcomite(p_comiteid int DEFAULT NULL, p_sous_dossierid int DEFAULT NULL, p_comitenommembre text DEFAULT NULL, p_comiterepresentant text DEFAULT NULL)
RETURNS SETOF dbo.comite LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.comite
    WHERE (p_comiteid IS NULL OR comiteid = p_comiteid)
      AND (p_sous_dossierid IS NULL OR sous_dossierid = p_sous_dossierid)
      AND (p_comitenommembre IS NULL OR comitenommembre = p_comitenommembre)
      AND (p_comiterepresentant IS NULL OR comiterepresentant = p_comiterepresentant)
    ORDER BY comiteid $$;
CREATE OR REPLACE FUNCTION dbo.updatecomite(p_comiteid int DEFAULT NULL, p_sous_dossierid int DEFAULT NULL, p_comitenommembre text DEFAULT NULL, p_comiterepresentant text DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.comite SET sous_dossierid = p_sous_dossierid, comitenommembre = p_comitenommembre, comiterepresentant = p_comiterepresentant WHERE comiteid = p_comiteid $$;
CREATE OR REPLACE FUNCTION dbo.deletecomite(p_comiteid int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.comite WHERE comiteid = p_comiteid $$;

-- Critere_Justification (the evaluation sub-factors, reference rows)
CREATE OR REPLACE FUNCTION dbo.addcritere_justification(p_criter_just_id int DEFAULT NULL, p_criter_titre_facteur text DEFAULT NULL, p_criter_titre_sous_facteur text DEFAULT NULL, p_criter_sous_facteur_niveau int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    INSERT INTO dbo.critere_justification (criter_just_id, criter_titre_facteur, criter_titre_sous_facteur, criter_sous_facteur_niveau) VALUES (p_criter_just_id, p_criter_titre_facteur, p_criter_titre_sous_facteur, p_criter_sous_facteur_niveau) $$;
CREATE OR REPLACE FUNCTION dbo.getcritere_justification(p_criter_just_id int DEFAULT NULL, p_criter_titre_facteur text DEFAULT NULL, p_criter_titre_sous_facteur text DEFAULT NULL, p_criter_sous_facteur_niveau int DEFAULT NULL)
RETURNS SETOF dbo.critere_justification LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.critere_justification
    WHERE (p_criter_just_id IS NULL OR criter_just_id = p_criter_just_id)
      AND (p_criter_titre_facteur IS NULL OR criter_titre_facteur = p_criter_titre_facteur)
      AND (p_criter_titre_sous_facteur IS NULL OR criter_titre_sous_facteur = p_criter_titre_sous_facteur)
      AND (p_criter_sous_facteur_niveau IS NULL OR criter_sous_facteur_niveau = p_criter_sous_facteur_niveau)
    ORDER BY criter_just_id $$;
CREATE OR REPLACE FUNCTION dbo.updatecritere_justification(p_criter_just_id int DEFAULT NULL, p_criter_titre_facteur text DEFAULT NULL, p_criter_titre_sous_facteur text DEFAULT NULL, p_criter_sous_facteur_niveau int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.critere_justification SET criter_titre_facteur = p_criter_titre_facteur, criter_titre_sous_facteur = p_criter_titre_sous_facteur, criter_sous_facteur_niveau = p_criter_sous_facteur_niveau WHERE criter_just_id = p_criter_just_id $$;
CREATE OR REPLACE FUNCTION dbo.deletecritere_justification(p_criter_just_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.critere_justification WHERE criter_just_id = p_criter_just_id $$;

-- Evaluation_Justification (level chosen for each category and sub-factor)
CREATE OR REPLACE FUNCTION dbo.addevaluation_justification(p_categ_emplo_id int DEFAULT NULL, p_criter_just_id int DEFAULT NULL, p_evaluation_just_texte text DEFAULT NULL, p_evaluation_just_valeur int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    INSERT INTO dbo.evaluation_justification (categ_emplo_id, criter_just_id, evaluation_just_texte, evaluation_just_valeur) VALUES (p_categ_emplo_id, p_criter_just_id, p_evaluation_just_texte, p_evaluation_just_valeur) $$;
CREATE OR REPLACE FUNCTION dbo.getevaluation_justification(p_categ_emplo_id int DEFAULT NULL, p_criter_just_id int DEFAULT NULL, p_evaluation_just_texte text DEFAULT NULL, p_evaluation_just_valeur int DEFAULT NULL)
RETURNS SETOF dbo.evaluation_justification LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.evaluation_justification
    WHERE (p_categ_emplo_id IS NULL OR categ_emplo_id = p_categ_emplo_id)
      AND (p_criter_just_id IS NULL OR criter_just_id = p_criter_just_id)
      AND (p_evaluation_just_texte IS NULL OR evaluation_just_texte = p_evaluation_just_texte)
      AND (p_evaluation_just_valeur IS NULL OR evaluation_just_valeur = p_evaluation_just_valeur)
    ORDER BY categ_emplo_id, criter_just_id $$;
CREATE OR REPLACE FUNCTION dbo.updateevaluation_justification(p_categ_emplo_id int DEFAULT NULL, p_criter_just_id int DEFAULT NULL, p_evaluation_just_texte text DEFAULT NULL, p_evaluation_just_valeur int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.evaluation_justification SET evaluation_just_texte = p_evaluation_just_texte, evaluation_just_valeur = p_evaluation_just_valeur WHERE categ_emplo_id = p_categ_emplo_id AND criter_just_id = p_criter_just_id $$;
CREATE OR REPLACE FUNCTION dbo.deleteevaluation_justification(p_categ_emplo_id int DEFAULT NULL, p_criter_just_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.evaluation_justification WHERE categ_emplo_id = p_categ_emplo_id AND criter_just_id = p_criter_just_id $$;

-- Ponderation_Justification (weight of each sub-factor in a sub-file)
CREATE OR REPLACE FUNCTION dbo.addponderation_justification(p_criter_just_id int DEFAULT NULL, p_sous_dossier_id int DEFAULT NULL, p_ponderation_just_texte text DEFAULT NULL, p_ponderation_valeur int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    INSERT INTO dbo.ponderation_justification (criter_just_id, sous_dossier_id, ponderation_just_texte, ponderation_valeur) VALUES (p_criter_just_id, p_sous_dossier_id, p_ponderation_just_texte, p_ponderation_valeur) $$;
CREATE OR REPLACE FUNCTION dbo.getponderation_justification(p_criter_just_id int DEFAULT NULL, p_sous_dossier_id int DEFAULT NULL, p_ponderation_just_texte text DEFAULT NULL, p_ponderation_valeur int DEFAULT NULL)
RETURNS SETOF dbo.ponderation_justification LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.ponderation_justification
    WHERE (p_criter_just_id IS NULL OR criter_just_id = p_criter_just_id)
      AND (p_sous_dossier_id IS NULL OR sous_dossier_id = p_sous_dossier_id)
      AND (p_ponderation_just_texte IS NULL OR ponderation_just_texte = p_ponderation_just_texte)
      AND (p_ponderation_valeur IS NULL OR ponderation_valeur = p_ponderation_valeur)
    ORDER BY sous_dossier_id, criter_just_id $$;
CREATE OR REPLACE FUNCTION dbo.updateponderation_justification(p_criter_just_id int DEFAULT NULL, p_sous_dossier_id int DEFAULT NULL, p_ponderation_just_texte text DEFAULT NULL, p_ponderation_valeur int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.ponderation_justification SET ponderation_just_texte = p_ponderation_just_texte, ponderation_valeur = p_ponderation_valeur WHERE criter_just_id = p_criter_just_id AND sous_dossier_id = p_sous_dossier_id $$;
CREATE OR REPLACE FUNCTION dbo.deleteponderation_justification(p_criter_just_id int DEFAULT NULL, p_sous_dossier_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.ponderation_justification WHERE criter_just_id = p_criter_just_id AND sous_dossier_id = p_sous_dossier_id $$;

-- Type_avantage, Sous_type_avantage (benefit types, reference rows)
CREATE OR REPLACE FUNCTION dbo.addtype_avantage(p_type_avantage_id int DEFAULT NULL, p_type_avantage_desc text DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    INSERT INTO dbo.type_avantage (type_avantage_id, type_avantage_desc) VALUES (p_type_avantage_id, p_type_avantage_desc) $$;
CREATE OR REPLACE FUNCTION dbo.gettype_avantage(p_type_avantage_id int DEFAULT NULL, p_type_avantage_desc text DEFAULT NULL)
RETURNS SETOF dbo.type_avantage LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.type_avantage
    WHERE (p_type_avantage_id IS NULL OR type_avantage_id = p_type_avantage_id)
      AND (p_type_avantage_desc IS NULL OR type_avantage_desc = p_type_avantage_desc)
    ORDER BY type_avantage_id $$;
CREATE OR REPLACE FUNCTION dbo.updatetype_avantage(p_type_avantage_id int DEFAULT NULL, p_type_avantage_desc text DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.type_avantage SET type_avantage_desc = p_type_avantage_desc WHERE type_avantage_id = p_type_avantage_id $$;
CREATE OR REPLACE FUNCTION dbo.deletetype_avantage(p_type_avantage_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.type_avantage WHERE type_avantage_id = p_type_avantage_id $$;
CREATE OR REPLACE FUNCTION dbo.addsous_type_avantage(p_sous_type_avntg_id int DEFAULT NULL, p_type_avantage_id int DEFAULT NULL, p_sous_type_avntg_desc text DEFAULT NULL, p_type_avntg_type_donne int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    INSERT INTO dbo.sous_type_avantage (sous_type_avntg_id, type_avantage_id, sous_type_avntg_desc, type_avntg_type_donne) VALUES (p_sous_type_avntg_id, p_type_avantage_id, p_sous_type_avntg_desc, p_type_avntg_type_donne) $$;
CREATE OR REPLACE FUNCTION dbo.getsous_type_avantage(p_sous_type_avntg_id int DEFAULT NULL, p_type_avantage_id int DEFAULT NULL, p_sous_type_avntg_desc text DEFAULT NULL, p_type_avntg_type_donne int DEFAULT NULL)
RETURNS SETOF dbo.sous_type_avantage LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.sous_type_avantage
    WHERE (p_sous_type_avntg_id IS NULL OR sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_type_avantage_id IS NULL OR type_avantage_id = p_type_avantage_id)
      AND (p_sous_type_avntg_desc IS NULL OR sous_type_avntg_desc = p_sous_type_avntg_desc)
      AND (p_type_avntg_type_donne IS NULL OR type_avntg_type_donne = p_type_avntg_type_donne)
    ORDER BY sous_type_avntg_id $$;
CREATE OR REPLACE FUNCTION dbo.updatesous_type_avantage(p_sous_type_avntg_id int DEFAULT NULL, p_type_avantage_id int DEFAULT NULL, p_sous_type_avntg_desc text DEFAULT NULL, p_type_avntg_type_donne int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.sous_type_avantage SET type_avantage_id = p_type_avantage_id, sous_type_avntg_desc = p_sous_type_avntg_desc, type_avntg_type_donne = p_type_avntg_type_donne WHERE sous_type_avntg_id = p_sous_type_avntg_id $$;
CREATE OR REPLACE FUNCTION dbo.deletesous_type_avantage(p_sous_type_avntg_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.sous_type_avantage WHERE sous_type_avntg_id = p_sous_type_avntg_id $$;

-- Groupe_avantage (benefit group of a sub-file); the model recomputes the group with calc_remun_glob after each write
CREATE OR REPLACE FUNCTION dbo.addgroupe_avantage(p_num_group_avantage int DEFAULT NULL, p_nom_group_avantage text DEFAULT NULL, p_sous_dossierid int DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.groupe_avantage (num_group_avantage, nom_group_avantage, sous_dossierid) VALUES (p_num_group_avantage, p_nom_group_avantage, p_sous_dossierid) RETURNING groupe_avantage_id $$;
CREATE OR REPLACE FUNCTION dbo.getgroupe_avantage(p_groupe_avantage_id int DEFAULT NULL, p_num_group_avantage int DEFAULT NULL, p_nom_group_avantage text DEFAULT NULL, p_sous_dossierid int DEFAULT NULL)
RETURNS SETOF dbo.groupe_avantage LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.groupe_avantage
    WHERE (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_num_group_avantage IS NULL OR num_group_avantage = p_num_group_avantage)
      AND (p_nom_group_avantage IS NULL OR nom_group_avantage = p_nom_group_avantage)
      AND (p_sous_dossierid IS NULL OR sous_dossierid = p_sous_dossierid)
    ORDER BY num_group_avantage, groupe_avantage_id $$;
CREATE OR REPLACE FUNCTION dbo.updategroupe_avantage(p_groupe_avantage_id int DEFAULT NULL, p_num_group_avantage int DEFAULT NULL, p_nom_group_avantage text DEFAULT NULL, p_sous_dossierid int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.groupe_avantage SET num_group_avantage = p_num_group_avantage, nom_group_avantage = p_nom_group_avantage, sous_dossierid = p_sous_dossierid WHERE groupe_avantage_id = p_groupe_avantage_id $$;
CREATE OR REPLACE FUNCTION dbo.deletegroupe_avantage(p_groupe_avantage_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.groupe_avantage WHERE groupe_avantage_id = p_groupe_avantage_id $$;

-- grp_avntg_ss_t_avntg (value of each benefit sub-type for a group)
CREATE OR REPLACE FUNCTION dbo.addgrp_avntg_ss_t_avntg(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_grp_avntg_ss_t_avntg_typedonnee int DEFAULT NULL, p_grp_avntg_ss_t_avntg_valeur numeric DEFAULT NULL, p_grp_avntg_ss_t_avntg_desc text DEFAULT NULL, p_grp_avntg_ss_t_avntg_valeur_afich numeric DEFAULT NULL, p_grp_avntg_ss_t_avntg_justification text DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    INSERT INTO dbo.grp_avntg_ss_t_avntg (groupe_avantage_id, sous_type_avntg_id, grp_avntg_ss_t_avntg_typedonnee, grp_avntg_ss_t_avntg_valeur, grp_avntg_ss_t_avntg_desc, grp_avntg_ss_t_avntg_valeur_afich, grp_avntg_ss_t_avntg_justification) VALUES (p_groupe_avantage_id, p_sous_type_avntg_id, p_grp_avntg_ss_t_avntg_typedonnee, p_grp_avntg_ss_t_avntg_valeur, p_grp_avntg_ss_t_avntg_desc, p_grp_avntg_ss_t_avntg_valeur_afich, p_grp_avntg_ss_t_avntg_justification) $$;
CREATE OR REPLACE FUNCTION dbo.getgrp_avntg_ss_t_avntg(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_grp_avntg_ss_t_avntg_typedonnee int DEFAULT NULL, p_grp_avntg_ss_t_avntg_valeur numeric DEFAULT NULL, p_grp_avntg_ss_t_avntg_desc text DEFAULT NULL, p_grp_avntg_ss_t_avntg_valeur_afich numeric DEFAULT NULL, p_grp_avntg_ss_t_avntg_justification text DEFAULT NULL)
RETURNS SETOF dbo.grp_avntg_ss_t_avntg LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.grp_avntg_ss_t_avntg
    WHERE (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_sous_type_avntg_id IS NULL OR sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_grp_avntg_ss_t_avntg_typedonnee IS NULL OR grp_avntg_ss_t_avntg_typedonnee = p_grp_avntg_ss_t_avntg_typedonnee)
      AND (p_grp_avntg_ss_t_avntg_valeur IS NULL OR grp_avntg_ss_t_avntg_valeur = p_grp_avntg_ss_t_avntg_valeur)
      AND (p_grp_avntg_ss_t_avntg_desc IS NULL OR grp_avntg_ss_t_avntg_desc = p_grp_avntg_ss_t_avntg_desc)
      AND (p_grp_avntg_ss_t_avntg_valeur_afich IS NULL OR grp_avntg_ss_t_avntg_valeur_afich = p_grp_avntg_ss_t_avntg_valeur_afich)
      AND (p_grp_avntg_ss_t_avntg_justification IS NULL OR grp_avntg_ss_t_avntg_justification = p_grp_avntg_ss_t_avntg_justification)
    ORDER BY groupe_avantage_id, sous_type_avntg_id $$;
CREATE OR REPLACE FUNCTION dbo.updategrp_avntg_ss_t_avntg(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_grp_avntg_ss_t_avntg_typedonnee int DEFAULT NULL, p_grp_avntg_ss_t_avntg_valeur numeric DEFAULT NULL, p_grp_avntg_ss_t_avntg_desc text DEFAULT NULL, p_grp_avntg_ss_t_avntg_valeur_afich numeric DEFAULT NULL, p_grp_avntg_ss_t_avntg_justification text DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.grp_avntg_ss_t_avntg SET grp_avntg_ss_t_avntg_typedonnee = p_grp_avntg_ss_t_avntg_typedonnee, grp_avntg_ss_t_avntg_valeur = p_grp_avntg_ss_t_avntg_valeur, grp_avntg_ss_t_avntg_desc = p_grp_avntg_ss_t_avntg_desc, grp_avntg_ss_t_avntg_valeur_afich = p_grp_avntg_ss_t_avntg_valeur_afich, grp_avntg_ss_t_avntg_justification = p_grp_avntg_ss_t_avntg_justification WHERE groupe_avantage_id = p_groupe_avantage_id AND sous_type_avntg_id = p_sous_type_avntg_id $$;
CREATE OR REPLACE FUNCTION dbo.deletegrp_avntg_ss_t_avntg(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.grp_avntg_ss_t_avntg WHERE groupe_avantage_id = p_groupe_avantage_id AND sous_type_avntg_id = p_sous_type_avntg_id $$;

-- Categorie_Emploi_Avantage (benefit sub-type values of one category)
CREATE OR REPLACE FUNCTION dbo.addcategorie_emploi_avantage(p_categ_empl_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_categorie_emploi_avantagetypedonnee int DEFAULT NULL, p_categorie_emploi_avantagevaleur numeric DEFAULT NULL, p_categorie_emploi_avantagedesc text DEFAULT NULL, p_categorie_emploi_avantagejustification text DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    INSERT INTO dbo.categorie_emploi_avantage (categ_empl_id, sous_type_avntg_id, categorie_emploi_avantagetypedonnee, categorie_emploi_avantagevaleur, categorie_emploi_avantagedesc, categorie_emploi_avantagejustification) VALUES (p_categ_empl_id, p_sous_type_avntg_id, p_categorie_emploi_avantagetypedonnee, p_categorie_emploi_avantagevaleur, p_categorie_emploi_avantagedesc, p_categorie_emploi_avantagejustification) $$;
CREATE OR REPLACE FUNCTION dbo.getcategorie_emploi_avantage(p_categ_empl_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_categorie_emploi_avantagetypedonnee int DEFAULT NULL, p_categorie_emploi_avantagevaleur numeric DEFAULT NULL, p_categorie_emploi_avantagedesc text DEFAULT NULL, p_categorie_emploi_avantagejustification text DEFAULT NULL)
RETURNS SETOF dbo.categorie_emploi_avantage LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.categorie_emploi_avantage
    WHERE (p_categ_empl_id IS NULL OR categ_empl_id = p_categ_empl_id)
      AND (p_sous_type_avntg_id IS NULL OR sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_categorie_emploi_avantagetypedonnee IS NULL OR categorie_emploi_avantagetypedonnee = p_categorie_emploi_avantagetypedonnee)
      AND (p_categorie_emploi_avantagevaleur IS NULL OR categorie_emploi_avantagevaleur = p_categorie_emploi_avantagevaleur)
      AND (p_categorie_emploi_avantagedesc IS NULL OR categorie_emploi_avantagedesc = p_categorie_emploi_avantagedesc)
      AND (p_categorie_emploi_avantagejustification IS NULL OR categorie_emploi_avantagejustification = p_categorie_emploi_avantagejustification)
    ORDER BY categ_empl_id, sous_type_avntg_id $$;
CREATE OR REPLACE FUNCTION dbo.updatecategorie_emploi_avantage(p_categ_empl_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_categorie_emploi_avantagetypedonnee int DEFAULT NULL, p_categorie_emploi_avantagevaleur numeric DEFAULT NULL, p_categorie_emploi_avantagedesc text DEFAULT NULL, p_categorie_emploi_avantagejustification text DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.categorie_emploi_avantage SET categorie_emploi_avantagetypedonnee = p_categorie_emploi_avantagetypedonnee, categorie_emploi_avantagevaleur = p_categorie_emploi_avantagevaleur, categorie_emploi_avantagedesc = p_categorie_emploi_avantagedesc, categorie_emploi_avantagejustification = p_categorie_emploi_avantagejustification WHERE categ_empl_id = p_categ_empl_id AND sous_type_avntg_id = p_sous_type_avntg_id $$;
CREATE OR REPLACE FUNCTION dbo.deletecategorie_emploi_avantage(p_categ_empl_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.categorie_emploi_avantage WHERE categ_empl_id = p_categ_empl_id AND sous_type_avntg_id = p_sous_type_avntg_id $$;

-- Calculation tool: normal hours, leaves, holidays, breaks, vacations
CREATE OR REPLACE FUNCTION dbo.addperiode_hrs_norm_renum(p_groupe_avantage_id int DEFAULT NULL, p_hrs_norm_desc text DEFAULT NULL, p_nombr_hrs_jour numeric DEFAULT NULL, p_nombr_jrs_semaine numeric DEFAULT NULL, p_nombr_sem_an numeric DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.periode_hrs_norm_renum (groupe_avantage_id, hrs_norm_desc, nombr_hrs_jour, nombr_jrs_semaine, nombr_sem_an) VALUES (p_groupe_avantage_id, p_hrs_norm_desc, p_nombr_hrs_jour, p_nombr_jrs_semaine, p_nombr_sem_an) RETURNING hrs_norm_id $$;
CREATE OR REPLACE FUNCTION dbo.getperiode_hrs_norm_renum(p_groupe_avantage_id int DEFAULT NULL, p_hrs_norm_id int DEFAULT NULL, p_hrs_norm_desc text DEFAULT NULL, p_nombr_hrs_jour numeric DEFAULT NULL, p_nombr_jrs_semaine numeric DEFAULT NULL, p_nombr_sem_an numeric DEFAULT NULL)
RETURNS SETOF dbo.periode_hrs_norm_renum LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.periode_hrs_norm_renum
    WHERE (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_hrs_norm_id IS NULL OR hrs_norm_id = p_hrs_norm_id)
      AND (p_hrs_norm_desc IS NULL OR hrs_norm_desc = p_hrs_norm_desc)
      AND (p_nombr_hrs_jour IS NULL OR nombr_hrs_jour = p_nombr_hrs_jour)
      AND (p_nombr_jrs_semaine IS NULL OR nombr_jrs_semaine = p_nombr_jrs_semaine)
      AND (p_nombr_sem_an IS NULL OR nombr_sem_an = p_nombr_sem_an)
    ORDER BY hrs_norm_id $$;
CREATE OR REPLACE FUNCTION dbo.updateperiode_hrs_norm_renum(p_groupe_avantage_id int DEFAULT NULL, p_hrs_norm_id int DEFAULT NULL, p_hrs_norm_desc text DEFAULT NULL, p_nombr_hrs_jour numeric DEFAULT NULL, p_nombr_jrs_semaine numeric DEFAULT NULL, p_nombr_sem_an numeric DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.periode_hrs_norm_renum SET groupe_avantage_id = p_groupe_avantage_id, hrs_norm_desc = p_hrs_norm_desc, nombr_hrs_jour = p_nombr_hrs_jour, nombr_jrs_semaine = p_nombr_jrs_semaine, nombr_sem_an = p_nombr_sem_an WHERE hrs_norm_id = p_hrs_norm_id $$;
CREATE OR REPLACE FUNCTION dbo.deleteperiode_hrs_norm_renum(p_hrs_norm_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.periode_hrs_norm_renum WHERE hrs_norm_id = p_hrs_norm_id $$;
CREATE OR REPLACE FUNCTION dbo.addautre_conge(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_autre_conge_desc text DEFAULT NULL, p_autre_conge_nbr_jrs numeric DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.autre_conge (groupe_avantage_id, sous_type_avntg_id, autre_conge_desc, autre_conge_nbr_jrs) VALUES (p_groupe_avantage_id, p_sous_type_avntg_id, p_autre_conge_desc, p_autre_conge_nbr_jrs) RETURNING autre_conge_id $$;
CREATE OR REPLACE FUNCTION dbo.getautre_conge(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_autre_conge_id int DEFAULT NULL, p_autre_conge_desc text DEFAULT NULL, p_autre_conge_nbr_jrs numeric DEFAULT NULL)
RETURNS SETOF dbo.autre_conge LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.autre_conge
    WHERE (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_sous_type_avntg_id IS NULL OR sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_autre_conge_id IS NULL OR autre_conge_id = p_autre_conge_id)
      AND (p_autre_conge_desc IS NULL OR autre_conge_desc = p_autre_conge_desc)
      AND (p_autre_conge_nbr_jrs IS NULL OR autre_conge_nbr_jrs = p_autre_conge_nbr_jrs)
    ORDER BY autre_conge_id $$;
CREATE OR REPLACE FUNCTION dbo.updateautre_conge(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_autre_conge_id int DEFAULT NULL, p_autre_conge_desc text DEFAULT NULL, p_autre_conge_nbr_jrs numeric DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.autre_conge SET groupe_avantage_id = p_groupe_avantage_id, sous_type_avntg_id = p_sous_type_avntg_id, autre_conge_desc = p_autre_conge_desc, autre_conge_nbr_jrs = p_autre_conge_nbr_jrs WHERE autre_conge_id = p_autre_conge_id $$;
CREATE OR REPLACE FUNCTION dbo.deleteautre_conge(p_autre_conge_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.autre_conge WHERE autre_conge_id = p_autre_conge_id $$;
CREATE OR REPLACE FUNCTION dbo.addconge(p_groupe_avantage_id int DEFAULT NULL, p_ferie_vac01 boolean DEFAULT NULL, p_ferie_vac02 boolean DEFAULT NULL, p_ferie_vac03 boolean DEFAULT NULL, p_ferie_vac04 boolean DEFAULT NULL, p_ferie_vac05 boolean DEFAULT NULL, p_ferie_vac06 boolean DEFAULT NULL, p_ferie_vac07 boolean DEFAULT NULL, p_ferie_vac08 boolean DEFAULT NULL, p_ferie_vac09 boolean DEFAULT NULL, p_ferie_vac10 boolean DEFAULT NULL, p_ferie_vac11 boolean DEFAULT NULL, p_ferie_vac12 boolean DEFAULT NULL, p_ferie_vac13 boolean DEFAULT NULL, p_ferie_vac14 boolean DEFAULT NULL, p_ferie_vac15 boolean DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    INSERT INTO dbo.conge (groupe_avantage_id, ferie_vac01, ferie_vac02, ferie_vac03, ferie_vac04, ferie_vac05, ferie_vac06, ferie_vac07, ferie_vac08, ferie_vac09, ferie_vac10, ferie_vac11, ferie_vac12, ferie_vac13, ferie_vac14, ferie_vac15) VALUES (p_groupe_avantage_id, p_ferie_vac01, p_ferie_vac02, p_ferie_vac03, p_ferie_vac04, p_ferie_vac05, p_ferie_vac06, p_ferie_vac07, p_ferie_vac08, p_ferie_vac09, p_ferie_vac10, p_ferie_vac11, p_ferie_vac12, p_ferie_vac13, p_ferie_vac14, p_ferie_vac15) $$;
CREATE OR REPLACE FUNCTION dbo.getconge(p_groupe_avantage_id int DEFAULT NULL, p_ferie_vac01 boolean DEFAULT NULL, p_ferie_vac02 boolean DEFAULT NULL, p_ferie_vac03 boolean DEFAULT NULL, p_ferie_vac04 boolean DEFAULT NULL, p_ferie_vac05 boolean DEFAULT NULL, p_ferie_vac06 boolean DEFAULT NULL, p_ferie_vac07 boolean DEFAULT NULL, p_ferie_vac08 boolean DEFAULT NULL, p_ferie_vac09 boolean DEFAULT NULL, p_ferie_vac10 boolean DEFAULT NULL, p_ferie_vac11 boolean DEFAULT NULL, p_ferie_vac12 boolean DEFAULT NULL, p_ferie_vac13 boolean DEFAULT NULL, p_ferie_vac14 boolean DEFAULT NULL, p_ferie_vac15 boolean DEFAULT NULL)
RETURNS SETOF dbo.conge LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.conge
    WHERE (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_ferie_vac01 IS NULL OR ferie_vac01 = p_ferie_vac01)
      AND (p_ferie_vac02 IS NULL OR ferie_vac02 = p_ferie_vac02)
      AND (p_ferie_vac03 IS NULL OR ferie_vac03 = p_ferie_vac03)
      AND (p_ferie_vac04 IS NULL OR ferie_vac04 = p_ferie_vac04)
      AND (p_ferie_vac05 IS NULL OR ferie_vac05 = p_ferie_vac05)
      AND (p_ferie_vac06 IS NULL OR ferie_vac06 = p_ferie_vac06)
      AND (p_ferie_vac07 IS NULL OR ferie_vac07 = p_ferie_vac07)
      AND (p_ferie_vac08 IS NULL OR ferie_vac08 = p_ferie_vac08)
      AND (p_ferie_vac09 IS NULL OR ferie_vac09 = p_ferie_vac09)
      AND (p_ferie_vac10 IS NULL OR ferie_vac10 = p_ferie_vac10)
      AND (p_ferie_vac11 IS NULL OR ferie_vac11 = p_ferie_vac11)
      AND (p_ferie_vac12 IS NULL OR ferie_vac12 = p_ferie_vac12)
      AND (p_ferie_vac13 IS NULL OR ferie_vac13 = p_ferie_vac13)
      AND (p_ferie_vac14 IS NULL OR ferie_vac14 = p_ferie_vac14)
      AND (p_ferie_vac15 IS NULL OR ferie_vac15 = p_ferie_vac15)
    ORDER BY groupe_avantage_id $$;
CREATE OR REPLACE FUNCTION dbo.updateconge(p_groupe_avantage_id int DEFAULT NULL, p_ferie_vac01 boolean DEFAULT NULL, p_ferie_vac02 boolean DEFAULT NULL, p_ferie_vac03 boolean DEFAULT NULL, p_ferie_vac04 boolean DEFAULT NULL, p_ferie_vac05 boolean DEFAULT NULL, p_ferie_vac06 boolean DEFAULT NULL, p_ferie_vac07 boolean DEFAULT NULL, p_ferie_vac08 boolean DEFAULT NULL, p_ferie_vac09 boolean DEFAULT NULL, p_ferie_vac10 boolean DEFAULT NULL, p_ferie_vac11 boolean DEFAULT NULL, p_ferie_vac12 boolean DEFAULT NULL, p_ferie_vac13 boolean DEFAULT NULL, p_ferie_vac14 boolean DEFAULT NULL, p_ferie_vac15 boolean DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.conge SET ferie_vac01 = p_ferie_vac01, ferie_vac02 = p_ferie_vac02, ferie_vac03 = p_ferie_vac03, ferie_vac04 = p_ferie_vac04, ferie_vac05 = p_ferie_vac05, ferie_vac06 = p_ferie_vac06, ferie_vac07 = p_ferie_vac07, ferie_vac08 = p_ferie_vac08, ferie_vac09 = p_ferie_vac09, ferie_vac10 = p_ferie_vac10, ferie_vac11 = p_ferie_vac11, ferie_vac12 = p_ferie_vac12, ferie_vac13 = p_ferie_vac13, ferie_vac14 = p_ferie_vac14, ferie_vac15 = p_ferie_vac15 WHERE groupe_avantage_id = p_groupe_avantage_id $$;
CREATE OR REPLACE FUNCTION dbo.deleteconge(p_groupe_avantage_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.conge WHERE groupe_avantage_id = p_groupe_avantage_id $$;
CREATE OR REPLACE FUNCTION dbo.addpause(p_groupe_avantage_id int DEFAULT NULL, p_pause_debut_quart int DEFAULT NULL, p_pause_repas int DEFAULT NULL, p_pause_fin_quart int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    INSERT INTO dbo.pause (groupe_avantage_id, pause_debut_quart, pause_repas, pause_fin_quart) VALUES (p_groupe_avantage_id, p_pause_debut_quart, p_pause_repas, p_pause_fin_quart) $$;
CREATE OR REPLACE FUNCTION dbo.getpause(p_groupe_avantage_id int DEFAULT NULL, p_pause_debut_quart int DEFAULT NULL, p_pause_repas int DEFAULT NULL, p_pause_fin_quart int DEFAULT NULL)
RETURNS SETOF dbo.pause LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.pause
    WHERE (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_pause_debut_quart IS NULL OR pause_debut_quart = p_pause_debut_quart)
      AND (p_pause_repas IS NULL OR pause_repas = p_pause_repas)
      AND (p_pause_fin_quart IS NULL OR pause_fin_quart = p_pause_fin_quart)
    ORDER BY groupe_avantage_id $$;
CREATE OR REPLACE FUNCTION dbo.updatepause(p_groupe_avantage_id int DEFAULT NULL, p_pause_debut_quart int DEFAULT NULL, p_pause_repas int DEFAULT NULL, p_pause_fin_quart int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.pause SET pause_debut_quart = p_pause_debut_quart, pause_repas = p_pause_repas, pause_fin_quart = p_pause_fin_quart WHERE groupe_avantage_id = p_groupe_avantage_id $$;
CREATE OR REPLACE FUNCTION dbo.deletepause(p_groupe_avantage_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.pause WHERE groupe_avantage_id = p_groupe_avantage_id $$;
CREATE OR REPLACE FUNCTION dbo.addvacances_annuelles(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_idsous int DEFAULT NULL, p_vac_nbr_an_representatif numeric DEFAULT NULL, p_vac_an_num int DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.vacances_annuelles (groupe_avantage_id, sous_type_avntg_idsous, vac_nbr_an_representatif, vac_an_num) VALUES (p_groupe_avantage_id, p_sous_type_avntg_idsous, p_vac_nbr_an_representatif, p_vac_an_num) RETURNING vac_an_id $$;
CREATE OR REPLACE FUNCTION dbo.getvacances_annuelles(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_idsous int DEFAULT NULL, p_vac_an_id int DEFAULT NULL, p_vac_nbr_an_representatif numeric DEFAULT NULL)
RETURNS SETOF dbo.vacances_annuelles LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.vacances_annuelles
    WHERE (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_sous_type_avntg_idsous IS NULL OR sous_type_avntg_idsous = p_sous_type_avntg_idsous)
      AND (p_vac_an_id IS NULL OR vac_an_id = p_vac_an_id)
      AND (p_vac_nbr_an_representatif IS NULL OR vac_nbr_an_representatif = p_vac_nbr_an_representatif)
    ORDER BY vac_an_num, vac_an_id $$;
CREATE OR REPLACE FUNCTION dbo.updatevacances_annuelles(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_idsous int DEFAULT NULL, p_vac_an_id int DEFAULT NULL, p_vac_nbr_an_representatif numeric DEFAULT NULL, p_vac_an_num int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.vacances_annuelles SET groupe_avantage_id = p_groupe_avantage_id, sous_type_avntg_idsous = p_sous_type_avntg_idsous, vac_nbr_an_representatif = p_vac_nbr_an_representatif, vac_an_num = p_vac_an_num WHERE vac_an_id = p_vac_an_id $$;
CREATE OR REPLACE FUNCTION dbo.deletevacances_annuelles(p_vac_an_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.vacances_annuelles WHERE vac_an_id = p_vac_an_id $$;
CREATE OR REPLACE FUNCTION dbo.addvacance_service(p_vac_an_id int DEFAULT NULL, p_vac_nbr_an_min numeric DEFAULT NULL, p_vac_nbr_an_max numeric DEFAULT NULL, p_vac_nbr_sem numeric DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.vacance_service (vac_an_id, vac_nbr_an_min, vac_nbr_an_max, vac_nbr_sem) VALUES (p_vac_an_id, p_vac_nbr_an_min, p_vac_nbr_an_max, p_vac_nbr_sem) RETURNING vac_serv_id $$;
CREATE OR REPLACE FUNCTION dbo.getvacance_service(p_vac_an_id int DEFAULT NULL, p_vac_serv_id int DEFAULT NULL, p_vac_nbr_an_min numeric DEFAULT NULL, p_vac_nbr_an_max numeric DEFAULT NULL, p_vac_nbr_sem numeric DEFAULT NULL)
RETURNS SETOF dbo.vacance_service LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.vacance_service
    WHERE (p_vac_an_id IS NULL OR vac_an_id = p_vac_an_id)
      AND (p_vac_serv_id IS NULL OR vac_serv_id = p_vac_serv_id)
      AND (p_vac_nbr_an_min IS NULL OR vac_nbr_an_min = p_vac_nbr_an_min)
      AND (p_vac_nbr_an_max IS NULL OR vac_nbr_an_max = p_vac_nbr_an_max)
      AND (p_vac_nbr_sem IS NULL OR vac_nbr_sem = p_vac_nbr_sem)
    ORDER BY vac_nbr_an_min, vac_serv_id $$;
CREATE OR REPLACE FUNCTION dbo.updatevacance_service(p_vac_an_id int DEFAULT NULL, p_vac_serv_id int DEFAULT NULL, p_vac_nbr_an_min numeric DEFAULT NULL, p_vac_nbr_an_max numeric DEFAULT NULL, p_vac_nbr_sem numeric DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.vacance_service SET vac_an_id = p_vac_an_id, vac_nbr_an_min = p_vac_nbr_an_min, vac_nbr_an_max = p_vac_nbr_an_max, vac_nbr_sem = p_vac_nbr_sem WHERE vac_serv_id = p_vac_serv_id $$;
CREATE OR REPLACE FUNCTION dbo.deletevacance_service(p_vac_serv_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.vacance_service WHERE vac_serv_id = p_vac_serv_id $$;

-- Calculation tool: flexible pay and pecuniary benefits
CREATE OR REPLACE FUNCTION dbo.addremuneration_flexible(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_remun_desc text DEFAULT NULL, p_remun_nbr_period int DEFAULT NULL, p_renum_type_period text DEFAULT NULL, p_remun_typedonnees int DEFAULT NULL, p_remun_flex_num int DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.remuneration_flexible (groupe_avantage_id, sous_type_avntg_id, remun_desc, remun_nbr_period, renum_type_period, remun_typedonnees, remun_flex_num) VALUES (p_groupe_avantage_id, p_sous_type_avntg_id, p_remun_desc, p_remun_nbr_period, p_renum_type_period, p_remun_typedonnees, p_remun_flex_num) RETURNING remun_flex_id $$;
CREATE OR REPLACE FUNCTION dbo.getremuneration_flexible(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_remun_flex_id int DEFAULT NULL, p_remun_desc text DEFAULT NULL, p_remun_nbr_period int DEFAULT NULL, p_renum_type_period text DEFAULT NULL, p_remun_typedonnees int DEFAULT NULL)
RETURNS SETOF dbo.remuneration_flexible LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.remuneration_flexible
    WHERE (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_sous_type_avntg_id IS NULL OR sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_remun_flex_id IS NULL OR remun_flex_id = p_remun_flex_id)
      AND (p_remun_desc IS NULL OR remun_desc = p_remun_desc)
      AND (p_remun_nbr_period IS NULL OR remun_nbr_period = p_remun_nbr_period)
      AND (p_renum_type_period IS NULL OR renum_type_period = p_renum_type_period)
      AND (p_remun_typedonnees IS NULL OR remun_typedonnees = p_remun_typedonnees)
    ORDER BY remun_flex_num, remun_flex_id $$;
CREATE OR REPLACE FUNCTION dbo.updateremuneration_flexible(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_remun_flex_id int DEFAULT NULL, p_remun_desc text DEFAULT NULL, p_remun_nbr_period int DEFAULT NULL, p_renum_type_period text DEFAULT NULL, p_remun_typedonnees int DEFAULT NULL, p_remun_flex_num int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.remuneration_flexible SET groupe_avantage_id = p_groupe_avantage_id, sous_type_avntg_id = p_sous_type_avntg_id, remun_desc = p_remun_desc, remun_nbr_period = p_remun_nbr_period, renum_type_period = p_renum_type_period, remun_typedonnees = p_remun_typedonnees, remun_flex_num = p_remun_flex_num WHERE remun_flex_id = p_remun_flex_id $$;
CREATE OR REPLACE FUNCTION dbo.deleteremuneration_flexible(p_remun_flex_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.remuneration_flexible WHERE remun_flex_id = p_remun_flex_id $$;
CREATE OR REPLACE FUNCTION dbo.addremun_flex_periode(p_remun_flex_id int DEFAULT NULL, p_remun_num_period int DEFAULT NULL, p_remun_mnt_period numeric DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.remun_flex_periode (remun_flex_id, remun_num_period, remun_mnt_period) VALUES (p_remun_flex_id, p_remun_num_period, p_remun_mnt_period) RETURNING remun_flex_periode_int $$;
CREATE OR REPLACE FUNCTION dbo.getremun_flex_periode(p_remun_flex_id int DEFAULT NULL, p_remun_flex_periode_int int DEFAULT NULL, p_remun_num_period int DEFAULT NULL, p_remun_mnt_period numeric DEFAULT NULL)
RETURNS SETOF dbo.remun_flex_periode LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.remun_flex_periode
    WHERE (p_remun_flex_id IS NULL OR remun_flex_id = p_remun_flex_id)
      AND (p_remun_flex_periode_int IS NULL OR remun_flex_periode_int = p_remun_flex_periode_int)
      AND (p_remun_num_period IS NULL OR remun_num_period = p_remun_num_period)
      AND (p_remun_mnt_period IS NULL OR remun_mnt_period = p_remun_mnt_period)
    ORDER BY remun_num_period, remun_flex_periode_int $$;
CREATE OR REPLACE FUNCTION dbo.updateremun_flex_periode(p_remun_flex_id int DEFAULT NULL, p_remun_flex_periode_int int DEFAULT NULL, p_remun_num_period int DEFAULT NULL, p_remun_mnt_period numeric DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.remun_flex_periode SET remun_flex_id = p_remun_flex_id, remun_num_period = p_remun_num_period, remun_mnt_period = p_remun_mnt_period WHERE remun_flex_periode_int = p_remun_flex_periode_int $$;
CREATE OR REPLACE FUNCTION dbo.deleteremun_flex_periode(p_remun_flex_periode_int int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.remun_flex_periode WHERE remun_flex_periode_int = p_remun_flex_periode_int $$;
CREATE OR REPLACE FUNCTION dbo.addavantage_val_pecuniaire(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_avp_desc text DEFAULT NULL, p_avp_typedonnees int DEFAULT NULL, p_avp_valeur numeric DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    INSERT INTO dbo.avantage_val_pecuniaire (groupe_avantage_id, sous_type_avntg_id, avp_desc, avp_typedonnees, avp_valeur) VALUES (p_groupe_avantage_id, p_sous_type_avntg_id, p_avp_desc, p_avp_typedonnees, p_avp_valeur) RETURNING avp_id $$;
CREATE OR REPLACE FUNCTION dbo.getavantage_val_pecuniaire(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_avp_id int DEFAULT NULL, p_avp_desc text DEFAULT NULL, p_avp_typedonnees int DEFAULT NULL, p_avp_valeur numeric DEFAULT NULL)
RETURNS SETOF dbo.avantage_val_pecuniaire LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.avantage_val_pecuniaire
    WHERE (p_groupe_avantage_id IS NULL OR groupe_avantage_id = p_groupe_avantage_id)
      AND (p_sous_type_avntg_id IS NULL OR sous_type_avntg_id = p_sous_type_avntg_id)
      AND (p_avp_id IS NULL OR avp_id = p_avp_id)
      AND (p_avp_desc IS NULL OR avp_desc = p_avp_desc)
      AND (p_avp_typedonnees IS NULL OR avp_typedonnees = p_avp_typedonnees)
      AND (p_avp_valeur IS NULL OR avp_valeur = p_avp_valeur)
    ORDER BY avp_id $$;
CREATE OR REPLACE FUNCTION dbo.updateavantage_val_pecuniaire(p_groupe_avantage_id int DEFAULT NULL, p_sous_type_avntg_id int DEFAULT NULL, p_avp_id int DEFAULT NULL, p_avp_desc text DEFAULT NULL, p_avp_typedonnees int DEFAULT NULL, p_avp_valeur numeric DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.avantage_val_pecuniaire SET groupe_avantage_id = p_groupe_avantage_id, sous_type_avntg_id = p_sous_type_avntg_id, avp_desc = p_avp_desc, avp_typedonnees = p_avp_typedonnees, avp_valeur = p_avp_valeur WHERE avp_id = p_avp_id $$;
CREATE OR REPLACE FUNCTION dbo.deleteavantage_val_pecuniaire(p_avp_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.avantage_val_pecuniaire WHERE avp_id = p_avp_id $$;

-- Results of the gap methods and comparators of the individual method
CREATE OR REPLACE FUNCTION dbo.addcateg_reslt_calcl(p_sous_dossierid int DEFAULT NULL, p_categ_empl_id int DEFAULT NULL, p_methd_globl_m float8 DEFAULT NULL, p_methd_globl_b float8 DEFAULT NULL, p_methd_globl_taux_calcl float8 DEFAULT NULL, p_methd_indiv_paire float8 DEFAULT NULL, p_methd_indiv_regle_trois float8 DEFAULT NULL, p_methd_indiv_valr_point float8 DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    INSERT INTO dbo.categ_reslt_calcl (sous_dossierid, categ_empl_id, methd_globl_m, methd_globl_b, methd_globl_taux_calcl, methd_indiv_paire, methd_indiv_regle_trois, methd_indiv_valr_point) VALUES (p_sous_dossierid, p_categ_empl_id, p_methd_globl_m, p_methd_globl_b, p_methd_globl_taux_calcl, p_methd_indiv_paire, p_methd_indiv_regle_trois, p_methd_indiv_valr_point) $$;
CREATE OR REPLACE FUNCTION dbo.getcateg_reslt_calcl(p_sous_dossierid int DEFAULT NULL, p_categ_empl_id int DEFAULT NULL, p_methd_globl_m float8 DEFAULT NULL, p_methd_globl_b float8 DEFAULT NULL, p_methd_globl_taux_calcl float8 DEFAULT NULL, p_methd_indiv_paire float8 DEFAULT NULL, p_methd_indiv_regle_trois float8 DEFAULT NULL, p_methd_indiv_valr_point float8 DEFAULT NULL)
RETURNS SETOF dbo.categ_reslt_calcl LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.categ_reslt_calcl
    WHERE (p_sous_dossierid IS NULL OR sous_dossierid = p_sous_dossierid)
      AND (p_categ_empl_id IS NULL OR categ_empl_id = p_categ_empl_id)
      AND (p_methd_globl_m IS NULL OR methd_globl_m = p_methd_globl_m)
      AND (p_methd_globl_b IS NULL OR methd_globl_b = p_methd_globl_b)
      AND (p_methd_globl_taux_calcl IS NULL OR methd_globl_taux_calcl = p_methd_globl_taux_calcl)
      AND (p_methd_indiv_paire IS NULL OR methd_indiv_paire = p_methd_indiv_paire)
      AND (p_methd_indiv_regle_trois IS NULL OR methd_indiv_regle_trois = p_methd_indiv_regle_trois)
      AND (p_methd_indiv_valr_point IS NULL OR methd_indiv_valr_point = p_methd_indiv_valr_point)
    ORDER BY sous_dossierid, categ_empl_id $$;
CREATE OR REPLACE FUNCTION dbo.updatecateg_reslt_calcl(p_sous_dossierid int DEFAULT NULL, p_categ_empl_id int DEFAULT NULL, p_methd_globl_m float8 DEFAULT NULL, p_methd_globl_b float8 DEFAULT NULL, p_methd_globl_taux_calcl float8 DEFAULT NULL, p_methd_indiv_paire float8 DEFAULT NULL, p_methd_indiv_regle_trois float8 DEFAULT NULL, p_methd_indiv_valr_point float8 DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.categ_reslt_calcl SET methd_globl_m = p_methd_globl_m, methd_globl_b = p_methd_globl_b, methd_globl_taux_calcl = p_methd_globl_taux_calcl, methd_indiv_paire = p_methd_indiv_paire, methd_indiv_regle_trois = p_methd_indiv_regle_trois, methd_indiv_valr_point = p_methd_indiv_valr_point WHERE sous_dossierid = p_sous_dossierid AND categ_empl_id = p_categ_empl_id $$;
CREATE OR REPLACE FUNCTION dbo.deletecateg_reslt_calcl(p_sous_dossierid int DEFAULT NULL, p_categ_empl_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.categ_reslt_calcl WHERE sous_dossierid = p_sous_dossierid AND categ_empl_id = p_categ_empl_id $$;
CREATE OR REPLACE FUNCTION dbo.addcatgr_calcl_compr(p_sous_dossierid int DEFAULT NULL, p_categ_choix_mod_ind int DEFAULT NULL, p_catgr_id_cepf int DEFAULT NULL, p_catgr_id_cepm int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    INSERT INTO dbo.catgr_calcl_compr (sous_dossierid, categ_choix_mod_ind, catgr_id_cepf, catgr_id_cepm) VALUES (p_sous_dossierid, p_categ_choix_mod_ind, p_catgr_id_cepf, p_catgr_id_cepm) $$;
CREATE OR REPLACE FUNCTION dbo.getcatgr_calcl_compr(p_sous_dossierid int DEFAULT NULL, p_categ_choix_mod_ind int DEFAULT NULL, p_catgr_id_cepf int DEFAULT NULL, p_catgr_id_cepm int DEFAULT NULL)
RETURNS SETOF dbo.catgr_calcl_compr LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.catgr_calcl_compr
    WHERE (p_sous_dossierid IS NULL OR sous_dossierid = p_sous_dossierid)
      AND (p_categ_choix_mod_ind IS NULL OR categ_choix_mod_ind = p_categ_choix_mod_ind)
      AND (p_catgr_id_cepf IS NULL OR catgr_id_cepf = p_catgr_id_cepf)
      AND (p_catgr_id_cepm IS NULL OR catgr_id_cepm = p_catgr_id_cepm)
    ORDER BY sous_dossierid, categ_choix_mod_ind, catgr_id_cepf, catgr_id_cepm $$;
CREATE OR REPLACE FUNCTION dbo.deletecatgr_calcl_compr(p_sous_dossierid int DEFAULT NULL, p_categ_choix_mod_ind int DEFAULT NULL, p_catgr_id_cepf int DEFAULT NULL, p_catgr_id_cepm int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.catgr_calcl_compr WHERE sous_dossierid = p_sous_dossierid AND categ_choix_mod_ind = p_categ_choix_mod_ind AND catgr_id_cepf = p_catgr_id_cepf AND catgr_id_cepm = p_catgr_id_cepm $$;

-- Numbering: the next number after the highest one in use, written on the row and returned (int).
-- Job numbers run within the sub-file; category numbers run across the dossier, since a category keeps its number
-- from one sub-file to the next (events, maintenance) and a new one must not take the number of an older one.
CREATE OR REPLACE FUNCTION dbo.updateemploisnum(p_empl_id int DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    UPDATE dbo.emplois e SET empl_num = (SELECT coalesce(max(x.empl_num), 0) + 1 FROM dbo.emplois x
                                         WHERE x.sous_dossierid = e.sous_dossierid AND x.empl_id <> e.empl_id)
    WHERE e.empl_id = p_empl_id RETURNING e.empl_num $$;
CREATE OR REPLACE FUNCTION dbo.updatecategorie_emploinum(p_categ_empl_id int DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    UPDATE dbo.categorie_emploi c SET categ_num = (SELECT coalesce(max(x.categ_num), 0) + 1 FROM dbo.categorie_emploi x
                                                   WHERE x.categ_empl_id <> c.categ_empl_id)
    WHERE c.categ_empl_id = p_categ_empl_id RETURNING c.categ_num $$;
CREATE OR REPLACE FUNCTION dbo.updategroupe_avantagenum(p_groupe_avantage_id int DEFAULT NULL) RETURNS int LANGUAGE sql AS $$
    UPDATE dbo.groupe_avantage g SET num_group_avantage = (SELECT coalesce(max(x.num_group_avantage), 0) + 1 FROM dbo.groupe_avantage x
                                                           WHERE x.sous_dossierid IS NOT DISTINCT FROM g.sous_dossierid
                                                             AND x.groupe_avantage_id <> g.groupe_avantage_id)
    WHERE g.groupe_avantage_id = p_groupe_avantage_id RETURNING g.num_group_avantage $$;

-- Categories: deleting one frees its jobs and removes what hangs on it (evaluation, benefits, results, comparators).
CREATE OR REPLACE FUNCTION dbo.supprimercategorie_emploi(p_categ_empl_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.emplois SET categ_empl_id = NULL WHERE categ_empl_id = p_categ_empl_id;
    DELETE FROM dbo.evaluation_justification WHERE categ_emplo_id = p_categ_empl_id;
    DELETE FROM dbo.categorie_emploi_avantage WHERE categ_empl_id = p_categ_empl_id;
    DELETE FROM dbo.categ_reslt_calcl WHERE categ_empl_id = p_categ_empl_id;
    DELETE FROM dbo.catgr_calcl_compr WHERE p_categ_empl_id IN (catgr_id_cepf, catgr_id_cepm);
    DELETE FROM dbo.categorie_emploi WHERE categ_empl_id = p_categ_empl_id $$;

-- Renames the category of that number in the maintenance sub-file and in the sub-files of its events.
CREATE OR REPLACE FUNCTION dbo.v2_majtousnomcategorieemploi(p_sousdossiermaintienid int DEFAULT NULL, p_nomcategorieemploi text DEFAULT NULL, p_numerocategorieemploi int DEFAULT NULL)
RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.categorie_emploi SET categ_nom = p_nomcategorieemploi
    WHERE categ_num = p_numerocategorieemploi
      AND (sous_dossierid = p_sousdossiermaintienid
           OR sous_dossierid IN (SELECT sous_dossierid FROM dbo.evenement WHERE evnt_sousdossiermaintient = p_sousdossiermaintienid)) $$;

-- Gap entered for the spreading of one category (its spread is then recomputed by the model with V2_CalculerEcartEtalement).
CREATE OR REPLACE FUNCTION dbo.v2_majcategorieemploi(p_sous_dossierid int DEFAULT NULL, p_categ_num int DEFAULT NULL, p_categ_nbr_versement_exercice int DEFAULT NULL, p_categ_ecart_saisi_exercice numeric DEFAULT NULL)
RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.categorie_emploi SET categ_nbr_versement_exercice = p_categ_nbr_versement_exercice, categ_ecart_saisi_exercice = p_categ_ecart_saisi_exercice
    WHERE sous_dossierid = p_sous_dossierid AND categ_num = p_categ_num $$;

-- Categories of the maintenance sub-file of an event that the event's sub-file lacks (the add-category dialog offers them).
CREATE OR REPLACE FUNCTION dbo.v2_obtenircategoriemanquante(p_idsousdossier int DEFAULT NULL)
RETURNS TABLE(categ_num int, categ_nom varchar, categ_taux_horaire numeric, categ_justification text) LANGUAGE sql STABLE AS $$
    SELECT m.categ_num, m.categ_nom, m.categ_taux_horaire, m.categ_justification
    FROM dbo.evenement ev JOIN dbo.categorie_emploi m ON m.sous_dossierid = ev.evnt_sousdossiermaintient
    WHERE ev.sous_dossierid = p_idsousdossier
      AND NOT EXISTS (SELECT 1 FROM dbo.categorie_emploi c WHERE c.sous_dossierid = p_idsousdossier AND c.categ_num = m.categ_num)
    ORDER BY m.categ_num $$;

-- Categories of a sub-file with the holders of their jobs, one row per (category, holder), grouped by category number.
CREATE OR REPLACE FUNCTION dbo.v2_obtenircategorieemploi(p_sous_dossierid int DEFAULT NULL)
RETURNS TABLE(categ_num int, categ_nom varchar, titulaire varchar) LANGUAGE sql STABLE AS $$
    SELECT DISTINCT c.categ_num, c.categ_nom, e.empl_titulaire
    FROM dbo.categorie_emploi c LEFT JOIN dbo.emplois e ON e.categ_empl_id = c.categ_empl_id AND e.empl_titulaire <> ''
    WHERE c.sous_dossierid = p_sous_dossierid
    ORDER BY c.categ_num, e.empl_titulaire $$;

-- Comite: the members of a sub-file removed (AssignerComiteASousDossier is in 20-dossier.sql).
CREATE OR REPLACE FUNCTION dbo.deletecomitebysous_dossierid(p_sous_dossierid int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.comite WHERE sous_dossierid = p_sous_dossierid $$;

-- Evaluation of the categories of a sub-file; weights of a sub-file removed.
CREATE OR REPLACE FUNCTION dbo.getevaluation_justificationbysousdossierid(p_sous_dossierid int DEFAULT NULL)
RETURNS SETOF dbo.evaluation_justification LANGUAGE sql STABLE AS $$
    SELECT ej.* FROM dbo.evaluation_justification ej JOIN dbo.categorie_emploi c ON c.categ_empl_id = ej.categ_emplo_id
    WHERE c.sous_dossierid = p_sous_dossierid ORDER BY ej.categ_emplo_id, ej.criter_just_id $$;
CREATE OR REPLACE FUNCTION dbo.getevaluation_justificationbysousdossierid_categemploid_criterjustid(p_sous_dossierid int DEFAULT NULL, p_categ_emplo_id int DEFAULT NULL, p_criter_just_id int DEFAULT NULL)
RETURNS SETOF dbo.evaluation_justification LANGUAGE sql STABLE AS $$
    SELECT * FROM dbo.getevaluation_justificationbysousdossierid(p_sous_dossierid)
    WHERE (p_categ_emplo_id IS NULL OR categ_emplo_id = p_categ_emplo_id) AND (p_criter_just_id IS NULL OR criter_just_id = p_criter_just_id) $$;
CREATE OR REPLACE FUNCTION dbo.deleteponderation_justificationbysousdossier(p_sous_dossier_id int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.ponderation_justification WHERE sous_dossier_id = p_sous_dossier_id $$;

-- Events: each has its own sub-file ("V<n>", a copy of the sub-file it starts from) under a maintenance sub-file.
-- Columns are named as the properties of Evenement (mapped case-sensitively); an event is open until its end date is set.
CREATE OR REPLACE FUNCTION dbo.v2_ajoutevenement(p_evnt_titre_evenement text DEFAULT NULL, p_evnt_description text DEFAULT NULL, p_evnt_date_evenement timestamp DEFAULT NULL,
    p_evnt_date_fin_evenement timestamp DEFAULT NULL, p_sous_dossierid int DEFAULT NULL, p_evnt_sousdossiermaintient int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    INSERT INTO dbo.evenement (evnt_titre_evenement, evnt_description, evnt_date_evenement, evnt_date_fin_evenement, sous_dossierid, evnt_sousdossiermaintient)
    VALUES (p_evnt_titre_evenement, p_evnt_description, p_evnt_date_evenement, p_evnt_date_fin_evenement, p_sous_dossierid, p_evnt_sousdossiermaintient) $$;
CREATE OR REPLACE FUNCTION dbo.v2_majevenement(p_evnt_titre_evenement text DEFAULT NULL, p_evnt_description text DEFAULT NULL, p_evenementid int DEFAULT NULL, p_evnt_date_fin_evenement date DEFAULT NULL)
RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.evenement SET evnt_titre_evenement = p_evnt_titre_evenement, evnt_description = p_evnt_description,
                             evnt_date_fin_evenement = p_evnt_date_fin_evenement
    WHERE evenementid = p_evenementid $$;
CREATE OR REPLACE FUNCTION dbo.v2_obtenirevenement(p_evnt_sousdossiermaintient int DEFAULT NULL, p_sousdossierid int DEFAULT NULL)
RETURNS TABLE("ID" int, "NumeroEvenement" int, "TitreEvenement" varchar, "Description" varchar, "DateEvenement" timestamp,
              "DateFinEvenement" timestamp, "StatutEvenement" text, "SousDossierID" int, "SousDossierMaintienID" int,
              "TypeMaintientEvenement" varchar, "ModeCalculSelectionne" int) LANGUAGE sql STABLE AS $$
    SELECT ev.evenementid, substring(s.sdoss_type FROM '^V([0-9]+)$')::int, ev.evnt_titre_evenement, ev.evnt_description,
           ev.evnt_date_evenement, ev.evnt_date_fin_evenement,
           CASE WHEN ev.evnt_date_fin_evenement IS NULL THEN 'Ouvert' ELSE 'Fermé' END,
           ev.sous_dossierid, ev.evnt_sousdossiermaintient, m.sdoss_type, s.sdoss_mode_evaluation
    FROM dbo.evenement ev JOIN dbo.sous_dossier s ON s.sous_dossierid = ev.sous_dossierid
         JOIN dbo.sous_dossier m ON m.sous_dossierid = ev.evnt_sousdossiermaintient
    WHERE (p_evnt_sousdossiermaintient IS NULL OR ev.evnt_sousdossiermaintient = p_evnt_sousdossiermaintient)
      AND (p_sousdossierid IS NULL OR ev.sous_dossierid = p_sousdossierid)
    ORDER BY ev.evnt_date_evenement, ev.evenementid $$;
-- The highest event code in use ("V7"), no row when there is none (the model then starts at "V1").
CREATE OR REPLACE FUNCTION dbo.v2_obtenirevenementmax() RETURNS SETOF varchar LANGUAGE sql STABLE AS $$
    SELECT sdoss_type FROM dbo.sous_dossier WHERE sdoss_type ~ '^V[0-9]+$'
    ORDER BY substring(sdoss_type FROM 2)::int DESC LIMIT 1 $$;

-- Lump-sum (indemnity) calculations of a maintenance sub-file, one per holder; the content is the serialized result.
CREATE OR REPLACE FUNCTION dbo.v2_ajoutcalculindemnite(p_sous_dossierid int DEFAULT NULL, p_categ_empl_num int DEFAULT NULL, p_indem_nom_titulaire text DEFAULT NULL,
    p_indem_date_calcul date DEFAULT NULL, p_indem_contenuxml xml DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    INSERT INTO dbo.calcul_indemnite (sous_dossierid, categ_empl_num, indem_nom_titulaire, indem_date_calcul, indem_contenuxml)
    VALUES (p_sous_dossierid, p_categ_empl_num, p_indem_nom_titulaire, p_indem_date_calcul, p_indem_contenuxml) $$;
-- NULL category, holder or content keep the stored value (the check of the calculations sends only the content);
-- the calculation date is always written: NULL marks the calculation as to be done again.
CREATE OR REPLACE FUNCTION dbo.v2_majcalculindemnite(p_categ_empl_num int DEFAULT NULL, p_indem_nom_titulaire text DEFAULT NULL, p_indem_date_calcul date DEFAULT NULL,
    p_indemniteid int DEFAULT NULL, p_indem_contenuxml xml DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    UPDATE dbo.calcul_indemnite SET categ_empl_num = coalesce(p_categ_empl_num, categ_empl_num),
           indem_nom_titulaire = coalesce(p_indem_nom_titulaire, indem_nom_titulaire), indem_date_calcul = p_indem_date_calcul,
           indem_contenuxml = coalesce(p_indem_contenuxml, indem_contenuxml)
    WHERE indemniteid = p_indemniteid $$;
CREATE OR REPLACE FUNCTION dbo.v2_supprimercalculindemnite(p_indemniteid int DEFAULT NULL) RETURNS void LANGUAGE sql AS $$
    DELETE FROM dbo.calcul_indemnite WHERE indemniteid = p_indemniteid $$;
CREATE OR REPLACE FUNCTION dbo.v2_obtenircalculindemnite(p_sous_dossierid int DEFAULT NULL, p_indemniteid int DEFAULT NULL)
RETURNS TABLE("IndemniteID" int, "Sous_dossierID" int, "categ_empl_num" int, "categ_nom" varchar, "indem_nom_titulaire" varchar,
              "indem_date_calcul" date, "indem_contenuXml" text) LANGUAGE sql STABLE AS $$
    SELECT i.indemniteid, i.sous_dossierid, i.categ_empl_num, c.categ_nom, i.indem_nom_titulaire, i.indem_date_calcul, i.indem_contenuxml::text
    FROM dbo.calcul_indemnite i
         LEFT JOIN dbo.categorie_emploi c ON c.sous_dossierid = i.sous_dossierid AND c.categ_num = i.categ_empl_num
    WHERE i.sous_dossierid = p_sous_dossierid AND (p_indemniteid IS NULL OR i.indemniteid = p_indemniteid)
    ORDER BY i.indemniteid $$;
-- Events of a maintenance sub-file with the gap of each category in the event's sub-file: in dollars for the mode "$",
-- else in percent. Column 1 numbers the rows (the mapper starts a new object when column 1 changes).
CREATE OR REPLACE FUNCTION dbo.v2_obtenirevenementindemnite(p_idsousdossiermaintient int DEFAULT NULL, p_modeversement text DEFAULT NULL, p_numerocategorie int DEFAULT NULL)
RETURNS TABLE("Ligne" int, "ID" int, "NumeroEvenement" int, "TitreEvenement" varchar, "Description" varchar, "DateEvenement" timestamp,
              "DateFinEvenement" timestamp, "StatutEvenement" text, "SousDossierID" int, "SousDossierMaintienID" int,
              "TypeMaintientEvenement" varchar, "ModeCalculSelectionne" int, "EcartCalcul" numeric, categ_num int)
LANGUAGE sql STABLE AS $$
    SELECT (row_number() OVER (ORDER BY c.categ_num, ev."DateEvenement", ev."ID"))::int, ev.*,
           CASE WHEN p_modeversement = '$' THEN c.categ_ecart_calc_dollar ELSE c.categ_ecart_calc_pourcen END, c.categ_num
    FROM dbo.v2_obtenirevenement(p_idsousdossiermaintient) ev JOIN dbo.categorie_emploi c ON c.sous_dossierid = ev."SousDossierID"
    WHERE p_numerocategorie IS NULL OR c.categ_num = p_numerocategorie
    ORDER BY 1 $$;

-- Pay gaps of the categories of a maintenance sub-file in each of its events (an event sub-file gives its maintenance's).
CREATE OR REPLACE FUNCTION dbo.v2_obtenirecartsalaireevenement(p_idsousdossier int DEFAULT NULL)
RETURNS TABLE(categ_num int, categ_nom varchar, "EvenementID" int, "DateEvenement" timestamp, "EcartSalarial" numeric,
              "EcartSalarialPourcentage" numeric, "EcartMaintien" numeric, "EcartMaintienPourcentage" numeric) LANGUAGE sql STABLE AS $$
    WITH m AS (SELECT coalesce((SELECT evnt_sousdossiermaintient FROM dbo.evenement WHERE sous_dossierid = p_idsousdossier LIMIT 1),
                               p_idsousdossier) AS id)
    SELECT c.categ_num, c.categ_nom, ev.evenementid, ev.evnt_date_evenement, ce.categ_ecart_calc_dollar, ce.categ_ecart_calc_pourcen,
           c.categ_ecart_calc_dollar, c.categ_ecart_calc_pourcen
    FROM m JOIN dbo.categorie_emploi c ON c.sous_dossierid = m.id JOIN dbo.evenement ev ON ev.evnt_sousdossiermaintient = m.id
         LEFT JOIN dbo.categorie_emploi ce ON ce.sous_dossierid = ev.sous_dossierid AND ce.categ_num = c.categ_num
    ORDER BY c.categ_num, ev.evnt_date_evenement, ev.evenementid $$;

-- Spread gaps of an event sub-file, one row per category (written by V2_CalculerEcartEtalement into ecart_etalement);
-- columns named as the properties of EcartEtalement.
CREATE OR REPLACE FUNCTION dbo.v2_obtenirecartetalementevenement(p_idsousdossierevenement int DEFAULT NULL, p_idsousdossiermaintient int DEFAULT NULL)
RETURNS TABLE("NumeroCategorieEmploi" int, "NomCategorieEmploi" varchar, "Versement1" numeric, "Versement2" numeric, "Versement3" numeric,
              "Versement4" numeric, "Versement5" numeric, "EcartEtalementSaisi" numeric, "NombreVersement" int) LANGUAGE sql STABLE AS $$
    SELECT c.categ_num, c.categ_nom, coalesce(e.versement1, 0), coalesce(e.versement2, 0), coalesce(e.versement3, 0),
           coalesce(e.versement4, 0), coalesce(e.versement5, 0), coalesce(c.categ_ecart_saisi_exercice, 0), coalesce(c.categ_nbr_versement_exercice, 0)
    FROM dbo.categorie_emploi c LEFT JOIN dbo.ecart_etalement e ON e.sous_dossierid = c.sous_dossierid AND e.categ_num = c.categ_num
    WHERE c.sous_dossierid = p_idsousdossierevenement
    ORDER BY c.categ_num $$;

-- Counts and checks of the steps (ValiderEtape rules), one int (or bit) read by ExecuteScalar.
CREATE OR REPLACE FUNCTION dbo.getemploisnombrenonassignes(p_sous_dossierid int DEFAULT NULL) RETURNS int LANGUAGE sql STABLE AS $$
    SELECT count(*)::int FROM dbo.emplois WHERE categ_empl_id IS NULL AND (p_sous_dossierid IS NULL OR sous_dossierid = p_sous_dossierid) $$;
CREATE OR REPLACE FUNCTION dbo.getnombrecategoriesansdecision(p_sous_dossierid int DEFAULT NULL) RETURNS int LANGUAGE sql STABLE AS $$
    SELECT count(*)::int FROM dbo.categorie_emploi WHERE sous_dossierid = p_sous_dossierid AND coalesce(trim(categ_decis_predomin), '') = '' $$;
CREATE OR REPLACE FUNCTION dbo.getnombrecategoriepredominance(p_sous_dossierid int DEFAULT NULL, p_categ_decis_predomin text DEFAULT NULL) RETURNS int LANGUAGE sql STABLE AS $$
    SELECT count(*)::int FROM dbo.categorie_emploi WHERE sous_dossierid = p_sous_dossierid AND categ_decis_predomin = p_categ_decis_predomin $$;
-- 1 when every category of the sub-file has a level within range for each sub-factor, else 0.
CREATE OR REPLACE FUNCTION dbo.getvaliderniveauxformationcategorie(p_sous_dossierid int DEFAULT NULL) RETURNS boolean LANGUAGE sql STABLE AS $$
    SELECT NOT EXISTS (SELECT 1 FROM dbo.categorie_emploi c CROSS JOIN dbo.critere_justification cj
                       LEFT JOIN dbo.evaluation_justification ej ON ej.categ_emplo_id = c.categ_empl_id AND ej.criter_just_id = cj.criter_just_id
                       WHERE c.sous_dossierid = p_sous_dossierid
                         AND (ej.evaluation_just_valeur IS NULL OR ej.evaluation_just_valeur NOT BETWEEN 1 AND coalesce(cj.criter_sous_facteur_niveau, 7))) $$;
-- Other evaluation method: categories whose points were not entered.
CREATE OR REPLACE FUNCTION dbo.getnbpointagenullmethodeautresousdossier(p_sous_dossierid int DEFAULT NULL) RETURNS int LANGUAGE sql STABLE AS $$
    SELECT count(*)::int FROM dbo.categorie_emploi WHERE sous_dossierid = p_sous_dossierid AND coalesce(categ_valeur_pontg, 0) = 0 $$;
-- Individual method: female-predominant categories without a chosen modality.
CREATE OR REPLACE FUNCTION dbo.getnbcategoriechoixmodalitenulle(p_sous_dossierid int DEFAULT NULL) RETURNS int LANGUAGE sql STABLE AS $$
    SELECT count(*)::int FROM dbo.categorie_emploi WHERE sous_dossierid = p_sous_dossierid AND categ_decis_predomin = 'F' AND categ_choix_mod_ind IS NULL $$;
-- Female-predominant categories whose gap was not computed yet.
CREATE OR REPLACE FUNCTION dbo.getnbcategorieecartnull(p_sous_dossierid int DEFAULT NULL) RETURNS int LANGUAGE sql STABLE AS $$
    SELECT count(*)::int FROM dbo.categorie_emploi WHERE sous_dossierid = p_sous_dossierid AND categ_decis_predomin = 'F' AND categ_ecart_calc_dollar IS NULL $$;
