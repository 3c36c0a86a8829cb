''' <summary>
''' Brings the database to version 1115 within the caller's transaction trs by running table steps
''' in a fixed order, then writing the version and history rows. Most steps read the table's
''' recorded version, act only when it is below numero_version, and afterwards record 1115 for the
''' table. Two steps differ: TIPOS_CONTROL_STOCK_ITEM drops its table and calls DELETE on the
''' registry, and TRANSACCIONES_STOCK_AJUSTES creates its table and calls INSERT. The changes move
''' FECHA in VENTAS_FACTURAS and ASIENTOS_STOCK to DATETIME and drop TIPO_CONTROL_STOCK columns.
''' They also add columns to GT_META_DATOS, ENVIANDO_FE, BORRADOR_VENTAS_FACTURAS and
''' ASIENTOS_STOCK_ITEMS, and call INICIALIZA for TIPOS_IMPUTACION_CONTABLE_VENTAS.
''' </summary>
Module VERSION01115

    ''' <summary>
    ''' Threshold for each step's check, and the value written to the per-table registry and to the
    ''' global version.
    ''' </summary>
    Dim numero_version As Int32 = 1115
    Dim fecha_version As Date = #08/13/2019#
    Dim comentarios As String = ""

    ''' <summary>
    ''' All steps share trs, so if any step throws, the caller decides whether everything before it
    ''' is committed or rolled back; the version is written only after the last step returns.
    ''' </summary>
    Public Sub ACTUALIZAR1115(ByVal trs As SqlClient.SqlTransaction)

        '/// ACTUALIZO TABLA META_DATOS
        GT_META_DATOS(trs)

        '/// ACTUALIZO TIPOS_IMPUTACION_CONTABLE_VENTAS
        TIPOS_IMPUTACION_CONTABLE_VENTAS(trs)

        '/// ACTUALIZO TIPOS_CONTROL_STOCK_ITEM
        TIPOS_CONTROL_STOCK_ITEM(trs)

        '/// ACTUALIZO TABLA_ITEMS_VENTA 
        TABLA_ITEMS_VENTA(trs)

        '/// ACTUALIZO VENTAS_FACTURAS
        VENTAS_FACTURAS(trs)

        '/// ACTUALIZO ENVIANDO_FE 
        ENVIANDO_FE(trs)

        '/// ACTUALIZO ENVIANDO_FE_ITEMS 
        ENVIANDO_FE_ITEMS(trs)

        '/// ACTUALIZO BORRADOR_VENTAS_FACTURAS 
        BORRADOR_VENTAS_FACTURAS(trs)

        '/// ACTUALIZO BORRADOR_VENTAS_FACTURAS_ITEMS 
        BORRADOR_VENTAS_FACTURAS_ITEMS(trs)

        '/// ACTUALIZO TRANSACCIONES_STOCK_AJUSTES 
        TRANSACCIONES_STOCK_AJUSTES(trs)

        '/// ACTUALIZO ASIENTOS_STOCK 
        ASIENTOS_STOCK(trs)

        '/// ACTUALIZO ASIENTOS_STOCK_ITEMS 
        ASIENTOS_STOCK_ITEMS(trs)

        '/// ACTUALIZAR TABLA VERSION 
        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        ' The history row pairs 1115 with Application.ProductVersion, the running application's
        ' product version.
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    Private Sub TABLA_CUITS(ByVal trs As SqlClient.SqlTransaction)
        Dim nRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_CUITS")
        If nRegistros < numero_version Then

            'Se cambio el campo FECHA_INICIO_ACTIVIDAD de SMALLDATETIME a DATETIME
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ALTER COLUMN FECHA_INICIO_ACTIVIDAD DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using


            'Se actualiza la version de la tabla 
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_CUITS", numero_version, fecha_version)

        End If
    End Sub
    ''' <summary>
    ''' Adds FECHA_TABLA_ALICUOTAS_IIBB_MISIONES to GT_META_DATOS without setting any value, so
    ''' existing rows hold NULL there.
    ''' </summary>
    Private Sub GT_META_DATOS(ByVal trs As SqlClient.SqlTransaction)
        Dim nRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "GT_META_DATOS")
        If nRegistros < numero_version Then

            '/// FECHA TABLA PADRON ALICUOTAS IIBB MISIONES
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE GT_META_DATOS ADD FECHA_TABLA_ALICUOTAS_IIBB_MISIONES DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            'Se actualiza la version de la tabla 
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "GT_META_DATOS", numero_version, fecha_version)

        End If
    End Sub

    ''' <summary>
    ''' Runs four DDL steps in order: drop IX_VENTAS_FACTURAS_FECHA, change FECHA to DATETIME,
    ''' rebuild that index on (REGISTRO_CUIT, FECHA), and add a new index on (REGISTRO_CUIT,
    ''' NUMERO_ALMACEN).
    ''' </summary>
    Private Sub VENTAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
        Dim nRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS")
        If nRegistros < numero_version Then

            'Se borra el indice 'IX_VENTAS_FACTURAS_FECHA' porque la columna FECHA se cambio de SMALLDATETIME a DATETIME
            Using cmd As New SqlClient.SqlCommand("DROP INDEX VENTAS_FACTURAS.IX_VENTAS_FACTURAS_FECHA", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Between this command and the CREATE below, the table has no IX_VENTAS_FACTURAS_FECHA
            ' index.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' Recreated with the same name and columns once FECHA has its new type.
            Using cmd As New SqlClient.SqlCommand("CREATE INDEX IX_VENTAS_FACTURAS_FECHA ON VENTAS_FACTURAS (REGISTRO_CUIT, FECHA)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            ' This index is new in 1115; if an index with this name already exists, the CREATE
            ' throws and the step stops before its version is stamped.
            Using cmd As New SqlClient.SqlCommand("CREATE INDEX IX_VENTAS_FACTURAS_NUMERO_ALMACEN ON VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_ALMACEN)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using


            'Se actualiza la version de la tabla 
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", numero_version, fecha_version)

        End If
    End Sub

    Private Sub TIPOS_IMPUTACION_CONTABLE_VENTAS(ByVal trs As SqlClient.SqlTransaction)
        ' INICIALIZA runs only while the table's recorded version is below 1115, and the table is
        ' stamped right after, so a rerun does not call it again.
        Dim nRegistros = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_IMPUTACION_CONTABLE_VENTAS")

        If nRegistros < numero_version Then

            'Se cargan datos 
            Fenix_Datos_GT.oTIPOS_IMPUTACION_CONTABLE_VENTAS.INICIALIZA(trs)

            'Actualizamos registros en las tablas
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TIPOS_IMPUTACION_CONTABLE_VENTAS", numero_version, fecha_version)
        End If
    End Sub

    ''' <summary>
    ''' Changes only the type of FECHA; this step rewrites no data, and the table is stamped 1115
    ''' right after.
    ''' </summary>
    Private Sub ASIENTOS_STOCK(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_STOCK")
        If NRegistros < numero_version Then

            'Se cambio el campo FECHA de SMALLDATETIME a DATETIME
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_STOCK ALTER COLUMN FECHA DATETIME", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using


            'Se actualiza la version de la tabla 
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ASIENTOS_STOCK", numero_version, fecha_version)

        End If
    End Sub

    ''' <summary>
    ''' Adds OBSERVACIONES as NVARCHAR(128); no UPDATE follows, so existing rows hold NULL in it.
    ''' </summary>
    Private Sub ASIENTOS_STOCK_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_STOCK_ITEMS")
        If NRegistros < numero_version Then

            'Se agrega el campo OBSERVACIONES
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_STOCK_ITEMS ADD OBSERVACIONES NVARCHAR(128)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using


            'Se actualiza la version de la tabla 
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ASIENTOS_STOCK_ITEMS", numero_version, fecha_version)

        End If
    End Sub

    ''' <summary>
    ''' Drops TIPO_CONTROL_STOCK from TABLA_ITEMS_VENTA, and the column's data goes with it; SQL
    ''' Server rejects the drop if a constraint or index still references the column.
    ''' </summary>
    Private Sub TABLA_ITEMS_VENTA(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA")
        If NRegistros < numero_version Then

            'Se eliminan las columnas TIPO_CONTROL_STOCK
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA DROP COLUMN TIPO_CONTROL_STOCK", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            'Se actualiza la version de la tabla 
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA", numero_version, fecha_version)

        End If
    End Sub


    Private Sub TABLA_ALMACENES(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ALMACENES")
        If NRegistros < numero_version Then

            'Se elimina la columna CONTROL_STOCK
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ALMACENES DROP COLUMN CONTROL_STOCK", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            'Se actualiza la version de la tabla 
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_ALMACENES", numero_version, fecha_version)

        End If
    End Sub

    ''' <summary>
    ''' Adds IMPORTE_CONTADO, NUMERO_UNIDAD_NEGOCIO and NUMERO_ESTABLECIMIENTO to ENVIANDO_FE, the
    ''' same three columns with the same types that BORRADOR_VENTAS_FACTURAS gets below; no values
    ''' are set, so existing rows hold NULL.
    ''' </summary>
    Private Sub ENVIANDO_FE(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE")
        If NRegistros < numero_version Then

            'Se agrega campo IMPORTE_CONTADO
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE ADD IMPORTE_CONTADO MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            'Se agrega campo NUMERO_UNIDAD_NEGOCIO
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE ADD NUMERO_UNIDAD_NEGOCIO TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            'Se agrega campo NUMERO_ESTABLECIMIENTO
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE ADD NUMERO_ESTABLECIMIENTO SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            'Se actualiza la version de la tabla 
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE", numero_version, fecha_version)

        End If
    End Sub

    ''' <summary>
    ''' Same column removal as in TABLA_ITEMS_VENTA and BORRADOR_VENTAS_FACTURAS_ITEMS, applied to
    ''' ENVIANDO_FE_ITEMS.
    ''' </summary>
    Private Sub ENVIANDO_FE_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "ENVIANDO_FE_ITEMS")
        If NRegistros < numero_version Then

            'Se eliminan las columnas TIPO_CONTROL_STOCK
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_ITEMS DROP COLUMN TIPO_CONTROL_STOCK", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            'Se actualiza la version de la tabla 
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ENVIANDO_FE_ITEMS", numero_version, fecha_version)

        End If
    End Sub

    ''' <summary>
    ''' Third of the TIPO_CONTROL_STOCK drops, gated and stamped on this table's own version.
    ''' </summary>
    Private Sub BORRADOR_VENTAS_FACTURAS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS_ITEMS")
        If NRegistros < numero_version Then

            'Se eliminan las columnas TIPO_CONTROL_STOCK
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS_ITEMS DROP COLUMN TIPO_CONTROL_STOCK", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            'Se actualiza la version de la tabla 
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "BORRADOR_VENTAS_FACTURAS_ITEMS", numero_version, fecha_version)

        End If
    End Sub

    ''' <summary>
    ''' Mirrors ENVIANDO_FE: the same three columns with identical types, left NULL on existing
    ''' rows.
    ''' </summary>
    Private Sub BORRADOR_VENTAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "BORRADOR_VENTAS_FACTURAS")
        If NRegistros < numero_version Then

            'Se agrega campo IMPORTE_CONTADO
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD IMPORTE_CONTADO MONEY", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            'Se agrega campo NUMERO_UNIDAD_NEGOCIO
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD NUMERO_UNIDAD_NEGOCIO TINYINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            'Se agrega campo NUMERO_ESTABLECIMIENTO
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD NUMERO_ESTABLECIMIENTO SMALLINT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            'Se actualiza la version de la tabla 
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "BORRADOR_VENTAS_FACTURAS", numero_version, fecha_version)

        End If
    End Sub

    Private Sub TIPOS_CONTROL_STOCK_ITEM(ByVal trs As SqlClient.SqlTransaction)
        Dim nRegistros = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_CONTROL_STOCK_ITEM")

        ' Unlike the other steps, this check does not compare with numero_version: any recorded
        ' version other than 0 triggers the DROP TABLE, and afterwards oGT_TABLAS.DELETE is called
        ' for the same name instead of UPDATE.
        If nRegistros <> 0 Then

            'Elimina tabla TIPOS_CONTROL_STOCK_ITEM
            Using cmd As New SqlClient.SqlCommand("DROP TABLE TIPOS_CONTROL_STOCK_ITEM", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Reached only if the DROP succeeded; if the DROP throws, the registry call is never
            ' made.
            Fenix_Datos_GT.oGT_TABLAS.DELETE(trs, "TIPOS_CONTROL_STOCK_ITEM")
        End If
    End Sub

    Private Sub TIPOS_FORMA_EMISION_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_FORMA_EMISION_FACTURAS")

        If NRegistros < numero_version Then
            'Se cargan datos 
            Fenix_Datos_GT.oTIPOS_FORMA_EMISION_FACTURAS.INICIALIZA(trs)

            'Actualizamos registros en las tablas
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TIPOS_FORMA_EMISION_FACTURAS", numero_version, fecha_version)
        End If
    End Sub

    Private Sub TRANSACCIONES_STOCK_AJUSTES(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TRANSACCIONES_STOCK_AJUSTES")
        If NRegistros < numero_version Then

            'CARGO DATOS INICIALES
            Fenix_Datos_GT.oTRANSACCIONES_STOCK_AJUSTES.CREATE(trs)

            'Actualizamos registros en las tablas
            Fenix_Datos_GT.oGT_TABLAS.INSERT(trs, "TRANSACCIONES_STOCK_AJUSTES", numero_version, fecha_version)

        End If
    End Sub


End Module
