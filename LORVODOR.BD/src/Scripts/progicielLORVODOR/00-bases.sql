-- Run on master first: the catalog ProgicielLORVODOR and the template of the dossier databases (modele, standing for modele.bak).
DROP DATABASE IF EXISTS modele WITH (FORCE);
CREATE DATABASE ProgicielLORVODOR;
CREATE DATABASE modele;
