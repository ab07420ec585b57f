// Stands in for SQL Server's built-in types, functions and catalog views: PostgreSQL objects made once in the public schema.
namespace SqlServerStandIn;

/// <summary>
/// In this stub every procedure has object_id 0 in sys.objects, OBJECT_ID returns 1 for a
/// procedure, and OBJECT_ID ignores its second argument; SQL Server gives each object its own id
/// and filters OBJECT_ID by the type given. sys.databases here numbers databases in name order, so
/// the ids shift when a database is added, and its create_date is the current time; SQL Server
/// keeps a fixed database_id and the real creation date.
/// </summary>
public static class Setup
{
    /// <summary>
    /// Some functions here do less than SQL Server's. DATEDIFF counts days for any part other than
    /// year, month, hour, minute and second, including week, quarter and millisecond. CONVERT
    /// styles 1 and 3 are read with four-digit years, where SQL Server expects two. STR cuts a
    /// number that is too wide, where SQL Server returns asterisks. ISNUMERIC rejects forms SQL
    /// Server accepts, such as exponents and currency signs. tinyint has no 0–255 range check. A
    /// string that is not a number, 'true' or 'false' becomes bit 0 instead of raising a conversion
    /// error.
    /// </summary>
    public const string Sql = """
create table if not exists public.tds_databases(name text primary key, schema text not null, source text);
alter table public.tds_databases add column if not exists source text;
create table if not exists public.tds_procs(schema text, name text, body text not null, primary key(schema, name));
create table if not exists public.tds_names(lname text primary key, name text not null);
insert into public.tds_databases values ('master', 'master') on conflict do nothing;
create schema if not exists master;
create schema if not exists sys;
create or replace view sys.databases as select name, (row_number() over (order by name))::int as database_id, localtimestamp(3) as create_date from public.tds_databases;
create or replace view sys.objects as
  select c.relname::text as name, c.oid::int as object_id, (case c.relkind when 'v' then 'V' else 'U' end)::char(2) as type, n.nspname::text as schema_name
  from pg_class c join pg_namespace n on n.oid = c.relnamespace where c.relkind in ('r','v') and n.nspname = current_schema()
  union all select p.name, 0, 'P', p.schema from public.tds_procs p where p.schema = current_schema()
  union all select f.proname::text, f.oid::int, 'FN', n.nspname::text from pg_proc f join pg_namespace n on n.oid = f.pronamespace where n.nspname = current_schema();
create or replace view sys.tables as select name, object_id from sys.objects where type = 'U';
create or replace view sys.views as select name, object_id from sys.objects where type = 'V';
create or replace view sys.procedures as select name, object_id from sys.objects where type = 'P';

do $$ begin
  if not exists (select 1 from pg_type where typname = 'tbit') then
    create type public.tbit;
    create function public.tbit_in(cstring) returns public.tbit as 'int4in' language internal immutable strict;
    create function public.tbit_out(public.tbit) returns cstring as 'int4out' language internal immutable strict;
    create function public.tbit_recv(internal) returns public.tbit as 'int4recv' language internal immutable strict;
    create function public.tbit_send(public.tbit) returns bytea as 'int4send' language internal immutable strict;
    create type public.tbit (input = public.tbit_in, output = public.tbit_out, receive = public.tbit_recv, send = public.tbit_send, like = int4, category = 'N');
    create cast (public.tbit as int4) without function as implicit;
    create function public.tbit(int4) returns public.tbit as 'select null::public.tbit' language sql immutable strict;
    create cast (int4 as public.tbit) with function public.tbit(int4) as assignment;
    create function public.tbit(bool) returns public.tbit as 'select null::public.tbit' language sql immutable strict;
    create cast (bool as public.tbit) with function public.tbit(bool) as assignment;
    create function public.tbit(text) returns public.tbit as 'select null::public.tbit' language sql immutable strict;
    create cast (text as public.tbit) with function public.tbit(text) as assignment;
    create type public.ttinyint;
    create function public.ttinyint_in(cstring) returns public.ttinyint as 'int4in' language internal immutable strict;
    create function public.ttinyint_out(public.ttinyint) returns cstring as 'int4out' language internal immutable strict;
    create function public.ttinyint_recv(internal) returns public.ttinyint as 'int4recv' language internal immutable strict;
    create function public.ttinyint_send(public.ttinyint) returns bytea as 'int4send' language internal immutable strict;
    create type public.ttinyint (input = public.ttinyint_in, output = public.ttinyint_out, receive = public.ttinyint_recv, send = public.ttinyint_send, like = int4, category = 'N');
    create cast (public.ttinyint as int4) without function as implicit;
    create cast (int4 as public.ttinyint) without function as assignment;
    create function public.text_plus(text, text) returns text as 'select $1 || $2' language sql immutable;
    create operator public.+ (leftarg = text, rightarg = text, function = public.text_plus);
    create function public.ts_plus(timestamp, int4) returns timestamp as 'select $1 + make_interval(days => $2)' language sql immutable;
    create operator public.+ (leftarg = timestamp, rightarg = int4, function = public.ts_plus);
    create function public.ts_minus(timestamp, int4) returns timestamp as 'select $1 - make_interval(days => $2)' language sql immutable;
    create operator public.- (leftarg = timestamp, rightarg = int4, function = public.ts_minus);
  end if;
end $$;

create or replace function public.tbit(int4) returns public.tbit as 'select public.tbit_in((case when $1 <> 0 then ''1'' else ''0'' end)::cstring)' language sql immutable strict;
create or replace function public.tbit(bool) returns public.tbit as 'select public.tbit_in((case when $1 then ''1'' else ''0'' end)::cstring)' language sql immutable strict;
create or replace function public.tbit(text) returns public.tbit as 'select public.tbit_in((case when lower(btrim($1)) in (''1'', ''true'') then ''1'' when $1 ~ ''^\s*-?[0-9]+\s*$'' and $1::int8 <> 0 then ''1'' else ''0'' end)::cstring)' language sql immutable strict;
-- GETDATE keeps SQL Server's datetime precision (1/300 s), so values read back compare equal
-- SQL Server converts between strings and numbers where PostgreSQL would not: comparisons of a text with a number compare numbers,
-- and text goes into number and date columns.
do $$ declare t text; op text; s text; begin
  foreach t in array array['int4', 'int8', 'numeric'] loop
    foreach op in array array['=', '<>', '<', '>', '<=', '>='] loop
      if not exists (select 1 from pg_operator where oprname = op and oprleft = 'text'::regtype and oprright = t::regtype) then
        execute format('create function public.tds_cmp_%s_%s(text, %s) returns bool as ''select $1::numeric %s $2'' language sql immutable', t, md5(op), t, op);
        execute format('create operator public.%s (leftarg = text, rightarg = %s, function = public.tds_cmp_%s_%s)', op, t, t, md5(op));
        execute format('create function public.tds_cmp2_%s_%s(%s, text) returns bool as ''select $1 %s $2::numeric'' language sql immutable', t, md5(op), t, op);
        execute format('create operator public.%s (leftarg = %s, rightarg = text, function = public.tds_cmp2_%s_%s)', op, t, t, md5(op));
      end if;
    end loop;
  end loop;
  -- LIKE on a number compares its text
  foreach t in array array['int4', 'int8', 'numeric'] loop
    if not exists (select 1 from pg_operator where oprname = '~~' and oprleft = t::regtype and oprright = 'text'::regtype) then
      execute format('create function public.tds_like_%s(%s, text) returns bool as ''select $1::text like $2'' language sql immutable', t, t);
      execute format('create operator public.~~ (leftarg = %s, rightarg = text, function = public.tds_like_%s)', t, t);
    end if;
  end loop;
  foreach s in array array['text', 'varchar'] loop
    foreach t in array array['int2', 'int4', 'int8', 'numeric', 'float8', 'timestamp', 'date'] loop
      if not exists (select 1 from pg_cast where castsource = s::regtype and casttarget = t::regtype) then
        execute format('create cast (%s as %s) with inout as assignment', s, t);
      end if;
    end loop;
  end loop;
end $$;

-- SUM of int is int in SQL Server (the session's search_path puts public before pg_catalog)
do $$ begin
  if not exists (select 1 from pg_proc p join pg_namespace n on n.oid = p.pronamespace where n.nspname = 'public' and p.proname = 'sum') then
    create aggregate public.sum(int4) (sfunc = int4pl, stype = int4);
  end if;
end $$;

-- CAST/CONVERT to an integer type cuts the fraction off, as SQL Server does (PostgreSQL rounds)
do $$ declare t text; a text; begin
  foreach t in array array['int2', 'int4', 'int8'] loop
    foreach a in array array['numeric', 'float8'] loop
      execute format('create or replace function public.tsql_%s(%s) returns %s as ''select trunc($1)::%s'' language sql immutable', t, a, t, t);
    end loop;
    execute format('create or replace function public.tsql_%s(text) returns %s as ''select trunc(btrim($1)::numeric)::%s'' language sql immutable', t, t, t);
    foreach a in array array['int4', 'int8'] loop
      execute format('create or replace function public.tsql_%s(%s) returns %s as ''select $1::%s'' language sql immutable', t, a, t, t);
    end loop;
  end loop;
end $$;

create or replace function public.getdate() returns timestamp as $$
  select (date_trunc('second', t) + round((extract(microseconds from t)::numeric % 1000000) * 0.0003) / 0.3 * interval '1 millisecond')::timestamp(3)
  from (select localtimestamp as t) x $$ language sql stable;
create or replace function public.len(text) returns int as 'select length(rtrim($1))' language sql immutable;
create or replace function public.charindex(text, text, int default 1) returns int as
  'select case when $3 <= 1 then strpos($2, $1) else coalesce(nullif(strpos(substr($2, $3), $1), 0) + $3 - 1, 0) end' language sql immutable;
create or replace function public.tsql_str(float8, int default 10, int default 0) returns text as
  'select lpad(round($1::numeric, $3)::text, $2)' language sql immutable;
create or replace function public.isnumeric(text) returns int as
  'select case when $1 ~ ''^\s*[-+]?([0-9]+\.?[0-9]*|\.[0-9]+)\s*$'' then 1 else 0 end' language sql immutable;
create or replace function public.tds_lastval() returns numeric as $$
begin return lastval(); exception when others then return null; end $$ language plpgsql volatile;
create or replace function public.tsql_datediff(part text, a timestamp, b timestamp) returns int as $$
  select case lower(part)
    when 'year' then extract(year from b)::int - extract(year from a)::int
    when 'month' then (extract(year from b)::int - extract(year from a)::int) * 12 + extract(month from b)::int - extract(month from a)::int
    when 'hour' then (extract(epoch from date_trunc('hour', b) - date_trunc('hour', a)) / 3600)::int
    when 'minute' then (extract(epoch from date_trunc('minute', b) - date_trunc('minute', a)) / 60)::int
    when 'second' then extract(epoch from date_trunc('second', b) - date_trunc('second', a))::int
    else (b::date - a::date) end $$ language sql immutable;
create or replace function public.tsql_convert_text(v timestamp, style int) returns text as $$
  select case style
    when 111 then to_char(v, 'YYYY/MM/DD') when 11 then to_char(v, 'YY/MM/DD')
    when 112 then to_char(v, 'YYYYMMDD') when 12 then to_char(v, 'YYMMDD')
    when 101 then to_char(v, 'MM/DD/YYYY') when 103 then to_char(v, 'DD/MM/YYYY')
    when 102 then to_char(v, 'YYYY.MM.DD') when 23 then to_char(v, 'YYYY-MM-DD')
    when 108 then to_char(v, 'HH24:MI:SS') when 8 then to_char(v, 'HH24:MI:SS')
    when 120 then to_char(v, 'YYYY-MM-DD HH24:MI:SS') when 20 then to_char(v, 'YYYY-MM-DD HH24:MI:SS')
    when 121 then to_char(v, 'YYYY-MM-DD HH24:MI:SS.MS') when 126 then to_char(v, 'YYYY-MM-DD"T"HH24:MI:SS.MS')
    else to_char(v, 'Mon FMDD YYYY FMHH12:MIAM') end $$ language sql immutable;
create or replace function public.tsql_convert_datetime(v text, style int) returns timestamp as $$
  select case when v is null or btrim(v) = '' then case when v is null then null else timestamp '1900-01-01' end
    when style in (101, 1) then to_timestamp(v, 'MM/DD/YYYY')::timestamp
    when style in (103, 3) then to_timestamp(v, 'DD/MM/YYYY')::timestamp
    when style = 112 then to_timestamp(v, 'YYYYMMDD')::timestamp
    else v::timestamp end $$ language sql immutable;
-- a string compared with a datetime is read as a datetime, as SQL Server converts it (datetime ranks above the string types)
do $$ declare op text; begin
  foreach op in array array['=', '<>', '<', '>', '<=', '>='] loop
    if not exists (select 1 from pg_operator where oprname = op and oprleft = 'timestamp'::regtype and oprright = 'text'::regtype) then
      execute format('create function public.tds_cmpdt_%s(timestamp, text) returns bool as ''select $1 operator(pg_catalog.%s) public.tsql_convert_datetime($2, 0)'' language sql immutable', md5(op), op);
      execute format('create operator public.%s (leftarg = timestamp, rightarg = text, function = public.tds_cmpdt_%s)', op, md5(op));
      execute format('create function public.tds_cmpdt2_%s(text, timestamp) returns bool as ''select public.tsql_convert_datetime($1, 0) operator(pg_catalog.%s) $2'' language sql immutable', md5(op), op);
      execute format('create operator public.%s (leftarg = text, rightarg = timestamp, function = public.tds_cmpdt2_%s)', op, md5(op));
    end if;
  end loop;
end $$;
-- text compares as under a Persian collation: the Arabic letter forms ك (kaf) and ي, ى (yeh) equal the Persian ک and ی in =, <> and LIKE
do $$ declare op text; sel text[]; begin
  foreach op in array array['=', '<>', '~~', '!~~'] loop
    execute format('create or replace function public.tds_fa_%s(text, text) returns bool as %L language sql immutable', md5(op),
      format('select translate($1, %L, %L) operator(pg_catalog.%s) translate($2, %L, %L)', 'كيى', 'کیی', op, 'كيى', 'کیی'));
    sel := case op when '=' then array['eqsel', 'eqjoinsel'] when '<>' then array['neqsel', 'neqjoinsel'] when '~~' then array['likesel', 'likejoinsel'] else array['nlikesel', 'nlikejoinsel'] end;
    if not exists (select 1 from pg_operator where oprname = op and oprleft = 'text'::regtype and oprright = 'text'::regtype and oprnamespace = 'public'::regnamespace) then
      execute format('create operator public.%s (leftarg = text, rightarg = text, function = public.tds_fa_%s, restrict = %s, join = %s)', op, md5(op), sel[1], sel[2]);
    end if;
  end loop;
end $$;
-- a string goes into a bit or tinyint column as SQL Server converts it ('1', '0', 'true', 'false')
do $$ declare s text; begin
  foreach s in array array['varchar'] loop
    if not exists (select 1 from pg_cast where castsource = s::regtype and casttarget = 'public.tbit'::regtype) then
      execute format('create cast (%s as public.tbit) with function public.tbit(text) as assignment', s);
    end if;
  end loop;
  foreach s in array array['text', 'varchar'] loop
    if not exists (select 1 from pg_cast where castsource = s::regtype and casttarget = 'public.ttinyint'::regtype) then
      execute format('create cast (%s as public.ttinyint) with inout as assignment', s);
    end if;
  end loop;
end $$;
create or replace function public.object_id(text, text default null) returns int as $$
  declare n text := lower(replace(replace($1, '[', ''), ']', '')); s text := current_schema(); r int;
  begin
    if n like 'tempdb..%' then n := substr(n, 9); s := null; end if;
    if n like 'dbo.%' then n := substr(n, 5); end if;
    if s is null then select c.oid::int into r from pg_class c where c.relname = n and c.relpersistence = 't' and pg_table_is_visible(c.oid); return r; end if;
    select c.oid::int into r from pg_class c join pg_namespace ns on ns.oid = c.relnamespace where ns.nspname = s and c.relname = n and c.relkind in ('r','v');
    if r is null then select 1 into r from public.tds_procs p where p.schema = s and p.name = n; end if;
    if r is null then select f.oid::int into r from pg_proc f join pg_namespace ns on ns.oid = f.pronamespace where ns.nspname = s and f.proname = n limit 1; end if;
    return r;
  end $$ language plpgsql stable;
create or replace function public.db_id(text default null) returns int as
  'select database_id from sys.databases where lower(name) = lower(coalesce($1, current_schema()))' language sql stable;
""";
}
