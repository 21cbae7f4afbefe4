-- Upgrade of the catalog ProgicielLORVODOR to 3.1.2.0: what the 3.1 line added, where missing.
CREATE EXTENSION IF NOT EXISTS dblink;
ALTER TABLE dbo.dossiers ADD COLUMN IF NOT EXISTS doss_estdossierexemple boolean NULL;
