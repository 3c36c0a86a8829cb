Imports System.Data.SqlClient
Imports Fenix_Datos_GT
''' <summary>
''' Pairs the master tables of two databases record by record for mDB.REGISTRO_CUIT. It copies the
''' differences from the source, read with trs1, to the target, written with trs2. All members are
''' Shared and keep no state between calls. Opening, committing and rolling back both transactions
''' is left to the caller.
''' </summary>
Public Class oArchivos_subir_tablas_por_apareo

    Public Shared Sub APAREO_TABLA_ACTIVIDADES(trs1 As SqlTransaction, trs2 As SqlTransaction, todo As Boolean)
        Dim dt1 As New DataTable()
        ' Source side, read through trs1. Only rows of the current REGISTRO_CUIT take part.
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_ACTIVIDADES WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", trs1.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt1)
        End Using

        Dim dt2 As New DataTable()
        ' Target side, read inside trs2 so that these reads see the same transaction the writes
        ' below use.
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_ACTIVIDADES WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", trs2.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs2
            da.Fill(dt2)
        End Using


        ' The three work tables are clones of the target table, structure only and no rows. The
        ' INSERT column list is later built from this target structure, while the values come from
        ' the source rows imported into it.
        Dim dtAlta As DataTable = dt2.Clone
        Dim dtMod As DataTable = dt2.Clone
        Dim dtBaja As DataTable = dt2.Clone
        Dim i1 = 0
        Dim i2 = 0
        ' This is a merge of two lists sorted by the same key. Equal keys mean the record exists
        ' on both sides. A smaller source key exists only in the source and is new. Otherwise the
        ' target key exists only in the target and has been removed. Example: source 1,3,4 and
        ' target 1,2,4 give 1 and 4 matched, 2 to dtBaja and 3 to dtAlta. Both queries must return
        ' rows in the order this comparison assumes, or the walk pairs the wrong rows.
        Do While i1 < dt1.Rows.Count And i2 < dt2.Rows.Count
            If dt1.Rows(i1)("CODIGO").ToString = dt2.Rows(i2)("CODIGO").ToString Then
                If dt1.Rows(i1)("F_MODI").ToString <> dt2.Rows(i2)("F_MODI").ToString Or todo = True Then
                    dtMod.ImportRow(dt1.Rows(i1))
                End If
                i1 = i1 + 1
                i2 = i2 + 1
            Else
                ' CODIGO is compared here as text with the VB operator, while the rows arrived in
                ' the server collation's order. The walk stays correct only for codes that both
                ' rank the same way. Codes that the two rank differently, for instance by letter
                ' case, would be paired wrongly.
                If dt1.Rows(i1)("CODIGO").ToString < dt2.Rows(i2)("CODIGO").ToString Then
                    dtAlta.ImportRow(dt1.Rows(i1))
                    i1 = i1 + 1
                Else
                    dtBaja.ImportRow(dt2.Rows(i2))
                    i2 = i2 + 1
                End If
            End If
        Loop
        ' Once one side runs out, every remaining source row is new and every remaining target row
        ' is removed. An empty source therefore empties this table in the target for the current
        ' REGISTRO_CUIT.
        Do While i1 < dt1.Rows.Count
            dtAlta.ImportRow(dt1.Rows(i1))
            i1 = i1 + 1
        Loop
        Do While i2 < dt2.Rows.Count
            dtBaja.ImportRow(dt2.Rows(i2))
            i2 = i2 + 1
        Loop
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados

        UPDATE_TABLA_ACTIVIDADES(trs1, trs2, dtAlta)
        ' New and modified rows go through the same routine; for new rows the leading delete
        ' simply finds nothing. The three work tables hold different keys, so running the rewrites
        ' before the deletes does not change the result.
        UPDATE_TABLA_ACTIVIDADES(trs1, trs2, dtMod)
        '-------------------------------------------
        'Borro los datos dados de baja
        DELETE_TABLA_ACTIVIDADES(trs2, dtBaja)
        '-------------------------------------------
    End Sub
    ''' <summary>
    ''' Deletes from the target only the rows the merge found missing in the source, one statement
    ''' per row, all inside trs2.
    ''' </summary>
    Private Shared Sub DELETE_TABLA_ACTIVIDADES(trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos dados de Baja
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_ACTIVIDADES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub
    ''' <summary>
    ''' Rewrites each row as a delete followed by an insert rather than an UPDATE, so every column,
    ''' F_MODI included, ends up as in the source. All deletes run first, so no insert meets a row
    ''' with the same key. Every write goes through trs2 and nothing here commits, so after an
    ''' exception the owner of the transaction decides what is kept.
    ''' </summary>
    Private Shared Sub UPDATE_TABLA_ACTIVIDADES(trs1 As SqlTransaction, trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos Nuevos y Modificados
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_ACTIVIDADES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
        Next
        'Actualizo los datos Nuevos y Modificados
        '-------------------------------------------
        Dim sql = SQL_INSERTAR("TABLA_ACTIVIDADES", dt)
        ' One INSERT text serves all rows. Each row gets a fresh command with one parameter per
        ' column, named "@" plus the column name exactly as SQL_INSERTAR wrote it. Null values
        ' travel as DBNull and are stored as NULL.
        For i = 0 To dt.Rows.Count - 1
            Using cmd2 As New SqlCommand(sql, trs2.Connection, trs2)
                For j = 0 To dt.Columns.Count - 1
                    cmd2.Parameters.AddWithValue("@" & dt.Columns(j).ColumnName, dt.Rows(i)(j))
                Next
                cmd2.ExecuteNonQuery()
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Same merge as APAREO_TABLA_ACTIVIDADES, keyed by CODIGO compared as an Integer. The
    ''' retention child tables travel with each rewritten row.
    ''' </summary>
    Public Shared Sub APAREO_TABLA_MEDIOS_PAGO(trs1 As SqlTransaction, trs2 As SqlTransaction, todo As Boolean)
        Dim dt1 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", trs1.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt1)
        End Using

        Dim dt2 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", trs2.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs2
            da.Fill(dt2)
        End Using


        Dim dtAlta As DataTable = dt2.Clone
        Dim dtMod As DataTable = dt2.Clone
        Dim dtBaja As DataTable = dt2.Clone
        Dim i1 = 0
        Dim i2 = 0
        Do While i1 < dt1.Rows.Count And i2 < dt2.Rows.Count
            ' CODIGO is compared as an Integer. A null or non-numeric value throws
            ' InvalidCastException and ends the run. The column must sort numerically in SQL so
            ' that the ORDER BY and this comparison agree.
            If CInt(dt1.Rows(i1)("CODIGO")) = CInt(dt2.Rows(i2)("CODIGO")) Then
                If dt1.Rows(i1)("F_MODI").ToString <> dt2.Rows(i2)("F_MODI").ToString Or todo = True Then
                    dtMod.ImportRow(dt1.Rows(i1))
                End If
                i1 = i1 + 1
                i2 = i2 + 1
            Else
                If CInt(dt1.Rows(i1)("CODIGO")) < CInt(dt2.Rows(i2)("CODIGO")) Then
                    dtAlta.ImportRow(dt1.Rows(i1))
                    i1 = i1 + 1
                Else
                    dtBaja.ImportRow(dt2.Rows(i2))
                    i2 = i2 + 1
                End If
            End If
        Loop
        Do While i1 < dt1.Rows.Count
            dtAlta.ImportRow(dt1.Rows(i1))
            i1 = i1 + 1
        Loop
        Do While i2 < dt2.Rows.Count
            dtBaja.ImportRow(dt2.Rows(i2))
            i2 = i2 + 1
        Loop
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados

        UPDATE_TABLA_MEDIOS_PAGO(trs1, trs2, dtAlta)
        UPDATE_TABLA_MEDIOS_PAGO(trs1, trs2, dtMod)
        '-------------------------------------------
        'Borro los datos dados de baja

        DELETE_TABLA_MEDIOS_PAGO(trs2, dtBaja)
        '-------------------------------------------
    End Sub
    ''' <summary>
    ''' Works like the other rewrites, but the delete and insert for each row run inside one loop.
    ''' For every touched medio de pago it also deletes the target's rows in both retention tables
    ''' and copies them again from the source. Afterwards those children match the source for every
    ''' row passed in.
    ''' </summary>
    Private Shared Sub UPDATE_TABLA_MEDIOS_PAGO(trs1 As SqlTransaction, trs2 As SqlTransaction, dt As DataTable)
        'Actualizo los datos Nuevos y Modificados
        '-------------------------------------------
        Dim sql = SQL_INSERTAR("TABLA_MEDIOS_PAGO", dt)
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_MEDIOS_PAGO_RETENCION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using

            Using cmd2 As New SqlCommand(sql, trs2.Connection, trs2)
                For j = 0 To dt.Columns.Count - 1
                    cmd2.Parameters.AddWithValue("@" & dt.Columns(j).ColumnName, dt.Rows(i)(j))
                Next
                cmd2.ExecuteNonQuery()
            End Using

            ' Children are read from the source with trs1 and inserted with trs2. Their column
            ' list comes from the source child table, so every source column must also exist in
            ' the target table.
            Using da As New SqlDataAdapter("SELECT * FROM TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs1.Connection)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                da.SelectCommand.Transaction = trs1
                Dim dt1 As New DataTable
                da.Fill(dt1)
                Dim sql1 = SQL_INSERTAR("TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS", dt1)
                For j = 0 To dt1.Rows.Count - 1
                    Using cmd2 As New SqlCommand(sql1, trs2.Connection, trs2)
                        For k = 0 To dt1.Columns.Count - 1
                            cmd2.Parameters.AddWithValue("@" & dt1.Columns(k).ColumnName, dt1.Rows(j)(k))
                        Next
                        cmd2.ExecuteNonQuery()
                    End Using
                Next
            End Using
            Using da As New SqlDataAdapter("SELECT * FROM TABLA_MEDIOS_PAGO_RETENCION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs1.Connection)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                da.SelectCommand.Transaction = trs1
                Dim dt1 As New DataTable
                da.Fill(dt1)
                Dim sql1 = SQL_INSERTAR("TABLA_MEDIOS_PAGO_RETENCION_IIBB", dt1)
                For j = 0 To dt1.Rows.Count - 1
                    Using cmd2 As New SqlCommand(sql1, trs2.Connection, trs2)
                        For k = 0 To dt1.Columns.Count - 1
                            cmd2.Parameters.AddWithValue("@" & dt1.Columns(k).ColumnName, dt1.Rows(j)(k))
                        Next
                        cmd2.ExecuteNonQuery()
                    End Using
                Next
            End Using
        Next
    End Sub
    Private Shared Sub DELETE_TABLA_MEDIOS_PAGO(trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos dados de Baja
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_MEDIOS_PAGO_RETENCION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using

        Next
    End Sub

    ''' <summary>
    ''' Same merge, keyed by NUMERO and CODIGO together. New rows are also subject to the rule that
    ''' their caja must exist in the target.
    ''' </summary>
    Public Shared Sub APAREO_TABLA_CAJAS_MEDIOS_PAGO(trs1 As SqlTransaction, trs2 As SqlTransaction, todo As Boolean)
        Dim dt1 As New DataTable()
        ' STR(NUMERO) returns right-aligned text, and LTRIM strips the spaces so the zero padding
        ' matches what the loop builds from NUMERO.ToString. This ORDER BY expression and the key
        ' built in the loop must stay identical. If they drift apart, rows get paired with the
        ' wrong partner, and existing records are deleted and added again.
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_CAJAS_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY RIGHT('0000000000' + LTRIM(STR(NUMERO)), 10) + '-' + LTRIM(STR(CODIGO))", trs1.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt1)
        End Using
        Dim dt2 As New DataTable()
        ' Must keep the very same ORDER BY as the source query above, or the merge walk falls out
        ' of step.
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_CAJAS_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY RIGHT('0000000000' + LTRIM(STR(NUMERO)), 10) + '-' + LTRIM(STR(CODIGO))", trs2.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs2
            da.Fill(dt2)
        End Using
        Dim dtAlta As DataTable = dt2.Clone
        Dim dtMod As DataTable = dt2.Clone
        Dim dtBaja As DataTable = dt2.Clone
        Dim i1 = 0
        Dim i2 = 0
        Do While i1 < dt1.Rows.Count And i2 < dt2.Rows.Count
            ' The key is NUMERO left-padded with zeros to ten characters, then a hyphen, then
            ' CODIGO. NUMERO 7 with CODIGO 3 gives "0000000007-3", and NUMERO 12 with CODIGO 1
            ' gives "0000000012-1", so text order follows numeric NUMERO order. CODIGO is not
            ' padded, so within one NUMERO the codes run as text ("10" before "2"). That works
            ' only because both queries and both comparisons build the key exactly the same way.
            If Right("0000000000" & dt1.Rows(i1)("NUMERO").ToString, 10) & "-" & dt1.Rows(i1)("CODIGO").ToString.Trim = Right("0000000000" & dt2.Rows(i2)("NUMERO").ToString, 10) & "-" & dt2.Rows(i2)("CODIGO").ToString.Trim Then
                If dt1.Rows(i1)("F_MODI").ToString <> dt2.Rows(i2)("F_MODI").ToString Or todo = True Then
                    dtMod.ImportRow(dt1.Rows(i1))
                End If
                i1 = i1 + 1
                i2 = i2 + 1
            Else
                If Right("0000000000" & dt1.Rows(i1)("NUMERO").ToString, 10) & "-" & dt1.Rows(i1)("CODIGO").ToString.Trim < Right("0000000000" & dt2.Rows(i2)("NUMERO").ToString, 10) & "-" & dt2.Rows(i2)("CODIGO").ToString.Trim Then
                    ' A source-only row is added only if its NUMERO already exists in TABLA_CAJAS
                    ' of the target. Otherwise it is skipped without any message, neither inserted
                    ' nor deleted, and it stays pending until that caja exists in the target.
                    ' Modified rows do not go through this check.
                    Using cmd As New SqlCommand("SELECT COUNT(*) FROM TABLA_CAJAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO =  @NUMERO", trs2.Connection, trs2)
                        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        cmd.Parameters.AddWithValue("@NUMERO", dt1.Rows(i1)("NUMERO"))
                        If CInt(cmd.ExecuteScalar) > 0 Then
                            dtAlta.ImportRow(dt1.Rows(i1))
                        End If
                    End Using
                    i1 = i1 + 1
                Else
                    dtBaja.ImportRow(dt2.Rows(i2))
                    i2 = i2 + 1
                End If
            End If
        Loop
        ' Same rule for the leftover source rows: each is added only when its caja NUMERO exists
        ' in the target.
        Do While i1 < dt1.Rows.Count
            Using cmd As New SqlCommand("SELECT COUNT(*) FROM TABLA_CAJAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO =  @NUMERO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", dt1.Rows(i1)("NUMERO"))
                If CInt(cmd.ExecuteScalar) > 0 Then
                    dtAlta.ImportRow(dt1.Rows(i1))
                End If
            End Using
            i1 = i1 + 1
        Loop
        Do While i2 < dt2.Rows.Count
            dtBaja.ImportRow(dt2.Rows(i2))
            i2 = i2 + 1
        Loop
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados

        UPDATE_TABLA_CAJAS_MEDIOS_PAGO(trs1, trs2, dtAlta)
        UPDATE_TABLA_CAJAS_MEDIOS_PAGO(trs1, trs2, dtMod)
        '-------------------------------------------
        'Borro los datos dados de baja

        DELETE_TABLA_CAJAS_MEDIOS_PAGO(trs2, dtBaja)
        '-------------------------------------------
    End Sub
    ''' <summary>
    ''' Here the delete and the insert run for each row before the next row starts.
    ''' </summary>
    Private Shared Sub UPDATE_TABLA_CAJAS_MEDIOS_PAGO(trs1 As SqlTransaction, trs2 As SqlTransaction, dt As DataTable)
        'Actualizo los datos Nuevos y Modificados
        Dim sql = SQL_INSERTAR("TABLA_CAJAS_MEDIOS_PAGO", dt)
        For i = 0 To dt.Rows.Count - 1
            ' The key is NUMERO and CODIGO together; both must match for the old row to be
            ' removed.
            Using cmd As New SqlCommand("DELETE FROM TABLA_CAJAS_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", dt.Rows(i)("NUMERO"))
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using

            Using cmd2 As New SqlCommand(sql, trs2.Connection, trs2)
                For j = 0 To dt.Columns.Count - 1
                    cmd2.Parameters.AddWithValue("@" & dt.Columns(j).ColumnName, dt.Rows(i)(j))
                Next
                cmd2.ExecuteNonQuery()
            End Using
        Next
    End Sub
    Private Shared Sub DELETE_TABLA_CAJAS_MEDIOS_PAGO(trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos dados de Baja
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_CAJAS_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("CODIGO", dt.Rows(i)("CODIGO"))
                cmd.Parameters.AddWithValue("NUMERO", dt.Rows(i)("NUMERO"))
                cmd.ExecuteNonQuery()
            End Using

        Next
    End Sub


    ''' <summary>
    ''' Same merge, keyed by REGISTRO compared as an Integer.
    ''' </summary>
    Public Shared Sub APAREO_TABLA_CENTROS_COSTO(trs1 As SqlTransaction, trs2 As SqlTransaction, todo As Boolean)
        Dim dt1 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY REGISTRO", trs1.Connection)
            da.SelectCommand.Parameters.AddWithValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt1)
        End Using

        Dim dt2 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY REGISTRO", trs2.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs2
            da.Fill(dt2)
        End Using


        Dim dtAlta As DataTable = dt2.Clone
        Dim dtMod As DataTable = dt2.Clone
        Dim dtBaja As DataTable = dt2.Clone
        Dim i1 = 0
        Dim i2 = 0
        Do While i1 < dt1.Rows.Count And i2 < dt2.Rows.Count
            ' REGISTRO is compared as an Integer. A null or non-numeric value throws and ends the
            ' run. The ORDER BY must sort it numerically for the walk to hold.
            If CInt(dt1.Rows(i1)("REGISTRO")) = CInt(dt2.Rows(i2)("REGISTRO")) Then
                If dt1.Rows(i1)("F_MODI").ToString <> dt2.Rows(i2)("F_MODI").ToString Or todo = True Then
                    dtMod.ImportRow(dt1.Rows(i1))
                End If
                i1 = i1 + 1
                i2 = i2 + 1
            Else
                If CInt(dt1.Rows(i1)("REGISTRO")) < CInt(dt2.Rows(i2)("REGISTRO")) Then
                    dtAlta.ImportRow(dt1.Rows(i1))
                    i1 = i1 + 1
                Else
                    dtBaja.ImportRow(dt2.Rows(i2))
                    i2 = i2 + 1
                End If
            End If
        Loop
        Do While i1 < dt1.Rows.Count
            dtAlta.ImportRow(dt1.Rows(i1))
            i1 = i1 + 1
        Loop
        Do While i2 < dt2.Rows.Count
            dtBaja.ImportRow(dt2.Rows(i2))
            i2 = i2 + 1
        Loop
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados

        UPDATE_TABLA_CENTROS_COSTO(trs1, trs2, dtAlta)
        UPDATE_TABLA_CENTROS_COSTO(trs1, trs2, dtMod)
        '-------------------------------------------
        'Borro los datos dados de Baja

        DELETE_TABLA_CENTROS_COSTO(trs2, dtBaja)
        '-------------------------------------------
    End Sub
    Private Shared Sub UPDATE_TABLA_CENTROS_COSTO(trs1 As SqlTransaction, trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos Nuevos y Modificados
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@REGISTRO", dt.Rows(i)("REGISTRO"))
                cmd.ExecuteNonQuery()

            End Using
        Next
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados
        Dim sql = SQL_INSERTAR("TABLA_CENTROS_COSTO", dt)
        For i = 0 To dt.Rows.Count - 1
            Using cmd2 As New SqlCommand(sql, trs2.Connection, trs2)
                For j = 0 To dt.Columns.Count - 1
                    cmd2.Parameters.AddWithValue("@" & dt.Columns(j).ColumnName, dt.Rows(i)(j))
                Next
                cmd2.ExecuteNonQuery()
            End Using
        Next
    End Sub
    Private Shared Sub DELETE_TABLA_CENTROS_COSTO(trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos dados de Baja
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@REGISTRO", dt.Rows(i)("REGISTRO"))
                cmd.ExecuteNonQuery()

            End Using
        Next
    End Sub

    ''' <summary>
    ''' Same merge, keyed by REGISTRO compared as an Integer.
    ''' </summary>
    Public Shared Sub APAREO_TABLA_CUENTAS_COSTOS(trs1 As SqlTransaction, trs2 As SqlTransaction, todo As Boolean)
        Dim dt1 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_CUENTAS_COSTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY REGISTRO", trs1.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt1)
        End Using
        Dim dt2 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_CUENTAS_COSTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY REGISTRO", trs2.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs2
            da.Fill(dt2)
        End Using
        Dim dtAlta As DataTable = dt2.Clone
        Dim dtMod As DataTable = dt2.Clone
        Dim dtBaja As DataTable = dt2.Clone
        Dim i1 = 0
        Dim i2 = 0
        Do While i1 < dt1.Rows.Count And i2 < dt2.Rows.Count
            If CInt(dt1.Rows(i1)("REGISTRO")) = CInt(dt2.Rows(i2)("REGISTRO")) Then
                If dt1.Rows(i1)("F_MODI").ToString <> dt2.Rows(i2)("F_MODI").ToString Or todo = True Then
                    dtMod.ImportRow(dt1.Rows(i1))
                End If
                i1 = i1 + 1
                i2 = i2 + 1
            Else
                If CInt(dt1.Rows(i1)("REGISTRO")) < CInt(dt2.Rows(i2)("REGISTRO")) Then
                    dtAlta.ImportRow(dt1.Rows(i1))
                    i1 = i1 + 1
                Else
                    dtBaja.ImportRow(dt2.Rows(i2))
                    i2 = i2 + 1
                End If
            End If
        Loop
        Do While i1 < dt1.Rows.Count
            dtAlta.ImportRow(dt1.Rows(i1))
            i1 = i1 + 1
        Loop
        Do While i2 < dt2.Rows.Count
            dtBaja.ImportRow(dt2.Rows(i2))
            i2 = i2 + 1
        Loop
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados

        UPDATE_TABLA_CUENTAS_COSTOS(trs1, trs2, dtAlta)
        UPDATE_TABLA_CUENTAS_COSTOS(trs1, trs2, dtMod)
        '-------------------------------------------
        'Borro los datos dados de Baja

        DELETE_TABLA_CUENTAS_COSTOS(trs2, dtBaja)
        '-------------------------------------------
    End Sub
    Private Shared Sub UPDATE_TABLA_CUENTAS_COSTOS(trs1 As SqlTransaction, trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos Nuevos y Modificados
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_CUENTAS_COSTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@REGISTRO", dt.Rows(i)("REGISTRO"))
                cmd.ExecuteNonQuery()
            End Using
        Next
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados
        Dim sql = SQL_INSERTAR("TABLA_CUENTAS_COSTOS", dt)
        For i = 0 To dt.Rows.Count - 1
            Using cmd2 As New SqlCommand(sql, trs2.Connection, trs2)
                For j = 0 To dt.Columns.Count - 1
                    cmd2.Parameters.AddWithValue("@" & dt.Columns(j).ColumnName, dt.Rows(i)(j))
                Next
                cmd2.ExecuteNonQuery()
            End Using
        Next
    End Sub
    Private Shared Sub DELETE_TABLA_CUENTAS_COSTOS(trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos dados de Baja
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_CUENTAS_COSTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@REGISTRO", dt.Rows(i)("REGISTRO"))
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub


    ''' <summary>
    ''' Same merge, keyed by CODIGO compared as an Integer.
    ''' </summary>
    Public Shared Sub APAREO_TABLA_CUENTAS_TESORERIA(trs1 As SqlTransaction, trs2 As SqlTransaction, todo As Boolean)
        Dim dt1 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_CUENTAS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", trs1.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt1)
        End Using
        Dim dt2 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_CUENTAS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", trs2.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs2
            da.Fill(dt2)
        End Using
        Dim dtAlta As DataTable = dt2.Clone
        Dim dtMod As DataTable = dt2.Clone
        Dim dtBaja As DataTable = dt2.Clone
        Dim i1 = 0
        Dim i2 = 0
        Do While i1 < dt1.Rows.Count And i2 < dt2.Rows.Count
            If CInt(dt1.Rows(i1)("CODIGO")) = CInt(dt2.Rows(i2)("CODIGO")) Then
                If dt1.Rows(i1)("F_MODI").ToString <> dt2.Rows(i2)("F_MODI").ToString Or todo = True Then
                    dtMod.ImportRow(dt1.Rows(i1))
                End If
                i1 = i1 + 1
                i2 = i2 + 1
            Else
                If CInt(dt1.Rows(i1)("CODIGO")) < CInt(dt2.Rows(i2)("CODIGO")) Then
                    dtAlta.ImportRow(dt1.Rows(i1))
                    i1 = i1 + 1
                Else
                    dtBaja.ImportRow(dt2.Rows(i2))
                    i2 = i2 + 1
                End If
            End If
        Loop
        Do While i1 < dt1.Rows.Count
            dtAlta.ImportRow(dt1.Rows(i1))
            i1 = i1 + 1
        Loop
        Do While i2 < dt2.Rows.Count
            dtBaja.ImportRow(dt2.Rows(i2))
            i2 = i2 + 1
        Loop
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados

        UPDATE_TABLA_CUENTAS_TESORERIA(trs1, trs2, dtAlta)
        UPDATE_TABLA_CUENTAS_TESORERIA(trs1, trs2, dtMod)
        '-------------------------------------------
        'Borro los datos dados de Baja

        DELETE_TABLA_CUENTAS_TESORERIA(trs2, dtBaja)
        '-------------------------------------------
    End Sub
    Private Shared Sub UPDATE_TABLA_CUENTAS_TESORERIA(trs1 As SqlTransaction, trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos Nuevos y Modificados
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_CUENTAS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO").ToString)
                cmd.ExecuteNonQuery()
            End Using
        Next
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados
        Dim sql = SQL_INSERTAR("TABLA_CUENTAS_TESORERIA", dt)
        For i = 0 To dt.Rows.Count - 1
            Using cmd2 As New SqlCommand(sql, trs2.Connection, trs2)
                For j = 0 To dt.Columns.Count - 1
                    cmd2.Parameters.AddWithValue("@" & dt.Columns(j).ColumnName, dt.Rows(i)(j))
                Next
                cmd2.ExecuteNonQuery()
            End Using
        Next
    End Sub
    Private Shared Sub DELETE_TABLA_CUENTAS_TESORERIA(trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos dados de Baja
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_CUENTAS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub


    ''' <summary>
    ''' Same merge, keyed by NUMERO compared as an Integer.
    ''' </summary>
    Public Shared Sub APAREO_TABLA_ALMACENES(trs1 As SqlTransaction, trs2 As SqlTransaction, todo As Boolean)
        Dim dt1 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_ALMACENES WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY NUMERO", trs1.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt1)
        End Using

        Dim dt2 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_ALMACENES WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY NUMERO", trs2.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs2
            da.Fill(dt2)
        End Using
        Dim dtAlta As DataTable = dt2.Clone
        Dim dtMod As DataTable = dt2.Clone
        Dim dtBaja As DataTable = dt2.Clone
        Dim i1 = 0
        Dim i2 = 0
        Do While i1 < dt1.Rows.Count And i2 < dt2.Rows.Count
            If CInt(dt1.Rows(i1)("NUMERO")) = CInt(dt2.Rows(i2)("NUMERO")) Then
                If dt1.Rows(i1)("F_MODI").ToString <> dt2.Rows(i2)("F_MODI").ToString Or todo = True Then
                    dtMod.ImportRow(dt1.Rows(i1))
                End If
                i1 = i1 + 1
                i2 = i2 + 1
            Else
                If CInt(dt1.Rows(i1)("NUMERO")) < CInt(dt2.Rows(i2)("NUMERO")) Then
                    dtAlta.ImportRow(dt1.Rows(i1))
                    i1 = i1 + 1
                Else
                    dtBaja.ImportRow(dt2.Rows(i2))
                    i2 = i2 + 1
                End If
            End If
        Loop
        Do While i1 < dt1.Rows.Count
            dtAlta.ImportRow(dt1.Rows(i1))
            i1 = i1 + 1
        Loop
        Do While i2 < dt2.Rows.Count
            dtBaja.ImportRow(dt2.Rows(i2))
            i2 = i2 + 1
        Loop
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados

        UPDATE_TABLA_ALMACENES(trs1, trs2, dtAlta)
        UPDATE_TABLA_ALMACENES(trs1, trs2, dtMod)
        '-------------------------------------------
        'Borro los datos dados de Baja

        DELETE_TABLA_ALMACENES(trs2, dtBaja)
        '-------------------------------------------
    End Sub
    Private Shared Sub UPDATE_TABLA_ALMACENES(trs1 As SqlTransaction, trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos Nuevos y Modificados
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_ALMACENES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", dt.Rows(i)("NUMERO"))
                cmd.ExecuteNonQuery()
            End Using
        Next
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados
        Dim sql = SQL_INSERTAR("TABLA_ALMACENES", dt)
        For i = 0 To dt.Rows.Count - 1
            Using cmd2 As New SqlCommand(sql, trs2.Connection, trs2)
                For j = 0 To dt.Columns.Count - 1
                    cmd2.Parameters.AddWithValue("@" & dt.Columns(j).ColumnName, dt.Rows(i)(j))
                Next
                cmd2.ExecuteNonQuery()
            End Using
        Next
    End Sub
    Private Shared Sub DELETE_TABLA_ALMACENES(trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos dados de Baja
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_ALMACENES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", dt.Rows(i)("NUMERO"))
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub

    ''' <summary>
    ''' Same merge over TABLA_LISTAS_PRECIOS, keyed by CODIGO compared as an Integer.
    ''' </summary>
    Public Shared Sub APAREO_TABLA_LISTAS_PRECIO(trs1 As SqlTransaction, trs2 As SqlTransaction, todo As Boolean)
        Dim dt1 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", trs1.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt1)
        End Using
        Dim dt2 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", trs2.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs2
            da.Fill(dt2)
        End Using
        Dim dtAlta As DataTable = dt2.Clone
        Dim dtMod As DataTable = dt2.Clone
        Dim dtBaja As DataTable = dt2.Clone
        Dim i1 = 0
        Dim i2 = 0
        Do While i1 < dt1.Rows.Count And i2 < dt2.Rows.Count
            If CInt(dt1.Rows(i1)("CODIGO")) = CInt(dt2.Rows(i2)("CODIGO")) Then
                If dt1.Rows(i1)("F_MODI").ToString <> dt2.Rows(i2)("F_MODI").ToString Or todo = True Then
                    dtMod.ImportRow(dt1.Rows(i1))
                End If
                i1 = i1 + 1
                i2 = i2 + 1
            Else
                If CInt(dt1.Rows(i1)("CODIGO")) < CInt(dt2.Rows(i2)("CODIGO")) Then
                    dtAlta.ImportRow(dt1.Rows(i1))
                    i1 = i1 + 1
                Else
                    dtBaja.ImportRow(dt2.Rows(i2))
                    i2 = i2 + 1
                End If
            End If
        Loop
        Do While i1 < dt1.Rows.Count
            dtAlta.ImportRow(dt1.Rows(i1))
            i1 = i1 + 1
        Loop
        Do While i2 < dt2.Rows.Count
            dtBaja.ImportRow(dt2.Rows(i2))
            i2 = i2 + 1
        Loop
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados

        UPDATE_TABLA_LISTAS_PRECIOS(trs1, trs2, dtAlta)
        UPDATE_TABLA_LISTAS_PRECIOS(trs1, trs2, dtMod)
        '-------------------------------------------
        'Borro los datos dados de Baja

        DELETE_TABLA_LISTAS_PRECIOS(trs2, dtBaja)
        '-------------------------------------------
    End Sub
    Private Shared Sub UPDATE_TABLA_LISTAS_PRECIOS(trs1 As SqlTransaction, trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos Nuevos y Modificados
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
        Next
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados
        Dim sql = SQL_INSERTAR("TABLA_LISTAS_PRECIOS", dt)
        For i = 0 To dt.Rows.Count - 1
            Using cmd2 As New SqlCommand(sql, trs2.Connection, trs2)
                For j = 0 To dt.Columns.Count - 1
                    cmd2.Parameters.AddWithValue("@" & dt.Columns(j).ColumnName, dt.Rows(i)(j))
                Next
                cmd2.ExecuteNonQuery()
            End Using
        Next
    End Sub
    Private Shared Sub DELETE_TABLA_LISTAS_PRECIOS(trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos dados de Baja
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub


    ''' <summary>
    ''' Same merge, keyed by CODIGO compared as an Integer. Each rewritten tax carries its OTROS,
    ''' CONDICION_IIBB and CONDICION_IVA rows.
    ''' </summary>
    Public Shared Sub APAREO_TABLA_IMPUESTOS_VENTAS(trs1 As SqlTransaction, trs2 As SqlTransaction, todo As Boolean)
        Dim dt1 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_IMPUESTOS_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", trs1.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt1)
        End Using

        Dim dt2 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_IMPUESTOS_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", trs2.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs2
            da.Fill(dt2)
        End Using
        Dim dtAlta As DataTable = dt2.Clone
        Dim dtMod As DataTable = dt2.Clone
        Dim dtBaja As DataTable = dt2.Clone
        Dim i1 = 0
        Dim i2 = 0
        Do While i1 < dt1.Rows.Count And i2 < dt2.Rows.Count
            If CInt(dt1.Rows(i1)("CODIGO")) = CInt(dt2.Rows(i2)("CODIGO")) Then
                If dt1.Rows(i1)("F_MODI").ToString <> dt2.Rows(i2)("F_MODI").ToString Or todo = True Then
                    dtMod.ImportRow(dt1.Rows(i1))
                End If
                i1 = i1 + 1
                i2 = i2 + 1
            Else
                If CInt(dt1.Rows(i1)("CODIGO")) < CInt(dt2.Rows(i2)("CODIGO")) Then
                    dtAlta.ImportRow(dt1.Rows(i1))
                    i1 = i1 + 1
                Else
                    dtBaja.ImportRow(dt2.Rows(i2))
                    i2 = i2 + 1
                End If
            End If
        Loop
        Do While i1 < dt1.Rows.Count
            dtAlta.ImportRow(dt1.Rows(i1))
            i1 = i1 + 1
        Loop
        Do While i2 < dt2.Rows.Count
            dtBaja.ImportRow(dt2.Rows(i2))
            i2 = i2 + 1
        Loop
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados

        UPDATE_TABLA_IMPUESTOS_VENTAS(trs1, trs2, dtAlta)
        UPDATE_TABLA_IMPUESTOS_VENTAS(trs1, trs2, dtMod)
        '-------------------------------------------
        'Borro los datos dados de Baja

        DELETE_TABLA_IMPUESTOS_VENTAS(trs2, dtBaja)
        '-------------------------------------------
    End Sub
    ''' <summary>
    ''' For every tax passed in, its OTROS and condition rows are deleted first, all before any
    ''' insert. Then each tax row is inserted together with its children read from the source.
    ''' </summary>
    Private Shared Sub UPDATE_TABLA_IMPUESTOS_VENTAS(trs1 As SqlTransaction, trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos Nuevos y Modificados
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_IMPUESTOS_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_IMPUESTOS_VENTAS_OTROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
        Next
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados
        Dim sql = SQL_INSERTAR("TABLA_IMPUESTOS_VENTAS", dt)
        For i = 0 To dt.Rows.Count - 1
            Using cmd2 As New SqlCommand(sql, trs2.Connection, trs2)
                For j = 0 To dt.Columns.Count - 1
                    cmd2.Parameters.AddWithValue("@" & dt.Columns(j).ColumnName, dt.Rows(i)(j))
                Next
                cmd2.ExecuteNonQuery()
            End Using



            Using da As New SqlDataAdapter("SELECT * FROM TABLA_IMPUESTOS_VENTAS_OTROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs1.Connection)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                da.SelectCommand.Transaction = trs1
                Dim dt1 As New DataTable
                da.Fill(dt1)
                Dim sql1 = SQL_INSERTAR("TABLA_IMPUESTOS_VENTAS_OTROS", dt1)
                For j = 0 To dt1.Rows.Count - 1
                    Using cmd2 As New SqlCommand(sql1, trs2.Connection, trs2)
                        For k = 0 To dt1.Columns.Count - 1
                            cmd2.Parameters.AddWithValue("@" & dt1.Columns(k).ColumnName, dt1.Rows(j)(k))
                        Next
                        cmd2.ExecuteNonQuery()
                    End Using
                Next
            End Using
            Using da As New SqlDataAdapter("SELECT * FROM TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs1.Connection)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                da.SelectCommand.Transaction = trs1
                Dim dt1 As New DataTable
                da.Fill(dt1)
                Dim sql1 = SQL_INSERTAR("TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB", dt1)
                For j = 0 To dt1.Rows.Count - 1
                    Using cmd2 As New SqlCommand(sql1, trs2.Connection, trs2)
                        For k = 0 To dt1.Columns.Count - 1
                            cmd2.Parameters.AddWithValue("@" & dt1.Columns(k).ColumnName, dt1.Rows(j)(k))
                        Next
                        cmd2.ExecuteNonQuery()
                    End Using
                Next
            End Using
            Using da As New SqlDataAdapter("SELECT * FROM TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs1.Connection)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                da.SelectCommand.Transaction = trs1
                Dim dt1 As New DataTable
                da.Fill(dt1)
                Dim sql1 = SQL_INSERTAR("TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA", dt1)
                For j = 0 To dt1.Rows.Count - 1
                    Using cmd2 As New SqlCommand(sql1, trs2.Connection, trs2)
                        For k = 0 To dt1.Columns.Count - 1
                            cmd2.Parameters.AddWithValue("@" & dt1.Columns(k).ColumnName, dt1.Rows(j)(k))
                        Next
                        cmd2.ExecuteNonQuery()
                    End Using
                Next
            End Using
        Next
    End Sub
    Private Shared Sub DELETE_TABLA_IMPUESTOS_VENTAS(trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos dados de Baja
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_IMPUESTOS_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_IMPUESTOS_VENTAS_OTROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using

        Next
    End Sub

    ''' <summary>
    ''' Same merge, but the rows are paired by the CLAVE column computed in both queries instead of
    ''' by CODIGO itself.
    ''' </summary>
    Public Shared Sub APAREO_TABLA_ITEMS_VENTA(trs1 As SqlTransaction, trs2 As SqlTransaction, todo As Boolean)
        Dim dt1 As New DataTable()
        ' CLAVE is CODIGO with every '-' turned into a space. The same expression drives the ORDER
        ' BY, and the loop pairs rows by it; for example "AB-12" becomes "AB 12". Two codes that
        ' differ only by '-' versus ' ' get the same CLAVE and are paired as one record.
        Using da As New SqlDataAdapter("SELECT REPLACE(CODIGO, '-', ' ') AS CLAVE, * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY REPLACE(CODIGO, '-', ' ')", trs1.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt1)
        End Using

        Dim dt2 As New DataTable()
        Using da As New SqlDataAdapter("SELECT REPLACE(CODIGO, '-', ' ') AS CLAVE, * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY REPLACE(CODIGO, '-', ' ')", trs2.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs2
            da.Fill(dt2)
        End Using
        Dim dtAlta As DataTable = dt2.Clone
        Dim dtMod As DataTable = dt2.Clone
        Dim dtBaja As DataTable = dt2.Clone
        Dim i1 = 0
        Dim i2 = 0
        Do While i1 < dt1.Rows.Count And i2 < dt2.Rows.Count
            ' Pairing uses CLAVE, the same text the rows were sorted by. Each row still carries
            ' its real CODIGO for the writes.
            If dt1.Rows(i1)("CLAVE").ToString = dt2.Rows(i2)("CLAVE").ToString Then
                If dt1.Rows(i1)("F_MODI").ToString <> dt2.Rows(i2)("F_MODI").ToString Or todo = True Then
                    dtMod.ImportRow(dt1.Rows(i1))
                End If
                i1 = i1 + 1
                i2 = i2 + 1
            Else
                If dt1.Rows(i1)("CLAVE").ToString < dt2.Rows(i2)("CLAVE").ToString Then
                    dtAlta.ImportRow(dt1.Rows(i1))
                    i1 = i1 + 1
                Else
                    dtBaja.ImportRow(dt2.Rows(i2))
                    i2 = i2 + 1
                End If
            End If
        Loop
        Do While i1 < dt1.Rows.Count
            dtAlta.ImportRow(dt1.Rows(i1))
            i1 = i1 + 1
        Loop
        Do While i2 < dt2.Rows.Count
            dtBaja.ImportRow(dt2.Rows(i2))
            i2 = i2 + 1
        Loop

        ' CLAVE is not a column of TABLA_ITEMS_VENTA. It must be dropped before SQL_INSERTAR
        ' builds the column list, or the INSERT would name a column the table lacks. The writes
        ' key on the untouched CODIGO, hyphens included.
        dtAlta.Columns.Remove("CLAVE")
        dtMod.Columns.Remove("CLAVE")
        dtBaja.Columns.Remove("CLAVE")
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados

        UPDATE_TABLA_ITEMS(trs1, trs2, dtAlta)
        UPDATE_TABLA_ITEMS(trs1, trs2, dtMod)
        '-------------------------------------------
        'Borro los datos dados de Baja

        DELETE_TABLA_ITEMS_VENTA(trs2, dtBaja)
        '-------------------------------------------
    End Sub
    ''' <summary>
    ''' Before an item is rewritten, its rows in the ALMACENES, BULTOS, ESTRUCTURA, PRECIOS and
    ''' TIPOS_ITEM_STOCK tables are deleted from the target. The item and its source children are
    ''' then inserted, so those children match the source for every item passed in.
    ''' </summary>
    Public Shared Sub UPDATE_TABLA_ITEMS(trs1 As SqlTransaction, trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos Nuevos y Modificados
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_ITEMS_VENTA_ALMACENES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_ITEMS_VENTA_BULTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_ITEMS_VENTA_ESTRUCTURA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_ITEMS_VENTA_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
        Next
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados
        Dim sql = SQL_INSERTAR("TABLA_ITEMS_VENTA", dt)
        For i = 0 To dt.Rows.Count - 1
            Using cmd2 As New SqlCommand(sql, trs2.Connection, trs2)
                For j = 0 To dt.Columns.Count - 1
                    cmd2.Parameters.AddWithValue("@" & dt.Columns(j).ColumnName, dt.Rows(i)(j))
                Next
                cmd2.ExecuteNonQuery()
            End Using

            Using da As New SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA_ALMACENES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs1.Connection)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                da.SelectCommand.Transaction = trs1
                Dim dt2 As New DataTable
                da.Fill(dt2)
                Dim sql2 = SQL_INSERTAR("TABLA_ITEMS_VENTA_ALMACENES", dt2)
                For j = 0 To dt2.Rows.Count - 1
                    Using cmd2 As New SqlCommand(sql2, trs2.Connection, trs2)
                        For k = 0 To dt2.Columns.Count - 1
                            cmd2.Parameters.AddWithValue("@" & dt2.Columns(k).ColumnName, dt2.Rows(j)(k))
                        Next
                        cmd2.ExecuteNonQuery()
                    End Using
                Next
            End Using
            Using da As New SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA_BULTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs1.Connection)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                da.SelectCommand.Transaction = trs1
                Dim dt1 As New DataTable
                da.Fill(dt1)
                Dim sql1 = SQL_INSERTAR("TABLA_ITEMS_VENTA_BULTOS", dt1)
                For j = 0 To dt1.Rows.Count - 1
                    Using cmd2 As New SqlCommand(sql1, trs2.Connection, trs2)
                        For k = 0 To dt1.Columns.Count - 1
                            cmd2.Parameters.AddWithValue("@" & dt1.Columns(k).ColumnName, dt1.Rows(j)(k))
                        Next
                        cmd2.ExecuteNonQuery()
                    End Using
                Next
            End Using
            Using da As New SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA_ESTRUCTURA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs1.Connection)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                da.SelectCommand.Transaction = trs1
                Dim dt1 As New DataTable
                da.Fill(dt1)
                Dim sql1 = SQL_INSERTAR("TABLA_ITEMS_VENTA_ESTRUCTURA", dt1)
                For j = 0 To dt1.Rows.Count - 1
                    Using cmd2 As New SqlCommand(sql1, trs2.Connection, trs2)
                        For k = 0 To dt1.Columns.Count - 1
                            cmd2.Parameters.AddWithValue("@" & dt1.Columns(k).ColumnName, dt1.Rows(j)(k))
                        Next
                        cmd2.ExecuteNonQuery()
                    End Using
                Next
            End Using

            ' The source price lists are read again for each item, and prices are copied one list
            ' at a time. A TABLA_ITEMS_VENTA_PRECIOS row whose CODIGO_LISTA_PRECIOS is not a list
            ' in the source is not copied.
            Dim dt11 As New DataTable
            Using da As New SqlDataAdapter("SELECT * FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", trs1.Connection)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Transaction = trs1
                da.Fill(dt11)
            End Using
            ' One read per source price list, limited to this item's CODIGO. Both keys are passed
            ' as text.
            For Each row As DataRow In dt11.Rows
                Using da As New SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS", trs1.Connection)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO").ToString)
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", row("CODIGO").ToString)
                    da.SelectCommand.Transaction = trs1
                    Dim dt1 As New DataTable
                    da.Fill(dt1)
                    Dim sql1 = SQL_INSERTAR("TABLA_ITEMS_VENTA_PRECIOS", dt1)
                    For j = 0 To dt1.Rows.Count - 1
                        Using cmd2 As New SqlCommand(sql1, trs2.Connection, trs2)
                            For k = 0 To dt1.Columns.Count - 1
                                cmd2.Parameters.AddWithValue("@" & dt1.Columns(k).ColumnName, dt1.Rows(j)(k))
                            Next
                            cmd2.ExecuteNonQuery()
                        End Using
                    Next
                End Using
            Next

            Using da As New SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs1.Connection)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                da.SelectCommand.Transaction = trs1
                Dim dt1 As New DataTable
                da.Fill(dt1)
                Dim sql1 = SQL_INSERTAR("TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK", dt1)
                For j = 0 To dt1.Rows.Count - 1
                    Using cmd2 As New SqlCommand(sql1, trs2.Connection, trs2)
                        For k = 0 To dt1.Columns.Count - 1
                            cmd2.Parameters.AddWithValue("@" & dt1.Columns(k).ColumnName, dt1.Rows(j)(k))
                        Next
                        cmd2.ExecuteNonQuery()
                    End Using
                Next
            End Using

        Next
    End Sub
    ''' <summary>
    ''' Deletes each removed item from the target, along with the child rows named below that share
    ''' its CODIGO.
    ''' </summary>
    Private Shared Sub DELETE_TABLA_ITEMS_VENTA(trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos dados de Baja
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_ITEMS_VENTA_ALMACENES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_ITEMS_VENTA_BULTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_ITEMS_VENTA_ESTRUCTURA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_ITEMS_VENTA_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub


    ''' <summary>
    ''' Same merge, keyed by CODIGO compared as an Integer.
    ''' </summary>
    Public Shared Sub APAREO_TABLA_FAMILIAS_ITEMS(trs1 As SqlTransaction, trs2 As SqlTransaction, todo As Boolean)
        Dim dt1 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_FAMILIAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", trs1.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt1)
        End Using
        Dim dt2 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_FAMILIAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", trs2.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs2
            da.Fill(dt2)
        End Using
        Dim dtAlta As DataTable = dt2.Clone
        Dim dtMod As DataTable = dt2.Clone
        Dim dtBaja As DataTable = dt2.Clone
        Dim i1 = 0
        Dim i2 = 0
        Do While i1 < dt1.Rows.Count And i2 < dt2.Rows.Count
            If CInt(dt1.Rows(i1)("CODIGO")) = CInt(dt2.Rows(i2)("CODIGO")) Then
                If dt1.Rows(i1)("F_MODI").ToString <> dt2.Rows(i2)("F_MODI").ToString Or todo = True Then
                    dtMod.ImportRow(dt1.Rows(i1))
                End If
                i1 = i1 + 1
                i2 = i2 + 1
            Else
                If CInt(dt1.Rows(i1)("CODIGO")) < CInt(dt2.Rows(i2)("CODIGO")) Then
                    dtAlta.ImportRow(dt1.Rows(i1))
                    i1 = i1 + 1
                Else
                    dtBaja.ImportRow(dt2.Rows(i2))
                    i2 = i2 + 1
                End If
            End If
        Loop
        Do While i1 < dt1.Rows.Count
            dtAlta.ImportRow(dt1.Rows(i1))
            i1 = i1 + 1
        Loop
        Do While i2 < dt2.Rows.Count
            dtBaja.ImportRow(dt2.Rows(i2))
            i2 = i2 + 1
        Loop
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados

        UPDATE_TABLA_FAMILIAS_ITEMS(trs1, trs2, dtAlta)
        UPDATE_TABLA_FAMILIAS_ITEMS(trs1, trs2, dtMod)
        '-------------------------------------------
        'Borro los datos dados de Baja

        DELETE_TABLA_FAMILIAS_ITEMS(trs2, dtBaja)
        '-------------------------------------------
    End Sub
    ''' <summary>
    ''' Works like the other single-table rewrites: delete by CODIGO, then insert all columns from
    ''' the source row.
    ''' </summary>
    Public Shared Sub UPDATE_TABLA_FAMILIAS_ITEMS(trs1 As SqlTransaction, trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos Nuevos y Modificados
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_FAMILIAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO").ToString)
                cmd.ExecuteNonQuery()
            End Using
        Next
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados
        Dim sql = SQL_INSERTAR("TABLA_FAMILIAS_ITEMS", dt)
        ' Runs only after every delete above, so keys shared between rows of dt cannot collide.
        For i = 0 To dt.Rows.Count - 1
            Using cmd2 As New SqlCommand(sql, trs2.Connection, trs2)
                For j = 0 To dt.Columns.Count - 1
                    cmd2.Parameters.AddWithValue("@" & dt.Columns(j).ColumnName, dt.Rows(i)(j))
                Next
                cmd2.ExecuteNonQuery()
            End Using
        Next
    End Sub
    Private Shared Sub DELETE_TABLA_FAMILIAS_ITEMS(trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos dados de Baja
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_FAMILIAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", dt.Rows(i)("CODIGO"))
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub


    ''' <summary>
    ''' Same merge, keyed by NUMERO compared as an Integer. Each rewritten client carries its tax
    ''' exclusions and item prices.
    ''' </summary>
    Public Shared Sub APAREO_TABLA_CLIENTES(trs1 As SqlTransaction, trs2 As SqlTransaction, todo As Boolean)
        Dim dt1 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY NUMERO", trs1.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt1)
        End Using
        Dim dt2 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY NUMERO", trs2.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs2
            da.Fill(dt2)
        End Using
        Dim dtAlta As DataTable = dt2.Clone
        Dim dtMod As DataTable = dt2.Clone
        Dim dtBaja As DataTable = dt2.Clone
        Dim i1 = 0
        Dim i2 = 0
        Do While i1 < dt1.Rows.Count And i2 < dt2.Rows.Count
            If CInt(dt1.Rows(i1)("NUMERO")) = CInt(dt2.Rows(i2)("NUMERO")) Then
                If dt1.Rows(i1)("F_MODI").ToString <> dt2.Rows(i2)("F_MODI").ToString Or todo = True Then
                    dtMod.ImportRow(dt1.Rows(i1))
                End If
                i1 = i1 + 1
                i2 = i2 + 1
            Else
                If CInt(dt1.Rows(i1)("NUMERO")) < CInt(dt2.Rows(i2)("NUMERO")) Then
                    dtAlta.ImportRow(dt1.Rows(i1))
                    i1 = i1 + 1
                Else
                    dtBaja.ImportRow(dt2.Rows(i2))
                    i2 = i2 + 1
                End If
            End If
        Loop
        Do While i1 < dt1.Rows.Count
            dtAlta.ImportRow(dt1.Rows(i1))
            i1 = i1 + 1
        Loop
        Do While i2 < dt2.Rows.Count
            dtBaja.ImportRow(dt2.Rows(i2))
            i2 = i2 + 1
        Loop
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados

        UPDATE_TABLA_CLIENTES(trs1, trs2, dtAlta)
        UPDATE_TABLA_CLIENTES(trs1, trs2, dtMod)
        '-------------------------------------------
        'Borro los datos dados de Baja

        DELETE_TABLA_CLIENTES(trs2, dtBaja)
        '-------------------------------------------
    End Sub
    ''' <summary>
    ''' The main row, the exclusions and the item prices are all deleted for each client before any
    ''' insert. They are then inserted again from the source, so for every client passed in they
    ''' match the source.
    ''' </summary>
    Public Shared Sub UPDATE_TABLA_CLIENTES(trs1 As SqlTransaction, trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos Nuevos y Modificados
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", dt.Rows(i)("NUMERO"))
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("DELETE FROM TABLA_CLIENTES_EXCLUSION_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", dt.Rows(i)("NUMERO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_CLIENTES_ITEMS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", dt.Rows(i)("NUMERO"))
                cmd.ExecuteNonQuery()
            End Using

        Next
        '-------------------------------------------
        'Actualizo los datos Nuevos y Modificados
        Dim sql = SQL_INSERTAR("TABLA_CLIENTES", dt)
        For i = 0 To dt.Rows.Count - 1
            Using cmd2 As New SqlCommand(sql, trs2.Connection, trs2)
                For j = 0 To dt.Columns.Count - 1
                    cmd2.Parameters.AddWithValue("@" & dt.Columns(j).ColumnName, dt.Rows(i)(j))
                Next
                cmd2.ExecuteNonQuery()
            End Using
            ' Columns come from the source child table, so each of them must also exist in the
            ' target table.
            Using da As New SqlDataAdapter("SELECT * FROM TABLA_CLIENTES_EXCLUSION_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs1.Connection)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO", dt.Rows(i)("NUMERO"))
                da.SelectCommand.Transaction = trs1
                Dim DTM As New DataTable
                da.Fill(DTM)
                Dim sq = SQL_INSERTAR("TABLA_CLIENTES_EXCLUSION_IMPUESTOS", DTM)
                For j = 0 To DTM.Rows.Count - 1
                    Using cmd2 As New SqlCommand(sq, trs2.Connection, trs2)
                        For k = 0 To DTM.Columns.Count - 1
                            cmd2.Parameters.AddWithValue("@" & DTM.Columns(k).ColumnName, DTM.Rows(j)(k))
                        Next
                        cmd2.ExecuteNonQuery()
                    End Using
                Next
            End Using
            Using da As New SqlDataAdapter("SELECT * FROM TABLA_CLIENTES_ITEMS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs1.Connection)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO", dt.Rows(i)("NUMERO"))
                da.SelectCommand.Transaction = trs1
                Dim DTM As New DataTable
                da.Fill(DTM)
                Dim sq = SQL_INSERTAR("TABLA_CLIENTES_ITEMS_PRECIOS", DTM)
                For j = 0 To DTM.Rows.Count - 1
                    Using cmd2 As New SqlCommand(sq, trs2.Connection, trs2)
                        For k = 0 To DTM.Columns.Count - 1
                            cmd2.Parameters.AddWithValue("@" & DTM.Columns(k).ColumnName, DTM.Rows(j)(k))
                        Next
                        cmd2.ExecuteNonQuery()
                    End Using
                Next
            End Using
        Next
    End Sub
    ''' <summary>
    ''' Removing a client also removes its exclusion and item price rows in the target.
    ''' </summary>
    Private Shared Sub DELETE_TABLA_CLIENTES(trs2 As SqlTransaction, dt As DataTable)
        'Borro los datos dados de Baja
        For i = 0 To dt.Rows.Count - 1
            Using cmd As New SqlCommand("DELETE FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", dt.Rows(i)("NUMERO"))
                cmd.ExecuteNonQuery()

            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_CLIENTES_EXCLUSION_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", dt.Rows(i)("NUMERO"))
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("DELETE FROM TABLA_CLIENTES_ITEMS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", dt.Rows(i)("NUMERO"))
                cmd.ExecuteNonQuery()
            End Using

        Next
    End Sub

    Private Shared Function SQL_INSERTAR(Tabla As String, dt As DataTable) As String
        Dim sql = "INSERT INTO " & Tabla & " ("
        For j = 0 To dt.Columns.Count - 1
            sql = sql & dt.Columns(j).ColumnName & ", "
        Next
        ' Cuts off the trailing ", " left by the loop. This expects at least one column. Fill adds
        ' the schema even when no rows come back, so callers get a usable text for an empty result
        ' as well.
        sql = sql.Substring(0, sql.Length - 2)
        sql = sql & ") "
        sql = sql & "VALUES ("
        For j = 0 To dt.Columns.Count - 1
            sql = sql & "@" & dt.Columns(j).ColumnName & ", "
        Next
        ' Same trim for the parameter list.
        sql = sql.Substring(0, sql.Length - 2)
        sql = sql & ")"
        Return sql
    End Function

    Public Shared Sub APAREO_TABLA_PUNTOS_VENTA(trs1 As SqlTransaction, trs2 As SqlTransaction, todo As Boolean)
        Dim dt1 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY NUMERO", trs1.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt1)
        End Using

        Dim dt2 As New DataTable()
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY NUMERO", trs2.Connection)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Transaction = trs2
            da.Fill(dt2)
        End Using
        Dim dtAlta As DataTable = dt2.Clone
        Dim dtMod As DataTable = dt2.Clone
        Dim dtBaja As DataTable = dt2.Clone
        Dim i1 = 0
        Dim i2 = 0
        Do While i1 < dt1.Rows.Count And i2 < dt2.Rows.Count
            If CInt(dt1.Rows(i1)("NUMERO")) = CInt(dt2.Rows(i2)("NUMERO")) Then
                If dt1.Rows(i1)("F_MODI").ToString <> dt2.Rows(i2)("F_MODI").ToString Or todo = True Then
                    dtMod.ImportRow(dt1.Rows(i1))
                End If
                i1 = i1 + 1
                i2 = i2 + 1
            Else
                ' This NUMERO exists on one side only; step past it without recording anything.
                If CInt(dt1.Rows(i1)("NUMERO")) < CInt(dt2.Rows(i2)("NUMERO")) Then
                    i1 = i1 + 1
                Else
                    i2 = i2 + 1
                End If
            End If
        Loop
        ' Only dtMod is built and passed on.
        UPDATE_TABLA_PUNTOS_VENTA(trs1, trs2, dtMod)
    End Sub
    ''' <summary>
    ''' Replaces only the target's TABLA_PUNTOS_VENTA_IMPUESTOS rows for each NUMERO, using the
    ''' source rows; the point of sale row itself is not rewritten here. The source F_MODI and
    ''' mDB.USUARIO are then handed to oTABLA_PUNTOS_VENTA.UPDATE_F_MODI on trs2.
    ''' </summary>
    Public Shared Sub UPDATE_TABLA_PUNTOS_VENTA(trs1 As SqlTransaction, trs2 As SqlTransaction, dt As DataTable)
        For Each row As DataRow In dt.Rows
            Using cmd As New SqlCommand("DELETE FROM TABLA_PUNTOS_VENTA_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", row("NUMERO"))
                cmd.ExecuteNonQuery()
            End Using
            Dim dt1 As New DataTable
            Using da As New SqlDataAdapter("SELECT * FROM TABLA_PUNTOS_VENTA_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", trs1.Connection)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO", row("NUMERO"))
                da.SelectCommand.Transaction = trs1
                da.Fill(dt1)
            End Using
            Dim sq = SQL_INSERTAR("TABLA_PUNTOS_VENTA_IMPUESTOS", dt1)
            For j = 0 To dt1.Rows.Count - 1
                Using cmd2 As New SqlCommand(sq, trs2.Connection, trs2)
                    For k = 0 To dt1.Columns.Count - 1
                        cmd2.Parameters.AddWithValue("@" & dt1.Columns(k).ColumnName, dt1.Rows(j)(k))
                    Next
                    cmd2.ExecuteNonQuery()
                End Using
            Next
            ' Runs only after the children are copied. CInt throws on a null or non-numeric
            ' NUMERO.
            oTABLA_PUNTOS_VENTA.UPDATE_F_MODI(trs2, CInt(row("NUMERO")), row("F_MODI"), mDB.USUARIO)

        Next
    End Sub


    ''' <summary>
    ''' Copies the rate and its date for each currency TIPO. This is an UPDATE only, so a TIPO
    ''' missing in the target is not created. Neither side is filtered by REGISTRO_CUIT.
    ''' </summary>
    Public Shared Sub APAREO_TIPOS_MONEDA(trs1 As SqlTransaction, trs2 As SqlTransaction)
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT * FROM TIPOS_MONEDA", trs1.Connection)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt)
        End Using
        ' One UPDATE per source currency. A target TIPO with no source row keeps its values.
        For Each row As DataRow In dt.Rows
            Using cmd As New SqlCommand("UPDATE TIPOS_MONEDA SET FECHA_COTIZACION = @FECHA_COTIZACION, COTIZACION = @COTIZACION WHERE TIPO = @TIPO", trs2.Connection, trs2)
                cmd.Parameters.AddWithValue("@TIPO", row("TIPO"))
                cmd.Parameters.AddWithValue("@COTIZACION", row("COTIZACION"))
                If row("FECHA_COTIZACION") IsNot System.DBNull.Value Then
                    cmd.Parameters.AddWithValue("@FECHA_COTIZACION", row("FECHA_COTIZACION"))
                Else
                    cmd.Parameters.AddWithValue("@FECHA_COTIZACION", System.DBNull.Value)
                End If
                cmd.ExecuteNonQuery()
            End Using
        Next
    End Sub
    ''' <summary>
    ''' Copies the system constants from source to target one column at a time. The read is not
    ''' limited to a REGISTRO_CUIT, so these values are the same for every company in the target.
    ''' </summary>
    Public Shared Sub APAREO_TABLA_CONSTANTES(trs1 As SqlTransaction, trs2 As SqlTransaction)
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT * FROM TABLA_CONSTANTES", trs1.Connection)
            da.SelectCommand.Transaction = trs1
            da.Fill(dt)
        End Using
        For Each row As DataRow In dt.Rows
            For i = 0 To dt.Columns.Count - 1
                ' One UPDATE runs per column and has no WHERE, so every row of TABLA_CONSTANTES in
                ' the target gets the value. If the source holds several rows, the last one read
                ' wins. The value is written into the SQL text by Str, which always uses a period
                ' as decimal separator and puts a leading space before non-negative numbers. For
                ' example 12.5 becomes " 12.5" and -3 becomes "-3". Every column must convert with
                ' CDec; a null or non-numeric column throws and stops the run.
                Using cmd As New SqlCommand("UPDATE TABLA_CONSTANTES SET " & dt.Columns(i).ColumnName & "=" & Str(CDec(row(dt.Columns(i).ColumnName))), trs2.Connection, trs2)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        Next
    End Sub
End Class
