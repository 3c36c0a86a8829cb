' Upgrades a SQL Server database schema through versions 500 to 503, with one public routine per
' version. Each routine takes an open SqlTransaction and runs every statement on its connection
' and inside it. A routine issues ALTER TABLE, UPDATE, DROP and index commands and calls helper
' objects such as the oTIPOS_ ones. It finishes by writing the version number and a history row
' through oVERSION. Because the version is written last, an exception from any unguarded statement
' propagates out before the version changes.
Imports Fenix_Datos_GT

Partial Public Module VERSION0100

    ''' <summary>
    ''' Adds a cost column and a cost date column to three tables: invoice items, electronic-invoice
    ''' items being sent, and draft invoice items. It then records version 503.
    ''' </summary>
    Public Sub ActualizaVersionBase503(ByVal trs As SqlClient.SqlTransaction)

        ' version and fecha_actualizacion go unchanged to both oVERSION calls at the end, so the
        ' stored version and its history row agree.
        Dim version As Int32 = 503
        Dim fecha_actualizacion As DateTime = #1/7/2017#
        Dim texto_actualizacion As String = ""


        'Se agregan los costos a los DETALLES DE ITEMS DE VENTA dentro de las FACTURAS de venta
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD PRECIO_COMPRA MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' This is a separate command from the ALTER above because SQL Server compiles a batch
        ' before running it, and a column added and referenced in one batch would not exist yet.
        ' Existing rows get 0 instead of the NULL that a newly added nullable column holds.
        Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS_ITEMS SET PRECIO_COMPRA = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' No UPDATE follows, so FECHA_PRECIO_COMPRA stays NULL on every row that existed before
        ' the upgrade.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_ITEMS ADD FECHA_PRECIO_COMPRA DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        'Se agregan los costos a los DETALLES DE ITEMS DE VENTA dentro de las FE ENVIADAS a los organismos de control
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD PRECIO_COMPRA MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' This follows the same add-then-fill order as VENTAS_FACTURAS_ITEMS, so the three item
        ' tables end up with identical cost columns.
        Using cmd As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE_ITEMS SET PRECIO_COMPRA = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS ADD FECHA_PRECIO_COMPRA DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'Se agrega control de costos dentro de los BORRADOR DE INTEGRACION AUTOMATICA
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD PRECIO_COMPRA MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS_ITEMS SET PRECIO_COMPRA = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS ADD FECHA_PRECIO_COMPRA DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        ' The version is recorded last, so it only advances once every statement above has
        ' completed. An exception from ExecuteNonQuery leaves the method before this point.
        oVERSION.UPDATE_VERSION(trs, version, fecha_actualizacion)
        ' Application.ProductVersion stores the running program's version next to the database
        ' version in the history row.
        oVERSION.INSERT_HISTORIAL_VERSION(trs, version, Application.ProductVersion, fecha_actualizacion, texto_actualizacion)

    End Sub

    ''' <summary>
    ''' Drops a table and adds forestry-fee amounts and an uncollectable flag. It widens two date
    ''' columns to DATETIME, reshapes reception and raw-material columns, and calls several helper
    ''' objects before recording version 502.
    ''' </summary>
    Public Sub ActualizaVersionBase502(ByVal trs As SqlClient.SqlTransaction)

        Dim version As Int32 = 502
        Dim fecha_actualizacion As DateTime = #1/7/2017#
        Dim texto_actualizacion As String = ""

        ' This DROP is unguarded: if TABLA_ACTIVIDADES_IMPUESTOS does not exist it throws, and the
        ' upgrade stops before the version is written.
        Using cmd As New SqlClient.SqlCommand("DROP TABLE TABLA_ACTIVIDADES_IMPUESTOS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'Se incorpora el importe de tasa forestal en facturas, FE enviadas, borrador de FE y rechazadas
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD IMPORTE_TASA_FORESTAL MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Each of the four IMPORTE_TASA_FORESTAL columns is filled with 0 right after being added,
        ' so existing documents hold 0 rather than NULL.
        Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET IMPORTE_TASA_FORESTAL = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE ADD IMPORTE_TASA_FORESTAL MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE SET IMPORTE_TASA_FORESTAL = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD IMPORTE_TASA_FORESTAL MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS SET IMPORTE_TASA_FORESTAL = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE RECHAZADOS_FE ADD IMPORTE_TASA_FORESTAL MONEY", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE RECHAZADOS_FE SET IMPORTE_TASA_FORESTAL = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD INCOBRABLE BIT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Every existing invoice starts with INCOBRABLE = 0, meaning false.
        Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET INCOBRABLE = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' SQL Server refuses ALTER COLUMN on a column that an index uses, so the FECHA index is
        ' dropped first under whichever of its two names is found. Because of the ElseIf, only the
        ' first match is dropped.
        If oSQLServerManagement.INDICES_EXISTE(trs, "VENTAS_FACTURAS", "IX_VENTAS_FACTURAS_FECHA") Then
            Using cmd As New SqlClient.SqlCommand("DROP INDEX VENTAS_FACTURAS.IX_VENTAS_FACTURAS_FECHA", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

        ElseIf oSQLServerManagement.INDICES_EXISTE(trs, "VENTAS_FACTURAS", "VENTAS_FACTURAS_FECHA") Then
            Using cmd As New SqlClient.SqlCommand("DROP INDEX VENTAS_FACTURAS.VENTAS_FACTURAS_FECHA", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

        End If
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' The index is recreated under the IX_ name, so after this step the name is the same
        ' whatever it was before.
        Using cmd As New SqlClient.SqlCommand("CREATE INDEX IX_VENTAS_FACTURAS_FECHA ON VENTAS_FACTURAS (FECHA)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' An index named FECHA is first renamed to IX_RECIBOS_FECHA so the next check finds it.
        ' That way either old name ends up dropped before the column change. sp_rename with
        ' 'INDEX' takes the table-qualified old name and the bare new name.
        If oSQLServerManagement.INDICES_EXISTE(trs, "RECIBOS", "FECHA") Then
            Using cmd As New SqlClient.SqlCommand("EXEC sp_REname 'RECIBOS.FECHA', 'IX_RECIBOS_FECHA', 'INDEX'", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

        End If
        If oSQLServerManagement.INDICES_EXISTE(trs, "RECIBOS", "IX_RECIBOS_FECHA") Then
            Using cmd As New SqlClient.SqlCommand("DROP INDEX RECIBOS.IX_RECIBOS_FECHA", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

        End If
        ' This runs only after the index on FECHA is gone; an index on FECHA under some third name
        ' would make this ALTER fail.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE RECIBOS ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("CREATE INDEX IX_RECIBOS_FECHA ON RECIBOS (FECHA)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'Se elimina COLUMNA de STOCK
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA DROP COLUMN CANTIDAD_STOCK", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'Se agrega el TIPO DE CONCEPTO a las RECEPCIONES
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_RECEPCION_ITEMS ADD TIPO_CONCEPTO TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' VB's & turns the enum into its numeric value, so the SQL text carries a number. Every
        ' existing reception item is classed as eTipoConceptoReceptor.Materia_Prima.
        Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_RECEPCION_ITEMS SET TIPO_CONCEPTO = " & eTipoConceptoReceptor.Materia_Prima, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'Se agrega la UNIDAD DE MEDIDA en COMPRAS en MATERIAS PRIMAs
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_MATERIA_PRIMA ADD UNIDAD_MEDIDA_COMPRA NVARCHAR(30)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Both new raw-material columns are filled for existing rows right after being added: an
        ' empty unit text here and a coefficient of 1 below.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_MATERIA_PRIMA SET UNIDAD_MEDIDA_COMPRA = ''", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_MATERIA_PRIMA ADD COEFICIENTE_UNIDAD_MEDIDA REAL", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_MATERIA_PRIMA SET COEFICIENTE_UNIDAD_MEDIDA = 1", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'Se agrega una DESCRIPCION PERSONALIZADA para los comprobantes en conceptos de costos
        Try
            ' Any error from these two statements is caught and ignored, so the upgrade continues
            ' either way. If the ALTER fails, the UPDATE is skipped too because it sits in the
            ' same Try.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_COSTOS_CONCEPTOS ADD DESCRIPCION_COMPROBANTE NVARCHAR(160)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_COSTOS_CONCEPTOS SET DESCRIPCION_COMPROBANTE = ''", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try


        'MOVIMIENTOS DE STOCK POR TRANSACCION: Se agrega el tipo de item en los items vendidos
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS_ITEMS ADD TIPO_ITEM TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Existing delivery-note items are all set to eTipoItem.Items_Libre_Formato, with its
        ' numeric value concatenated into the SQL. NUMERO_LOTE below gets empty text in the same
        ' add-then-fill way.
        Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS_ITEMS SET TIPO_ITEM = " & eTipoItem.Items_Libre_Formato, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'MOVIMIENTOS DE STOCK POR TRANSACCION: Se agrega el numero de lote en los items vendidos
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS_ITEMS ADD NUMERO_LOTE NVARCHAR(12)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS_ITEMS SET NUMERO_LOTE = ''", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        ' These helper calls run after all the schema changes above and inside the same
        ' transaction, so whatever they write is committed or lost together with those changes.
        oTIPOS_IMPUESTO.INICIALIZA(trs)
        oTIPOS_ITEM_REMITO_VENTA.CREATE(trs)
        oTIPOS_FORMA_EMISION_REMITOS.INICIALIZA(trs)
        oTIPOS_IMPUTACION_CONTABLE_VENTAS.INICIALIZA(trs)
        oTIPOS_IMPUTACION_CONTABLE_RECIBOS.INICIALIZA(trs)
        oTIPOS_IMPUTACION_CONTABLE_ORDENES_PAGO.INICIALIZA(trs)
        oTABLA_IMPUTACIONES_CONTABLES_VENTAS.INICIALIZA(trs)

        Try
            ' Registers an ALMACENES entry under GESTION and ARCHIVOS; any exception from this
            ' call is ignored and the version is still recorded.
            oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "ARCHIVOS", "ALMACENES", True, True, True, True, False)

        Catch ex As Exception

        End Try

        oVERSION.UPDATE_VERSION(trs, version, fecha_actualizacion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, version, Application.ProductVersion, fecha_actualizacion, texto_actualizacion)

    End Sub

    ''' <summary>
    ''' Calls oTIPOS_MOVIMIENTO_STOCK.INICIALIZA and removes TIPO_ACTUALIZACION_STOCK from four
    ''' tables. It then adds NUMERO_TRANSMISION to six tables and sets it to 0, and records version
    ''' 501.
    ''' </summary>
    Public Sub ActualizaVersionBase501(ByVal trs As SqlClient.SqlTransaction)

        Dim version As Int32 = 501
        Dim fecha_actualizacion As DateTime = #1/7/2017#
        Dim texto_actualizacion As String = ""

        ' This call comes before the columns are dropped, so it runs against the schema as it
        ' stood before those drops.
        oTIPOS_MOVIMIENTO_STOCK.INICIALIZA(trs)

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS DROP COLUMN TIPO_ACTUALIZACION_STOCK", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS DROP COLUMN TIPO_ACTUALIZACION_STOCK", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS DROP COLUMN TIPO_ACTUALIZACION_STOCK", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS DROP COLUMN TIPO_ACTUALIZACION_STOCK", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'NUMERO_TRANSMISION
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_COSTOS_CONCEPTOS ADD NUMERO_TRANSMISION INT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_COSTOS_DESTINOS ADD NUMERO_TRANSMISION INT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA ADD NUMERO_TRANSMISION INT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Only this ADD is guarded. The matching UPDATE of CIERRES_CAJA further down is not, so
        ' that step still needs the column to exist.
        Try
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE CIERRES_CAJA ADD NUMERO_TRANSMISION INT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD NUMERO_TRANSMISION INT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD NUMERO_TRANSMISION INT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' The UPDATEs come after all six ADDs, each as its own command, so SQL Server can see the
        ' new column when it compiles the statement.
        Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_COSTOS_CONCEPTOS SET NUMERO_TRANSMISION = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_COSTOS_DESTINOS SET NUMERO_TRANSMISION = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA SET NUMERO_TRANSMISION = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE CIERRES_CAJA SET NUMERO_TRANSMISION = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET NUMERO_TRANSMISION = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET NUMERO_TRANSMISION = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        'NUMERO_TRANSMISION

        oVERSION.UPDATE_VERSION(trs, version, fecha_actualizacion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, version, Application.ProductVersion, fecha_actualizacion, texto_actualizacion)

    End Sub

    ''' <summary>
    ''' Registers the ITEMS DE STOCK security module and removes the combo table and its COMBO
    ''' columns. It adds stock-control columns, calls the two helper objects and records version
    ''' 500.
    ''' </summary>
    Public Sub ActualizaVersionBase500(ByVal trs As SqlClient.SqlTransaction)

        Dim version As Int32 = 500
        Dim fecha_actualizacion As DateTime = #1/7/2017#
        Dim texto_actualizacion As String = ""


        'CREACION DE ITEMS DE STOCK CON ESTRUCTURA
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "ARCHIVOS", "ITEMS DE STOCK", True, True, True, True, False)

        ' The combo table is dropped before the COMBO flag columns. None of these three drops is
        ' guarded, so each object must exist or the upgrade stops here.
        Using cmd As New SqlClient.SqlCommand("DROP TABLE TABLA_ITEMS_VENTA_COMBOS", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA DROP COLUMN COMBO", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS DROP COLUMN COMBO", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        'CREACION DE MATERIAS PRIMAS
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_MATERIA_PRIMA ADD TIPO_CONTROL_STOCK TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
        ' Every existing raw material gets TIPO_CONTROL_STOCK = 1.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_MATERIA_PRIMA SET TIPO_CONTROL_STOCK = 1", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TRANSACCIONES_STOCK ADD INLUIR_ESTRUCTURA BIT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Existing stock transactions get INLUIR_ESTRUCTURA = 0, meaning false. The column is used
        ' with exactly this spelling.
        Using cmd As New SqlClient.SqlCommand("UPDATE TRANSACCIONES_STOCK SET INLUIR_ESTRUCTURA = 0", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        ' ExecuteScalar runs the ALTER just as ExecuteNonQuery would; the statement returns no
        ' rows and the result is discarded.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_PERFILES_VENTAS DROP COLUMN NUMERO_CAJA", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using


        ' Both calls follow the drops and additions above within the same transaction.
        oTIPOS_ACTUALIZACION_STOCK.INICIALIZA(trs)
        oTABLA_ITEMS_VENTA_ESTRUCTURA.CREATE(trs)

        oVERSION.UPDATE_VERSION(trs, version, fecha_actualizacion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, version, Application.ProductVersion, fecha_actualizacion, texto_actualizacion)

    End Sub
End Module
