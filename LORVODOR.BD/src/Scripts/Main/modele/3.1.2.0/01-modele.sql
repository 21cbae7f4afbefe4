-- Upgrade of a dossier database to 3.1.2.0: the columns and tables added in the 3.1 line, where missing.
ALTER TABLE dbo.sous_dossier ADD COLUMN IF NOT EXISTS sdoss_date_premier_versement_exercice date NULL,
    ADD COLUMN IF NOT EXISTS sdoss_comite_equite_salariale boolean NULL;
ALTER TABLE dbo.categorie_emploi ADD COLUMN IF NOT EXISTS categ_ecart_calc_exercice numeric(10,2) NULL,
    ADD COLUMN IF NOT EXISTS categ_nbr_versement_exercice int NULL,
    ADD COLUMN IF NOT EXISTS categ_ecart_saisi_exercice numeric(10,2) NULL;
CREATE TABLE IF NOT EXISTS dbo.ecart_etalement (
    sous_dossierid int NOT NULL REFERENCES dbo.sous_dossier ON DELETE CASCADE,
    categ_num int NOT NULL,
    versement1 numeric(10,2) NULL,
    versement2 numeric(10,2) NULL,
    versement3 numeric(10,2) NULL,
    versement4 numeric(10,2) NULL,
    versement5 numeric(10,2) NULL,
    PRIMARY KEY (sous_dossierid, categ_num)
);
