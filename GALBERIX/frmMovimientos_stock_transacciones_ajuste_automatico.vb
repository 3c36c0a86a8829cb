' Runs an automatic stock adjustment for one sale item in one warehouse, based on a physical
' count: the user picks the item, its stock type, the warehouse, the counted quantity and the
' count date. On accept, the form validates the inputs and can first enable stock control for the
' item in that warehouse. It then runs eight aggregate queries that sum document movements dated
' after the count and not yet posted to ASIENTOS_STOCK. Those sums roll the counted quantity
' forward, and the result is compared with the historical stock recorded for the count date. The
' difference is shown on a confirmation form; if the user confirms, a stock transaction and a
' detail record are inserted in one database transaction, and REGISTRO and CANCELADO tell the
' caller whether anything was saved.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.Module1
Imports Fenix_Datos_GT.Module2
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_stock_transacciones_ajuste_automatico
    ''' <summary>
    ''' Key returned by oTRANSACCIONES_STOCK.INSERT for the saved adjustment, or 0 when the
    ''' confirmation form was cancelled; the caller can read it after the form hides itself.
    ''' </summary>
    Public REGISTRO As Integer
    ''' <summary>
    ''' Starts True and becomes False only after an adjustment has been committed, so closing the
    ''' form any other way reports a cancellation.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub cmdBuscar_item_venta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscar_item_venta.Click
        'mostrar buscador de items de venta
        Dim v_Codigo_item_venta As String = oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, False, Nothing)
        ' Takes focus back after the search dialog, so that the focus moves below act on this
        ' form.
        Me.Focus()

        'tomar codigo de item de venta seleccionado en caso de selecionar uno
        If v_Codigo_item_venta <> "" Then
            'asignar codigo del item de venta seleccionado al campo codigo
            Me.txtCodigo.Text = v_Codigo_item_venta
            ' Calls the LostFocus handler directly to load the description and the stock-type list
            ' at once, because setting Text in code does not raise that event.
            Me.txtCodigo_LostFocus(sender, e)

            'darle el foco al campo de codigo
            Me.Focus()
            Me.txtCodigo.Focus()
            ' Sends TAB from the code box so focus advances to the next control in tab order, as
            ' if the user had typed the code and moved on.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        ' An unknown code only clears the description and returns; the stock-type combo keeps
        ' whatever data source it had before.
        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) = False Then
            txtDescripcion.Text = ""
            Exit Sub
        Else
            txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo.Text, Nothing)
            ' The adapter opens and closes its own connection during Fill; it loads the stock
            ' types registered for this item under the current company.
            Using Adaptador As New SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", CADENA_CONEXION_SQLSERVER(Int32.MinValue))
                'establecer parametros del adaptador
                Adaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                Adaptador.SelectCommand.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)

                'ejecutar la consulta
                Dim tabla_movimientos As New DataTable
                Adaptador.Fill(tabla_movimientos)

                'asigancion de origen de datos
                Dim oBindingSource As New BindingSource
                oBindingSource.DataSource = tabla_movimientos
                ' Sorting by TIPO gives a stable alphabetical order in the combo, whatever order
                ' the rows come back in.
                oBindingSource.Sort = "TIPO"
                Me.txtTipo_item_stock.DataSource = oBindingSource
                Me.txtTipo_item_stock.DisplayMember = "TIPO"
                ' TIPO serves as both display text and value, so txtTipo_item_stock.Text later
                ' holds the same string the queries filter on.
                Me.txtTipo_item_stock.ValueMember = "TIPO"
                ' Clearing the selection makes the user choose a type explicitly; cmdAceptar
                ' rejects a null SelectedValue while the list has entries.
                Me.txtTipo_item_stock.SelectedIndex = -1

                'deshabilitar ComboBox si no hay datos
                If Me.txtTipo_item_stock.Items.Count = 0 Then
                    Me.txtTipo_item_stock.Enabled = False
                Else
                    Me.txtTipo_item_stock.Enabled = True
                End If
            End Using

        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        '########################################
        '#SE VALIDAN TODOS LOS CAMPOS DEL FORMUL#
        '##########################################################################################
        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) = False Then
            oMessageBox.MostrarError("Código inexistente.", "MOVIMIENTOS > STOCK > Iniciar control de stock de Item de venta.", "", Nothing)
            Me.txtCodigo.Focus()
            Return
        End If

        'validar sopre que stock físico sea numérico
        Dim v_Stock_Fisico As Decimal
        ' Parsing follows the current culture; the parsed value is the counted quantity that
        ' starts the roll-forward below.
        If Decimal.TryParse(Me.txtStock_fisico.Text, v_Stock_Fisico) = False Then
            oMessageBox.MostrarError("Cantidad inválida.", "MOVIMIENTOS > STOCK > Iniciar control de stock de Item de venta.", "", Nothing)
            Me.txtStock_fisico.Focus()
            Return
        End If

        'validar que la fecha sea válida
        Dim v_Fecha As Date
        ' Once this check passes, the later DateTime.Parse calls on the same text cannot fail,
        ' because none of them reads anything else.
        If Date.TryParse(Me.txtFecha_recuento.Text, v_Fecha) = False Then
            oMessageBox.MostrarError("Fecha inválida.", "MOVIMIENTOS > STOCK > Iniciar control de stock de Item de venta.", "", Nothing)
            Me.txtFecha_recuento.Focus()
            Return
        End If

        'validar sopre que no deje vacío el número de almacén
        Dim vNumero_almacen As Short
        ' Int16 limits the warehouse number to -32768..32767; larger input fails here and gets the
        ' same invalid-number message.
        If Int16.TryParse(Me.txtNumero_almacen.Text, vNumero_almacen) = False Then
            oMessageBox.MostrarError("Número de almacén inválido.", "MOVIMIENTOS > STOCK > Iniciar control de stock de Item de venta.", "", Nothing)
            Me.txtNumero_almacen.Focus()
            Return
        End If

        'VALIDAR QUE EXISTA EL NÚMERO DE ALMACÉN
        If oTABLA_ALMACENES.EXISTE(vNumero_almacen) = False Then
            oMessageBox.MostrarError("Número almácen inexistente.", "MOVIMIENTOS > STOCK > Iniciar control de stock de Item de venta.", "", Nothing)
            Me.txtNumero_almacen.Focus()
            Return
        End If

        'se vallida que se haya elegido el Tipo de item
        If Me.txtTipo_item_stock.Items.Count > 0 AndAlso Me.txtTipo_item_stock.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Debe seleccionar el tipo de Item.", "MOVIMIENTOS > STOCK > Iniciar control de stock de Item de venta.", "", Nothing)
            Me.txtTipo_item_stock.Focus()
            Return
        End If

        'SI EL ÍTEM DE VENTA NO TIENE SU CONTRL DE STOCK HABILITADO, LO HABILITA AUTOMÁTICAMENTE PRESIONANDO SI
        If oTABLA_ITEMS_VENTA_ALMACENES.EXISTE(txtCodigo.Text, vNumero_almacen) = False Then
            ' Button2 is the default, so pressing Enter gives the No path and returns without
            ' changes.
            Dim oRespuesta As System.Windows.Forms.DialogResult = oMessageBox.MostrarPregunta("El control de stock no está habilitado en el almacén." & vbCrLf & vbCrLf &
                                                                                              "Desea habilitar el control de stock del Item en el almacén ?", "MOVIMIENTOS > ASIENTOS DE STOCK > Ajustes de stock.", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question)
            If oRespuesta = Windows.Forms.DialogResult.No Then
                Me.txtNumero_almacen.Focus()
                Return
            Else
                ' This insert commits in its own transaction before anything else runs, so stock
                ' control stays enabled even if the user later cancels the confirmation.
                Using oConexion As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Int32.MinValue))
                    oConexion.Open()
                    Dim oTransaccion As SqlTransaction = oConexion.BeginTransaction
                    ' The new record starts with both quantities at 0, the count date as its start
                    ' date and the current moment as its creation time.
                    oTABLA_ITEMS_VENTA_ALMACENES.INSERT(oTransaccion,
                                                        txtCodigo.Text,
                                                        vNumero_almacen,
                                                        0,
                                                        0,
                                                        DateTime.Parse(Me.txtFecha_recuento.Text),
                                                        Date.Now)
                    ' If INSERT throws, Commit is not reached; disposing the open connection at
                    ' End Using rolls back the pending transaction.
                    oTransaccion.Commit()
                End Using
            End If
        End If

        'CALCULAR TODAS LAS ALTAS DE STOCK
        'obtener Stock histórico hasta la fecha de recuento del stock físico
        'se obtiene la cantidad de items facturados desde la fecha de control de stock del item de venta
        Dim v_tabla_facturas_bajas As New DataTable
        ' The NOT EXISTS clause skips invoices already posted to ASIENTOS_STOCK as sale-invoice
        ' movements, so only unposted documents are counted. ISNULL makes SUM return 0 instead of
        ' NULL when no rows match.
        Dim v_sql_ventas_facturas As String = "SELECT ISNULL(SUM(CANTIDAD), 0)
          FROM VENTAS_FACTURAS_ITEMS 
          INNER JOIN VENTAS_FACTURAS ON
          VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND
          VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND
          VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO
          WHERE 
          VENTAS_FACTURAS.ANULADO = 0 AND 
          VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND
          VENTAS_FACTURAS_ITEMS.CODIGO = @CODIGO AND 
          VENTAS_FACTURAS_ITEMS.TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK AND 
          VENTAS_FACTURAS.NUMERO_ALMACEN = @NUMERO_ALMACEN AND 
          VENTAS_FACTURAS.F_ALTA > @F_ALTA AND
          NOT EXISTS 
            (
               SELECT * 
               FROM ASIENTOS_STOCK 
               WHERE 
               REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND 
               NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL AND
               REGISTRO_MOVIMIENTO = VENTAS_FACTURAS.REGISTRO AND
               TIPO_MOVIMIENTO = " & TiposMovimientoStockENUM.TIPO_VENTAS_FACTURAS & " 
            )
            "
        Using oAdaptador As New SqlDataAdapter(v_sql_ventas_facturas, CADENA_CONEXION_SQLSERVER(Int32.MinValue))
            'establecer parametros del adaptador
            oAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", txtTipo_item_stock.Text)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", vNumero_almacen)
            ' The comparison is strictly greater than, so a document dated exactly at the count
            ' moment is treated as already included in the physical count.
            oAdaptador.SelectCommand.Parameters.AddWithValue("@F_ALTA", DateTime.Parse(Me.txtFecha_recuento.Text))

            'ejecutar la consulta
            oAdaptador.Fill(v_tabla_facturas_bajas)
        End Using
        ' The aggregate always returns one row, so Rows(0) exists; the Object cell is converted
        ' implicitly to Decimal.
        Dim v_Baja_ventas_facturas As Decimal = v_tabla_facturas_bajas.Rows(0).Item(0)

        'se obtiene la cantidad de items bajados en remitos de venta desde la fecha de inicio de control de stock
        Dim v_Tabla_Bajas_Ventas_Remito As New DataTable
        ' The same shape as the invoice query, applied to sale delivery notes leaving this
        ' warehouse and not yet posted as VENTAS_REMITO movements.
        Dim v_SQL_Bajas_Ventas_Remito As String = "SELECT ISNULL(SUM(CANTIDAD), 0)
          FROM VENTAS_REMITOS_ITEMS 
          INNER JOIN VENTAS_REMITOS ON
          VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT AND
          VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_REMITOS_ITEMS.NUMERO_LOCAL AND
          VENTAS_REMITOS.REGISTRO = VENTAS_REMITOS_ITEMS.REGISTRO
          WHERE 
          VENTAS_REMITOS.ANULADO = 0 AND
          VENTAS_REMITOS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND
          VENTAS_REMITOS_ITEMS.CODIGO = @CODIGO AND 
          VENTAS_REMITOS_ITEMS.TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK AND 
          VENTAS_REMITOS.NUMERO_ALMACEN = @NUMERO_ALMACEN AND 
          VENTAS_REMITOS.F_ALTA > @F_ALTA AND
          NOT EXISTS 
            (
               SELECT * 
               FROM ASIENTOS_STOCK 
               WHERE 
               REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND 
               NUMERO_LOCAL = VENTAS_REMITOS.NUMERO_LOCAL AND
               REGISTRO_MOVIMIENTO = VENTAS_REMITOS.REGISTRO AND
               TIPO_MOVIMIENTO = " & TiposMovimientoStockENUM.VENTAS_REMITO & " 
            )
         "
        Using oAdaptador As New SqlDataAdapter(v_SQL_Bajas_Ventas_Remito, CADENA_CONEXION_SQLSERVER(Int32.MinValue))
            'establecer parametros del adaptador
            oAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", txtTipo_item_stock.Text)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", vNumero_almacen)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@F_ALTA", DateTime.Parse(Me.txtFecha_recuento.Text))

            'ejecutar la consulta
            oAdaptador.Fill(v_Tabla_Bajas_Ventas_Remito)
        End Using
        Dim v_Baja_ventas_remito As Decimal = v_Tabla_Bajas_Ventas_Remito.Rows(0).Item(0)

        'se obtiene la cantidad de items en remitos de venta destinados al almacén desde la fecha de inicio de control de stock
        Dim v_Tabla_Bajas_Ventas_Remitos_Internos As New DataTable
        ' Here the warehouse is matched as the recipient (NUMERO_CLIENTE with the warehouse
        ' recipient type) rather than as the source warehouse, so these notes add to stock instead
        ' of removing it.
        Dim v_SQL_Bajas_Ventas_Remitos_Internos As String = "SELECT ISNULL(SUM(CANTIDAD), 0)
          FROM VENTAS_REMITOS_ITEMS 
          INNER JOIN VENTAS_REMITOS ON
          VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT AND
          VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_REMITOS_ITEMS.NUMERO_LOCAL AND
          VENTAS_REMITOS.REGISTRO = VENTAS_REMITOS_ITEMS.REGISTRO
          WHERE 
          VENTAS_REMITOS.ANULADO = 0 AND
          VENTAS_REMITOS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND
          VENTAS_REMITOS_ITEMS.CODIGO = @CODIGO AND 
          VENTAS_REMITOS_ITEMS.TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK AND 
          VENTAS_REMITOS.NUMERO_CLIENTE = @NUMERO_CLIENTE AND 
          VENTAS_REMITOS.TIPO_DESTINATARIO = @TIPO_DESTINATARIO AND 
          VENTAS_REMITOS.F_ALTA > @F_ALTA AND 
          NOT EXISTS 
            (
               SELECT * 
               FROM ASIENTOS_STOCK 
               WHERE 
               REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND 
               NUMERO_LOCAL = VENTAS_REMITOS.NUMERO_LOCAL AND
               REGISTRO_MOVIMIENTO = VENTAS_REMITOS.REGISTRO AND
               TIPO_MOVIMIENTO = " & TiposMovimientoStockENUM.VENTAS_REMITO & " 
            )
         "
        Using oAdaptador As New SqlDataAdapter(v_SQL_Bajas_Ventas_Remitos_Internos, CADENA_CONEXION_SQLSERVER(Int32.MinValue))
            'establecer parametros del adaptador
            oAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", txtTipo_item_stock.Text)
            ' The recipient type separates delivery notes addressed to a warehouse from those
            ' addressed to customers, whose NUMERO_CLIENTE may hold the same number.
            oAdaptador.SelectCommand.Parameters.AddWithValue("@TIPO_DESTINATARIO", TiposDestinatarioRemitosVentaENUM.REMITOS_VENTAS_PARA_ALMACEN)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", vNumero_almacen)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@F_ALTA", DateTime.Parse(Me.txtFecha_recuento.Text))

            'ejecutar la consulta
            oAdaptador.Fill(v_Tabla_Bajas_Ventas_Remitos_Internos)
        End Using
        Dim v_Baja_ventas_remitos_internos As Decimal = v_Tabla_Bajas_Ventas_Remitos_Internos.Rows(0).Item(0)


        'se obtiene la cantidad de items facturados en compras, desde la fecha de control de stock del item de venta
        Dim v_tabla_compras_facturas As New DataTable
        ' Purchase quantities are multiplied by COEFICIENTE_UNIDAD_MEDIDA to convert them to the
        ' unit used for stock. For example, 3 boxes with a coefficient of 12 add 36.
        Dim v_sql_compras_facturas As String = "SELECT ISNULL(SUM(CANTIDAD * COEFICIENTE_UNIDAD_MEDIDA), 0)
          FROM COMPRAS_FACTURAS_ITEMS 
          INNER JOIN COMPRAS_FACTURAS ON
          COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND
          COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO
          WHERE 
          COMPRAS_FACTURAS.ANULADO = 0 AND
          COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND
          COMPRAS_FACTURAS_ITEMS.CODIGO = @CODIGO AND 
          COMPRAS_FACTURAS_ITEMS.TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK AND 
          COMPRAS_FACTURAS.NUMERO_ALMACEN = @NUMERO_ALMACEN AND 
          COMPRAS_FACTURAS.F_ALTA > @F_ALTA AND
          NOT EXISTS 
            (
               SELECT * 
               FROM ASIENTOS_STOCK 
               WHERE 
               REGISTRO_CUIT = COMPRAS_FACTURAS.REGISTRO_CUIT AND 
               REGISTRO_MOVIMIENTO = COMPRAS_FACTURAS.REGISTRO AND
               TIPO_MOVIMIENTO = " & TiposMovimientoStockENUM.TIPO_COMPRAS_FACTURAS & " 
            )
         "
        Using oAdaptador As New SqlDataAdapter(v_sql_compras_facturas, CADENA_CONEXION_SQLSERVER(Int32.MinValue))
            'establecer parametros del adaptador
            oAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", txtTipo_item_stock.Text)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", vNumero_almacen)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@F_ALTA", DateTime.Parse(Me.txtFecha_recuento.Text))

            'ejecutar la consulta
            oAdaptador.Fill(v_tabla_compras_facturas)
        End Using
        Dim v_Altas_compras_facturas As Decimal = v_tabla_compras_facturas.Rows(0).Item(0)

        'se obtiene la cantidad de items recepcionados en recepciones de compra, desde la fecha de control de stock del item de venta
        Dim v_tabla_compras_recepcion As New DataTable
        ' Receptions count only CANTIDAD_ACEPTADO, converted by the same coefficient; the
        ' annulment filter sits in the join condition, which for an inner join excludes the same
        ' rows as a WHERE filter.
        Dim v_sql_compras_recepcion As String = "SELECT ISNULL(SUM(CANTIDAD_ACEPTADO * COEFICIENTE_UNIDAD_MEDIDA), 0)
          FROM COMPRAS_RECEPCION_ITEMS 
          INNER JOIN COMPRAS_RECEPCION ON
          COMPRAS_RECEPCION.ANULADO = 0 AND
          COMPRAS_RECEPCION.REGISTRO_CUIT = COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT AND
          COMPRAS_RECEPCION.REGISTRO = COMPRAS_RECEPCION_ITEMS.REGISTRO
          WHERE 
          COMPRAS_RECEPCION_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND
          COMPRAS_RECEPCION_ITEMS.CODIGO = @CODIGO AND 
          COMPRAS_RECEPCION_ITEMS.TIPO_ITEM_STOCK = @TIPO_ITEM_STOCK AND 
          COMPRAS_RECEPCION.NUMERO_ALMACEN = @NUMERO_ALMACEN AND 
          COMPRAS_RECEPCION.F_ALTA > @F_ALTA AND 
          NOT EXISTS 
            (
               SELECT * 
               FROM ASIENTOS_STOCK 
               WHERE 
               REGISTRO_CUIT = COMPRAS_RECEPCION.REGISTRO_CUIT AND 
               REGISTRO_MOVIMIENTO = COMPRAS_RECEPCION.REGISTRO AND
               TIPO_MOVIMIENTO = " & TiposMovimientoStockENUM.TIPO_COMPRAS_RECEPCION & " 
            )
         "
        Using oAdaptador As New SqlDataAdapter(v_sql_compras_recepcion, CADENA_CONEXION_SQLSERVER(Int32.MinValue))
            'establecer parametros del adaptador
            oAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@TIPO_ITEM_STOCK", txtTipo_item_stock.Text)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", vNumero_almacen)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@F_ALTA", DateTime.Parse(Me.txtFecha_recuento.Text))

            'ejecutar la consulta
            oAdaptador.Fill(v_tabla_compras_recepcion)
        End Using
        Dim v_Altas_compras_recepcion As Decimal = v_tabla_compras_recepcion.Rows(0).Item(0)

        'se obtiene el peso neto de los tiques de báscula, desde la fecha de control de stock del item de venta
        Dim v_tabla_tiques_bascula As New DataTable
        ' Scale tickets are summed by PESO_NETO2 and filtered only by company, raw-material code
        ' (the item code), date, annulment and posting; the SQL has no warehouse or stock-type
        ' condition.
        Dim v_sql_tiques_bascula As String = "SELECT ISNULL(SUM(PESO_NETO2), 0)
          FROM TIQUES_BASCULA
          WHERE 
          TIQUES_BASCULA.ANULADO = 0 AND
          TIQUES_BASCULA.REGISTRO_CUIT = @REGISTRO_CUIT AND
          TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA AND 
          TIQUES_BASCULA.F_ALTA > @F_ALTA AND
          NOT EXISTS 
            (
               SELECT * 
               FROM ASIENTOS_STOCK 
               WHERE 
               REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT AND 
               REGISTRO_MOVIMIENTO = TIQUES_BASCULA.REGISTRO AND
               TIPO_MOVIMIENTO = " & TiposMovimientoStockENUM.TICKET_BASCULA & " 
            )
         "
        Using oAdaptador As New SqlDataAdapter(v_sql_tiques_bascula, CADENA_CONEXION_SQLSERVER(Int32.MinValue))
            'establecer parametros del adaptador
            oAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", txtCodigo.Text)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@NUMERO_ALMACEN", vNumero_almacen)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@F_ALTA", DateTime.Parse(Me.txtFecha_recuento.Text))

            'ejecutar la consulta
            oAdaptador.Fill(v_tabla_tiques_bascula)
        End Using
        Dim v_Tiques_bascula As Decimal = v_tabla_tiques_bascula.Rows(0).Item(0)

        'se obtiene la cantidad de items facturados en destinados y almacén en Tiques de báscula internos
        Dim v_Tabla_Tiques_Bascula_Internos_Destino As New DataTable
        ' Internal scale tickets whose destination is this warehouse add their net weight to
        ' stock.
        Dim v_SQL_Tiques_Bascula_Internos_Destino As String = "SELECT ISNULL(SUM(PESO_NETO), 0)
          FROM TIQUES_BASCULA_INTERNOS
          WHERE 
          TIQUES_BASCULA_INTERNOS.ANULADO = 0 AND
          TIQUES_BASCULA_INTERNOS.REGISTRO_CUIT = @REGISTRO_CUIT AND
          TIQUES_BASCULA_INTERNOS.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA AND 
          TIQUES_BASCULA_INTERNOS.TIPO_DESTINO = @TIPO_DESTINO AND 
          TIQUES_BASCULA_INTERNOS.NUMERO_DESTINO = @NUMERO_DESTINO AND 
          TIQUES_BASCULA_INTERNOS.F_ALTA > @F_ALTA AND 
          NOT EXISTS 
            (
               SELECT * 
               FROM ASIENTOS_STOCK 
               WHERE 
               REGISTRO_CUIT = TIQUES_BASCULA_INTERNOS.REGISTRO_CUIT AND 
               REGISTRO_MOVIMIENTO = TIQUES_BASCULA_INTERNOS.REGISTRO AND
               TIPO_MOVIMIENTO = " & TiposMovimientoStockENUM.TICKET_BASCULA_DESCARGA & " 
            )
         "
        Using oAdaptador As New SqlDataAdapter(v_SQL_Tiques_Bascula_Internos_Destino, CADENA_CONEXION_SQLSERVER(Int32.MinValue))
            'establecer parametros del adaptador
            oAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", txtCodigo.Text)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@TIPO_DESTINO", TiposDestinoTiqueBasculaENUM.ALMACEN)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@NUMERO_DESTINO", vNumero_almacen)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@F_ALTA", DateTime.Parse(Me.txtFecha_recuento.Text))

            'ejecutar la consulta
            oAdaptador.Fill(v_Tabla_Tiques_Bascula_Internos_Destino)
        End Using
        Dim v_Altas_Tiques_Bascula_Internos_Destino As Decimal = v_Tabla_Tiques_Bascula_Internos_Destino.Rows(0).Item(0)

        'se obtiene la cantidad de items con origen en el almacén en Tiques de báscula internos
        Dim v_Tabla_Tiques_Bascula_Internos_Origen As New DataTable
        ' The mirror of the previous query: internal tickets whose origin is this warehouse take
        ' their net weight out of stock.
        Dim v_SQL_Tiques_Bascula_Internos_Origen As String = "SELECT ISNULL(SUM(PESO_NETO), 0)
          FROM TIQUES_BASCULA_INTERNOS
          WHERE 
          TIQUES_BASCULA_INTERNOS.ANULADO = 0 AND 
          TIQUES_BASCULA_INTERNOS.REGISTRO_CUIT = @REGISTRO_CUIT AND
          TIQUES_BASCULA_INTERNOS.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA AND 
          TIQUES_BASCULA_INTERNOS.TIPO_PROCEDENCIA = @TIPO_PROCEDENCIA AND 
          TIQUES_BASCULA_INTERNOS.NUMERO_PROCEDENCIA = @NUMERO_PROCEDENCIA AND 
          TIQUES_BASCULA_INTERNOS.F_ALTA > @F_ALTA AND 
          NOT EXISTS 
            (
               SELECT * 
               FROM ASIENTOS_STOCK 
               WHERE 
               REGISTRO_CUIT = TIQUES_BASCULA_INTERNOS.REGISTRO_CUIT AND 
               REGISTRO_MOVIMIENTO = TIQUES_BASCULA_INTERNOS.REGISTRO AND
               TIPO_MOVIMIENTO = " & TiposMovimientoStockENUM.TICKET_BASCULA_DESCARGA & " 
            )
         "
        Using oAdaptador As New SqlDataAdapter(v_SQL_Tiques_Bascula_Internos_Origen, CADENA_CONEXION_SQLSERVER(Int32.MinValue))
            'establecer parametros del adaptador
            oAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", txtCodigo.Text)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@TIPO_PROCEDENCIA", TiposProcedenciaTiqueBasculaENUM.ALMACEN)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@NUMERO_PROCEDENCIA", vNumero_almacen)
            oAdaptador.SelectCommand.Parameters.AddWithValue("@F_ALTA", DateTime.Parse(Me.txtFecha_recuento.Text))

            'ejecutar la consulta
            oAdaptador.Fill(v_Tabla_Tiques_Bascula_Internos_Origen)
        End Using
        Dim v_Altas_Tiques_Bascula_Internos_Origen As Decimal = v_Tabla_Tiques_Bascula_Internos_Origen.Rows(0).Item(0)

        '########################################################################
        '#FORMULARIO DE ASIENTO DE STOCK PARA MOSTRAR LOS DATOS DEL AJUSTE DE STOCK#
        '##########################################################################################
        Dim oDtSASIENTOS_STOCK As New DataSetASIENTOS_STOCK
        Dim oDrASIENTOS_STOCK_ITEM As DataSetASIENTOS_STOCK.ASIENTOS_STOCK_ITEMSRow

        ' The stock the system holds for this item, warehouse and type, queried with the count
        ' date; the adjustment is measured against it.
        Dim v_Stock_Registrado As Decimal = oASIENTOS_STOCK.SELECT_STOCK_HISTORICO(txtCodigo.Text, vNumero_almacen, txtTipo_item_stock.Text, DateTime.Parse(Me.txtFecha_recuento.Text))

        'obtener el Stock actual que existe físicamente
        Dim v_Stock_Fisico_Actual As Decimal = v_Stock_Fisico + v_Altas_compras_facturas + v_Altas_compras_recepcion + v_Baja_ventas_remitos_internos + v_Tiques_bascula + v_Altas_Tiques_Bascula_Internos_Destino - v_Baja_ventas_facturas - v_Baja_ventas_remito - v_Altas_Tiques_Bascula_Internos_Origen

        'obtener cuál es la cantidad que hay que ajustar
        Dim v_Ajuste_stock As Decimal = v_Stock_Fisico_Actual - v_Stock_Registrado

        'formulario de registro de ajuste de stock
        With frmMovimientos_stock_transacciones_ajuste_automatico_grabar
            .txtFecha_stock_fisico.Text = Me.txtFecha_recuento.Text
            .txtStock_fisico.Text = v_Stock_Fisico.ToString
            .txtStock_registrado.Text = v_Stock_Registrado.ToString
            ' These read the same table cells already converted into the local variables, so the
            ' displayed figures match the saved ones.
            .txtAltas_compras_facturas.Text = CDec(v_tabla_compras_facturas.Rows(0).Item(0)).ToString
            .txtAltas_compras_recepcion.Text = CDec(v_tabla_compras_recepcion.Rows(0).Item(0)).ToString
            ' The internal delivery notes go into an "altas" (inflow) box, matching their positive
            ' sign in the formula.
            .txtAltas_ventas_remitos.Text = CDec(v_Tabla_Bajas_Ventas_Remitos_Internos.Rows(0).Item(0)).ToString
            .txtAltas_tiques_bascula.Text = CDec(v_tabla_tiques_bascula.Rows(0).Item(0)).ToString
            .txtAltas_tiques_basucla_internos.Text = CDec(v_Tabla_Tiques_Bascula_Internos_Destino.Rows(0).Item(0)).ToString
            .txtBajas_venta_facturas.Text = CDec(v_tabla_facturas_bajas.Rows(0).Item(0)).ToString
            .txtBajas_ventas_remitos.Text = CDec(v_Tabla_Bajas_Ventas_Remito.Rows(0).Item(0)).ToString
            .txtBajas_tiques_bascula_internos.Text = CDec(v_Tabla_Tiques_Bascula_Internos_Origen.Rows(0).Item(0)).ToString
            .txtStock_fisico_actual.Text = v_Stock_Fisico_Actual.ToString
            .txtAjuste_stock.Text = v_Ajuste_stock.ToString

            'mostrar formulario para confirmación de ajuste de stock
            .ShowDialog()
            ' The confirmation form sets its own CANCELADO; only an explicit acceptance there
            ' leads to any write.
            If .CANCELADO = False Then
                'establecer datos para guardar el ajuste de stock
                oDrASIENTOS_STOCK_ITEM = oDtSASIENTOS_STOCK.ASIENTOS_STOCK_ITEMS.NewASIENTOS_STOCK_ITEMSRow
                oDrASIENTOS_STOCK_ITEM.RENGLON = 5
                oDrASIENTOS_STOCK_ITEM.CODIGO = txtCodigo.Text
                oDrASIENTOS_STOCK_ITEM.DESCRIPCION = txtDescripcion.Text
                oDrASIENTOS_STOCK_ITEM.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text, Nothing)
                oDrASIENTOS_STOCK_ITEM.NUMERO_LOTE = ""
                oDrASIENTOS_STOCK_ITEM.NUMERO_PROVEEDOR = Int32.MinValue
                oDrASIENTOS_STOCK_ITEM.NUMERO_ALMACEN = vNumero_almacen

                'establecer ingreso o egreso según salió o dio el ajuste de stock
                If v_Ajuste_stock > 0 Then
                    oDrASIENTOS_STOCK_ITEM.CANTIDAD_INGRESO = v_Ajuste_stock
                    oDrASIENTOS_STOCK_ITEM.CANTIDAD_EGRESO = 0
                Else
                    oDrASIENTOS_STOCK_ITEM.CANTIDAD_INGRESO = 0
                    ' Negating the negative adjustment stores the outflow as a positive quantity;
                    ' -5 becomes 5.
                    oDrASIENTOS_STOCK_ITEM.CANTIDAD_EGRESO = -1 * v_Ajuste_stock
                End If
                oDrASIENTOS_STOCK_ITEM.PRECIO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_PRECIO_COMPRA(txtCodigo.Text, Nothing)
                oDrASIENTOS_STOCK_ITEM.FECHA_PRECIO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(txtCodigo.Text, Nothing)
                ' The literal "AJST" in OBSERVACIONES marks the line as produced by this
                ' adjustment.
                oDrASIENTOS_STOCK_ITEM.OBSERVACIONES = "AJST"
                oDrASIENTOS_STOCK_ITEM.TIPO_ITEM_STOCK = txtTipo_item_stock.Text
                oDtSASIENTOS_STOCK.ASIENTOS_STOCK_ITEMS.AddASIENTOS_STOCK_ITEMSRow(oDrASIENTOS_STOCK_ITEM)

                oTABLA_ITEMS_VENTA_ALMACENES.EXISTE(txtCodigo.Text, vNumero_almacen)
                ' Both inserts share one transaction, so the stock transaction and its adjustment
                ' detail are committed together, or neither is when an insert throws.
                Using oConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER(Int32.MinValue))
                    'abrir línea conexión y assignación transacción
                    oConexion.Open()
                    Dim oTransaccion As SqlTransaction = oConexion.BeginTransaction

                    'insertar transacción de inventario físico
                    REGISTRO = oTRANSACCIONES_STOCK.INSERT(oTransaccion,
                                                      "AJUSTE STOCK",
                                                      Date.Today,
                                                      "", 'PROVEEDOR
                                                      Int32.MinValue, 'NUMERO
                                                      Int32.MinValue, 'CLIENTE
                                                      Int32.MinValue, 'DESTINO
                                                      Int32.MinValue,
                                                      99, 'MOTIVO
                                                      "", 'AUTORIZADO
                                                      mDB.USUARIO,
                                                      "AJUSTE DE STOCK " & txtCodigo.Text & " - " & txtDescripcion.Text,
                                                      oDtSASIENTOS_STOCK)

                    'insertar registro de ajuste de stock
                    oTRANSACCIONES_STOCK_AJUSTES.INSERT(oTransaccion,
                                                        REGISTRO,
                                                        Date.Parse(Me.txtFecha_recuento.Text),
                                                        v_Stock_Fisico,
                                                        v_Stock_Registrado,
                                                        v_Altas_compras_facturas,
                                                        v_Altas_compras_recepcion,
                                                        v_Baja_ventas_remitos_internos,
                                                        v_Tiques_bascula,
                                                        v_Altas_Tiques_Bascula_Internos_Destino,
                                                        v_Baja_ventas_facturas,
                                                        v_Baja_ventas_remito,
                                                        v_Altas_Tiques_Bascula_Internos_Origen)

                    'guardar cambios en BD
                    oTransaccion.Commit()
                End Using
            Else
                ' Reset so that a cancelled confirmation does not leave a key from an earlier
                ' adjustment and hide this form below.
                Me.REGISTRO = 0
            End If
            ' Disposing the default instance means the next use creates a fresh confirmation form,
            ' with no values left over from this run.
            .Dispose()
        End With

        'volver a la pantalla de asientos de stock sii se pudo guardar el registro despues de la confirmación del ajuste
        If Me.REGISTRO <> 0 Then
            Me.CANCELADO = False
            Me.Hide()
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        'deshacer cambio
        Me.CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub cmdBuscarAlmacen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarAlmacen.Click
        'buscar número de almacén
        oBuscar_numero_almacen.Buscar(Short.MinValue)

        'validar que se haya efecutado la busqueda del número de almacén
        If oBuscar_numero_almacen.NUMERO <> 0 Then
            'asignar número de almacén al textbox para almacén
            Me.txtNumero_almacen.Text = oBuscar_numero_almacen.NUMERO.ToString

            'buscar almacén
            Me.txtDescripcion_almacen.Text = oTABLA_ALMACENES.SELECT_DESCRIPCION(Short.Parse(txtNumero_almacen.Text))

            'pasar el foco al textbox de descripcion de almacén
            Me.txtNumero_almacen.Focus()
            ' TAB moves focus past the warehouse number, in the same way as the item search does.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtNumero_almacen_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_almacen.LostFocus
        'determinar si hay codigo de almacen válido para mostrar la descripon
        Dim vNumero_almacen As Short
        ' Text that does not parse as a Short just clears the description, so the error only
        ' appears on accept.
        If Int16.TryParse(Me.txtNumero_almacen.Text, vNumero_almacen) = False Then
            Me.txtDescripcion_almacen.Text = ""
        Else
            Me.txtDescripcion_almacen.Text = oTABLA_ALMACENES.SELECT_DESCRIPCION(Short.Parse(txtNumero_almacen.Text))
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Each KeyPress handler below limits the characters a field accepts by passing a
        ' KeyPressedENUM mode to KeyPressed.
        KeyPressed(e, KeyPressedENUM.SoloTexto)
    End Sub

    Private Sub txtFecha_stock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_recuento.KeyPress
        ' The count date only takes digits; its separators come from the text in the field itself,
        ' as the empty-pattern check in txtFecha_recuento_LostFocus shows.
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    Private Sub txtStock_fisico_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStock_fisico.KeyPress
        KeyPressed(e, KeyPressedENUM.Decimales)
    End Sub

    Private Sub txtNumero_almacen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_almacen.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    Private Sub txtObservaciones_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.SoloTexto)
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        ' Selecting all the text lets a new code replace the old one without deleting it first.
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtFecha_recuento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_recuento.LostFocus
        ' When the field still holds only its blank separators, it is filled with the current date
        ' and time, so the count defaults to now and passes the Date.TryParse check on accept.
        If txtFecha_recuento.Text = "  /  /       :" Then
            txtFecha_recuento.Text = Format(Date.Now, "dd/MM/yyyy HH:mm")
        End If
    End Sub
End Class
