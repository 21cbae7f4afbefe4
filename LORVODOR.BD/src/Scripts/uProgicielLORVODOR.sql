-- Run on master after the catalog file was attached: the program's login (SQL Server login ProgicielLORVODOR).
DO $$
BEGIN
    IF NOT EXISTS (SELECT FROM pg_roles WHERE rolname = 'progiciellorvodor') THEN
        CREATE ROLE progiciellorvodor LOGIN;
    END IF;
END
$$;
