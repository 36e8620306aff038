-- Stand-in for the SQL Server functions that PDFEngine4's SQL uses, made in PostgreSQL.
SET client_min_messages = warning;
CREATE EXTENSION IF NOT EXISTS citext;

CREATE OR REPLACE FUNCTION getdate() RETURNS timestamp
    LANGUAGE sql STABLE AS 'SELECT LOCALTIMESTAMP';

-- FORMAT(date, '.NET pattern') for the pattern letters yyyy, MM, dd, HH, mm and ss.
CREATE OR REPLACE FUNCTION format(value timestamp, pattern text) RETURNS text
    LANGUAGE sql IMMUTABLE AS $$
    SELECT to_char(value, replace(replace(replace(replace(replace(pattern,
        'yyyy', 'YYYY'), 'dd', 'DD'), 'HH', 'HH24'), 'mm', 'MI'), 'ss', 'SS'))
$$;

-- AVG over an integer column gives an integer cut toward zero, as in SQL Server. The database's
-- search_path puts public before pg_catalog, so that this avg(integer) is found before the built-in one.
CREATE OR REPLACE FUNCTION avg_integer_step(state bigint[], value integer) RETURNS bigint[]
    LANGUAGE sql IMMUTABLE STRICT AS 'SELECT ARRAY[state[1] + value, state[2] + 1]';
CREATE OR REPLACE FUNCTION avg_integer_final(state bigint[]) RETURNS integer
    LANGUAGE sql IMMUTABLE AS 'SELECT (state[1] / NULLIF(state[2], 0))::integer';
CREATE OR REPLACE AGGREGATE avg(integer) (
    SFUNC = avg_integer_step, STYPE = bigint[], INITCOND = '{0,0}', FINALFUNC = avg_integer_final);
DO $$ BEGIN
    EXECUTE 'ALTER DATABASE ' || quote_ident(current_database()) || ' SET search_path = "$user", public, pg_catalog';
END $$;
