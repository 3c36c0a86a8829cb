' SQL Server stand-in: entry point. Listens for TDS on 127.0.0.1 (TDS_PORT, default 1433) and keeps the databases in PostgreSQL (PG_HOST/PG_PORT/PG_USER).
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Npgsql

''' <summary>
''' Starts the server and holds the PostgreSQL side shared by every session. Main reads the PG_* and
''' TDS_PORT settings, runs BootstrapSql in template1 and postgres, then accepts local TCP clients
''' forever and hands each one to a TdsConnection on its own background thread. ConnectionString
''' builds every Npgsql connection string from the three settings, so Main must overwrite them
''' before its first Bootstrap call. CreateDatabase and DropDatabase run one at a time under dbLock
''' and check existence through Session.ResolveDatabase first. The bootstrapped set records which
''' databases already have this run's helpers, so EnsureBootstrapped runs BootstrapSql at most once
''' per name in a process.
''' </summary>
Public Module Program

    ''' <summary>
    ''' Defaults for the PostgreSQL server; Main replaces each one with its environment variable
    ''' when that variable is set and not empty.
    ''' </summary>
    Private pgHost As String = "127.0.0.1"
    Private pgPort As String = "5432"
    Private pgUser As String = "postgres"

    Public Function ConnectionString(database As String) As String
        Return "Host=" & pgHost & ";Port=" & pgPort & ";Username=" & pgUser & ";Database=" & database &
               ";Pooling=true;Maximum Pool Size=200;Timeout=30;Include Error Detail=true"
    End Function

    ''' <summary>
    ''' An unset variable and one set to "" both give def, so TDS_PORT="" still listens on 1433.
    ''' </summary>
    Private Function Env(name As String, def As String) As String
        Dim v = Environment.GetEnvironmentVariable(name)
        Return If(String.IsNullOrEmpty(v), def, v)
    End Function

    Public Sub Main(args As String())
        ' Set before any connection is opened, so Bootstrap and every session map timestamps the
        ' same way.
        AppContext.SetSwitch("Npgsql.EnableLegacyTimestampBehavior", True)
        pgHost = Env("PG_HOST", pgHost)
        pgPort = Env("PG_PORT", pgPort)
        pgUser = Env("PG_USER", pgUser)
        ' CInt throws on a non-numeric TDS_PORT, which ends Main before anything is bootstrapped
        ' or listened on.
        Dim port = CInt(Env("TDS_PORT", "1433"))
        ' every new database is copied from template1, so the helpers go there (and into postgres, which stands for master)
        Bootstrap("template1")
        Bootstrap("postgres")
        ' Bound to the loopback address only, so clients on other machines cannot connect.
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port)
        ' Never exits: Main blocks here for the life of the process, accepting one client per
        ' pass.
        Do
            Dim c = listener.AcceptTcpClient()
            ' One thread per client; background threads do not keep the process alive once it is
            ' told to end.
            Dim th As New Thread(Sub() Call New TdsConnection(c).Run())
            th.IsBackground = True
            th.Start()
        Loop
    End Sub

    ''' <summary>
    ''' Runs the whole BootstrapSql as a single command; every statement in it is written to succeed
    ''' again on a database that already has the helpers, so calling this more than once per
    ''' database is harmless.
    ''' </summary>
    Public Sub Bootstrap(database As String)
        ' not pooled: CREATE DATABASE needs template1 free of connections
        Using c As New NpgsqlConnection(ConnectionString(database) & ";Pooling=false")
            ' Errors from PostgreSQL are not caught here, so a failure in Main stops startup and
            ' one from EnsureBootstrapped reaches the session that asked.
            c.Open()
            Using cmd As New NpgsqlCommand(BootstrapSql, c)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Makes the existence check and the CREATE or DROP of one call a single step with respect to
    ''' other create and drop calls.
    ''' </summary>
    Private ReadOnly dbLock As New Object
    ''' <summary>
    ''' Database names given helpers in this process; every read and write locks the set itself.
    ''' </summary>
    Private ReadOnly bootstrapped As New HashSet(Of String)

    ''' <summary>A database made by an earlier run of the stand-in gets this run's helpers once, on its first session.</summary>
    Public Sub EnsureBootstrapped(pgName As String)
        ' The lock is held while Bootstrap runs, so a second session for the same database waits
        ' rather than running it twice, and sessions for other databases wait too.
        SyncLock bootstrapped
            If bootstrapped.Contains(pgName) Then Return
            ' postgres is not bootstrapped here because Main already did it, but it is still
            ' recorded so the check short-circuits next time.
            If pgName <> "postgres" Then Bootstrap(pgName)
            bootstrapped.Add(pgName)
        End SyncLock
    End Sub

    Public Sub CreateDatabase(name As String)
        SyncLock dbLock
            ' Refuses before any PostgreSQL work, with SQL Server's wording for an existing name.
            If Session.ResolveDatabase(name) IsNot Nothing Then Throw New InvalidOperationException("Database '" & name & "' already exists. Choose a different database name.")
            ' Runs from the postgres database, since a database cannot be created from a
            ' connection to itself.
            Using c As New NpgsqlConnection(ConnectionString("postgres"))
                c.Open()
                ' TEMPLATE template1 copies the helpers Main put there, which is why the new name
                ' is recorded below without running Bootstrap.
                Using cmd As New NpgsqlCommand("CREATE DATABASE " & TSqlRewriter.QuoteId(name) & " TEMPLATE template1", c)
                    cmd.ExecuteNonQuery()
                End Using
                SyncLock bootstrapped
                    ' Stored upper-cased, while EnsureBootstrapped compares names exactly, so a
                    ' later session skips Bootstrap only if its pgName is that upper-cased form.
                    bootstrapped.Add(name.ToUpperInvariant())
                End SyncLock
            End Using
        End SyncLock
    End Sub

    Public Sub DropDatabase(name As String)
        SyncLock dbLock
            ' pgName is the name PostgreSQL knows, as Session.ResolveDatabase returns it, not the
            ' name the client typed.
            Dim pgName = Session.ResolveDatabase(name)
            If pgName Is Nothing Then Throw New InvalidOperationException("Cannot drop the database '" & name & "', because it does not exist.")
            ' Closes this process's idle pooled connections so none of them is left holding the
            ' database.
            NpgsqlConnection.ClearAllPools()
            Using c As New NpgsqlConnection(ConnectionString("postgres"))
                c.Open()
                ' Quoted by doubling embedded double quotes, so a"b becomes "a""b"; WITH (FORCE)
                ' ends any other sessions still connected so the drop can proceed.
                Using cmd As New NpgsqlCommand("DROP DATABASE """ & pgName.Replace("""", """""") & """ WITH (FORCE)", c)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End SyncLock
    End Sub

    ''' <summary>Types, functions, operators and catalog views that let rewritten T-SQL run; idempotent.</summary>
    Public Const BootstrapSql As String = "
CREATE EXTENSION IF NOT EXISTS citext;
-- SQL Server compares an nvarchar column with a number (CODIGO = 5): numbers convert to citext implicitly
DO $$ DECLARE s text; BEGIN
  FOREACH s IN ARRAY ARRAY[
    'CREATE DOMAIN t_tinyint AS smallint CHECK (VALUE BETWEEN 0 AND 255)',
    'CREATE DOMAIN t_bit AS smallint',
    'CREATE DOMAIN t_money AS numeric(19,4)',
    'CREATE DOMAIN t_smallmoney AS numeric(10,4)',
    'CREATE DOMAIN t_datetime AS timestamp(3)',
    'CREATE DOMAIN t_smalldatetime AS timestamp(0)',
    'CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat)',
    'CREATE CAST (integer AS citext) WITH INOUT AS IMPLICIT',
    'CREATE CAST (smallint AS citext) WITH INOUT AS IMPLICIT',
    'CREATE CAST (bigint AS citext) WITH INOUT AS IMPLICIT',
    'CREATE CAST (numeric AS citext) WITH INOUT AS IMPLICIT'] LOOP
    BEGIN EXECUTE s; EXCEPTION WHEN duplicate_object OR duplicate_function THEN NULL; END;
  END LOOP;
END $$;
CREATE OR REPLACE FUNCTION str(x float8, p_len int DEFAULT 10, p_dec int DEFAULT 0) RETURNS text LANGUAGE sql IMMUTABLE AS
  $$ SELECT CASE WHEN x IS NULL THEN NULL WHEN length(s) > p_len THEN repeat('*', p_len) ELSE lpad(s, p_len) END
     FROM (SELECT round(x::numeric, greatest(least(p_dec, 16), 0))::text AS s) q $$;
CREATE OR REPLACE FUNCTION str(x text, p_len int DEFAULT 10, p_dec int DEFAULT 0) RETURNS text LANGUAGE sql IMMUTABLE AS
  $$ SELECT str(btrim(x)::float8, p_len, p_dec) $$;
CREATE OR REPLACE FUNCTION tds_blank(x text, d text) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN btrim(x) = '' THEN d ELSE btrim(x) END $$;
CREATE OR REPLACE FUNCTION year(d timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS $$ SELECT extract(year FROM d)::int $$;
CREATE OR REPLACE FUNCTION month(d timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS $$ SELECT extract(month FROM d)::int $$;
CREATE OR REPLACE FUNCTION day(d timestamp) RETURNS int LANGUAGE sql IMMUTABLE AS $$ SELECT extract(day FROM d)::int $$;
CREATE OR REPLACE FUNCTION getdate() RETURNS timestamp(3) LANGUAGE sql STABLE AS $$ SELECT localtimestamp(3) $$;
CREATE OR REPLACE FUNCTION len(s text) RETURNS int LANGUAGE sql IMMUTABLE AS $$ SELECT length(rtrim(s)) $$;
CREATE OR REPLACE FUNCTION charindex(f text, s text) RETURNS int LANGUAGE sql IMMUTABLE AS $$ SELECT strpos(lower(s), lower(f)) $$;
CREATE OR REPLACE FUNCTION space(n int) RETURNS text LANGUAGE sql IMMUTABLE AS $$ SELECT repeat(' ', n) $$;
CREATE OR REPLACE FUNCTION round(x float8, n int) RETURNS float8 LANGUAGE sql IMMUTABLE AS $$ SELECT round(x::numeric, n)::float8 $$;
CREATE OR REPLACE FUNCTION round(x numeric, n int, f int) RETURNS numeric LANGUAGE sql IMMUTABLE AS $$ SELECT CASE WHEN f = 0 THEN round(x, n) ELSE trunc(x, n) END $$;
CREATE OR REPLACE FUNCTION tds_add_days(d timestamp, n numeric) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$ SELECT d + n * interval '1 day' $$;
CREATE OR REPLACE FUNCTION tds_sub_days(d timestamp, n numeric) RETURNS timestamp LANGUAGE sql IMMUTABLE AS $$ SELECT d - n * interval '1 day' $$;
DO $$ DECLARE s text; BEGIN
  FOREACH s IN ARRAY ARRAY[
    'CREATE OPERATOR + (LEFTARG = timestamp, RIGHTARG = numeric, FUNCTION = tds_add_days)',
    'CREATE OPERATOR - (LEFTARG = timestamp, RIGHTARG = numeric, FUNCTION = tds_sub_days)'] LOOP
    BEGIN EXECUTE s; EXCEPTION WHEN duplicate_object OR duplicate_function THEN NULL; END;
  END LOOP;
END $$;
CREATE OR REPLACE FUNCTION object_id(n text) RETURNS int LANGUAGE sql STABLE AS $$
  SELECT o FROM (
    SELECT c.oid::int AS o FROM pg_class c JOIN pg_namespace s ON s.oid = c.relnamespace
     WHERE s.nspname = 'public' AND c.relkind IN ('r', 'v', 'p') AND c.relname = upper(regexp_replace(n, '^(\[?dbo\]?\.)|[\[\]]', '', 'gi'))
    UNION ALL
    SELECT k.oid::int FROM pg_constraint k JOIN pg_namespace s ON s.oid = k.connamespace
     WHERE s.nspname = 'public' AND k.conname = upper(regexp_replace(n, '^(\[?dbo\]?\.)|[\[\]]', '', 'gi'))) q LIMIT 1 $$;
CREATE OR REPLACE FUNCTION object_id(n text, t text) RETURNS int LANGUAGE sql STABLE AS $$ SELECT object_id(n) $$;
CREATE OR REPLACE FUNCTION db_id(n text) RETURNS int LANGUAGE sql STABLE AS $$
  SELECT oid::int FROM pg_database WHERE lower(datname) = lower(CASE WHEN lower(n) = 'master' THEN 'postgres' ELSE n END) $$;
CREATE SCHEMA IF NOT EXISTS ""INFORMATION_SCHEMA"";
CREATE SCHEMA IF NOT EXISTS ""SYS"";
CREATE OR REPLACE VIEW ""INFORMATION_SCHEMA"".""TABLES"" AS
  SELECT current_database()::citext AS ""TABLE_CATALOG"", 'dbo'::citext AS ""TABLE_SCHEMA"", c.relname::citext AS ""TABLE_NAME"",
         (CASE c.relkind WHEN 'v' THEN 'VIEW' ELSE 'BASE TABLE' END)::citext AS ""TABLE_TYPE""
    FROM pg_class c JOIN pg_namespace s ON s.oid = c.relnamespace WHERE s.nspname = 'public' AND c.relkind IN ('r', 'v', 'p');
CREATE OR REPLACE VIEW ""INFORMATION_SCHEMA"".""COLUMNS"" AS
  SELECT current_database()::citext AS ""TABLE_CATALOG"", 'dbo'::citext AS ""TABLE_SCHEMA"", c.relname::citext AS ""TABLE_NAME"",
         a.attname::citext AS ""COLUMN_NAME"", a.attnum::int AS ""ORDINAL_POSITION"",
         (CASE WHEN a.attnotnull THEN 'NO' ELSE 'YES' END)::citext AS ""IS_NULLABLE"",
         (CASE t.typname WHEN 't_tinyint' THEN 'tinyint' WHEN 't_bit' THEN 'bit' WHEN 't_money' THEN 'money' WHEN 't_smallmoney' THEN 'smallmoney'
            WHEN 't_datetime' THEN 'datetime' WHEN 't_smalldatetime' THEN 'smalldatetime' WHEN 'int4' THEN 'int' WHEN 'int2' THEN 'smallint'
            WHEN 'int8' THEN 'bigint' WHEN 'citext' THEN 'nvarchar' WHEN 'float8' THEN 'float' WHEN 'float4' THEN 'real' WHEN 'bytea' THEN 'image'
            WHEN 'numeric' THEN 'decimal' WHEN 'timestamp' THEN 'datetime2' ELSE t.typname END)::citext AS ""DATA_TYPE""
    FROM pg_attribute a JOIN pg_class c ON c.oid = a.attrelid JOIN pg_namespace s ON s.oid = c.relnamespace JOIN pg_type t ON t.oid = a.atttypid
   WHERE s.nspname = 'public' AND c.relkind IN ('r', 'v') AND a.attnum > 0 AND NOT a.attisdropped;
CREATE OR REPLACE VIEW ""INFORMATION_SCHEMA"".""CONSTRAINT_TABLE_USAGE"" AS
  SELECT current_database()::citext AS ""TABLE_CATALOG"", 'dbo'::citext AS ""TABLE_SCHEMA"", c.relname::citext AS ""TABLE_NAME"",
         'dbo'::citext AS ""CONSTRAINT_SCHEMA"", k.conname::citext AS ""CONSTRAINT_NAME""
    FROM pg_constraint k JOIN pg_class c ON c.oid = k.conrelid JOIN pg_namespace s ON s.oid = c.relnamespace WHERE s.nspname = 'public';
CREATE OR REPLACE VIEW ""INFORMATION_SCHEMA"".""TABLE_CONSTRAINTS"" AS
  SELECT current_database()::citext AS ""CONSTRAINT_CATALOG"", 'dbo'::citext AS ""CONSTRAINT_SCHEMA"", k.conname::citext AS ""CONSTRAINT_NAME"",
         current_database()::citext AS ""TABLE_CATALOG"", 'dbo'::citext AS ""TABLE_SCHEMA"", c.relname::citext AS ""TABLE_NAME"",
         (CASE k.contype WHEN 'p' THEN 'PRIMARY KEY' WHEN 'u' THEN 'UNIQUE' WHEN 'f' THEN 'FOREIGN KEY' ELSE 'CHECK' END)::citext AS ""CONSTRAINT_TYPE""
    FROM pg_constraint k JOIN pg_class c ON c.oid = k.conrelid JOIN pg_namespace s ON s.oid = c.relnamespace
   WHERE s.nspname = 'public' AND k.contype IN ('p', 'u', 'f', 'c');
CREATE TABLE IF NOT EXISTS ""SYS"".""PROCEDURES"" (""NAME"" text PRIMARY KEY, ""DEFINITION"" text NOT NULL);
CREATE OR REPLACE VIEW ""SYS"".""DATABASES"" AS
  SELECT (CASE WHEN datname = 'postgres' THEN 'master' ELSE datname END)::citext AS ""NAME"", oid::int AS ""DATABASE_ID""
    FROM pg_database WHERE datallowconn AND datname NOT IN ('template0', 'template1');
CREATE OR REPLACE VIEW ""SYS"".""SYSDATABASES"" AS SELECT ""NAME"", ""DATABASE_ID"" AS ""DBID"" FROM ""SYS"".""DATABASES"";
CREATE OR REPLACE VIEW ""SYS"".""OBJECTS"" AS
  SELECT c.relname::citext AS ""NAME"", c.oid::int AS ""OBJECT_ID"", (CASE c.relkind WHEN 'v' THEN 'V' ELSE 'U' END)::citext AS ""TYPE""
    FROM pg_class c JOIN pg_namespace s ON s.oid = c.relnamespace WHERE s.nspname = 'public' AND c.relkind IN ('r', 'v')
  UNION ALL
  SELECT k.conname::citext, k.oid::int, (CASE k.contype WHEN 'p' THEN 'PK' WHEN 'f' THEN 'F' WHEN 'u' THEN 'UQ' ELSE 'C' END)::citext
    FROM pg_constraint k JOIN pg_namespace s ON s.oid = k.connamespace WHERE s.nspname = 'public';
CREATE OR REPLACE VIEW ""SYS"".""SYSOBJECTS"" AS SELECT ""NAME"", ""OBJECT_ID"" AS ""ID"", ""TYPE"" AS ""XTYPE"" FROM ""SYS"".""OBJECTS"";
CREATE OR REPLACE VIEW ""SYS"".""TABLES"" AS SELECT ""NAME"", ""OBJECT_ID"" FROM ""SYS"".""OBJECTS"" WHERE ""TYPE"" = 'U';
CREATE OR REPLACE VIEW ""SYS"".""COLUMNS"" AS
  SELECT a.attname::citext AS ""NAME"", a.attrelid::int AS ""OBJECT_ID"", a.attnum::int AS ""COLUMN_ID""
    FROM pg_attribute a JOIN pg_class c ON c.oid = a.attrelid JOIN pg_namespace s ON s.oid = c.relnamespace
   WHERE s.nspname = 'public' AND c.relkind = 'r' AND a.attnum > 0 AND NOT a.attisdropped;
CREATE OR REPLACE VIEW ""SYS"".""INDEXES"" AS
  SELECT coalesce(obj_description(ic.oid, 'pg_class'), ic.relname)::citext AS ""NAME"",
         i.indrelid::int AS ""OBJECT_ID"", (CASE WHEN i.indisprimary THEN 1 ELSE 0 END)::smallint AS ""IS_PRIMARY_KEY"",
         (CASE WHEN i.indisunique THEN 1 ELSE 0 END)::smallint AS ""IS_UNIQUE""
    FROM pg_index i JOIN pg_class ic ON ic.oid = i.indexrelid JOIN pg_namespace s ON s.oid = ic.relnamespace
   WHERE s.nspname = 'public';
"

End Module
