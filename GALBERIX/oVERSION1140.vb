' Upgrades the database to schema version 1140 by adding TIPO_MONEDA and COTIZACION columns to a
' set of tables, all in one transaction. ACTUALIZAR opens the transaction on the given connection,
' runs the table steps in a fixed order, then records the version and a history row through
' oVERSION and commits. Each step reads its table's recorded version from oGT_TABLAS and runs its
' ALTER and UPDATE commands only when that version is below 1140. Most steps then pass 1140 and
' the version date to oGT_TABLAS.UPDATE. Existing rows mostly get 1 in the new columns, while
' TABLA_MEDIOS_PAGO and ASIENTOS_TESORERIA_IMPUTACIONES derive TIPO_MONEDA from their TIPO_CAMBIO
' column.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Public Class oVERSION1140

    ''' <summary>
    ''' ACTUALIZAR sets this field and passes it to every step; because the field is Shared, a
    ''' second call overwrites it.
    ''' </summary>
    Private Shared trs As SqlTransaction
    ''' <summary>
    ''' Each step compares its table's recorded version with this number. The same number is then
    ''' written both for the table and for the database as a whole.
    ''' </summary>
    Private Shared numero_version As Integer = 1140
    Private Shared fecha_version As DateTime = #6/2/2020#
    Private Shared comentarios As String = ""

    ''' <summary>
    ''' The caller must supply an open connection with no transaction pending, or BeginTransaction
    ''' throws. All steps share the one transaction and each step decides for itself, from its own
    ''' table's version, whether to run. Commit is reached only if no step throws, so a failure
    ''' leaves every change uncommitted.
    ''' </summary>
    Public Shared Sub ACTUALIZAR(ByVal cnn As SqlConnection)
        trs = cnn.BeginTransaction

        'Aca vienen los cambios.
        TIPOS_MONEDA(trs)
        VENTAS_PRESUPUESTOS(trs)
        VENTAS_FACTURAS(trs)
        ENVIANDO_FE(trs)
        COMPRAS_FACTURAS(trs)
        BORRADOR_VENTAS_FACTURAS(trs)
        RECIBOS(trs)
        RECIBOS_FACTURAS(trs)
        ORDENES_PAGO(trs)
        ORDENES_PAGO_FACTURAS(trs)
        TRANSACCIONES_TESORERIA(trs)
        ASIENTOS_TESORERIA(trs)
        ASIENTOS_TESORERIA_IMPUTACIONES(trs)
        TABLA_CUENTAS_TESORERIA(trs)
        TABLA_MEDIOS_PAGO(trs)

        ' The database-wide version and the history row are written after all table steps and
        ' inside the same transaction, so they commit together with the schema changes.
        oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)

        ' Along with 1140 and its date, the history row stores the running application's product
        ' version.
        oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)

        trs.Commit()
    End Sub

    ''' <summary>
    ''' Builds the TIPOS_MONEDA table through oTIPOS_MONEDA.CREATE when its recorded version is
    ''' below 1140. ACTUALIZAR runs this step first, ahead of the steps that add TIPO_MONEDA columns
    ''' to other tables.
    ''' </summary>
    Private Shared Sub TIPOS_MONEDA(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_MONEDA") < numero_version Then
            oTIPOS_MONEDA.CREATE(trs)

        End If
    End Sub


    ''' <summary>
    ''' Adds TIPO_MONEDA and COTIZACION_MONEDA and sets both to 1 on every existing row. Each ADD
    ''' and each UPDATE is its own command because SQL Server compiles a batch before running it and
    ''' would reject an UPDATE that names a column not yet added. Here TIPO_MONEDA is TINYINT, which
    ''' holds 0 to 255, while the other tables get SMALLINT.
    ''' </summary>
    Private Shared Sub VENTAS_PRESUPUESTOS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_PRESUPUESTOS") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS ADD TIPO_MONEDA TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Only rows that exist now get 1. The column is added without a default, so rows
            ' inserted later get no value from this script.
            Using cmd As New SqlCommand("UPDATE VENTAS_PRESUPUESTOS SET TIPO_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE VENTAS_PRESUPUESTOS ADD COTIZACION_MONEDA MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE VENTAS_PRESUPUESTOS SET COTIZACION_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_PRESUPUESTOS", numero_version, fecha_version)
        End If
    End Sub

    ''' <summary>
    ''' Adds the same two columns as VENTAS_PRESUPUESTOS, but both ALTERs run before both UPDATEs.
    ''' Either order works, since each UPDATE is a separate command that runs after its column
    ''' exists.
    ''' </summary>
    Private Shared Sub COMPRAS_FACTURAS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD COTIZACION_MONEDA MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE COMPRAS_FACTURAS SET TIPO_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE COMPRAS_FACTURAS SET COTIZACION_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS", numero_version, fecha_version)

        End If
    End Sub


    ''' <summary>
    ''' Follows the COMPRAS_FACTURAS pattern: a SMALLINT TIPO_MONEDA and a MONEY COTIZACION_MONEDA,
    ''' both set to 1 on existing rows.
    ''' </summary>
    Private Shared Sub VENTAS_FACTURAS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD COTIZACION_MONEDA MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE VENTAS_FACTURAS SET TIPO_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE VENTAS_FACTURAS SET COTIZACION_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", numero_version, fecha_version)

        End If
    End Sub


    ''' <summary>
    ''' Adds eight columns to RECIBOS. Each one is followed by an UPDATE that fills the existing
    ''' rows, except VENDEDOR_NUMERO_PROVEEDOR.
    ''' </summary>
    Private Shared Sub RECIBOS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "RECIBOS") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE RECIBOS ADD IMPORTE_ADELANTO_CTACTE MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Seeds the new column from IMPORTE_PAGO_A_CUENTA row by row. For example, a row
            ' holding 250 there gets 250 here, and a NULL there stays NULL.
            Using cmd As New SqlCommand("UPDATE RECIBOS SET IMPORTE_ADELANTO_CTACTE = IMPORTE_PAGO_A_CUENTA", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE RECIBOS ADD IMPORTE_ADELANTO_DIFERENCIA_CAMBIO MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Apart from IMPORTE_ADELANTO_CTACTE, the new MONEY amount columns start at 0 rather
            ' than NULL on existing rows.
            Using cmd As New SqlCommand("UPDATE RECIBOS SET IMPORTE_ADELANTO_DIFERENCIA_CAMBIO = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE RECIBOS ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE RECIBOS SET TIPO_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE RECIBOS ADD COTIZACION_MONEDA MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE RECIBOS SET COTIZACION_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' VENDEDOR_NUMERO_PROVEEDOR gets no UPDATE, so every existing row holds NULL in it
            ' after this step.
            Using cmd As New SqlCommand("ALTER TABLE RECIBOS ADD VENDEDOR_NUMERO_PROVEEDOR INTEGER", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE RECIBOS ADD VENDEDOR_COMISION_FACTURAS MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE RECIBOS SET VENDEDOR_COMISION_FACTURAS = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE RECIBOS ADD VENDEDOR_COMISION_ADELANTO MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE RECIBOS SET VENDEDOR_COMISION_ADELANTO = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE RECIBOS ADD VENDEDOR_COMISION_IMPUTACION_ADELANTOS MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE RECIBOS SET VENDEDOR_COMISION_IMPUTACION_ADELANTOS = 0", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using


            oGT_TABLAS.UPDATE(trs, "RECIBOS", numero_version, fecha_version)

        End If
    End Sub


    ''' <summary>
    ''' Adds TIPO_MONEDA together with COTIZACION_MONEDA_FACTURA and COTIZACION_MONEDA_RECIBO, and
    ''' sets all three to 1 on existing rows.
    ''' </summary>
    Private Shared Sub RECIBOS_FACTURAS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "RECIBOS_FACTURAS") < numero_version Then

            Using cmd As New SqlCommand("ALTER TABLE RECIBOS_FACTURAS ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE RECIBOS_FACTURAS SET TIPO_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE RECIBOS_FACTURAS ADD COTIZACION_MONEDA_FACTURA MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE RECIBOS_FACTURAS SET COTIZACION_MONEDA_FACTURA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE RECIBOS_FACTURAS ADD COTIZACION_MONEDA_RECIBO MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE RECIBOS_FACTURAS SET COTIZACION_MONEDA_RECIBO = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using


            oGT_TABLAS.UPDATE(trs, "RECIBOS_FACTURAS", numero_version, fecha_version)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same two-column pattern as COMPRAS_FACTURAS to ENVIANDO_FE.
    ''' </summary>
    Private Shared Sub ENVIANDO_FE(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE ENVIANDO_FE ADD COTIZACION_MONEDA MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE ENVIANDO_FE SET TIPO_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE ENVIANDO_FE SET COTIZACION_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE", numero_version, fecha_version)

        End If

    End Sub

    ''' <summary>
    ''' Applies the same two-column pattern as COMPRAS_FACTURAS to BORRADOR_VENTAS_FACTURAS.
    ''' </summary>
    Private Shared Sub BORRADOR_VENTAS_FACTURAS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD COTIZACION_MONEDA MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS SET TIPO_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS SET COTIZACION_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "BORRADOR_VENTAS_FACTURAS", numero_version, fecha_version)

        End If
    End Sub

    ''' <summary>
    ''' Adds only TIPO_MONEDA here, with no COTIZACION column, and sets it to 1 on every existing
    ''' row.
    ''' </summary>
    Private Shared Sub TABLA_CUENTAS_TESORERIA(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUENTAS_TESORERIA") < numero_version Then

            Using cmd As New SqlCommand("ALTER TABLE TABLA_CUENTAS_TESORERIA ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE TABLA_CUENTAS_TESORERIA SET TIPO_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using



            oGT_TABLAS.UPDATE(trs, "TABLA_CUENTAS_TESORERIA", numero_version, fecha_version)

        End If
    End Sub

    ''' <summary>
    ''' Replaces TIPO_CAMBIO with TIPO_MONEDA. The new column is filled from TIPO_CAMBIO before
    ''' TIPO_CAMBIO is dropped, so the DROP must stay last or the mapping would have no source.
    ''' </summary>
    Private Shared Sub TABLA_MEDIOS_PAGO(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_MEDIOS_PAGO") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE TABLA_MEDIOS_PAGO ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' A row with TIPO_CAMBIO = 1 gets TIPO_MONEDA 1, and the next statement sends every
            ' other non-NULL value to DOLAR_ESTADOUNIDENSE. For example, TIPO_CAMBIO 2 gives
            ' ETIPO_DE_MONEDAS.DOLAR_ESTADOUNIDENSE. A row whose TIPO_CAMBIO is NULL matches
            ' neither WHERE clause and keeps NULL.
            Using cmd As New SqlCommand("UPDATE TABLA_MEDIOS_PAGO SET TIPO_MONEDA = 1 WHERE TIPO_CAMBIO = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' The value of ETIPO_DE_MONEDAS.DOLAR_ESTADOUNIDENSE is joined into the statement text
            ' with &.
            Using cmd As New SqlCommand("UPDATE TABLA_MEDIOS_PAGO SET TIPO_MONEDA = " & ETIPO_DE_MONEDAS.DOLAR_ESTADOUNIDENSE & " WHERE TIPO_CAMBIO <> 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Once this column is gone, the two mapping UPDATEs above can no longer be run against
            ' this table.
            Using cmd As New SqlCommand("ALTER TABLE TABLA_MEDIOS_PAGO DROP COLUMN TIPO_CAMBIO", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TABLA_MEDIOS_PAGO", numero_version, fecha_version)


        End If
    End Sub


    ''' <summary>
    ''' Adds the same TIPO_MONEDA and COTIZACION_MONEDA pair, here with each ADD immediately
    ''' followed by its UPDATE to 1.
    ''' </summary>
    Private Shared Sub ORDENES_PAGO(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ORDENES_PAGO") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE ORDENES_PAGO ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE ORDENES_PAGO SET TIPO_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE ORDENES_PAGO ADD COTIZACION_MONEDA MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE ORDENES_PAGO SET COTIZACION_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ORDENES_PAGO", numero_version, fecha_version)
        End If
    End Sub


    ''' <summary>
    ''' Mirrors RECIBOS_FACTURAS: TIPO_MONEDA plus COTIZACION_MONEDA_FACTURA and
    ''' COTIZACION_MONEDA_ORDEN_PAGO, all three set to 1 on existing rows.
    ''' </summary>
    Private Shared Sub ORDENES_PAGO_FACTURAS(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ORDENES_PAGO_FACTURAS") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE ORDENES_PAGO_FACTURAS ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE ORDENES_PAGO_FACTURAS SET TIPO_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE ORDENES_PAGO_FACTURAS ADD COTIZACION_MONEDA_FACTURA MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE ORDENES_PAGO_FACTURAS SET COTIZACION_MONEDA_FACTURA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE ORDENES_PAGO_FACTURAS ADD COTIZACION_MONEDA_ORDEN_PAGO MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE ORDENES_PAGO_FACTURAS SET COTIZACION_MONEDA_ORDEN_PAGO = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ORDENES_PAGO_FACTURAS", numero_version, fecha_version)
        End If
    End Sub


    ''' <summary>
    ''' Adds the TIPO_MONEDA and COTIZACION_MONEDA pair and sets both to 1 on existing rows.
    ''' </summary>
    Private Shared Sub ASIENTOS_TESORERIA(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA SET TIPO_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ADD COTIZACION_MONEDA MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA SET COTIZACION_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using


            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA", numero_version, fecha_version)
        End If
    End Sub

    ''' <summary>
    ''' Maps TIPO_CAMBIO to TIPO_MONEDA with the same two UPDATEs as TABLA_MEDIOS_PAGO, so rows with
    ''' a NULL TIPO_CAMBIO again keep NULL. Unlike that step, it leaves TIPO_CAMBIO in place and
    ''' adds no COTIZACION column.
    ''' </summary>
    Private Shared Sub ASIENTOS_TESORERIA_IMPUTACIONES(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_IMPUTACIONES") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_IMPUTACIONES ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)

                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_IMPUTACIONES SET TIPO_MONEDA = 1 WHERE TIPO_CAMBIO = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE ASIENTOS_TESORERIA_IMPUTACIONES SET TIPO_MONEDA = " & ETIPO_DE_MONEDAS.DOLAR_ESTADOUNIDENSE & " WHERE TIPO_CAMBIO <> 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_IMPUTACIONES", numero_version, fecha_version)

        End If
    End Sub

    ''' <summary>
    ''' Adds TIPO_MONEDA and COTIZACION_MONEDA and sets both to 1 on existing rows. ACTUALIZAR runs
    ''' this step before the ASIENTOS_TESORERIA steps, although nothing here reads those tables.
    ''' </summary>
    Private Shared Sub TRANSACCIONES_TESORERIA(ByVal trs As SqlTransaction)
        If oGT_TABLAS.SELECT_VERSION(trs, "TRANSACCIONES_TESORERIA") < numero_version Then
            Using cmd As New SqlCommand("ALTER TABLE TRANSACCIONES_TESORERIA ADD TIPO_MONEDA SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using


            Using cmd As New SqlCommand("UPDATE TRANSACCIONES_TESORERIA SET TIPO_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("ALTER TABLE TRANSACCIONES_TESORERIA ADD COTIZACION_MONEDA MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlCommand("UPDATE TRANSACCIONES_TESORERIA SET COTIZACION_MONEDA = 1", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "TRANSACCIONES_TESORERIA", numero_version, fecha_version)
        End If
    End Sub


End Class
