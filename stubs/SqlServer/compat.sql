-- SQL Server stand-in: the T-SQL functions and operators the program's SQL uses, as PostgreSQL
-- objects. Loaded into the elravia database before db/*.sql. The stand-in's sessions search
-- dbo, then public; the rewriter turns DATEDIFF(day, ...) into datediff('day', ...) and
-- CONVERT(varchar, x, style) into convert_style(x, style).
CREATE SCHEMA IF NOT EXISTS dbo;

-- string + string
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);

CREATE FUNCTION getdate() RETURNS timestamp LANGUAGE sql VOLATILE
AS $$ SELECT clock_timestamp()::timestamp(3) $$;

CREATE FUNCTION isnull(anycompatible, anycompatible) RETURNS anycompatible LANGUAGE sql IMMUTABLE
AS $$ SELECT coalesce($1, $2) $$;

-- LEN ignores trailing blanks
CREATE FUNCTION len(text) RETURNS integer LANGUAGE sql IMMUTABLE
AS $$ SELECT length(rtrim($1)) $$;

CREATE FUNCTION year(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE
AS $$ SELECT extract(year FROM $1)::integer $$;
CREATE FUNCTION month(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE
AS $$ SELECT extract(month FROM $1)::integer $$;
CREATE FUNCTION day(timestamp) RETURNS integer LANGUAGE sql IMMUTABLE
AS $$ SELECT extract(day FROM $1)::integer $$;

-- DATEDIFF counts the part boundaries crossed between two moments
CREATE FUNCTION datediff(part text, d1 timestamp, d2 timestamp) RETURNS integer LANGUAGE sql IMMUTABLE
AS $$ SELECT CASE lower(part)
    WHEN 'year' THEN extract(year FROM d2)::int - extract(year FROM d1)::int
    WHEN 'yy' THEN extract(year FROM d2)::int - extract(year FROM d1)::int
    WHEN 'month' THEN (extract(year FROM d2)::int - extract(year FROM d1)::int) * 12
                      + extract(month FROM d2)::int - extract(month FROM d1)::int
    WHEN 'mm' THEN (extract(year FROM d2)::int - extract(year FROM d1)::int) * 12
                      + extract(month FROM d2)::int - extract(month FROM d1)::int
    WHEN 'hour' THEN (extract(epoch FROM date_trunc('hour', d2) - date_trunc('hour', d1)) / 3600)::int
    WHEN 'minute' THEN (extract(epoch FROM date_trunc('minute', d2) - date_trunc('minute', d1)) / 60)::int
    WHEN 'second' THEN extract(epoch FROM date_trunc('second', d2) - date_trunc('second', d1))::int
    ELSE d2::date - d1::date END $$;

CREATE FUNCTION dateadd(part text, n integer, d timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE
AS $$ SELECT d + CASE lower(part)
    WHEN 'year' THEN make_interval(years => n) WHEN 'yy' THEN make_interval(years => n)
    WHEN 'month' THEN make_interval(months => n) WHEN 'mm' THEN make_interval(months => n)
    WHEN 'hour' THEN make_interval(hours => n) WHEN 'minute' THEN make_interval(mins => n)
    WHEN 'second' THEN make_interval(secs => n) ELSE make_interval(days => n) END $$;

CREATE FUNCTION datepart(part text, d timestamp) RETURNS integer LANGUAGE sql IMMUTABLE
AS $$ SELECT CASE lower(part) WHEN 'dw' THEN extract(dow FROM d)::int + 1
    WHEN 'yy' THEN extract(year FROM d)::int WHEN 'mm' THEN extract(month FROM d)::int
    WHEN 'dd' THEN extract(day FROM d)::int ELSE date_part(lower(part), d)::int END $$;

-- CONVERT(varchar, datetime, style) for the styles the program uses (and a few neighbours)
CREATE FUNCTION convert_style(d timestamp, style integer) RETURNS text LANGUAGE sql IMMUTABLE
AS $$ SELECT to_char(d, CASE style
    WHEN 101 THEN 'MM/DD/YYYY' WHEN 103 THEN 'DD/MM/YYYY' WHEN 104 THEN 'DD.MM.YYYY'
    WHEN 105 THEN 'DD-MM-YYYY' WHEN 108 THEN 'HH24:MI:SS' WHEN 111 THEN 'YYYY/MM/DD'
    WHEN 112 THEN 'YYYYMMDD' WHEN 23 THEN 'YYYY-MM-DD' WHEN 121 THEN 'YYYY-MM-DD HH24:MI:SS.MS'
    ELSE 'YYYY-MM-DD HH24:MI:SS' END) $$;
