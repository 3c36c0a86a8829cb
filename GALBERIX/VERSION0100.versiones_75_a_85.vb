Imports Fenix_Datos_GT

Partial Public Module VERSION0100

    ''' <summary>
    ''' Upgrades the schema to version 85. Every command is bound to trs, which SqlClient requires
    ''' while the connection has an open transaction. SQL Server DDL is transactional, so rolling
    ''' back trs also undoes the ALTERs.
    ''' </summary>
    Public Sub ActualizaVersionBase85(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 85
        ' VB date literals are always read month/day/year, whatever the machine's culture.
        Dim FECHA_VERSION As Date = #7/11/2016#
        Dim DESCRIPCION As String = ""

        oGT_MODULOS_HABILITADOS.CREATE(trs)
        oTIQUES_BASCULA_BRUTO.CREATE(trs)
        oTIQUES_BASCULA.CREATE(trs)

        ' AGREGO TIPOS DE FORMA DE EMISION PARA FACTURAS DE COMPRA
        oTIPOS_FORMA_EMISION_FACTURA_COMPRA.CREATE(trs)

        ' AGREGO TIPOS DE CONCEPTO DE COMPRA
        oTIPOS_CONCEPTO_COMPRA.INICIALIZA(trs)

        ' AGREGO TIPOS DE FORMA DE EMISION PARA ORDENES DE PAGO
        oTIPOS_FORMA_EMISION_ORDEN_PAGO.CREATE(trs)

        ' AGREGO MODULO DE OPERACIONES AGRICOLAS
        oTIPOS_PRODUCTOR_MATERIA_PRIMA.CREATE(trs)
        oTIPOS_COSECHADOR.CREATE(trs)
        oTIPOS_PRECIO_MATERIA_PRIMA.CREATE(trs)
        oTIPOS_COSTO_CUADRILLERO.CREATE(trs)
        oTIPOS_MEDIO_PAGO.INICIALIZA(trs)
        oTABLA_BASCULAS.CREATE(trs)
        oTABLA_CHACRAS.CREATE(trs)
        oTABLA_CUADRILLEROS.CREATE(trs)
        oTABLA_OPERADORES_PRODUCTOR.CREATE(trs)
        oCOMPRAS_FACTURAS_TIQUES_BASCULA.CREATE(trs)
        oASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.CREATE(trs)
        oASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.CREATE(trs)
        oORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.CREATE(trs)
        ' ALTER TABLE ADD with no default leaves existing rows NULL. New rows stay NULL unless the
        ' insert sets the column. Running this step a second time fails because the column already
        ' exists.
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD TIPO_FORMA_EMISION TINYINT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        ' The backfill runs as its own command because SQL Server rejects a batch that refers to a
        ' column added earlier in that same batch. Existing purchase invoices get 1 here, while
        ' existing payment orders get 0 below.
        Using CMD As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET TIPO_FORMA_EMISION = " & CByte(1), trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD ANULADO BIT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET ANULADO = 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD FECHA_ANULADO DATETIME", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE ORDENES_PAGO ADD TIPO_FORMA_EMISION TINYINT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("UPDATE ORDENES_PAGO SET TIPO_FORMA_EMISION = 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        ' Existing payment orders and receipts get 0 instead of NULL, so totals over this column
        ' do not come out as NULL.
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE ORDENES_PAGO ADD IMPORTE_RETENCIONES MONEY", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("UPDATE ORDENES_PAGO SET IMPORTE_RETENCIONES = 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE RECIBOS ADD IMPORTE_RETENCIONES MONEY", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("UPDATE RECIBOS SET IMPORTE_RETENCIONES = 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA BIT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        ' Existing CUITs start with this flag off.
        Using CMD As New SqlClient.SqlCommand("UPDATE TABLA_CUITS SET PEDIR_DATOS_TRANSPORTE_REMITOS_VENTA = 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE TABLA_TRANSPORTISTAS ADD TIPO_CONDICION_IVA INT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        ' The new column is left NULL for existing carriers rather than given a code.
        Using CMD As New SqlClient.SqlCommand("UPDATE TABLA_TRANSPORTISTAS SET TIPO_CONDICION_IVA = NULL", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD NOMBRE_CONDUCTOR NVARCHAR(50)", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        ' Text columns added to VENTAS_REMITOS are filled with an empty string, while the document
        ' type and province columns stay NULL.
        Using CMD As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET NOMBRE_CONDUCTOR = ''", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD NUMERO_DOCUMENTO_CONDUCTOR NVARCHAR(50)", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET NUMERO_DOCUMENTO_CONDUCTOR = ''", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD TIPO_DOCUMENTO_CONDUCTOR TINYINT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET TIPO_DOCUMENTO_CONDUCTOR = NULL", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD PATENTE_CAMION NVARCHAR(12)", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET PATENTE_CAMION = ''", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD PROVINCIA_CAMION SMALLINT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET PROVINCIA_CAMION = NULL", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD PATENTE_ACOPLADO NVARCHAR(12)", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET PATENTE_ACOPLADO = ''", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE VENTAS_REMITOS ADD PROVINCIA_ACOPLADO SMALLINT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("UPDATE VENTAS_REMITOS SET PROVINCIA_ACOPLADO = NULL", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' RENOMBRO EL MODULO "FACTURAS DE COMPRA" A "COMPROBANTES DE COMPRA"
        oSEGURIDAD_MODULOS.UPDATE(trs, "GESTION", "MOVIMIENTOS", "FACTURAS DE COMPRA", True, True, True, True, True)

        ' The UPDATE call above is made with the old module name, so it must run before this
        ' rename.
        Using CMD As New SqlClient.SqlCommand("UPDATE SEGURIDAD_MODULOS SET MODULO = 'COMPROBANTES DE COMPRA' WHERE MODULO = 'FACTURAS DE COMPRA'", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' Permission rows are renamed too, so they still match their module by name.
        Using CMD As New SqlClient.SqlCommand("UPDATE SEGURIDAD_PERMISOS SET MODULO = 'COMPROBANTES DE COMPRA' WHERE MODULO = 'FACTURAS DE COMPRA'", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' ACTUALIZO LA VERSION Y EL VALOR ACTUAL DE LA SUCURSAL
        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        ' ACTUALIZAR EL ARCHIVO DE HISTORIAL DE VERSION , LA FECHA DE MODIFICACION Y LA FECHA DE BORDE
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION)

    End Sub

    Public Sub ActualizaVersionBase83(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 83
        Dim FECHA_VERSION As Date = #7/11/2016#
        Dim DESCRIPCION As String = ""

        ' This step only adjusts permission flags. It changes no tables.
        oSEGURIDAD_MODULOS.UPDATE(trs, "GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA", True, True, True, True, True)

        ' ACTUALIZO LA VERSION Y EL VALOR ACTUAL DE LA SUCURSAL
        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        ' ACTUALIZAR EL ARCHIVO DE HISTORIAL DE VERSION , LA FECHA DE MODIFICACION Y LA FECHA DE BORDE
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION)

    End Sub

    Public Sub ActualizaVersionBase82(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 82
        Dim FECHA_VERSION As Date = #7/11/2016#
        Dim DESCRIPCION As String = ""

        ' Version 83 later sets the last flag back to True, so a database that reaches 83 ends
        ' with all five flags True for this module.
        oSEGURIDAD_MODULOS.UPDATE(trs, "GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA", True, True, True, True, False)

        ' ACTUALIZO LA VERSION Y EL VALOR ACTUAL DE LA SUCURSAL
        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        ' ACTUALIZAR EL ARCHIVO DE HISTORIAL DE VERSION , LA FECHA DE MODIFICACION Y LA FECHA DE BORDE
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION)

    End Sub

    Public Sub ActualizaVersionBase81(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 81
        Dim FECHA_VERSION As Date = #7/11/2016#
        Dim DESCRIPCION As String = ""

        ' FECHAS PARA EL INICIO DE VIGENCIA DE NUEVO REGISTRO DE FACTURA ELECTRONICA
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD FE_FECHA_COMPROBANTES DATE", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD FE_FECHA_FECHA_COMPROBANTES DATE", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' ACTUALIZO LA VERSION Y EL VALOR ACTUAL DE LA SUCURSAL
        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        ' ACTUALIZAR EL ARCHIVO DE HISTORIAL DE VERSION , LA FECHA DE MODIFICACION Y LA FECHA DE BORDE
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION)

    End Sub

    Public Sub ActualizaVersionBase80(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 80
        Dim FECHA_VERSION As Date = #7/11/2016#
        Dim DESCRIPCION As String = ""

        ' SE AGREGA EL REDONDEO FISCAL PARA IMPUESTOS
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD REDONDEO_FISCAL MONEY", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET REDONDEO_FISCAL = 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' ACTUALIZO LA VERSION Y EL VALOR ACTUAL DE LA SUCURSAL
        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        ' ACTUALIZAR EL ARCHIVO DE HISTORIAL DE VERSION , LA FECHA DE MODIFICACION Y LA FECHA DE BORDE
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION)

    End Sub

    Public Sub ActualizaVersionBase79(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 79
        Dim FECHA_VERSION As Date = #5/2/2016#
        Dim DESCRIPCION As String = ""

        ' SE AGREGA EL REDONDEO CONTABLE PARA IMPUESTOS
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD REDONDEO_CONTABLE MONEY", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET REDONDEO_CONTABLE = 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD REDONDEO_CONTABLE MONEY", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("UPDATE BORRADOR_VENTAS_FACTURAS SET REDONDEO_CONTABLE = 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using


        Using CMD As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE ADD REDONDEO_CONTABLE MONEY", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("UPDATE ENVIANDO_FE SET REDONDEO_CONTABLE = 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' SE AGREGA EL FLAG PARA MOSTRAR O NO EL COMBO DIALOGO DE IMPUESTOS EN VENTAS
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE TABLA_PERFILES_VENTAS ADD MOSTRAR_DIALOGO_IMPUESTOS BIT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        ' Existing sales profiles start with the flag off.
        Using CMD As New SqlClient.SqlCommand("UPDATE TABLA_PERFILES_VENTAS SET MOSTRAR_DIALOGO_IMPUESTOS = 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' ACTUALIZO LA VERSION Y EL VALOR ACTUAL DE LA SUCURSAL
        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        ' ACTUALIZAR EL ARCHIVO DE HISTORIAL DE VERSION , LA FECHA DE MODIFICACION Y LA FECHA DE BORDE
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION)

    End Sub

    ''' <summary>
    ''' This step changes no schema. It only records version 78.
    ''' </summary>
    Public Sub ActualizaVersionBase78(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 78
        Dim FECHA_VERSION As Date = #3/30/2015#
        Dim DESCRIPCION As String = ""

        ' ACTUALIZO LA VERSION Y EL VALOR ACTUAL DE LA SUCURSAL
        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        ' ACTUALIZAR EL ARCHIVO DE HISTORIAL DE VERSION , LA FECHA DE MODIFICACION Y LA FECHA DE BORDE
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION)

    End Sub

    Public Sub ActualizaVersionBase77(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 77
        Dim FECHA_VERSION As Date = #3/30/2015#
        Dim DESCRIPCION As String = ""

        ' SE AGREGA UNA TABLA PARA EL USUARIO DESARROLLO (AL QUE NO SE PUEDEN ENVIAR CAMBIOS)
        oTABLA_POLITICAS_USUARIOS.CREATE(trs)

        ' ACTUALIZO LA VERSION Y EL VALOR ACTUAL DE LA SUCURSAL
        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        ' ACTUALIZAR EL ARCHIVO DE HISTORIAL DE VERSION , LA FECHA DE MODIFICACION Y LA FECHA DE BORDE
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION)

    End Sub

    Public Sub ActualizaVersionBase76(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 76
        Dim FECHA_VERSION As Date = #3/30/2015#
        Dim DESCRIPCION As String = ""

        ' SE AGREGA UNA TABLA PARA EL CONTROL DE CIERRES DE LOS PEDIDOS DE VENTA
        oVENTAS_PEDIDOS_EVENTOS.CREATE(trs)

        ' ACTUALIZO LA VERSION Y EL VALOR ACTUAL DE LA SUCURSAL
        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        ' ACTUALIZAR EL ARCHIVO DE HISTORIAL DE VERSION , LA FECHA DE MODIFICACION Y LA FECHA DE BORDE
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION)

    End Sub

    Public Sub ActualizaVersionBase75(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 75
        Dim FECHA_VERSION As Date = #3/11/2016#
        Dim DESCRIPCION As String = ""

        ' SE AGREGAR EL NUMERO DE CAJA EN LAS FACTURAS Y RECIBOS
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD NUMERO_CAJA SMALLINT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD REGISTRO_CIERRES_CAJA INT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE RECIBOS ADD NUMERO_CAJA SMALLINT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE RECIBOS ADD REGISTRO_CIERRES_CAJA INT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE ADD NUMERO_CAJA SMALLINT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE BORRADOR_VENTAS_FACTURAS ADD NUMERO_CAJA SMALLINT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using


        ' SE AGREGAN LOS MODULOS DE CIERRES DE CAJA
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "CIERRE DE CAJA (ADMINISTRADORES)", True, True, False, True, True)
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "CIERRE DE CAJA (CAJEROS)", True, True, False, False, True)


        ' SE AGREGAN LAS TABLAS PARA SOPORTAR EL PEDIDO DE VENTAS
        oVENTAS_PEDIDOS.CREATE(trs)
        oVENTAS_PEDIDOS_ITEMS.CREATE(trs)

        ' SE AGREGO LA TABLA DE RELACION FACTURAS CON PEDIDOS
        oVENTAS_FACTURAS_PEDIDOS.CREATE(trs)


        ' CORRECCION DE INDICES EN VENTAS_FACTURAS_REMITOS
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_REMITOS DROP VENTAS_FACTURAS_REMITOSPrimaryKey", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        Using CMD As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_REMITOS ALTER COLUMN RENGLON_REMITO SMALLINT NOT NULL", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' RENGLON_REMITO was made NOT NULL just above because every primary key column must be NOT
        ' NULL. This fails and aborts the upgrade if existing rows repeat the same five-column
        ' key. The key now has a new name, so later steps that drop it must use
        ' PK_VENTAS_FACTURAS_REMITOS.
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS_REMITOS ADD CONSTRAINT PK_VENTAS_FACTURAS_REMITOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO, RENGLON, REGISTRO_REMITO, RENGLON_REMITO)", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using


        ' CORRECCION DE INDICES EN ENVIANDO_FE_REMITOS
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_REMITOS DROP PK_ENVIANDO_FE_REMITOS", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' No ALTER COLUMN comes before this, so RENGLON_REMITO must already be NOT NULL in
        ' ENVIANDO_FE_REMITOS or adding the key fails.
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE ENVIANDO_FE_REMITOS ADD CONSTRAINT PK_ENVIANDO_FE_REMITOS PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO, RENGLON, REGISTRO_REMITO, RENGLON_REMITO)", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using


        ' SE AGREGA EL NUMERO DE PEDIDO (DE CARGA) EN CADA PUNTO DE ENTRADA
        Using CMD As New SqlClient.SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD NUMERO_PEDIDO INT", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using
        ' Existing points of sale start this number at 0.
        Using CMD As New SqlClient.SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET NUMERO_PEDIDO = 0", trs.Connection, trs)
            CMD.ExecuteNonQuery()
        End Using

        ' PATCH PARA DAR PERMISO AL PEDIDO DE VENTAS A TODOS LOS PERFILES EXISITNTES
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "MOVIMIENTOS", "PEDIDOS DE VENTA", True, True, True, True, True)


        ' SE AGREGO EL LISTADO DE PEDIDOS SIN IMPUTAR
        oSEGURIDAD_MODULOS.INSERT(trs, "GESTION", "LISTADOS", "LISTADO DE PEDIDOS SIN IMPUTACION", True, False, False, False, True)


        ' ACTUALIZO LA VERSION Y EL VALOR ACTUAL DE LA SUCURSAL
        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        ' ACTUALIZAR EL ARCHIVO DE HISTORIAL DE VERSION , LA FECHA DE MODIFICACION Y LA FECHA DE BORDE
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION)

    End Sub

End Module
