' Upgrades the database schema to version 401, entirely inside the caller's SqlTransaction. It
' adds columns to several tables and fills existing rows with starting values. For remitos,
' remito-factura links, FE remito sends and cost entries, it rebuilds the primary key so that a
' local number becomes part of it. Each key is rebuilt in the same order: drop the key, add the
' column as NOT NULL DEFAULT 0, then recreate the key including that column. Any exception not
' caught here propagates to the caller before the version is recorded, so the caller can roll back
' the whole step.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Partial Public Module VERSION0100


    ''' <summary>
    ''' Precondition: trs must be an open transaction on a live connection, because every command is
    ''' built from trs.Connection and trs.
    ''' </summary>
    Public Sub ActualizaVersionBase401(ByVal trs As SqlTransaction)
        Dim NUMERO_VERSION As Integer = 401
        ' VB date literals are always read as month/day/year, whatever the machine's culture.
        Dim FECHA_VERSION As DateTime = #1/7/2017#
        Dim CAMBIOS_VERSION As String = ""

        ' Runs before any schema change and receives the same transaction.
        oTIPOS_IMPUTACION_CONTABLE_VENTAS.INICIALIZA(trs)


        ' Added as nullable with no default, so existing rows hold NULL; unlike the legend column
        ' below, these two are not filled in.
        Using CMD As New SqlCommand("ALTER TABLE TABLA_CUITS ADD CODIGO_LISTA_PRECIOS_FACTURAS_A REAL", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlCommand("ALTER TABLE TABLA_CUITS ADD CODIGO_LISTA_PRECIOS_FACTURAS_B REAL", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlCommand("ALTER TABLE TABLA_CUITS ADD LEYENDA_VENTA_CUENTA_CORRIENTE NVARCHAR(50)", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' Only rows present now get the legend; rows inserted later hold NULL unless written.
        Using CMD As New SqlCommand("UPDATE TABLA_CUITS SET LEYENDA_VENTA_CUENTA_CORRIENTE = 'CUENTA CORRIENTE'", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using


        ' ADD and UPDATE are separate commands because SQL Server compiles a whole batch first,
        ' and an UPDATE naming a column that does not yet exist would fail.
        Using CMD As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD IMPORTE_IMPUESTO_ICLYGN REAL", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlCommand("UPDATE COMPRAS_FACTURAS SET IMPORTE_IMPUESTO_ICLYGN = 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD IMPORTE_IMPUESTO_TH REAL", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlCommand("UPDATE COMPRAS_FACTURAS SET IMPORTE_IMPUESTO_TH = 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' Any exception from either statement is discarded and the method continues; if the ADD
        ' fails, the UPDATE is skipped.
        Try
            Using CMD As New SqlCommand("ALTER TABLE COMPRAS_RECEPCION ADD NUMERO_ALMACEN INT", trs.Connection, trs)
                ' ExecuteScalar is used only for its side effect; DDL returns no row.
                CMD.ExecuteScalar()
            End Using
            Using CMD As New SqlCommand("UPDATE COMPRAS_RECEPCION SET NUMERO_ALMACEN = 1", trs.Connection, trs)
                CMD.ExecuteScalar()
            End Using
        Catch ex As Exception

        End Try

        'VENTAS_REMITOS
        Using CMD As New SqlCommand("ALTER TABLE VENTAS_REMITOS DROP CONSTRAINT PK_VENTAS_REMITOS", trs.Connection, trs)
            ' The key must be dropped first, since a primary key cannot be changed in place to
            ' take a new column.
            CMD.ExecuteNonQuery()
        End Using

        ' NOT NULL DEFAULT 0 fills every existing row with 0, which lets the column enter the
        ' primary key.
        Using CMD As New SqlCommand("ALTER TABLE VENTAS_REMITOS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' Same REGISTRO_CUIT and REGISTRO may now repeat across locals, e.g. REGISTRO 5 with
        ' NUMERO_LOCAL 0 and 1.
        Using CMD As New SqlCommand("ALTER TABLE VENTAS_REMITOS ADD CONSTRAINT PK_VENTAS_REMITOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO)", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        'VENTAS_REMITOS_ITEMS
        Using CMD As New SqlCommand("ALTER TABLE VENTAS_REMITOS_ITEMS DROP CONSTRAINT PK_VENTAS_REMITOS_ITEMS", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlCommand("ALTER TABLE VENTAS_REMITOS_ITEMS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlCommand("ALTER TABLE VENTAS_REMITOS_ITEMS ADD CONSTRAINT PK_VENTAS_REMITOS_ITEMS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON)", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        'VENTAS_REMITOS_FACTURAS
        If oSQLServerManagement.OBJECT_ID(trs, "PK_VENTAS_REMITOS_FACTURAS") IsNot DBNull.Value Then
            Using CMD As New SqlCommand("ALTER TABLE VENTAS_REMITOS_FACTURAS DROP CONSTRAINT PK_VENTAS_REMITOS_FACTURAS", trs.Connection, trs)
                CMD.ExecuteNonQuery()
            End Using
        ElseIf oSQLServerManagement.OBJECT_ID(trs, "VENTAS_REMITOS_FACTURASPrimaryKey") IsNot DBNull.Value Then
            Using CMD As New SqlCommand("ALTER TABLE VENTAS_REMITOS_FACTURAS DROP CONSTRAINT VENTAS_REMITOS_FACTURASPrimaryKey", trs.Connection, trs)
                CMD.ExecuteNonQuery()
            End Using
        End If


        ' Fires only when both names existed and the first branch dropped
        ' PK_VENTAS_REMITOS_FACTURAS, leaving this one behind.
        If oSQLServerManagement.OBJECT_ID(trs, "VENTAS_REMITOS_FACTURASPrimaryKey") IsNot DBNull.Value Then
            Using CMD As New SqlCommand("ALTER TABLE VENTAS_REMITOS_FACTURAS DROP CONSTRAINT VENTAS_REMITOS_FACTURASPrimaryKey", trs.Connection, trs)
                CMD.ExecuteNonQuery()
            End Using
        End If


        Using CMD As New SqlCommand("ALTER TABLE VENTAS_REMITOS_FACTURAS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' Failure is ignored, but the key below uses this column, so it must exist by then or that
        ' statement throws.
        Try
            Using CMD As New SqlCommand("ALTER TABLE VENTAS_REMITOS_FACTURAS ADD NUMERO_LOCAL_FACTURA TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
                CMD.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try


        ' The seven key columns pair each remito line with a factura line, each qualified by its
        ' local number.
        Using CMD As New SqlCommand("ALTER TABLE VENTAS_REMITOS_FACTURAS ADD CONSTRAINT PK_VENTAS_REMITOS_FACTURAS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA, RENGLON_FACTURA)", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        'VENTAS_FACTURAS_REMITOS 
        Using CMD As New SqlCommand("ALTER TABLE VENTAS_FACTURAS_REMITOS ADD NUMERO_LOCAL_REMITO TINYINT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        'ENVIANDO_FE_REMITOS
        Using CMD As New SqlCommand("ALTER TABLE ENVIANDO_FE_REMITOS DROP CONSTRAINT PK_ENVIANDO_FE_REMITOS", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' Here the local number belongs to the referenced remito and sits after RENGLON in the
        ' key, not after REGISTRO_CUIT.
        Using CMD As New SqlCommand("ALTER TABLE ENVIANDO_FE_REMITOS ADD NUMERO_LOCAL_REMITO TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlCommand("ALTER TABLE ENVIANDO_FE_REMITOS ADD CONSTRAINT PK_ENVIANDO_FE_REMITOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO, RENGLON, NUMERO_LOCAL_REMITO, REGISTRO_REMITO, RENGLON_REMITO)", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        'ASIENTOS_COSTOS_CONCEPTOS
        Using CMD As New SqlCommand("ALTER TABLE ASIENTOS_COSTOS_CONCEPTOS DROP CONSTRAINT PK_ASIENTOS_COSTOS_CONCEPTOS", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlCommand("ALTER TABLE ASIENTOS_COSTOS_CONCEPTOS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlCommand("ALTER TABLE ASIENTOS_COSTOS_CONCEPTOS ADD CONSTRAINT PK_ASIENTOS_COSTOS_CONCEPTOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO)", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using


        'ASIENTOS_COSTOS_DESTINOS
        Using CMD As New SqlCommand("ALTER TABLE ASIENTOS_COSTOS_DESTINOS DROP CONSTRAINT PK_ASIENTOS_COSTOS_DESTINOS", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlCommand("ALTER TABLE ASIENTOS_COSTOS_DESTINOS ADD NUMERO_LOCAL TINYINT NOT NULL DEFAULT 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlCommand("ALTER TABLE ASIENTOS_COSTOS_DESTINOS ADD CONSTRAINT PK_ASIENTOS_COSTOS_DESTINOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO)", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' Nullable when added and set to 0 by a separate command, for the same batch-compilation
        ' reason as above.
        Using CMD As New SqlCommand("ALTER TABLE ASIENTOS_COSTOS_DESTINOS ADD NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS TINYINT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlCommand("UPDATE ASIENTOS_COSTOS_DESTINOS SET NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS = 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' Reached only if no uncaught exception occurred above, so the version is recorded after
        ' every schema step has run.
        oVERSION.UPDATE_VERSION(trs, NUMERO_VERSION, FECHA_VERSION)
        ' Application.ProductVersion records the version of the running application that performed
        ' the upgrade.
        oVERSION.INSERT_HISTORIAL_VERSION(trs, NUMERO_VERSION, Application.ProductVersion, FECHA_VERSION, CAMBIOS_VERSION)
    End Sub
End Module
