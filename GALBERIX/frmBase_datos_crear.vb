' Collects SQL Server connection details, a target folder and a local number, then creates a new
' database and builds its full schema. The start button checks the inputs and asks SQL Server
' whether the database already exists. After the user confirms, it creates the folder and the
' database, points the data layer at the new connection, and runs every table-creation call on one
' transaction. Each resulting base table is then registered in GT_TABLAS, the transaction is
' committed and the entered connection settings are saved to the local configuration. The public
' cancelado flag and Hide, rather than Close, leave the outcome readable on the form instance
' afterwards.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmBase_datos_crear

    ''' <summary>
    ''' Starts True and is set False only after a fully successful creation, so closing or
    ''' cancelling the form, or any early exit from the start handler, reports a cancel.
    ''' </summary>
    Public cancelado As Boolean = True

    ''' <summary>
    ''' Only an empty stored server name is replaced, and VB string equality treats Nothing as ""
    ''' too. When a server is already configured, the text box keeps its designer value rather than
    ''' the stored name.
    ''' </summary>
    Private Sub frmEmpresas_base_datos_buscar_folder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If oConfiguracionLocal.SERVIDOR_SQLSERVER = "" Then
            txtNombreServidor.Text = "(local)"
        End If

    End Sub
    ''' <summary>
    ''' Each guard exits without touching the database, and the order is fixed: required fields,
    ''' then existence, then user confirmation, then folder, database, tables and saved settings.
    ''' Only the folder and the server name are required here; instance, login and password go
    ''' through as typed, even when empty.
    ''' </summary>
    Private Sub cmdAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIniciar.Click

        If txtFolder.Text = "" Then
            MessageBox.Show("Por favor indique la carpeta que alojará la base de datos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        If txtNombreServidor.Text = "" Then
            MessageBox.Show("Por favor indique el nombre del Servidor SQL Server.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        ' A failure of the first existence probe is reported as SQL Server being unavailable, and
        ' the handler stops before anything is created.
        Try
            If oSQLServerManagement.EXISTE_DATABASE(txtNombreServidor.Text, txtNombreInstancia.Text, txtNombre_base_datos.Text, txtLogin_name.Text, txtPassword.Text) Then
                MessageBox.Show("La base de datos " & txtNombre_base_datos.Text & " ya fue creada con anterioridad en el servidor que ha indicado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Fallo en EXISTE_DATABASE()", "Crear nueva base de datos.", ex, "Instale Microsoft SQL Server.")
            Exit Sub
        End Try

        ' Only an explicit No aborts, because the test is "<> No". The prompt joins server and
        ' instance with a backslash, so server "(local)" with an empty instance reads "(local)\".
        If MessageBox.Show("Desea crear la base de datos en " & txtNombreServidor.Text & "\" & txtNombreInstancia.Text & "?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.No Then

            ' The folder must exist before CREATE_DATABASE, which receives this path.
            ' CreateDirectory also builds any missing parent folders. The cursor has not been
            ' changed yet, so this failure path has nothing to restore.
            If Not System.IO.Directory.Exists(txtFolder.Text) Then
                Try
                    'Generación del Directorio
                    System.IO.Directory.CreateDirectory(txtFolder.Text)
                Catch ex As Exception
                    MessageBox.Show("No se pudo crear la carpeta." & vbNewLine & vbNewLine & "Detalle: " & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                End Try
            End If

            ' Refresh forces a repaint so the wait cursor and the progress label appear before the
            ' long synchronous work that follows blocks the UI thread.
            Me.Cursor = Cursors.WaitCursor
            Me.Refresh()

            txtCreando_la_base.Visible = True

            ' Records whether this run created the database. It stays False when the second probe
            ' finds the database already there, and the rollback path relies on it.
            Dim lBaseCreada As Boolean = False

            ' The existence check is repeated after confirmation and folder creation. If it now
            ' returns True, CREATE_DATABASE is skipped and the tables are built inside the
            ' database that already exists.
            If oSQLServerManagement.EXISTE_DATABASE(txtNombreServidor.Text, txtNombreInstancia.Text, txtNombre_base_datos.Text, txtLogin_name.Text, txtPassword.Text) = False Then
                Try
                    oSQLServerManagement.CREATE_DATABASE(txtNombreServidor.Text, txtNombreInstancia.Text, txtNombre_base_datos.Text, txtFolder.Text, txtLogin_name.Text, txtPassword.Text)
                    lBaseCreada = True
                Catch ex As Exception
                    ' This early exit restores the cursor itself, because the normal restore
                    ' further down is never reached.
                    oMessageBox.MostrarExepcion("No se pudo crear la base de datos.", "CREATE_DATABASE en el formulario Crear base de datos.", ex, "Verifique los permisos del usuario.")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
            End If

            ' The database name is the last argument here, unlike in the EXISTE_DATABASE and
            ' CREATE_DATABASE calls above. This call comes before the connection string is
            ' requested on the next statement.
            ParametrosConexionBaseDatos(txtNombreServidor.Text, txtNombreInstancia.Text, txtLogin_name.Text, txtPassword.Text, txtNombre_base_datos.Text)

            ' Using closes the connection on every way out of this block, including the rollback
            ' path.
            Using cnn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                cnn.Open()
                ' One transaction covers every table below, so a failure rolls back all of them
                ' together. The database from CREATE_DATABASE was made outside this transaction,
                ' so after a rollback it is dropped separately when this run created it.
                Dim oTRA As SqlClient.SqlTransaction = cnn.BeginTransaction

                ' The calls run strictly one after another on the same transaction. The first one
                ' that throws jumps to the Catch, and none of the later tables are attempted.
                Try

                    oGT_TABLAS.CREATE(oTRA)
                    oGT_MODULOS_HABILITADOS.CREATE(oTRA)
                    ' CByte converts the local number and throws OverflowException outside 0–255.
                    ' For example, 256 lands in the Catch and rolls back every table created
                    ' before it. Fractional values are rounded to the nearest even number, so 2.5
                    ' becomes 2.
                    oGT_META_DATOS.CREATE(oTRA, CByte(txtNumero_local.Value))
                    oGT_DATAGRIDVIEWS.CREATE(oTRA)
                    oVERSION.CREATE_VERSION(oTRA)
                    oVERSION.CREATE_VERSION_HISTORIAL(oTRA)
                    ' Both version tables must already exist when the version row is stamped. The
                    ' same pair of source constants is written again for each table registered at
                    ' the end.
                    oVERSION.UPDATE_VERSION(oTRA, oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)

                    oTABLA_CONSTANTES.CREATE(oTRA)
                    oTABLA_LOCALES.CREATE(oTRA)
                    oTECLAS_FUNCION_PUNTO_VENTA.CREATE(oTRA)

                    oDM_TABLA_RUTAS.CREATE(oTRA)
                    oDM_TABLA_DISPOSITIVOS.CREATE(oTRA)
                    oDM_TABLA_LOCALES_REPARTO.CREATE(oTRA)
                    oDM_REPARTOS.CREATE(oTRA)
                    oDM_REPARTOS_PEDIDOS.CREATE(oTRA)

                    oAPP_PREVENTAS.CREATE(oTRA)
                    oAPP_PREVENTAS_ITEMS.CREATE(oTRA)

                    oSEGURIDAD_GRUPOS.CREATE(oTRA)
                    oSEGURIDAD_PERMISOS.CREATE(oTRA)
                    oSEGURIDAD_USUARIOS.CREATE(oTRA)
                    oSEGURIDAD_USUARIOS_GRUPOS.CREATE(oTRA)
                    oSEGURIDAD_MODULOS.CREATE(oTRA)

                    oASIENTOS_STOCK.CREATE(oTRA)
                    oASIENTOS_STOCK_ITEMS.CREATE(oTRA)

                    'TESORERIA
                    oASIENTOS_TESORERIA.CREATE(oTRA)
                    oASIENTOS_TESORERIA_CHEQUES_PROPIOS.CREATE(oTRA)
                    oASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.CREATE(oTRA)
                    oASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.CREATE(oTRA)
                    oASIENTOS_TESORERIA_CHEQUES_TERCEROS.CREATE(oTRA)
                    oASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.CREATE(oTRA)
                    oASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.CREATE(oTRA)
                    oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.CREATE(oTRA)
                    oASIENTOS_TESORERIA_IMPUTACIONES.CREATE(oTRA)

                    oASIENTOS_TESORERIA_TARJETAS_DEBITO.CREATE(oTRA)
                    oASIENTOS_TESORERIA_TARJETAS_CREDITO.CREATE(oTRA)

                    oASIENTOS_TESORERIA_RETENCION_IVA.CREATE(oTRA)
                    oASIENTOS_TESORERIA_RETENCION_IIBB.CREATE(oTRA)
                    oASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.CREATE(oTRA)
                    oASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.CREATE(oTRA)
                    oASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.CREATE(oTRA)
                    oASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.CREATE(oTRA)
                    oASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.CREATE(oTRA)

                    oASIENTOS_TESORERIA_VALES_COMPRA.CREATE(oTRA)

                    oDIARIO_TESORERIA.CREATE(oTRA)
                    oDIARIO_TESORERIA_IMPUTACIONES.CREATE(oTRA)

                    oBORRADOR_VENTAS_FACTURAS.CREATE(oTRA)
                    oBORRADOR_VENTAS_FACTURAS_ITEMS.CREATE(oTRA)
                    oBORRADOR_VENTAS_FACTURAS_IMPUESTOS.CREATE(oTRA)

                    oCOMPRAS_RECEPCION.CREATE(oTRA)
                    oCOMPRAS_RECEPCION_ITEMS.CREATE(oTRA)

                    oENVIANDO_ASIENTOS_TESORERIA.CREATE(oTRA)
                    oENVIANDO_ASIENTOS_TESORERIA_CHEQUES_PROPIOS.CREATE(oTRA)
                    oENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS.CREATE(oTRA)
                    oENVIANDO_ASIENTOS_TESORERIA_TARJETAS_DEBITO.CREATE(oTRA)
                    oENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES.CREATE(oTRA)
                    oENVIANDO_ASIENTOS_TESORERIA_RETENCION_IVA.CREATE(oTRA)
                    oENVIANDO_ASIENTOS_TESORERIA_RETENCION_IIBB.CREATE(oTRA)

                    oCOLA_ASIENTOS_TESORERIA.CREATE(oTRA)
                    oCOLA_ASIENTOS_TESORERIA_CHEQUES_TERCEROS.CREATE(oTRA)
                    oCOLA_ASIENTOS_TESORERIA_IMPUTACIONES.CREATE(oTRA)
                    oCOLA_ASIENTOS_TESORERIA_TARJETAS_CREDITO.CREATE(oTRA)
                    oCOLA_ASIENTOS_TESORERIA_TARJETAS_DEBITO.CREATE(oTRA)
                    oCOLA_ASIENTOS_TESORERIA_VALES_COMPRA.CREATE(oTRA)

                    oCOLA_VENTAS_FACTURAS.CREATE(oTRA)
                    oCOLA_VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.CREATE(oTRA)
                    oCOLA_VENTAS_FACTURAS_ERRORES.CREATE(oTRA)
                    oCOLA_VENTAS_FACTURAS_FACTURAS.CREATE(oTRA)
                    oCOLA_VENTAS_FACTURAS_IMPUESTOS.CREATE(oTRA)
                    oCOLA_VENTAS_FACTURAS_ITEMS.CREATE(oTRA)
                    oCOLA_VENTAS_FACTURAS_PEDIDOS.CREATE(oTRA)
                    oCOLA_VENTAS_FACTURAS_REMITOS.CREATE(oTRA)

                    oMANUAL_FUNCIONES.CREATE(oTRA)

                    ' --------------------------------------------------------
                    oTABLA_ACTIVIDADES.CREATE(oTRA)
                    oTABLA_CONCEPTOS_GASTOS.CREATE(oTRA)
                    oTABLA_CLIENTES.CREATE(oTRA)
                    ' Customers get a second creation method, and the customer item prices table
                    ' uses a named method rather than CREATE. The same pattern appears for
                    ' document types and the payment order tables.
                    oTABLA_CLIENTES.CREATE_TABLA_CLIENTES_EXCLUSION_IMPUESTOS(oTRA)
                    oTABLA_CLIENTES_ITEMS_PRECIOS.CREATE_TABLA_CLIENTES_ITEMS_PRECIO(oTRA)
                    oTABLA_CUENTAS_TESORERIA.CREATE(oTRA)
                    oTABLA_CUITS.CREATE(oTRA)
                    oTABLA_IMPUESTOS_VENTAS.CREATE(oTRA)
                    oTABLA_IMPUESTOS_VENTAS_OTROS.CREATE(oTRA)
                    oTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IIBB.CREATE(oTRA)
                    oTABLA_IMPUESTOS_VENTAS_OTROS_CONDICION_IVA.CREATE(oTRA)
                    oTABLA_FAMILIAS_ITEMS.CREATE(oTRA)
                    oTABLA_DEPARTAMENTOS_ITEMS.CREATE(oTRA)
                    oTABLA_ITEMS_VENTA.CREATE(oTRA)
                    oTABLA_ITEMS_VENTA_PRECIOS.CREATE(oTRA)
                    oTABLA_ITEMS_VENTA_PRECIOS_ESCALAS.CREATE(oTRA)
                    oTABLA_ITEMS_VENTA_BULTOS.CREATE(oTRA)
                    oTABLA_ITEMS_VENTA_ESTRUCTURA.CREATE(oTRA)
                    oTABLA_ITEMS_VENTA_ALMACENES.CREATE(oTRA)
                    oTABLA_ITEMS_VENTA_CUADRILLEROS.CREATE(oTRA)
                    oTABLA_ITEMS_VENTA_PROVEEDORES.CREATE(oTRA)
                    oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.CREATE(oTRA)
                    oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.CREATE(oTRA)
                    oTABLA_LISTAS_FACTURACION.CREATE(oTRA)
                    oTABLA_LISTAS_FACTURACION_COMPROBANTES.CREATE(oTRA)
                    oTABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS.CREATE(oTRA)
                    oTABLA_LISTAS_PRECIOS.CREATE(oTRA)
                    oTABLA_LISTAS_PRECIOS_CONSUMIDOR_FINAL.CREATE(oTRA)
                    oTABLA_MEDIOS_PAGO.CREATE(oTRA)
                    oTABLA_MEDIOS_PAGO_RETENCION_IIBB.CREATE(oTRA)
                    oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.CREATE(oTRA)
                    oTABLA_MEDIOS_PAGO_RETENCION_IVA.CREATE(oTRA)
                    oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.CREATE(oTRA)
                    oTABLA_PROVEEDORES.CREATE(oTRA)
                    oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.CREATE(oTRA)
                    oTABLA_PROVEEDORES_OPERADOR_INYM.CREATE(oTRA)
                    oTABLA_PERFILES_VENTA.CREATE(oTRA)
                    oTABLA_TRANSPORTISTAS.CREATE(oTRA)
                    oTABLA_PUNTOS_VENTA.CREATE(oTRA)
                    oTABLA_PUNTOS_VENTA_IMPUESTOS.CREATE(oTRA)
                    oTABLA_REGIMENES_PERCEPCION_IVA_COMPRAS.CREATE(oTRA)
                    oTABLA_VENDEDORES.CREATE(oTRA)
                    oTABLA_IMPUTACIONES_CONTABLES_VENTAS.CREATE(oTRA)
                    oTABLA_IMPUTACIONES_CONTABLES_RECIBOS.CREATE(oTRA)
                    oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.CREATE(oTRA)
                    oTABLA_IMPUTACIONES_CONTABLES_ORDENES_PAGO.CREATE(oTRA)
                    oTABLA_IMPUTACIONES_CONTABLES_VALES_COMPRA.CREATE(oTRA)
                    oTABLA_IMPUTACIONES_CONTABLES_IMPUESTOS.CREATE(oTRA)
                    oTABLA_CUENTAS_CONTABLES.CREATE(oTRA)
                    oTABLA_POLITICAS_USUARIOS.CREATE(oTRA)
                    oTABLA_CAJAS.CREATE(oTRA)
                    oTABLA_CAJAS_MEDIOS_PAGO.CREATE(oTRA)
                    oTABLA_ESTADOS_VENTAS_FACTURAS.CREATE(oTRA)
                    oTABLA_ALMACENES.CREATE(oTRA)
                    ' Three tables get INICIALIZA right after their CREATE: warehouses, business
                    ' units and banks. Each runs inside the same transaction, so its initial rows
                    ' roll back with the schema.
                    oTABLA_ALMACENES.INICIALIZA(oTRA)
                    oTABLA_UNIDADES_NEGOCIO.CREATE(oTRA)
                    oTABLA_UNIDADES_NEGOCIO.INICIALIZA(oTRA)

                    oTICKET_FE.CREATE(oTRA)
                    oTICKET_PERSONA_A4.CREATE(oTRA)
                    oTICKET_PERSONA_A5.CREATE(oTRA)
                    oTICKET_FECRED.CREATE(oTRA)
                    oTIPOS_COBRANZA_FACTURA_CREDITO.CREATE(oTRA)
                    oTIPOS_CODIGO_BARRA.CREATE(oTRA)
                    oTIPOS_ALTA_CIERRE_Z.CREATE(oTRA)
                    oTIPOS_ACTUALIZACION_STOCK.CREATE(oTRA)
                    oTIPOS_FORMA_EMISION_PROVISIONES_INTERNAS.CREATE(oTRA)
                    oTIPOS_FORMA_EMISION_PROVISIONES_RODADOS.CREATE(oTRA)
                    oTIPOS_ADUANA.CREATE(oTRA)
                    oTIPOS_COMPROBANTE.CREATE(oTRA)
                    oTIPOS_CONCEPTO_FE.CREATE(oTRA)
                    oTIPOS_CREDITO_FISCAL_IVA.CREATE(oTRA)
                    oTIPOS_CONDICION_IVA_CLIENTE.CREATE(oTRA)
                    oTIPOS_CONDICION_IVA_EMPRESA.CREATE(oTRA)
                    oTIPOS_CONDICION_IIBB_CLIENTES.CREATE(oTRA)
                    oTIPOS_CONDICION_VENTA.CREATE(oTRA)
                    oTIPOS_CONTROL_FACTURACION_REMITO.CREATE(oTRA)
                    oTIPOS_CONTROL_ENTREGA_FACTURA.CREATE(oTRA)
                    oTIPOS_CONTROL_ENTREGA_FACTURA_COMPRA.CREATE(oTRA)
                    oTIPOS_COMPROBANTE_RECEPCION.CREATE(oTRA)
                    oTIPOS_CONCEPTO_COMPRA.CREATE(oTRA)
                    oTIPOS_ITEM_REMITO_VENTA.CREATE(oTRA)
                    oTIPOS_MEDIO_PAGO.CREATE(oTRA)

                    oTIPOS_DOCUMENTO.CREATE_TIPOS_DOCUMENTO(oTRA)

                    oTIPOS_FORMATO_IMPRESION_FE.CREATE(oTRA)
                    oTIPOS_FORMATO_IMPRESION_VENTAS_X.CREATE(oTRA)
                    oTIPOS_FORMATO_IMPRESION_RECIBO_X.CREATE(oTRA)

                    oTIPOS_FORMA_EMISION_FACTURAS.CREATE(oTRA)
                    oTIPOS_FORMA_EMISION_REMITOS.CREATE(oTRA)
                    oTIPOS_FORMA_EMISION_RECIBOS.CREATE(oTRA)
                    oTIPOS_CLAUSULA_CHEQUE.CREATE(oTRA)
                    oTIPOS_IMPRESORA_FISCAL.CREATE(oTRA)
                    oTIPOS_ITEM_VENTA.CREATE(oTRA)
                    oTIPOS_MES.CREATE(oTRA)
                    oTIPOS_MOVIMIENTO_TESORERIA.CREATE(oTRA)
                    oTIPOS_MOVIMIENTO_STOCK.CREATE(oTRA)
                    oTIPOS_IMPUESTO.CREATE(oTRA)
                    oTIPOS_PERSONA.CREATE(oTRA)
                    oTIPOS_PORCENTAJE_IVA.CREATE(oTRA)
                    oTIPOS_PROVINCIA.CREATE(oTRA)
                    oTIPOS_REGIMEN_FACTURACION.CREATE(oTRA)
                    oTIPOS_RETENCION_ORDENES_PAGO.CREATE(oTRA)
                    oTIPOS_REMITO_VENTA.CREATE(oTRA)
                    oTIPOS_TRIBUTO_AFIP.CREATE(oTRA)
                    oTIPOS_UNIDAD_MEDIDA.CREATE(oTRA)
                    oTIPOS_VALOR_TESORERIA.CREATE(oTRA)
                    oTIPOS_WEBSERVICES.CREATE(oTRA)
                    oTIPOS_VALIDACION_DOCUMENTOS_AFIP.CREATE(oTRA)

                    oTIPOS_IMPUTACION_CONTABLE_VENTAS.CREATE(oTRA)
                    oTIPOS_IMPUTACION_CONTABLE_COMPRAS.CREATE(oTRA)
                    oTIPOS_IMPUTACION_CONTABLE_ORDENES_PAGO.CREATE(oTRA)
                    oTIPOS_IMPUTACION_CONTABLE_RECIBOS.CREATE(oTRA)
                    oTIPOS_IMPUTACION_CONTABLE_VALES_COMPRA.CREATE(oTRA)
                    oTIPOS_IMPUTACION_CONTABLE_IMPUESTOS.CREATE(oTRA)
                    oTIPOS_ESTADO_COLA.CREATE(oTRA)
                    oTIPOS_ESTADO_CONCILIACION.CREATE(oTRA)
                    oTIPOS_LIQUIDACION_MATERIA_PRIMA.CREATE(oTRA)
                    oTIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS.CREATE(oTRA)
                    oTIPOS_OPERADOR_INYM.CREATE(oTRA)
                    oTIPOS_ACTUALIZACION_PRECIOS_VENTA.CREATE(oTRA)
                    oTIPOS_IMPRESION_TIQUE_ITEM_VENTA.CREATE(oTRA)
                    oTIPOS_DESTINATARIO_REMITO.CREATE(oTRA)
                    oTIPOS_ACTUALIZACION_PRECIOS_COMPRA.CREATE(oTRA)
                    oTIPOS_ACTIVIDAD.CREATE(oTRA)
                    oTIPOS_CUENTA_CORRIENTE.CREATE(oTRA)
                    oTIPOS_ESTADO_FACTURA_CREDITO.CREATE(oTRA)
                    oTIPOS_DESTINO_PROVISION_INTERNA.CREATE(oTRA)
                    oTIPOS_MONEDA.CREATE(oTRA)
                    oTIPOS_INGRESOS_BRUTOS.CREATE(oTRA)
                    oTIPOS_CUENTA_TESORERIA.CREATE(oTRA)
                    oTIPOS_IMPUTACION_ITEM_COMPRA.CREATE(oTRA)
                    oTIPOS_ESTADO_ASIENTO_COSTO.CREATE(oTRA)
                    oTIPOS_RENGLON_ORDENES_COMPRA.CREATE(oTRA)
                    oTIPOS_CONCEPTO_COSTO.CREATE(oTRA)
                    oTIPOS_MOVIMIENTO_ASIENTOS_COSTOS_DESTINOS.CREATE(oTRA)
                    oTIPOS_CENTRO_COSTO.CREATE(oTRA)
                    oTIPOS_CONTROL_FACTURACION_TIQUES_BASCULA.CREATE(oTRA)

                    oTABLA_BANCOS.CREATE(oTRA)
                    oTABLA_BANCOS.INICIALIZA(oTRA)
                    oTRANSACCIONES_STOCK.CREATE(oTRA)
                    oTRANSACCIONES_STOCK_AJUSTES.CREATE(oTRA)
                    oTRANSACCIONES_TESORERIA.CREATE(oTRA)
                    oVENTAS_FACTURAS.CREATE(oTRA)
                    oVENTAS_FACTURAS_ITEMS.CREATE(oTRA)
                    oVENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.CREATE(oTRA)
                    oVENTAS_FACTURAS_FACTURAS.CREATE(oTRA)
                    oVENTAS_FACTURAS_PEDIDOS.CREATE(oTRA)
                    oVENTAS_FACTURAS_ERRORES.CREATE(oTRA)
                    oVENTAS_FACTURAS_REMITOS.CREATE(oTRA)
                    oVENTAS_FACTURAS_IMPUESTOS.CREATE(oTRA)
                    oVENTAS_CANCELADAS.CREATE(oTRA)
                    oVALES_COMPRA.CREATE(oTRA)

                    oRECIBOS.CREATE(oTRA)
                    oRECIBOS_FACTURAS.CREATE(oTRA)
                    oRECIBOS_OTROS_CONCEPTOS.CREATE(oTRA)
                    oRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.CREATE(oTRA)
                    oRECIBOS_VALES_COMPRA.CREATE(oTRA)

                    oVENTAS_REMITOS.CREATE(oTRA)
                    oVENTAS_REMITOS_ITEMS.CREATE(oTRA)
                    oVENTAS_REMITOS_FACTURAS.CREATE(oTRA)

                    oCOMPRAS_FACTURAS.CREATE(oTRA)
                    oCOMPRAS_FACTURAS_ITEMS.CREATE(oTRA)
                    oCOMPRAS_FACTURAS_TIQUES_BASCULA.CREATE(oTRA)

                    oCOMPRAS_FACTURAS_ORDENES_COMPRA.CREATE(oTRA)
                    oCOMPRAS_FACTURAS_ORDENES_COMPRA_ITEMS.CREATE(oTRA)
                    oCOMPRAS_FACTURAS_RECEPCION.CREATE(oTRA)
                    oCOMPRAS_FACTURAS_IMPUESTOS.CREATE(oTRA)
                    oASIENTOS_COSTOS_CONCEPTOS.CREATE(oTRA)
                    oASIENTOS_COSTOS_DESTINOS.CREATE(oTRA)

                    oCOMPRAS_ORDENES_COMPRA.CREATE(oTRA)
                    oCOMPRAS_ORDENES_COMPRA_ITEMS.CREATE(oTRA)
                    oCOMPRAS_ORDENES_COMPRA_ITEMS_DESTINOS.CREATE(oTRA)
                    oCOMPRAS_RECEPCION_ORDENES_COMPRA.CREATE(oTRA)

                    oORDENES_PAGO.CREATE(oTRA)
                    oORDENES_PAGO_FACTURAS.CREATE_ORDENES_PAGO_FACTURAS(oTRA)
                    oORDENES_PAGO_OTROS_CONCEPTOS.CREATE_ORDENES_PAGO_OTROS_CONCEPTOS(oTRA)
                    oORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.CREATE(oTRA)
                    oORDENES_PAGO_TIQUES_BASCULA_CUADRILLEROS.CREATE(oTRA)

                    oVENTAS_PRESUPUESTOS.CREATE(oTRA)
                    oVENTAS_PRESUPUESTOS_ITEMS.CREATE(oTRA)
                    oVENTAS_PRESUPUESTOS_IMPUESTOS.CREATE(oTRA)

                    oVENTAS_PEDIDOS.CREATE(oTRA)
                    oVENTAS_PEDIDOS_ITEMS.CREATE(oTRA)
                    oVENTAS_PEDIDOS_IMPUESTOS.CREATE(oTRA)

                    oCIERRES_CAJA.CREATE(oTRA)
                    oAJUSTES_CAJA_INTERNO.CREATE(oTRA)

                    oPUNTOS_VENTAS_CIERRES_Z.CREATE(oTRA)

                    oTIPOS_FORMA_EMISION_FACTURA_COMPRA.CREATE(oTRA)
                    oTIPOS_FORMA_EMISION_ORDEN_PAGO.CREATE(oTRA)

                    oTIPOS_PRODUCTOR_MATERIA_PRIMA.CREATE(oTRA)
                    oTIPOS_COSECHADOR.CREATE(oTRA)
                    oTIPOS_PRECIO_MATERIA_PRIMA.CREATE(oTRA)
                    oTIPOS_COSTO_CUADRILLERO.CREATE(oTRA)
                    oTIPOS_TIQUE_BASCULA_FINAL.CREATE(oTRA)

                    oTABLA_BASCULAS.CREATE(oTRA)
                    oTABLA_CHACRAS.CREATE(oTRA)

                    oTABLA_CUADRILLEROS.CREATE(oTRA)
                    oTABLA_OPERADORES_PRODUCTOR.CREATE(oTRA)

                    oTABLA_CUENTAS_COSTOS.CREATE(oTRA)
                    oTABLA_CENTROS_COSTO.CREATE(oTRA)

                    oTABLA_RODADOS.CREATE(oTRA)
                    oTABLA_RODADOS_ITEMS.CREATE(oTRA)

                    oTABLA_ESTABLECIMIENTOS.CREATE(oTRA)

                    oTIQUES_BASCULA_BRUTO.CREATE(oTRA)
                    oTIQUES_BASCULA.CREATE(oTRA)

                    oTIPOS_PROCEDENCIA_TIQUES_BASCULA.CREATE(oTRA)
                    oTIPOS_DESTINO_TIQUE_BASCULA.CREATE(oTRA)

                    oTIQUES_BASCULA_INICIAL.CREATE(oTRA)
                    oTIQUES_BASCULA_INTERNOS.CREATE(oTRA)

                    oORDENES_PRODUCCION.CREATE(oTRA)

                    oPRODUCCION_INFORMES_PRODUCCION.CREATE(oTRA)
                    oPRODUCCION_INFORMES_PRODUCCION_ITEMS.CREATE(oTRA)

                    oPRODUCCION_INFORMES_DESPERDICIOS.CREATE(oTRA)
                    oPRODUCCION_INFORMES_DESPERDICIOS_ITEMS.CREATE(oTRA)

                    oPRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA.CREATE(oTRA)

                    oPRODUCCION_CENTROS_PRODUCCION.CREATE(oTRA)

                    oPROVISIONES_RODADOS.CREATE(oTRA)
                    oPROVISIONES_RODADOS_ITEMS.CREATE(oTRA)

                    oPROVISIONES_INTERNAS.CREATE(oTRA)
                    oPROVISIONES_INTERNAS_ITEMS.CREATE(oTRA)

                    oEVENTOS_USUARIO.CREATE(oTRA)

                    ' The table list is read only after every CREATE has run, so it covers
                    ' GT_TABLAS itself and, when the database already existed, any tables that
                    ' were there before.
                    Dim dtTABLAS As New DataTable

                    Using adt As New SqlClient.SqlDataAdapter("SELECT * FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_TYPE = 'BASE TABLE' ORDER BY TABLE_NAME", oTRA.Connection)

                        ' SqlClient refuses to run a command on a connection with a pending local
                        ' transaction unless the command is enlisted in it, so the adapter's
                        ' select command is attached to oTRA.
                        adt.SelectCommand.Transaction = oTRA
                        adt.Fill(dtTABLAS)

                    End Using

                    For Each dr As DataRow In dtTABLAS.Rows

                        ' Writes one GT_TABLAS row per base table, stamped with the source version
                        ' number and date. With 200 tables listed, 200 rows are inserted.
                        oGT_TABLAS.INSERT(oTRA, dr("TABLE_NAME").ToString, oVERSION.CONST_VERSION_NUMERO_CODIGO_FUENTE, oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE)

                    Next

                    ' The commit comes after the registration rows, so the tables and their
                    ' GT_TABLAS entries become visible together or not at all.
                    oTRA.Commit()

                Catch ex As Exception
                    ' The connection is switched to master first, because SQL Server will not drop
                    ' the database the connection is using. The name is bracket-quoted with each
                    ' "]" doubled, so a]b becomes [a]]b]. The empty Catch lets a failed drop fall
                    ' through to the error message.
                    oTRA.Rollback()
                    If lBaseCreada Then
                        Try
                            cnn.ChangeDatabase("master")
                            Using cmdDrop As New SqlClient.SqlCommand("DROP DATABASE [" & txtNombre_base_datos.Text.Replace("]", "]]") & "]", cnn)
                                cmdDrop.ExecuteNonQuery()
                            End Using
                        Catch
                        End Try
                    End If
                    ' After this message, End stops the whole application at once. The settings
                    ' are never saved, cancelado is never changed and nothing below runs.
                    MessageBox.Show("No se pudo crear todas las tablas de la base de datos." & vbNewLine & vbNewLine & "Detalles: " & ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    End
                End Try

            End Using

            ' Reached only after a successful commit. The connection values are copied into
            ' oConfiguracionLocal and then written out with Grabar, so a failed run leaves the
            ' stored configuration as it was.
            oConfiguracionLocal.SERVIDOR_SQLSERVER = txtNombreServidor.Text
            oConfiguracionLocal.INSTANCIA_SQLSERVER = txtNombreInstancia.Text
            oConfiguracionLocal.LOGIN_NAME_SQLSERVER = txtLogin_name.Text
            oConfiguracionLocal.PASSWORD_SQLSERVER = txtPassword.Text
            oConfiguracionLocal.NOMBRE_BASE_DATOS = txtNombre_base_datos.Text

            oConfiguracionLocal.Grabar()

            ' The progress label and the cursor are reset only on the success path.
            txtCreando_la_base.Visible = False

            Me.Cursor = Cursors.Default

            MessageBox.Show("La base de datos ha sido creada." & vbNewLine & vbNewLine & "Ingrese la primera vez al sistema indicado el Usuario SUPERVISOR sin contraseña." & vbNewLine & vbNewLine & "Es muy recomendable que configure las opciones de seguridad, agregando una contraseña al usuario SUPERVISOR.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' The flag is cleared before Hide, so it already reads False once the form is hidden.
            cancelado = False

            Me.Hide()

        End If

    End Sub

    ''' <summary>
    ''' Sets the flag explicitly, because a reused form instance may still hold False from an
    ''' earlier successful run. Hide keeps the instance alive.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The dialog opens at C:\. Any result other than Cancel copies the chosen path into the folder
    ''' box, replacing whatever was typed there.
    ''' </summary>
    Private Sub cmdBuscarFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarFolder.Click

        Dim lo As New FolderBrowserDialog

        lo.SelectedPath = "C:\"

        If (lo.ShowDialog() <> Windows.Forms.DialogResult.Cancel) Then

            txtFolder.Text = lo.SelectedPath
            lo = Nothing

        End If

    End Sub

    ''' <summary>
    ''' The name typed here feeds both existence checks, CREATE_DATABASE, the connection parameters
    ''' and the bracket-quoted DROP DATABASE on the rollback path.
    ''' </summary>
    Private Sub txtNombre_base_datos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre_base_datos.KeyPress

        KeyPressed(e, KeyPressedENUM.Letras_Numeros_no_espacios)

    End Sub

    ''' <summary>
    ''' This value reaches the metadata table through CByte, so anything above 255 fails table
    ''' creation and triggers a full rollback.
    ''' </summary>
    Private Sub txtNumero_local_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_local.KeyPress

        KeyPressed(e, KeyPressedENUM.Solo_numeros)

    End Sub
End Class
