' Upgrades an existing SQL Server database schema, one version step at a time, with each public
' method applying one numbered step from 504 to 512. Every method runs its DDL and data statements
' on the caller's SqlTransaction, then records the step through oVERSION.UPDATE_VERSION and
' oVERSION.INSERT_HISTORIAL_VERSION. The methods never call each other, and no statement catches
' errors. A failing statement therefore throws before the version is recorded, and committing or
' rolling back trs is left to the caller. Most steps add columns that SQL Server rejects if they
' already exist, so a step can succeed only once on a given database.
Imports Fenix_Datos_GT.oSQLServerManagement
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Partial Public Module VERSION0100
    ''' <summary>
    ''' Step 512 converts several treasury and payment date columns to DATETIME, rebuilding the
    ''' indexes on them, and adds a business-unit link to points of sale.
    ''' </summary>
    Public Sub ActualizaVersionBase512(ByVal trs As SqlTransaction)
        Dim iVERSION As Integer = 512
        ' The date is built from a raw tick count. Steps 509 to 512 share this value and 504 to
        ' 508 share another, so several versions record the same date.
        Dim vFECHA_VERSION As New DateTime(636481152000000000)
        Dim sNOTAS As String = ""

        ' Each command is given trs as well as trs.Connection because SqlClient refuses to run a
        ' command without its Transaction set while the connection has a pending local
        ' transaction.
        Using oCMD As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN FECHA_VENCE_CAEI DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' SQL Server will not ALTER COLUMN while an index depends on that column, so any index on
        ' FECHA is dropped first. Two possible existing names are checked, and only the first one
        ' found is dropped.
        If (Fenix_Datos_GT.oSQLServerManagement.INDICES_EXISTE(trs, "ORDENES_PAGO", "IX_ORDENES_PAGO_ECHA")) Then
            Using oCMD As New SqlCommand("DROP INDEX ORDENES_PAGO.IX_ORDENES_PAGO_ECHA", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        ElseIf (Fenix_Datos_GT.oSQLServerManagement.INDICES_EXISTE(trs, "ORDENES_PAGO", "FECHA")) Then
            Using oCMD As New SqlCommand("DROP INDEX ORDENES_PAGO.FECHA", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        End If

        ' The statement has no NULL or NOT NULL clause, and every existing FECHA value must
        ' convert to DATETIME or this throws.
        Using oCMD As New SqlCommand("ALTER TABLE ORDENES_PAGO ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' Recreates the index under one fixed name, whichever of the two names was dropped above.
        Using oCMD As New SqlCommand("CREATE INDEX IX_ORDENES_PAGO_FECHA ON ORDENES_PAGO (FECHA)", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' Same drop, alter and recreate sequence as ORDENES_PAGO, applied here to
        ' ASIENTOS_TESORERIA.FECHA.
        If (Fenix_Datos_GT.oSQLServerManagement.INDICES_EXISTE(trs, "ASIENTOS_TESORERIA", "IX_FECHA")) Then
            Using oCMD As New SqlCommand("DROP INDEX ASIENTOS_TESORERIA.IX_FECHA", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        ElseIf (Fenix_Datos_GT.oSQLServerManagement.INDICES_EXISTE(trs, "ASIENTOS_TESORERIA", "FECHA")) Then
            Using oCMD As New SqlCommand("DROP INDEX ASIENTOS_TESORERIA.FECHA", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        End If

        Using oCMD As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("CREATE INDEX IX_ASIENTOS_TESORERIA_FECHA ON ASIENTOS_TESORERIA (FECHA)", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' The check tables below have no index handling, so the code assumes no index sits on
        ' FECHA_EMISION or FECHA_COBRO.
        Using oCMD As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ALTER COLUMN FECHA_EMISION DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ALTER COLUMN FECHA_COBRO DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ALTER COLUMN FECHA_EMISION DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ALTER COLUMN FECHA_COBRO DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ALTER COLUMN FECHA_EMISION DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ALTER COLUMN FECHA_COBRO DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS ALTER COLUMN FECHA_EMISION DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS ALTER COLUMN FECHA_COBRO DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_IVA ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' The table is created and initialized before TABLA_PUNTOS_VENTA gains a column that
        ' refers to it by number.
        oTABLA_UNIDADES_NEGOCIO.CREATE(trs)
        oTABLA_UNIDADES_NEGOCIO.INICIALIZA(trs)

        ' ADD and UPDATE run as separate commands because SQL Server compiles a batch before
        ' executing it, and a column added in the same batch could not yet be referenced.
        Using oCMD As New SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD NUMERO_UNIDAD_NEGOCIO TINYINT", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' Existing rows get NULL from the ADD. This assigns unit 1 to every point of sale, and
        ' TINYINT limits later values to 0 through 255.
        Using oCMD As New SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET NUMERO_UNIDAD_NEGOCIO = 1", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' Recording the version comes last, so it only happens once every statement above has
        ' succeeded inside trs.
        Call oVERSION.UPDATE_VERSION(trs, iVERSION, vFECHA_VERSION)
        ' Application.ProductVersion is the running executable's version. It is stored alongside
        ' the schema version number and the empty notes.
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, iVERSION, Application.ProductVersion, vFECHA_VERSION, sNOTAS)
    End Sub

    ''' <summary>
    ''' Step 511 converts purchase dates to DATETIME, adds cost-allocation columns and removes one
    ''' point-of-sale column.
    ''' </summary>
    Public Sub ActualizaVersionBase511(ByVal trs As SqlTransaction)
        Dim iVERSION As Integer = 511
        Dim vFECHA_VERSION As New DateTime(636481152000000000)
        Dim sNOTAS As String = ""

        Using oCMD As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN FECHA_VENCE_CAEI DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' REAL is a single-precision float. The following UPDATE replaces the NULL that ADD leaves
        ' in existing rows with 0.
        Using oCMD As New SqlCommand("ALTER TABLE ASIENTOS_COSTOS_CONCEPTOS ADD CANTIDAD_DESTINADOS_RESUMEN_VENTAS REAL", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("UPDATE ASIENTOS_COSTOS_CONCEPTOS SET CANTIDAD_DESTINADOS_RESUMEN_VENTAS = 0", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' Neither this column nor REGISTRO_CENTRO_COSTO below is filled, so existing rows keep
        ' NULL in both.
        Using oCMD As New SqlCommand("ALTER TABLE TABLA_CUITS ADD REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA INT", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD REGISTRO_CENTRO_COSTO INT", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' SQL Server refuses DROP COLUMN while a constraint or index depends on the column, and
        ' then the whole step throws.
        Using oCMD As New SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA DROP COLUMN TIPO_FORMA_EMISION_REMITO_R", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' Both type tables are initialized only after the columns above are in place.
        oTIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS.INICIALIZA(trs)
        oTIPOS_MOVIMIENTO_ASIENTOS_COSTOS_DESTINOS.INICIALIZA(trs)

        Call oVERSION.UPDATE_VERSION(trs, iVERSION, vFECHA_VERSION)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, iVERSION, Application.ProductVersion, vFECHA_VERSION, sNOTAS)
    End Sub

    ''' <summary>
    ''' Step 510 converts the start-of-activity date and the invoice date columns to DATETIME. Each
    ''' column's existing values must convert, or the step throws.
    ''' </summary>
    Public Sub ActualizaVersionBase510(ByVal trs As SqlTransaction)
        Dim iVERSION As Integer = 510
        Dim vFECHA_VERSION As New DateTime(636481152000000000)
        Dim sNOTAS As String = ""

        Using oCMD As New SqlCommand("ALTER TABLE TABLA_CUITS ALTER COLUMN FECHA_INICIO_ACTIVIDAD DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN FECHA_DESDE DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN  FECHA_DESDE DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN  FECHA_HASTA DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN  FECHA_VENCE DATETIME", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Call oVERSION.UPDATE_VERSION(trs, iVERSION, vFECHA_VERSION)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, iVERSION, Application.ProductVersion, vFECHA_VERSION, sNOTAS)
    End Sub

    ''' <summary>
    ''' Step 509 adds a purchase code to sale items.
    ''' </summary>
    Public Sub ActualizaVersionBase509(ByVal trs As SqlTransaction)
        Dim iVERSION As Integer = 509
        Dim vFECHA_VERSION As New DateTime(636481152000000000)
        Dim sNOTAS As String = ""

        ' NVARCHAR(20) caps the code at 20 characters.
        Using oCMD As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD CODIGO_COMPRA NVARCHAR(20)", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using
        ' Fills the new column in every existing row, so none are left NULL.
        Using oCMD As New SqlCommand("UPDATE TABLA_ITEMS_VENTA SET CODIGO_COMPRA = ''", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Call oVERSION.UPDATE_VERSION(trs, iVERSION, vFECHA_VERSION)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, iVERSION, Application.ProductVersion, vFECHA_VERSION, sNOTAS)
    End Sub

    ''' <summary>
    ''' Step 508 adds a web service URL column and then reinitializes the web service types.
    ''' </summary>
    Public Sub ActualizaVersionBase508(ByVal trs As SqlTransaction)
        Dim iVERSION As Integer = 508
        Dim vFECHA_VERSION As New DateTime(636193440000000000)
        Dim sNOTAS As String = ""

        Using oCMD As New SqlCommand("ALTER TABLE TIPOS_WEBSERVICE ADD URLWSPADRONA4 NVARCHAR(255)", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' Placed after the ADD so the new column already exists when INICIALIZA runs.
        oTIPOS_WEBSERVICES.INICIALIZA(trs)

        Call oVERSION.UPDATE_VERSION(trs, iVERSION, vFECHA_VERSION)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, iVERSION, Application.ProductVersion, vFECHA_VERSION, sNOTAS)
    End Sub

    ''' <summary>
    ''' Step 507 adds a warehouse number to draft invoices and to the electronic-invoice sending
    ''' table.
    ''' </summary>
    Public Sub ActualizaVersionBase507(ByVal trs As SqlTransaction)
        Dim iVERSION As Integer = 507
        Dim vFECHA_VERSION As New DateTime(636193440000000000)
        Dim sNOTAS As String = ""

        ' BORRADOR_VENTAS_FACTURAS gets no UPDATE, so its existing rows keep NULL in
        ' NUMERO_ALMACEN.
        Using oCMD As New SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD NUMERO_ALMACEN SMALLINT", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using
        Using oCMD As New SqlCommand("ALTER TABLE ENVIANDO_FE ADD NUMERO_ALMACEN SMALLINT", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using
        ' Every existing ENVIANDO_FE row is assigned warehouse 1.
        Using oCMD As New SqlCommand("UPDATE ENVIANDO_FE SET NUMERO_ALMACEN = 1", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Call oVERSION.UPDATE_VERSION(trs, iVERSION, vFECHA_VERSION)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, iVERSION, Application.ProductVersion, vFECHA_VERSION, sNOTAS)
    End Sub

    ''' <summary>
    ''' Step 506 drops and recreates a set of stock, warehouse and treasury journal tables. It then
    ''' refills the journal from ASIENTOS_TESORERIA and adds item stock flags.
    ''' </summary>
    Public Sub ActualizaVersionBase506(ByVal trs As SqlTransaction)
        Dim iVERSION As Integer = 506
        Dim vFECHA_VERSION As New DateTime(636193440000000000)
        Dim sNOTAS As String = ""
        Dim sSQL As String

        ' A table counts as present whenever OBJECT_ID returns anything other than DBNull. Only
        ' the first table of each pair is checked before dropping.
        If (OBJECT_ID(trs, "PUNTOS_VENTAS_TIQUES") IsNot DBNull.Value) Then
            Using oCMD As New SqlCommand("DROP TABLE PUNTOS_VENTAS_TIQUES", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            ' Dropped without its own check, so it must exist whenever PUNTOS_VENTAS_TIQUES does.
            Using oCMD As New SqlCommand("DROP TABLE PUNTOS_VENTAS_TIQUES_ITEMS", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        End If

        If (OBJECT_ID(trs, "TABLA_ALMACENES") IsNot DBNull.Value) Then
            Using oCMD As New SqlCommand("DROP TABLE TABLA_ALMACENES", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        End If

        If (OBJECT_ID(trs, "GT_META_DATOS") IsNot DBNull.Value) Then
            Using oCMD As New SqlCommand("DROP TABLE GT_META_DATOS", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        End If

        If (OBJECT_ID(trs, "PUNTOS_VENTAS_CIERRES_Z") IsNot DBNull.Value) Then
            Using oCMD As New SqlCommand("DROP TABLE PUNTOS_VENTAS_CIERRES_Z", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        End If

        If (OBJECT_ID(trs, "DIARIO_TESORERIA") IsNot DBNull.Value) Then
            Using oCMD As New SqlCommand("DROP TABLE DIARIO_TESORERIA", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            Using oCMD As New SqlCommand("DROP TABLE DIARIO_TESORERIA_IMPUTACIONES", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        End If

        If (OBJECT_ID(trs, "ASIENTOS_STOCK") IsNot DBNull.Value) Then
            Using oCMD As New SqlCommand("DROP TABLE ASIENTOS_STOCK", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using

            Using oCMD As New SqlCommand("DROP TABLE ASIENTOS_STOCK_ITEMS", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        End If

        If (OBJECT_ID(trs, "TABLA_ITEMS_VENTA_ALMACENES") IsNot DBNull.Value) Then
            Using oCMD As New SqlCommand("DROP TABLE TABLA_ITEMS_VENTA_ALMACENES", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        End If

        If (OBJECT_ID(trs, "TABLA_MATERIA_PRIMA_ALMACENES") IsNot DBNull.Value) Then
            Using oCMD As New SqlCommand("DROP TABLE TABLA_MATERIA_PRIMA_ALMACENES", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        End If

        If (OBJECT_ID(trs, "TABLA_LOCALES") IsNot DBNull.Value) Then
            Using oCMD As New SqlCommand("DROP TABLE TABLA_LOCALES", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        End If

        If (OBJECT_ID(trs, "TIPOS_IMPRESION_TIQUE_ITEM_VENTA") IsNot DBNull.Value) Then
            Using oCMD As New SqlCommand("DROP TABLE TIPOS_IMPRESION_TIQUE_ITEM_VENTA", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        End If

        If (OBJECT_ID(trs, "TIPOS_DESTINATARIO_REMITO") IsNot DBNull.Value) Then
            Using oCMD As New SqlCommand("DROP TABLE TIPOS_DESTINATARIO_REMITO", trs.Connection, trs)
                oCMD.ExecuteNonQuery()
            End Using
        End If

        ' After the drops, each table is created fresh by its own CREATE. Only TABLA_ALMACENES
        ' also gets INICIALIZA rows.
        oTABLA_ALMACENES.CREATE(trs)
        oTABLA_ALMACENES.INICIALIZA(trs)

        oTABLA_ITEMS_VENTA_ALMACENES.CREATE(trs)

        oPUNTOS_VENTAS_CIERRES_Z.CREATE(trs)

        oDIARIO_TESORERIA.CREATE(trs)
        oDIARIO_TESORERIA_IMPUTACIONES.CREATE(trs)

        ' The journal tables must exist before this copy runs. Only entries with ANULADO = 0 are
        ' copied, and the column names match one to one.
        sSQL = "INSERT INTO DIARIO_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, COMPROBANTE_TIPO, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMERO_CLIENTE, NUMERO_PROVEEDOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, DESCRIPCION, F_ALTA, F_MODI, USUARIO, FLAG_ARCHIVAR, NUMERO_TRANSMISION) SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, COMPROBANTE_TIPO, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMERO_CLIENTE, NUMERO_PROVEEDOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, DESCRIPCION, F_ALTA, F_MODI, USUARIO, FLAG_ARCHIVAR, NUMERO_TRANSMISION FROM ASIENTOS_TESORERIA WHERE ANULADO = 0"
        Using oCMD As New SqlCommand(sSQL, trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' Imputations are copied by joining on REGISTRO_CUIT, NUMERO_LOCAL and REGISTRO, and
        ' CODIGO_CUENTA and DESCRIPCION_CUENTA land in CODIGO and DESCRIPCION. For example, an
        ' entry with ANULADO = 1 and three imputation rows contributes nothing to either table.
        sSQL = "INSERT INTO DIARIO_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, ESTADO_CONCILIACION, DETALLE, IMPORTE_DEBE, IMPORTE_HABER, TIPO_CAMBIO) SELECT ASIENTOS_TESORERIA.REGISTRO_CUIT, ASIENTOS_TESORERIA.NUMERO_LOCAL, ASIENTOS_TESORERIA.REGISTRO, RENGLON, CODIGO_CUENTA, DESCRIPCION_CUENTA, ESTADO_CONCILIACION, DETALLE, IMPORTE_DEBE, IMPORTE_HABER, TIPO_CAMBIO FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO WHERE ASIENTOS_TESORERIA.ANULADO = 0"
        Using oCMD As New SqlCommand(sSQL, trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' These tables were dropped above if present, and here they are recreated empty with no
        ' data copied back.
        oASIENTOS_STOCK.CREATE(trs)
        oASIENTOS_STOCK_ITEMS.CREATE(trs)
        oGT_META_DATOS.CREATE(trs, 0)
        oTABLA_LOCALES.CREATE(trs)
        oTIPOS_DESTINATARIO_REMITO.CREATE(trs)
        oTIPOS_IMPRESION_TIQUE_ITEM_VENTA.CREATE(trs)

        ' Registers the production report module in the security table, with the flags passed as
        ' given.
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "INFORME DE PRODUCCION", True, True, True, True, False)

        ' New flag column, set to 0 for every existing item by the next UPDATE.
        Using oCMD As New SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD STOCK_POR_LOTE BIT", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("UPDATE TABLA_ITEMS_VENTA SET STOCK_POR_LOTE = 0", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' Only rows where the price is NULL are touched, and existing prices stay as they are. For
        ' example, a NULL PRECIO_COSTO becomes 0, while 12.5 is unchanged.
        Using oCMD As New SqlCommand("UPDATE TABLA_ITEMS_VENTA SET PRECIO_COSTO = 0 WHERE PRECIO_COSTO IS NULL", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using
        Using oCMD As New SqlCommand("UPDATE TABLA_ITEMS_VENTA SET PRECIO_COMPRA = 0 WHERE PRECIO_COMPRA IS NULL", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Call oVERSION.UPDATE_VERSION(trs, iVERSION, vFECHA_VERSION)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, iVERSION, Application.ProductVersion, vFECHA_VERSION, sNOTAS)
    End Sub

    ''' <summary>
    ''' Step 505 replaces the withholding-agent tables with per-payment-method withholding tables,
    ''' and adds a concept text to income-tax withholdings.
    ''' </summary>
    Public Sub ActualizaVersionBase505(ByVal trs As SqlTransaction)
        Dim iVERSION As Integer = 505
        Dim vFECHA_VERSION As New DateTime(636193440000000000)
        Dim sNOTAS As String = ""

        ' Unlike step 506, these drops have no existence check, so both tables must be present or
        ' the step throws.
        Using oCMD As New SqlCommand("DROP TABLE TABLA_AGENTE_RETENCION_GANANCIAS", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("DROP TABLE TABLA_AGENTE_RETENCION_IIBB", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE TABLA_MEDIOS_PAGO DROP COLUMN TIPO_FORMULA_MEDIO_PAGO", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' NVARCHAR(128) caps the concept text at 128 characters.
        Using oCMD As New SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS ADD CONCEPTO_RETENCION NVARCHAR(128)", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using
        ' Every existing withholding row is given the same fixed concept text.
        Using oCMD As New SqlCommand("UPDATE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS SET CONCEPTO_RETENCION = 'ENAJENACION DE BIENES MUEBLES Y BIENES DE CAMBIO'", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.CREATE(trs)
        oTABLA_MEDIOS_PAGO_RETENCION_IIBB.CREATE(trs)

        ' MessageBox.Show is modal, so the upgrade pauses here with trs still open until the user
        ' presses OK.
        MessageBox.Show("Ahora debe agregar el registro para retenciones.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Call oVERSION.UPDATE_VERSION(trs, iVERSION, vFECHA_VERSION)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, iVERSION, Application.ProductVersion, vFECHA_VERSION, sNOTAS)
    End Sub

    ''' <summary>
    ''' Step 504 adds a warehouse number to purchase invoices and a unit of measure to purchase
    ''' invoice and reception items.
    ''' </summary>
    Public Sub ActualizaVersionBase504(ByVal trs As SqlTransaction)
        Dim iVERSION As Integer = 504
        Dim vFECHA_VERSION As New DateTime(636193440000000000)
        Dim sNOTAS As String = ""

        ' The following UPDATE assigns warehouse 1 to every existing purchase invoice. SMALLINT
        ' allows values from -32768 through 32767.
        Using oCMD As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD NUMERO_ALMACEN SMALLINT", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using
        Using oCMD As New SqlCommand("UPDATE COMPRAS_FACTURAS SET NUMERO_ALMACEN = 1", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        ' Each UNIDAD_MEDIDA ADD is followed by an UPDATE that fills existing rows, so none keep
        ' NULL. The text is capped at 30 characters.
        Using oCMD As New SqlCommand("ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD UNIDAD_MEDIDA NVARCHAR(30)", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using
        Using oCMD As New SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET UNIDAD_MEDIDA = ''", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Using oCMD As New SqlCommand("ALTER TABLE COMPRAS_RECEPCION_ITEMS ADD UNIDAD_MEDIDA NVARCHAR(30)", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using
        Using oCMD As New SqlCommand("UPDATE COMPRAS_RECEPCION_ITEMS SET UNIDAD_MEDIDA = ''", trs.Connection, trs)
            oCMD.ExecuteNonQuery()
        End Using

        Call oVERSION.UPDATE_VERSION(trs, iVERSION, vFECHA_VERSION)
        Call oVERSION.INSERT_HISTORIAL_VERSION(trs, iVERSION, Application.ProductVersion, vFECHA_VERSION, sNOTAS)
    End Sub

End Module
