' Upgrades the database schema one numbered base version at a time. Each public Sub runs its own
' table and column changes on the caller's SqlTransaction, then records its own version number.
' Raw SQL goes through SqlCommand objects bound to trs.Connection and trs, and table-level work is
' handed to the o-prefixed objects, which receive the same transaction. No method commits or rolls
' back, so the caller decides whether a step persists. A statement outside a Try stops the method
' at the first server error and skips the version record, while a statement inside an empty Catch
' is skipped silently and the version is still recorded.
Imports Fenix_Datos_GT

''' <summary>
''' Every Sub follows one shape: three locals, the schema steps between the asterisk rules, then
''' UPDATE_VERSION followed by INSERT_HISTORIAL_VERSION.
''' </summary>
Public Module VERSION0100

    ''' <summary>
    ''' Brings the schema to base version 200. It creates the purchase-order and cost tables, adds
    ''' cost-related columns to existing tables, rebuilds TIPOS_COMPROBANTE and inserts two security
    ''' module entries. trs must carry an open connection because every raw command reads
    ''' trs.Connection.
    ''' </summary>
    Public Sub ActualizaVersionBase200(ByVal trs As SqlClient.SqlTransaction)
        Dim versionBase As Integer = 200
        Dim fechaVersion As New Date(2016, 10, 30)
        ' Passed unchanged as the last argument of INSERT_HISTORIAL_VERSION; version 89 is the
        ' only method here that fills it with text.
        Dim versionReportAsociada As String = ""
        '******************************************************************************
        '******************************************************************************
        '******************************************************************************
        oTIPOS_RENGLON_ORDENES_COMPRA.CREATE(trs)
        ' The CREATE calls run in the order written, starting with oTIPOS_RENGLON_ORDENES_COMPRA
        ' just above, and each gets trs. The new tables therefore share one unit of work with the
        ' column changes below, and if any call throws, the rest of the method does not run.
        oTIPOS_IMPUTACION_ITEM_COMPRA.CREATE(trs)
        oTIPOS_ESTADO_ASIENTO_COSTO.CREATE(trs)
        oTIPOS_COMPRACION_CANTIDAD_FACTURA.CREATE(trs)
        oTIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS.CREATE(trs)
        oTIPOS_MOVIMIENTO_ASIENTOS_COSTOS_DESTINOS.CREATE(trs)
        oTIPOS_CONCEPTO_COSTO.CREATE(trs)
        oTABLA_CUENTAS_COSTOS.CREATE(trs)
        oTABLA_CENTROS_COSTO.CREATE(trs)
        oCOMPRAS_ORDENES_COMPRA.CREATE(trs)
        oCOMPRAS_ORDENES_COMPRA_ITEMS.CREATE(trs)
        oCOMPRAS_ORDENES_COMPRA_ITEMS_DESTINOS.CREATE(trs)
        oASIENTOS_COSTOS_CONCEPTOS.CREATE(trs)
        oASIENTOS_COSTOS_DESTINOS.CREATE(trs)
        oCOMPRAS_FACTURAS_ORDENES_COMPRA.CREATE(trs)
        oCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.CREATE(trs)
        '******************************************************************************
        'NUEVO
        'ALTER TABLE TABLA_CUITS ADD FACTURAS_COMPRA_CONTABILIZA_COSTOS INT
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD FACTURAS_COMPRA_CONTABILIZA_COSTOS INT", trs.Connection, trs)
            ' No Try surrounds this ALTER. If TABLA_CUITS already has the column, the server error
            ' reaches the caller and none of the later steps run, including the version record.
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE TABLA_CUITS SET FACTURAS_COMPRA_CONTABILIZA_COSTOS = 0 
        Using cmm As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET FACTURAS_COMPRA_CONTABILIZA_COSTOS = 0", trs.Connection, trs)
            ' Existing rows get 0 instead of NULL. The UPDATE is a separate command that runs
            ' after the ALTER has executed, so the server already knows the new column when it
            ' compiles the statement. Placed in the same batch as the ALTER, it would fail.
            cmm.ExecuteNonQuery()
        End Using
        'NUEVO
        'ALTER TABLE TABLA_CUITS ADD CODIGO_CUENTA_COSTOS NVARCHAR(14) 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD CODIGO_CUENTA_COSTOS NVARCHAR(14)", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE TABLA_CUITS SET CODIGO_CUENTA_COSTOS = '' 
        Using cmm As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET CODIGO_CUENTA_COSTOS = ''", trs.Connection, trs)
            ' Same backfill pattern, using an empty string for the NVARCHAR(14) column.
            cmm.ExecuteNonQuery()
        End Using
        'NUEVO
        'ALTER TABLE TABLA_PUNTOS_VENTA ADD NUMERO_ORDEN_COMPRA INT 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD NUMERO_ORDEN_COMPRA INT", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE TABLA_PUNTOS_VENTA SET NUMERO_ORDEN_COMPRA = 0 
        Using cmm As New SqlClient.SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET NUMERO_ORDEN_COMPRA = 0", trs.Connection, trs)
            ' NUMERO_ORDEN_COMPRA starts at 0 for every existing row of TABLA_PUNTOS_VENTA.
            cmm.ExecuteNonQuery()
        End Using
        'NUEVO
        'ALTER TABLE TABLA_CONCEPTOS_GASTOS ADD REGISTRO_CUENTA_COSTO INT 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE TABLA_CONCEPTOS_GASTOS ADD REGISTRO_CUENTA_COSTO INT", trs.Connection, trs)
            ' Unlike the columns above, REGISTRO_CUENTA_COSTO gets no follow-up UPDATE, so
            ' existing rows of TABLA_CONCEPTOS_GASTOS keep NULL there.
            cmm.ExecuteNonQuery()
        End Using
        'NUEVO
        'ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD TIPO_IMPUTACION TINYINT 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD TIPO_IMPUTACION TINYINT", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE COMPRAS_FACTURAS_ITEMS SET TIPO_IMPUTACION = 1 
        Using cmm As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET TIPO_IMPUTACION = " & TiposImputacionItemCompra.Gasto, trs.Connection, trs)
            ' The enum member is joined into the SQL text with &, which in Visual Basic yields its
            ' underlying numeric value. Every existing invoice item ends up with that number in
            ' TIPO_IMPUTACION.
            cmm.ExecuteNonQuery()
        End Using
        'NUEVO
        'ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD TIPO_REGISTRACION_COSTOS TINYINT 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD TIPO_REGISTRACION_COSTOS TINYINT", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE COMPRAS_FACTURAS_ITEMS SET TIPO_REGISTRACION_COSTOS = 2 
        Using cmm As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET TIPO_REGISTRACION_COSTOS = " & TiposEstadoAsientoCosto.AsientoAsociado, trs.Connection, trs)
            ' Same concatenation, with the number taken from
            ' TiposEstadoAsientoCosto.AsientoAsociado and written to TIPO_REGISTRACION_COSTOS on
            ' every existing item.
            cmm.ExecuteNonQuery()
        End Using
        'NUEVO
        'ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD CANTIDAD_ASIENTOS_COSTOS FLOAT 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD CANTIDAD_ASIENTOS_COSTOS FLOAT", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE COMPRAS_FACTURAS_ITEMS SET CANTIDAD_ASIENTOS_COSTOS = 0 
        Using cmm As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET CANTIDAD_ASIENTOS_COSTOS = 0", trs.Connection, trs)
            ' CANTIDAD_ASIENTOS_COSTOS starts at 0 for existing items, so later arithmetic on the
            ' FLOAT column sees a number rather than NULL.
            cmm.ExecuteNonQuery()
        End Using
        'NUEVO
        'ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD OBSERVACIONES NVARCHAR(50) 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD OBSERVACIONES NVARCHAR(50)", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE COMPRAS_FACTURAS_ITEMS SET OBSERVACIONES = '' 
        Using cmm As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET OBSERVACIONES = ''", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        ' The drop comes before the create, so the table is rebuilt from oTIPOS_COMPROBANTE's own
        ' definition. Version 90 does the same with a raw DROP TABLE.
        oTIPOS_COMPROBANTE.DROP(trs)
        oTIPOS_COMPROBANTE.CREATE(trs)
        'ALTER TABLE VENTAS_FACTURAS DROP COLUMN TIPO_REGISTRO_VENTAS_FACTURAS 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS DROP COLUMN TIPO_REGISTRO_VENTAS_FACTURAS", trs.Connection, trs)
            ' Unguarded. If VENTAS_FACTURAS no longer has this column, the error ends the method
            ' here, before the remaining ALTERs and the version record.
            cmm.ExecuteNonQuery()
        End Using
        ' Errors in this block are swallowed. If the ALTER fails, the UPDATE is skipped as well;
        ' if only the UPDATE fails, the new column stays NULL. In either case execution continues
        ' with the rename.
        Try
            'NUEVO
            'ALTER TABLE TIQUES_BASCULA ADD PORCENTAJE_DESPERDICIO REAL 
            Using cmm As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA ADD PORCENTAJE_DESPERDICIO REAL", trs.Connection, trs)
                cmm.ExecuteNonQuery()
            End Using
            'UPDATE TIQUES_BASCULA SET PORCENTAJE_DESPERDICIO = 0 
            Using cmm As New SqlClient.SqlCommand("UPDATE TIQUES_BASCULA SET PORCENTAJE_DESPERDICIO = 0", trs.Connection, trs)
                cmm.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        ' sp_rename renames the table in place. It raises an error when the old name is missing or
        ' the new name is already taken, for example where
        ' ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS already exists as a table that version 92
        ' alters. The empty Catch lets the upgrade continue.
        Try
            'NUEVO
            'EXEC SP_RENAME 'ASIENTOS_TESORERIA_CHEQUES_PROPIOS_DEBITADOS', 'ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS' 
            Using cmm As New SqlClient.SqlCommand("EXEC SP_RENAME 'ASIENTOS_TESORERIA_CHEQUES_PROPIOS_DEBITADOS', 'ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS'", trs.Connection, trs)
                cmm.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        'ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD REGISTRO_ASIENTOS_COSTOS_CONCEPTOS INT 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD REGISTRO_ASIENTOS_COSTOS_CONCEPTOS INT", trs.Connection, trs)
            ' Unguarded and with no backfill. An existing column of this name stops the method
            ' here, and existing rows keep NULL in REGISTRO_ASIENTOS_COSTOS_CONCEPTOS.
            cmm.ExecuteNonQuery()
        End Using
        ' Same swallow pattern. When the ALTER succeeds, the UPDATE sets COSTOS_PRODUCCION to 1 on
        ' every row of GT_MODULOS_HABILITADOS.
        Try
            'NUEVO
            'ALTER TABLE GT_MODULOS_HABILITADOS ADD COSTOS_PRODUCCION BIT 
            Using cmm As New SqlClient.SqlCommand("ALTER TABLE GT_MODULOS_HABILITADOS ADD COSTOS_PRODUCCION BIT", trs.Connection, trs)
                cmm.ExecuteNonQuery()
            End Using
            'UPDATE GT_MODULOS_HABILITADOS SET COSTOS_PRODUCCION = 1 
            Using cmm As New SqlClient.SqlCommand("UPDATE GT_MODULOS_HABILITADOS SET COSTOS_PRODUCCION = 1", trs.Connection, trs)
                cmm.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        ' Two entries for the ARCHIVOS group under "GT", one per name, each with the same five
        ' Boolean arguments. They run after the schema changes and before the version is stamped.
        oSEGURIDAD_MODULOS.INSERT(trs, "GT", "ARCHIVOS", "CUENTAS DE COSTO", True, True, True, True, False)
        oSEGURIDAD_MODULOS.INSERT(trs, "GT", "ARCHIVOS", "CENTROS DE COSTO", True, True, True, True, False)
        '******************************************************************************
        oVERSION.UPDATE_VERSION(trs, versionBase, fechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, versionBase, Application.ProductVersion, fechaVersion, versionReportAsociada)
    End Sub

    ''' <summary>
    ''' Version 94 is a single oTIPOS_MEDIO_PAGO.INICIALIZA call followed by the version record. It
    ''' is defined after version 200 in this module, and the order of execution is left to the
    ''' caller.
    ''' </summary>
    Public Sub ActualizaVersionBase94(ByVal trs As SqlClient.SqlTransaction)
        Dim versionBase As Integer = 94
        Dim fechaVersion As New Date(2017, 1, 3)
        Dim versionReportAsociada As String = ""
        '******************************************************************************
        '******************************************************************************
        '******************************************************************************
        oTIPOS_MEDIO_PAGO.INICIALIZA(trs)
        '******************************************************************************
        oVERSION.UPDATE_VERSION(trs, versionBase, fechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, versionBase, Application.ProductVersion, fechaVersion, versionReportAsociada)
    End Sub

    ''' <summary>
    ''' Version 93 changes the type of an existing column in place instead of adding one.
    ''' </summary>
    Public Sub ActualizaVersionBase93(ByVal trs As SqlClient.SqlTransaction)
        Dim versionBase As Integer = 93
        Dim fechaVersion As New Date(2016, 12, 30)
        Dim versionReportAsociada As String = ""
        '******************************************************************************
        'NUEVO
        'ALTER TABLE TABLA_CUITS ALTER COLUMN PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA BIT 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ALTER COLUMN PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA BIT", trs.Connection, trs)
            ' ALTER COLUMN converts the stored values to BIT. A conversion error or a missing
            ' column propagates out, and the version calls below are skipped.
            cmm.ExecuteNonQuery()
        End Using
        '******************************************************************************
        oVERSION.UPDATE_VERSION(trs, versionBase, fechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, versionBase, Application.ProductVersion, fechaVersion, versionReportAsociada)
    End Sub

    ''' <summary>
    ''' Version 92 adds RENGLON_IMPUTACION to two cheque tables inside one Try.
    ''' </summary>
    Public Sub ActualizaVersionBase92(ByVal trs As SqlClient.SqlTransaction)
        Dim versionBase As Integer = 92
        Dim fechaVersion As New Date(2016, 10, 30)
        Dim versionReportAsociada As String = ""
        '******************************************************************************
        '******************************************************************************
        '******************************************************************************
        Try
            'NUEVO
            'ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ADD RENGLON_IMPUTACION SMALLINT 
            Using cmm As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ADD RENGLON_IMPUTACION SMALLINT", trs.Connection, trs)
                ' If this first ALTER fails, the second is skipped too. The empty Catch still lets
                ' the version be recorded, so version 92 is stamped whether or not either table
                ' gained the column.
                cmm.ExecuteNonQuery()
            End Using
            'ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ADD RENGLON_IMPUTACION SMALLINT 
            Using cmm As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ADD RENGLON_IMPUTACION SMALLINT", trs.Connection, trs)
                cmm.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
        '******************************************************************************
        oVERSION.UPDATE_VERSION(trs, versionBase, fechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, versionBase, Application.ProductVersion, fechaVersion, versionReportAsociada)
    End Sub

    ''' <summary>
    ''' Version 91 adds ADMITIR_NUMERO_DOCUMENTO_REPETIDO to TABLA_CLIENTES and sets it to 0 on
    ''' every existing row.
    ''' </summary>
    Public Sub ActualizaVersionBase91(ByVal trs As SqlClient.SqlTransaction)
        Dim versionBase As Integer = 91
        Dim fechaVersion As New Date(2016, 10, 30)
        Dim versionReportAsociada As String = ""
        '******************************************************************************
        '******************************************************************************
        '******************************************************************************
        'ALTER TABLE TABLA_CLIENTES ADD ADMITIR_NUMERO_DOCUMENTO_REPETIDO BIT 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE TABLA_CLIENTES ADD ADMITIR_NUMERO_DOCUMENTO_REPETIDO BIT", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE TABLA_CLIENTES SET ADMITIR_NUMERO_DOCUMENTO_REPETIDO = 0 
        Using cmm As New SqlClient.SqlCommand("UPDATE TABLA_CLIENTES SET ADMITIR_NUMERO_DOCUMENTO_REPETIDO = 0", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        '******************************************************************************
        oVERSION.UPDATE_VERSION(trs, versionBase, fechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, versionBase, Application.ProductVersion, fechaVersion, versionReportAsociada)
    End Sub

    ''' <summary>
    ''' Version 90 rebuilds TIPOS_COMPROBANTE with a raw DROP TABLE followed by
    ''' oTIPOS_COMPROBANTE.CREATE.
    ''' </summary>
    Public Sub ActualizaVersionBase90(ByVal trs As SqlClient.SqlTransaction)
        Dim versionBase As Integer = 90
        Dim fechaVersion As New Date(2016, 10, 30)
        Dim versionReportAsociada As String = ""
        '******************************************************************************
        'NUEVO
        'DROP TABLE TIPOS_COMPROBANTE 
        Using cmm As New SqlClient.SqlCommand("DROP TABLE TIPOS_COMPROBANTE", trs.Connection, trs)
            ' DROP TABLE raises an error if the table does not exist, which ends the method before
            ' CREATE. Any rows the table held are gone once this runs.
            cmm.ExecuteNonQuery()
        End Using
        oTIPOS_COMPROBANTE.CREATE(trs)
        '******************************************************************************
        oVERSION.UPDATE_VERSION(trs, versionBase, fechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, versionBase, Application.ProductVersion, fechaVersion, versionReportAsociada)
    End Sub

    ''' <summary>
    ''' Version 89 adds BULTOS and three OBSERVACIONES columns to VENTAS_REMITOS and
    ''' TIPO_FORMA_EMISION_REMITO_R to TABLA_PUNTOS_VENTA. It is the only method here that passes
    ''' non-empty text to INSERT_HISTORIAL_VERSION.
    ''' </summary>
    Public Sub ActualizaVersionBase89(ByVal trs As SqlClient.SqlTransaction)
        Dim versionBase As Integer = 89
        Dim fechaVersion As New Date(2016, 10, 30)
        ' Three lines joined with vbCrLf (carriage return plus line feed) form the text given to
        ' the history call, describing the statements below.
        Dim versionReportAsociada As String = _
            "Se agregó el campo BULTOS a los remitos." & vbCrLf & _
            "Se agregaron los campos OBSERVACIONES1, OBSERVACIONES2 y OBSERVACIONES3 a la table VENTAS_REMITOS." & vbCrLf & _
            "Se agregó el campo TIPO_FORMA_EMISION_REMITO_R a la tabla de TABLA_PUNTOS_VENTA."
        '******************************************************************************
        'NUEVO
        'ALTER TABLE VENTAS_REMITOS ADD BULTOS REAL 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD BULTOS REAL", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE VENTAS_REMITOS SET BULTOS = 0 
        Using cmm As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET BULTOS = 0", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'ALTER TABLE TABLA_PUNTOS_VENTA ADD TIPO_FORMA_EMISION_REMITO_R TINYINT 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD TIPO_FORMA_EMISION_REMITO_R TINYINT", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE TABLA_PUNTOS_VENTA SET TIPO_FORMA_EMISION_REMITO_R = 1 
        Using cmm As New SqlClient.SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET TIPO_FORMA_EMISION_REMITO_R = " & TiposFormaEmisionRemito.FormaEmisionEstandar, trs.Connection, trs)
            ' Every TABLA_PUNTOS_VENTA row gets the numeric value of
            ' TiposFormaEmisionRemito.FormaEmisionEstandar, through the same & concatenation used
            ' for the enum values in version 200.
            cmm.ExecuteNonQuery()
        End Using
        'ALTER TABLE VENTAS_REMITOS ADD OBSERVACIONES1 NVARCHAR(80) 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD OBSERVACIONES1 NVARCHAR(80)", trs.Connection, trs)
            ' Each of the three OBSERVACIONES columns gets its own ALTER and UPDATE, none guarded,
            ' so a failure on any of them stops the ones after it.
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE VENTAS_REMITOS SET OBSERVACIONES1 = '' 
        Using cmm As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET OBSERVACIONES1 = ''", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'ALTER TABLE VENTAS_REMITOS ADD OBSERVACIONES2 NVARCHAR(80) 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD OBSERVACIONES2 NVARCHAR(80)", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE VENTAS_REMITOS SET OBSERVACIONES2 = '' 
        Using cmm As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET OBSERVACIONES2 = ''", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'ALTER TABLE VENTAS_REMITOS ADD OBSERVACIONES3 NVARCHAR(80) 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD OBSERVACIONES3 NVARCHAR(80)", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE VENTAS_REMITOS SET OBSERVACIONES3 = '' 
        Using cmm As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET OBSERVACIONES3 = ''", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        '******************************************************************************
        oVERSION.UPDATE_VERSION(trs, versionBase, fechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, versionBase, Application.ProductVersion, fechaVersion, versionReportAsociada)
    End Sub

    ''' <summary>
    ''' Version 88 only drops VENTAS_PEDIDOS_REMITOS; nothing recreates it in this method.
    ''' </summary>
    Public Sub ActualizaVersionBase88(ByVal trs As SqlClient.SqlTransaction)
        Dim versionBase As Integer = 88
        Dim fechaVersion As New Date(2016, 10, 30)
        Dim versionReportAsociada As String = ""
        '******************************************************************************
        'NUEVO
        'DROP TABLE VENTAS_PEDIDOS_REMITOS 
        Using cmm As New SqlClient.SqlCommand("DROP TABLE VENTAS_PEDIDOS_REMITOS", trs.Connection, trs)
            ' Unguarded. If the table is already gone, the error propagates and version 88 is not
            ' recorded.
            cmm.ExecuteNonQuery()
        End Using
        '******************************************************************************
        oVERSION.UPDATE_VERSION(trs, versionBase, fechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, versionBase, Application.ProductVersion, fechaVersion, versionReportAsociada)
    End Sub

    ''' <summary>
    ''' Version 87 calls oTIPOS_PRECIO_MATERIA_PRIMA.INICIALIZA, creates three tables, then adds
    ''' DOMICILIO2 to TABLA_CUITS.
    ''' </summary>
    Public Sub ActualizaVersionBase87(ByVal trs As SqlClient.SqlTransaction)
        Dim versionBase As Integer = 87
        Dim fechaVersion As New Date(2016, 10, 30)
        Dim versionReportAsociada As String = ""
        '******************************************************************************
        '******************************************************************************
        '******************************************************************************
        oTIPOS_PRECIO_MATERIA_PRIMA.INICIALIZA(trs)
        oTIPOS_LIQUIDACION_MATERIA_PRIMA.CREATE(trs)
        oASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.CREATE(trs)
        oASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.CREATE(trs)
        'ALTER TABLE TABLA_CUITS ADD DOMICILIO2 NVARCHAR(50) 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD DOMICILIO2 NVARCHAR(50)", trs.Connection, trs)
            ' DOMICILIO2 is filled with an empty string right after it is added, as with the other
            ' NVARCHAR columns in this module.
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE TABLA_CUITS SET DOMICILIO2 = '' 
        Using cmm As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET DOMICILIO2 = ''", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        '******************************************************************************
        oVERSION.UPDATE_VERSION(trs, versionBase, fechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, versionBase, Application.ProductVersion, fechaVersion, versionReportAsociada)
    End Sub

    ''' <summary>
    ''' Version 86 adds three weight columns and TIPO_PRODUCTO_INYM to VENTAS_REMITOS, and clears
    ''' PROVINCIA_ACOPLADO.
    ''' </summary>
    Public Sub ActualizaVersionBase86(ByVal trs As SqlClient.SqlTransaction)
        Dim versionBase As Integer = 86
        Dim fechaVersion As New Date(2016, 10, 30)
        Dim versionReportAsociada As String = ""
        '******************************************************************************
        'NUEVO
        'ALTER TABLE VENTAS_REMITOS ADD PESO_BRUTO REAL 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD PESO_BRUTO REAL", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE VENTAS_REMITOS SET PESO_BRUTO = 0 
        Using cmm As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET PESO_BRUTO = 0", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'ALTER TABLE VENTAS_REMITOS ADD PESO_TARA REAL 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD PESO_TARA REAL", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE VENTAS_REMITOS SET PESO_TARA = 0 
        Using cmm As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET PESO_TARA = 0", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'ALTER TABLE VENTAS_REMITOS ADD PESO_NETO REAL 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD PESO_NETO REAL", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE VENTAS_REMITOS SET PESO_NETO = 0 
        Using cmm As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET PESO_NETO = 0", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE VENTAS_REMITOS SET PROVINCIA_ACOPLADO = NULL 
        Using cmm As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET PROVINCIA_ACOPLADO = NULL", trs.Connection, trs)
            ' PROVINCIA_ACOPLADO is not added here, so it must already exist or the method stops.
            ' This UPDATE replaces whatever each row held with NULL, and that data is lost once
            ' the transaction commits.
            cmm.ExecuteNonQuery()
        End Using
        'ALTER TABLE VENTAS_REMITOS ADD TIPO_PRODUCTO_INYM TINYINT 
        Using cmm As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD TIPO_PRODUCTO_INYM TINYINT", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        'UPDATE VENTAS_REMITOS SET TIPO_PRODUCTO_INYM = NULL 
        Using cmm As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET TIPO_PRODUCTO_INYM = NULL", trs.Connection, trs)
            cmm.ExecuteNonQuery()
        End Using
        '******************************************************************************
        oVERSION.UPDATE_VERSION(trs, versionBase, fechaVersion)
        ' As in every method, the version is recorded only if all unguarded statements above
        ' succeeded.
        oVERSION.INSERT_HISTORIAL_VERSION(trs, versionBase, Application.ProductVersion, fechaVersion, versionReportAsociada)
    End Sub

End Module
