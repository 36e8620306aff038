-- Stand-in for the SQL Server functions that PDFEngine4's SQL uses, made in PostgreSQL.
CREATE EXTENSION IF NOT EXISTS citext;

CREATE OR REPLACE FUNCTION getdate() RETURNS timestamp
    LANGUAGE sql STABLE AS 'SELECT LOCALTIMESTAMP';

-- FORMAT(date, '.NET pattern') for the pattern letters yyyy, MM, dd, HH, mm and ss.
CREATE OR REPLACE FUNCTION format(value timestamp, pattern text) RETURNS text
    LANGUAGE sql IMMUTABLE AS $$
    SELECT to_char(value, replace(replace(replace(replace(replace(pattern,
        'yyyy', 'YYYY'), 'dd', 'DD'), 'HH', 'HH24'), 'mm', 'MI'), 'ss', 'SS'))
$$;
