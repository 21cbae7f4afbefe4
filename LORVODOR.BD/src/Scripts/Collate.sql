-- Run on ProgicielLORVODOR when its collation is not French_CI_AS: its names and messages compare as French, ignoring case.
CREATE COLLATION IF NOT EXISTS dbo.french_ci_as (provider = icu, locale = 'fr-CA-u-ks-level2', deterministic = false);
ALTER TABLE dbo.dossiers ALTER COLUMN doss_nom_entreprise TYPE varchar(75) COLLATE dbo.french_ci_as,
    ALTER COLUMN doss_nom_groupe TYPE varchar(75) COLLATE dbo.french_ci_as;
ALTER TABLE dbo.domainevaleur ALTER COLUMN domaine TYPE varchar(25) COLLATE dbo.french_ci_as;
