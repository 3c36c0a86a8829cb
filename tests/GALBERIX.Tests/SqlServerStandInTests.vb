' Tests of the SQL Server stand-in (stubs/SqlServer): its T-SQL rewriting rules, and one round trip through SqlClient to 127.0.0.1:1433.
Imports System.Data.SqlClient
Imports SqlServerStandIn
Imports Xunit

Public Class SqlServerStandInTests

    ''' <summary>The PostgreSQL text of each statement of a batch (IF/BEGIN bodies included, in order).</summary>
    Private Shared Function Pg(sql As String) As List(Of String)
        Dim r As New List(Of String)
        ' ParseBatch yields the top-level statements; Collect flattens each one, so the statements
        ' inside IF and BEGIN bodies add their rewritten text in the order they appear in the
        ' batch.
        For Each st In TSqlTokens.ParseBatch(sql)
            Collect(st, r)
        Next
        Return r
    End Function

    ''' <summary>
    ''' Recursive walk over a parsed statement. A PlainStmt is rewritten and its Sql added. For an
    ''' IfStmt only ThenStmt is followed, so the condition's tokens never reach the list. Every
    ''' other statement is cast to BlockStmt and its Items are walked in order.
    ''' </summary>
    Private Shared Sub Collect(st As TStmt, r As List(Of String))
        If TypeOf st Is PlainStmt Then
            r.Add(TSqlRewriter.Rewrite(DirectCast(st, PlainStmt).Toks).Sql)
        ElseIf TypeOf st Is IfStmt Then
            Collect(DirectCast(st, IfStmt).ThenStmt, r)
        Else
            For Each s In DirectCast(st, BlockStmt).Items
                Collect(s, r)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Assert.Single fails the test unless the batch, nested bodies included, yields exactly one
    ''' statement, so each use checks the split as well as the text.
    ''' </summary>
    Private Shared Function One(sql As String) As String
        Dim r = Pg(sql)
        Assert.Single(r)
        Return r(0)
    End Function

    <Fact>
    Public Sub Names_are_quoted_upper_case_and_brackets_dbo_and_parameters_are_translated()
        ' Each identifier is upper-cased and double-quoted, brackets become double quotes, and the
        ' dbo. prefix is dropped. The N prefix of the Unicode literal is removed, while its
        ' doubled quote is kept. @numero and @NUMERO both become $1, so ParamNames holds a single
        ' upper-cased name.
        Dim rw = TSqlRewriter.Rewrite(TSqlTokens.Tokenize("SELECT Nombre AS [NUMERO CAJA], c.x FROM dbo.[Tabla_Cajas] c WHERE c.Numero = @numero AND c.Nombre LIKE N'%ñ''a%' AND c.Numero <> @NUMERO"))
        Assert.Equal("SELECT ""NOMBRE"" AS ""NUMERO CAJA"" , ""C"".""X"" FROM ""TABLA_CAJAS"" ""C"" WHERE ""C"".""NUMERO"" = $1 AND ""C"".""NOMBRE"" LIKE '%ñ''a%' AND ""C"".""NUMERO"" <> $1", rw.Sql)
        Assert.Equal({"@NUMERO"}, rw.ParamNames.ToArray())
        ' result columns keep the spelling the statement used
        Assert.Equal("Nombre", rw.Spellings("NOMBRE"))
        Assert.Equal("NUMERO CAJA", rw.Spellings("NUMERO CAJA"))
    End Sub

    <Fact>
    Public Sub Top_becomes_limit_at_its_own_level_nulls_sort_first_and_functions_are_mapped()
        ' The outer TOP 1 becomes LIMIT 1 at the end of the outer statement, while TOP (1) becomes
        ' LIMIT ( 1 ) inside the subquery's parentheses. Ascending keys get NULLS FIRST and DESC
        ' keys get NULLS LAST. ISNULL becomes coalesce, CONVERT becomes cast, and IIF becomes
        ' CASE. RIGHT, LTRIM, STR and YEAR pass through as lower-case calls.
        Dim sql = One("SELECT TOP 1 A, (SELECT TOP (1) B FROM T2 WHERE T2.K = T1.K ORDER BY B DESC) AS ULT, ISNULL(C, 0), CONVERT(DATE, F), RIGHT('00000' + LTRIM(STR(N)), 5), YEAR(F), IIF(A > 1, 'x', 'y') FROM T1 ORDER BY A")
        Assert.Equal("SELECT ""A"" , ( SELECT ""B"" FROM ""T2"" WHERE ""T2"".""K"" = ""T1"".""K"" ORDER BY ""B"" DESC NULLS LAST LIMIT ( 1 ) ) AS ""ULT"" , coalesce ( ""C"" , 0 ) , " &
                     "cast ( ""F"" AS date ) , right ( '00000' + ltrim ( str ( ""N"" ) ) , 5 ) , year ( ""F"" ) , CASE WHEN ""A"" > 1 THEN 'x' ELSE 'y' END FROM ""T1"" ORDER BY ""A"" NULLS FIRST LIMIT 1", sql)
    End Sub

    <Fact>
    Public Sub Create_table_maps_types_and_drops_clustered_asc_and_filegroup()
        ' NVARCHAR(50) becomes citext with the length dropped. DECIMAL(18, 4) becomes
        ' numeric(18,4) with no space. TINYINT, MONEY, DATETIME and BIT map to the t_ types, IMAGE
        ' to bytea, and INTEGER and REAL stay as they are. CLUSTERED, ASC and ON [PRIMARY]
        ' disappear.
        Dim sql = One("CREATE TABLE COLA (REGISTRO_CUIT INTEGER NOT NULL, NUMERO_LOCAL TINYINT NOT NULL, NOMBRE NVARCHAR(50), IMPORTE MONEY, FECHA DATETIME, ANULADO BIT, FOTO IMAGE, CANT DECIMAL(18, 4), P REAL, CONSTRAINT PK_COLA PRIMARY KEY CLUSTERED (REGISTRO_CUIT ASC, NUMERO_LOCAL)) ON [PRIMARY]")
        Assert.Equal("CREATE TABLE ""COLA"" ( ""REGISTRO_CUIT"" integer NOT NULL , ""NUMERO_LOCAL"" t_tinyint NOT NULL , ""NOMBRE"" citext , ""IMPORTE"" t_money , ""FECHA"" t_datetime , " &
                     """ANULADO"" t_bit , ""FOTO"" bytea , ""CANT"" numeric(18,4) , ""P"" real , CONSTRAINT ""PK_COLA"" PRIMARY KEY ( ""REGISTRO_CUIT"" , ""NUMERO_LOCAL"" ) )", sql)
    End Sub

    <Fact>
    Public Sub Migration_ddl_is_rewritten_for_postgresql()
        ' A comma list after ADD becomes one ADD COLUMN per column, and NVARCHAR(MAX) also maps to
        ' citext.
        Assert.Equal("ALTER TABLE ""VENTAS_REMITOS"" ADD COLUMN ""NUMERO_LOCAL"" t_tinyint NOT NULL DEFAULT 0 , ADD COLUMN ""OBS"" citext",
                     One("ALTER TABLE VENTAS_REMITOS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0, OBS NVARCHAR(MAX)"))
        ' A type change with NOT NULL is split into TYPE ... USING "NUMERO1"::integer, which
        ' converts the values already stored, followed by a separate SET NOT NULL.
        Assert.Equal("ALTER TABLE ""VENTAS_PEDIDOS"" ALTER COLUMN ""NUMERO1"" TYPE integer USING ""NUMERO1""::integer, ALTER COLUMN ""NUMERO1"" SET NOT NULL",
                     One("ALTER TABLE VENTAS_PEDIDOS ALTER COLUMN NUMERO1 INT NOT NULL"))
        ' Each name in the DROP COLUMN list gets its own DROP COLUMN.
        Assert.Equal("ALTER TABLE ""T"" DROP COLUMN ""A"" , DROP COLUMN ""B""", One("ALTER TABLE T DROP COLUMN A, B"))
        Assert.Equal("ALTER TABLE ""T"" ADD CONSTRAINT ""PK_T"" PRIMARY KEY ( ""A"" , ""B"" )", One("ALTER TABLE T ADD CONSTRAINT PK_T PRIMARY KEY CLUSTERED (A, B)"))
        ' index names are per table in SQL Server: the PostgreSQL name is unique per table and within 63 bytes, the comment keeps the name
        Dim pgName = TSqlRewriter.IndexPgName("ASIENTOS_TESORERIA", "IX_FECHA")
        ' The index creation and the COMMENT that keeps the SQL Server name are wrapped in one DO
        ' block with $tds$ dollar quoting, so the batch still sees a single statement.
        Assert.Equal("DO $tds$ BEGIN CREATE INDEX """ & pgName & """ ON ""ASIENTOS_TESORERIA"" ( ""REGISTRO_CUIT"" , ""FECHA"" ); COMMENT ON INDEX """ & pgName & """ IS 'IX_FECHA'; END $tds$",
                     One("CREATE NONCLUSTERED INDEX IX_FECHA ON ASIENTOS_TESORERIA (REGISTRO_CUIT, FECHA)"))
        Assert.NotEqual(pgName, TSqlRewriter.IndexPgName("ORDENES_PAGO", "IX_FECHA"))
        Assert.Equal(pgName, TSqlRewriter.IndexPgName("asientos_tesoreria", "ix_fecha"))
        Assert.True(TSqlRewriter.IndexPgName("ASIENTOS_TESORERIA_IMPUTACIONES", "ASIENTOS_TESORERIA_IMPUTACIONES_REGISTRO_CUIT_CODIGO_CUENTA").Length <= 63)
        ' DROP INDEX table.index searches the table's indexes for one whose upper-cased comment,
        ' or its own name when there is no comment, equals the given name. It then drops it
        ' through format with %I, which quotes the name it found.
        Dim drop = One("DROP INDEX ASIENTOS_TESORERIA.IX_FECHA")
        Assert.Contains("i.indrelid = '""ASIENTOS_TESORERIA""'::regclass AND upper(coalesce(obj_description(c.oid, 'pg_class'), c.relname)) = 'IX_FECHA'", drop)
        Assert.Contains("EXECUTE format('DROP INDEX %I', n)", drop)
        ' A 'table.column' first argument renames a column; a plain table name, as in the next
        ' assertion, renames the table.
        Assert.Equal("ALTER TABLE ""PUNTOS_VENTAS_CIERRES_Z"" RENAME COLUMN ""REGISTRO_ULTIMO_TIQUE_CF"" TO ""ULTIMO_REGISTRO""",
                     One("EXEC SP_RENAME 'PUNTOS_VENTAS_CIERRES_Z.REGISTRO_ULTIMO_TIQUE_CF','ULTIMO_REGISTRO'"))
        Assert.Equal("ALTER TABLE ""A_DEBITADOS"" RENAME TO ""A_COBRADOS""", One("EXEC SP_RENAME 'A_DEBITADOS', 'A_COBRADOS'"))
    End Sub

    <Fact>
    Public Sub Update_with_join_and_qualified_targets_becomes_update_from()
        Assert.Equal("UPDATE ""I"" SET ""IMPORTE"" = ""I"".""TOTAL"" FROM ""F"" WHERE ( ""F"".""R"" = ""I"".""R"" ) AND ( ""F"".""LETRA"" = 'C' )",
                     One("UPDATE I SET I.IMPORTE = I.TOTAL FROM I INNER JOIN F ON F.R = I.R WHERE F.LETRA = 'C'"))
    End Sub

    <Fact>
    Public Sub Batches_split_into_statements_and_if_rowcount_blocks()
        ' the TableAdapter batch: two statements, two results
        Assert.Equal(2, Pg("INSERT INTO T (A) VALUES (@A); SELECT A FROM T WHERE A = @A").Count)
        ' INSERT ... SELECT stays one statement
        Assert.Single(Pg("INSERT T (A, B) SELECT A, @B FROM T WHERE C = 1"))
        ' INSERT without INTO gains INTO, and the SELECT after the column list stays part of the
        ' same statement.
        Assert.Equal("INSERT INTO ""T"" ( ""A"" , ""B"" ) SELECT ""A"" , $1 FROM ""T"" WHERE ""C"" = 1", One("INSERT T (A, B) SELECT A, @B FROM T WHERE C = 1"))
        ' the upsert of oArchivos_subir_tablas_por_apareo, without separators
        Dim b = TSqlTokens.ParseBatch("UPDATE T SET T.A = @A WHERE T.K = @K IF @@ROWCOUNT = 0 BEGIN INSERT INTO T (K, A) VALUES (@K, @A) END")
        ' With no semicolons the parser still ends the UPDATE at IF. That gives two statements:
        ' the UPDATE and an IfStmt whose body is the BEGIN ... END block.
        Assert.Equal(2, b.Count)
        Dim cond = DirectCast(b(1), IfStmt)
        ' Cond holds only the condition's tokens, so joining their Text with spaces rebuilds it.
        Assert.Equal("@@ROWCOUNT = 0", String.Join(" ", cond.Cond.Select(Function(t) t.Text)))
        Assert.IsType(Of BlockStmt)(cond.ThenStmt)
        ' CASE ... END inside a statement does not end a block
        Assert.Single(Pg("SELECT CASE WHEN A = 1 THEN 'x' ELSE 'y' END AS C FROM T"))
    End Sub

    <Fact>
    Public Sub Pivot_becomes_grouped_conditional_aggregates()
        ' The IN list [2023/11], [2023/12] becomes one sum(CASE WHEN "MES_ANIO" = 'value' THEN
        ' "PIVOTE" END) per value, aliased with the value. The source's remaining columns, CODIGO
        ' and TOTAL, are selected and grouped. The source itself is kept as the inner FROM, and
        ' the PIVOT alias T names the grouped query.
        Dim sql = One("SELECT * FROM (SELECT LTRIM(STR(YEAR(F.FECHA))) AS MES_ANIO, I.CODIGO, 0.00 AS TOTAL, I.A + I.B AS PIVOTE FROM I INNER JOIN F ON F.K = I.K) AS P PIVOT (SUM(PIVOTE) FOR MES_ANIO IN ([2023/11], [2023/12])) AS T ORDER BY CODIGO")
        Assert.Equal("SELECT * FROM ( SELECT ""CODIGO"" , ""TOTAL"" , sum(CASE WHEN ""MES_ANIO"" = '2023/11' THEN ""PIVOTE"" END) AS ""2023/11"" , sum(CASE WHEN ""MES_ANIO"" = '2023/12' THEN ""PIVOTE"" END) AS ""2023/12"" " &
                     "FROM ( SELECT ltrim ( str ( year ( ""F"".""FECHA"" ) ) ) AS ""MES_ANIO"" , ""I"".""CODIGO"" , 0.00 AS ""TOTAL"" , ""I"".""A"" + ""I"".""B"" AS ""PIVOTE"" FROM ""I"" INNER JOIN ""F"" ON ""F"".""K"" = ""I"".""K"" ) AS ""P"" " &
                     "GROUP BY ""CODIGO"", ""TOTAL"" ) AS ""T"" ORDER BY ""CODIGO"" NULLS FIRST", sql)
    End Sub

    <Fact>
    Public Sub Pivot_over_a_source_selecting_star_groups_by_every_column_the_source_has()
        ' the source's columns come from the server (here: as it would describe them)
        Dim asked As String = Nothing
        ' Because the source selects C.*, its columns are not known from the text. Rewrite calls
        ' the supplied function with the source's rewritten SQL and its parameter names and uses
        ' the list it returns. Here the pivot column CC and the value PIVOTE are removed from that
        ' list, leaving REGISTRO_CUIT, R and K as the grouping columns.
        Dim rw = TSqlRewriter.Rewrite(TSqlTokens.Tokenize("SELECT * FROM (SELECT C.*, D.CC, D.CANTIDAD AS PIVOTE FROM C LEFT JOIN D ON D.R = C.R WHERE C.K = @K) AS P PIVOT (SUM(PIVOTE) FOR CC IN ([1_A], [2_B])) AS C WHERE C.REGISTRO_CUIT = 1"),
                                      Function(q, names)
                                          ' This records exactly what the callback received, so
                                          ' the next assertion can check that the query already
                                          ' uses $1 and that the name list is @K.
                                          asked = q & " " & String.Join(",", names)
                                          Return New List(Of String) From {"REGISTRO_CUIT", "R", "K", "CC", "PIVOTE"}
                                      End Function)
        Assert.Equal("SELECT ""C"".* , ""D"".""CC"" , ""D"".""CANTIDAD"" AS ""PIVOTE"" FROM ""C"" LEFT JOIN ""D"" ON ""D"".""R"" = ""C"".""R"" WHERE ""C"".""K"" = $1 @K", asked)
        Assert.Equal("SELECT * FROM ( SELECT ""REGISTRO_CUIT"" , ""R"" , ""K"" , sum(CASE WHEN ""CC"" = '1_A' THEN ""PIVOTE"" END) AS ""1_A"" , sum(CASE WHEN ""CC"" = '2_B' THEN ""PIVOTE"" END) AS ""2_B"" FROM ( SELECT ""C"".* , ""D"".""CC"" , ""D"".""CANTIDAD"" AS ""PIVOTE"" FROM ""C"" LEFT JOIN ""D"" ON ""D"".""R"" = ""C"".""R"" WHERE ""C"".""K"" = $1 ) AS ""P"" GROUP BY ""REGISTRO_CUIT"", ""R"", ""K"" ) AS ""C"" WHERE ""C"".""REGISTRO_CUIT"" = 1", rw.Sql)
    End Sub

    <Fact>
    Public Sub Case_results_of_text_and_a_number_take_the_number_as_sql_server_does()
        ' The first CASE mixes text (ltrim of str), a column, an empty literal and NULL; the
        ' second CASE has only text results.
        Dim rw = TSqlRewriter.Rewrite(TSqlTokens.Tokenize("SELECT CASE WHEN T = 22 THEN LTRIM(STR(A)) WHEN T = 20 THEN B WHEN T = 23 THEN '' ELSE NULL END AS N, CASE WHEN T = 1 THEN 'x' END AS M FROM X"))
        ' PostgreSQL names the types and points at the result that does not match the ones before it
        Dim pos = rw.Sql.IndexOf("THEN ""B""") + 6
        ' Only the CASE containing the position changes. Each of its results, ELSE included, is
        ' cast to text, passed through tds_blank with '0', and cast to integer. The second CASE is
        ' left as it was.
        Assert.Equal("SELECT CASE WHEN ""T"" = 22 THEN CAST(tds_blank(( ltrim ( str ( ""A"" ) ) )::text, '0') AS integer) WHEN ""T"" = 20 THEN CAST(tds_blank(( ""B"" )::text, '0') AS integer) WHEN ""T"" = 23 THEN CAST(tds_blank(( '' )::text, '0') AS integer) ELSE CAST(tds_blank(( NULL )::text, '0') AS integer) END AS ""N"" , CASE WHEN ""T"" = 1 THEN 'x' END AS ""M"" FROM ""X""", TSqlRewriter.CastCaseResults(rw, pos, "text", "integer").Sql)
        ' a date before text; text with text or a number with a number are PostgreSQL's to match
        Assert.Contains("'19000101') AS timestamp without time zone)", TSqlRewriter.CastCaseResults(rw, pos, "timestamp without time zone", "citext").Sql)
        ' A null return means no cast is offered. Integer against boolean is not a text-and-number
        ' or text-and-date pair, and text against citext is left for PostgreSQL to match.
        Assert.Null(TSqlRewriter.CastCaseResults(rw, pos, "integer", "boolean"))
        Assert.Null(TSqlRewriter.CastCaseResults(rw, pos, "text", "citext"))
    End Sub

    <Fact>
    Public Sub Table_hints_are_dropped_and_the_compatibility_level_is_the_stand_ins_own()
        ' The WITH (UPDLOCK) hint is removed; ISNULL and MAX become coalesce and max.
        Assert.Equal("SELECT coalesce ( max ( ""REGISTRO"" ) , 0 ) + 1 FROM ""COMPRAS_ORDENES_COMPRA"" WHERE ""REGISTRO_CUIT"" = $1", One("SELECT ISNULL(MAX(REGISTRO), 0) + 1 FROM COMPRAS_ORDENES_COMPRA WITH (UPDLOCK) WHERE REGISTRO_CUIT = @REGISTRO_CUIT"))
        ' A hint list is removed whole, and the alias A before it stays.
        Assert.Equal("SELECT * FROM ""T"" ""A"" WHERE ""A"".""K"" = 1", One("SELECT * FROM T A WITH (NOLOCK, ROWLOCK) WHERE A.K = 1"))
        ' This statement produces no SQL to run. Special names the action and SpecialArg carries
        ' the database name without its brackets.
        Dim rw = TSqlRewriter.Rewrite(TSqlTokens.Tokenize("ALTER DATABASE [GT_PRUEBA] SET COMPATIBILITY_LEVEL = 100"))
        Assert.Equal("ALTER_DATABASE", rw.Special)
        Assert.Equal("GT_PRUEBA", rw.SpecialArg)
    End Sub

    <Fact>
    Public Sub Database_and_procedure_statements_are_performed_by_the_stand_in()
        ' Only the action and the name are kept; the PRIMARY file clause is not part of the
        ' result.
        Dim rw = TSqlRewriter.Rewrite(TSqlTokens.Tokenize("CREATE DATABASE [GT_PRUEBA] ON PRIMARY (NAME = GT_PRUEBA, FILENAME = 'C:\GT\GT_PRUEBA.mdf')"))
        Assert.Equal("CREATE_DATABASE", rw.Special)
        Assert.Equal("GT_PRUEBA", rw.SpecialArg)
        ' a procedure body (with BEGIN ... END) is one statement
        Dim b = TSqlTokens.ParseBatch("CREATE PROCEDURE P @A INT AS BEGIN SELECT * FROM T WHERE A = @A END")
        ' The BEGIN ... END after AS stays inside the procedure, so the batch is a single
        ' PlainStmt rather than a statement followed by a block.
        Assert.Single(b)
        Assert.Equal("CREATE_PROCEDURE", TSqlRewriter.Rewrite(DirectCast(b(0), PlainStmt).Toks).Special)
        ' master and dbo are dropped and the catalog view is placed under the SYS schema; @n
        ' becomes $1.
        Assert.Equal("SELECT ""NAME"" FROM ""SYS"".""SYSDATABASES"" WHERE ""NAME"" = $1", One("SELECT name FROM master.dbo.sysdatabases WHERE name = @n"))
    End Sub

    ''' <summary>Round trip through System.Data.SqlClient to the running stand-in (stubs/SqlServer/start.sh).</summary>
    <Fact>
    Public Sub SqlClient_round_trip_through_the_stand_in()
        ' Eight hex digits of a new GUID, upper-cased, give each run its own database name.
        Dim db = "PRUEBA_STANDIN_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
        ' The first connection uses master, because the test database does not exist yet.
        Using cnn As New SqlConnection("Data Source=127.0.0.1,1433;Initial Catalog=master;User ID=sa;Password=standin")
            cnn.Open()
            Using cmd As New SqlCommand("CREATE DATABASE [" & db & "]", cnn)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("SELECT COUNT(*) FROM sys.databases WHERE name = @name", cnn)
                cmd.Parameters.AddWithValue("@name", db)
                ' Assert.Equal on a boxed value compares with Equals, so this also requires
                ' COUNT(*) to come back as an Integer.
                Assert.Equal(1, cmd.ExecuteScalar())
            End Using
        End Using
        ' A second connection opens the new database by name.
        Using cnn As New SqlConnection("Data Source=127.0.0.1,1433;Initial Catalog=" & db & ";User ID=sa;Password=standin")
            cnn.Open()
            Using cmd As New SqlCommand("CREATE TABLE TABLA_CLIENTES (REGISTRO_CUIT INTEGER NOT NULL, NUMERO INT NOT NULL, NOMBRE NVARCHAR(50), SALDO MONEY, TIPO TINYINT, BORRADO BIT, F_ALTA DATETIME, CONSTRAINT PK_TABLA_CLIENTES PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO))", cnn)
                cmd.ExecuteNonQuery()
            End Using
            Dim trs = cnn.BeginTransaction()
            For i = 1 To 2
                Using cmd As New SqlCommand("INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO, NOMBRE, SALDO, TIPO, BORRADO, F_ALTA) VALUES (@REGISTRO_CUIT, @NUMERO, @NOMBRE, @SALDO, @TIPO, @BORRADO, @F_ALTA)", cnn, trs)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", 1)
                    cmd.Parameters.AddWithValue("@NUMERO", i)
                    cmd.Parameters.AddWithValue("@NOMBRE", "Ñandú SA " & i)
                    ' SALDO is 1234.5678 times i, so row 2 holds 2469.1356 and the two rows add up
                    ' to 3703.7034.
                    cmd.Parameters.Add("@SALDO", SqlDbType.Money).Value = 1234.5678D * i
                    cmd.Parameters.Add("@TIPO", SqlDbType.TinyInt).Value = CByte(i)
                    cmd.Parameters.AddWithValue("@BORRADO", i = 2)
                    ' Adding 1 day gives 29 February 2024 (a leap year); adding 2 gives 1 March,
                    ' the only date that passes the >= '20240301' filter below.
                    cmd.Parameters.AddWithValue("@F_ALTA", New DateTime(2024, 2, 28, 10, 30, 15).AddDays(i))
                    Assert.Equal(1, cmd.ExecuteNonQuery())
                End Using
            Next
            ' a primary key violation fails the statement, not the transaction
            Using cmd As New SqlCommand("INSERT INTO TABLA_CLIENTES (REGISTRO_CUIT, NUMERO) VALUES (1, 1)", cnn, trs)
                ' The duplicate key (1, 1) must throw. The Commit that follows, and the DELETE
                ' count of 2 after it, show that both earlier rows survived the failed statement.
                Assert.Throws(Of SqlException)(Sub() cmd.ExecuteNonQuery())
            End Using
            trs.Commit()
            trs = cnn.BeginTransaction()
            Using cmd As New SqlCommand("DELETE FROM TABLA_CLIENTES", cnn, trs)
                ' The DELETE reports both rows, and the rollback restores them for the queries
                ' below.
                Assert.Equal(2, cmd.ExecuteNonQuery())
            End Using
            trs.Rollback()

            Dim dt As New DataTable
            ' LIKE with lower-case 'ñandú' matches 'Ñandú' because NVARCHAR becomes citext. After
            ' the date filter only NUMERO 2 is left for TOP 1.
            Using adt As New SqlDataAdapter("SELECT TOP 1 [NOMBRE] AS [NOMBRE CLIENTE], SALDO, TIPO, BORRADO, F_ALTA, RIGHT('00000' + LTRIM(STR(NUMERO)), 5) AS CODIGO, ISNULL(NOMBRE, '') AS N FROM TABLA_CLIENTES WHERE NOMBRE LIKE '%ñandú%' AND CAST(F_ALTA AS DATE) >= '20240301' ORDER BY NUMERO", cnn)
                adt.Fill(dt)
            End Using
            Assert.Equal(1, dt.Rows.Count)
            Dim r = dt.Rows(0)
            ' The column is named by the bracketed alias, space included, not by NOMBRE.
            Assert.Equal("Ñandú SA 2", r("NOMBRE CLIENTE"))
            Assert.Equal(2469.1356D, r("SALDO"))
            ' TINYINT must come back as Byte, BIT as Boolean and MONEY as Decimal.
            Assert.Equal(CByte(2), r("TIPO"))
            Assert.Equal(True, r("BORRADO"))
            Assert.Equal(New DateTime(2024, 3, 1, 10, 30, 15), r("F_ALTA"))
            ' STR(2) trimmed gives '2'; '00000' + '2' is '000002', and its right 5 characters are
            ' '00002'.
            Assert.Equal("00002", r("CODIGO"))

            ' COUNT(*) and SUM(money) come back as int and decimal
            Using cmd As New SqlCommand("SELECT COUNT(*), SUM(SALDO) FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @R", cnn)
                cmd.Parameters.AddWithValue("@R", 1)
                Using rd = cmd.ExecuteReader()
                    Assert.True(rd.Read())
                    Assert.Equal(2, rd(0))
                    Assert.Equal(3703.7034D, rd(1))
                End Using
            End Using
        End Using
        ' Clearing the pools closes the pooled connections to the test database before it is
        ' dropped from master.
        SqlConnection.ClearAllPools()
        Using cnn As New SqlConnection("Data Source=127.0.0.1,1433;Initial Catalog=master;User ID=sa;Password=standin")
            cnn.Open()
            Using cmd As New SqlCommand("DROP DATABASE [" & db & "]", cnn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>What the stand-in settles with the server at run time: STR of an nvarchar, CASE results of text and a number, PIVOT over *, ALTER DATABASE.</summary>
    <Fact>
    Public Sub SqlClient_forms_settled_at_run_time()
        Dim db = "PRUEBA_STANDIN_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
        Using cnn As New SqlConnection("Data Source=127.0.0.1,1433;Initial Catalog=master;User ID=sa;Password=standin")
            cnn.Open()
            ' The compatibility change must succeed on the database just created; the next
            ' command, on a name that does not exist, must fail.
            For Each orden In {"CREATE DATABASE [" & db & "]", "ALTER DATABASE [" & db & "] SET COMPATIBILITY_LEVEL = 100"}
                Using cmd As New SqlCommand(orden, cnn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            Using cmd As New SqlCommand("ALTER DATABASE [NO_" & db & "] SET COMPATIBILITY_LEVEL = 100", cnn)
                Assert.Throws(Of SqlException)(Sub() cmd.ExecuteNonQuery())
            End Using
        End Using
        Using cnn As New SqlConnection("Data Source=127.0.0.1,1433;Initial Catalog=" & db & ";User ID=sa;Password=standin")
            cnn.Open()
            ' Table C holds registro 1 with CODIGO '12' and CERTIFICADO 500, and registro 2 with
            ' '7' and 600. Table D gives registro 1 A=3 and B=4, and registro 2 only A=5.
            For Each orden In {"CREATE TABLE C (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, CODIGO NVARCHAR(10), CERTIFICADO INT)",
                             "CREATE TABLE D (REGISTRO_CUIT INT NOT NULL, REGISTRO INT NOT NULL, CENTRO NVARCHAR(10), CANTIDAD MONEY)",
                             "INSERT INTO C VALUES (1, 1, '12', 500)", "INSERT INTO C VALUES (1, 2, '7', 600)",
                             "INSERT INTO D VALUES (1, 1, 'A', 3)", "INSERT INTO D VALUES (1, 1, 'B', 4)", "INSERT INTO D VALUES (1, 2, 'A', 5)"}
                Using cmd As New SqlCommand(orden, cnn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
            Dim dt As New DataTable
            ' STR is applied to an nvarchar column here. NUMERO mixes text (registro 1) and an
            ' integer column (registro 2), so the results are made integers: '12' becomes 12, and
            ' registro 2 gives 600.
            Using adt As New SqlDataAdapter("SELECT LTRIM(STR(CODIGO)) AS CODIGO, CASE WHEN REGISTRO = 1 THEN LTRIM(STR(CODIGO)) WHEN REGISTRO = 2 THEN CERTIFICADO ELSE '' END AS NUMERO FROM C ORDER BY REGISTRO", cnn)
                adt.Fill(dt)
            End Using
            Assert.Equal({"12", "7"}, dt.Rows.Cast(Of DataRow)().Select(Function(r) r("CODIGO")).ToArray())
            ' Integer elements mean NUMERO must come back as Integer, not as text.
            Assert.Equal({12, 600}, dt.Rows.Cast(Of DataRow)().Select(Function(r) r("NUMERO")).ToArray())
            dt = New DataTable
            ' The pivot source selects C.*, so its grouping columns come from the server:
            ' REGISTRO_CUIT, REGISTRO, CODIGO and CERTIFICADO, followed by A and B.
            Using adt As New SqlDataAdapter("SELECT * FROM (SELECT C.*, D.CENTRO, D.CANTIDAD AS PIVOTE FROM C LEFT JOIN D ON D.REGISTRO_CUIT = C.REGISTRO_CUIT AND D.REGISTRO = C.REGISTRO) AS P " &
                                            "PIVOT (SUM(PIVOTE) FOR CENTRO IN ([A], [B])) AS C WHERE C.REGISTRO_CUIT = 1 ORDER BY REGISTRO", cnn)
                adt.Fill(dt)
            End Using
            Assert.Equal({"REGISTRO_CUIT", "REGISTRO", "CODIGO", "CERTIFICADO", "A", "B"}, dt.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray())
            ' Sums of MONEY come back as Decimal: A is 3 for registro 1 and 5 for registro 2.
            Assert.Equal({3D, 5D}, dt.Rows.Cast(Of DataRow)().Select(Function(r) r("A")).ToArray())
            ' Registro 2 has no B row in D, so the conditional sum is NULL and reaches the table
            ' as DBNull.
            Assert.Equal({4D, DBNull.Value}, dt.Rows.Cast(Of DataRow)().Select(Function(r) r("B")).ToArray())
        End Using
        ' As in the round-trip test, pooled connections are closed before DROP DATABASE.
        SqlConnection.ClearAllPools()
        Using cnn As New SqlConnection("Data Source=127.0.0.1,1433;Initial Catalog=master;User ID=sa;Password=standin")
            cnn.Open()
            Using cmd As New SqlCommand("DROP DATABASE [" & db & "]", cnn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

End Class
