' Sets up the manual sales invoice form on load and gives its input controls keystroke filtering
' and select-on-focus behaviour. The Load handler compiles the dynamic tax code, zeroes the totals
' and disables the service date fields. When PARAMETRO_REGISTRO is set, it reads an existing
' invoice from VENTAS_FACTURAS, its items, associated vouchers and taxes, and, if a cash-sale
' treasury entry exists, that entry's payments, cheques and withholdings, into the form's datasets
' and fields. The header must be read first, because the sign taken from its voucher type is
' reused to flip the item and tax amounts. The remaining handlers pass keystrokes to the shared
' KeyPressed filter or select a field's text when it gains focus.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports ZenlaNix
Imports ZenlaNix.oConfiguracionLocal
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA

Partial Public Class frmMovimientos_ventas_facturas_manual_B
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads. It ends by calling TOTALIZA and leaves renglon holding the
    ''' next free item line number for later item entry.
    ''' </summary>
    Private Sub frmIVAMomimientosVentasFacturas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dataReader As SqlClient.SqlDataReader

        ' One connection is shared by the header reader and most of the adapters below, and it is
        ' disposed in the Finally block. The associated-voucher and IIBB adapters receive the
        ' connection string instead, so they open and close their own connection.
        Dim oSqlConnection As New SqlConnection(CADENA_CONEXION_SQLSERVER)
        Dim cadena As String

        'Compilando código dinámico percepciones
        'Compilando código dinámico de percepciones
        Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciaCompilador()
        ' The tax code is generated and compiled before IniciarColeccionImpuestos is called. A
        ' failed compile only shows the compiler errors and the load carries on, so the rest of
        ' the form still opens.
        Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.GenerarCodigoDinamico()
        If Not Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.CompilarCodigoDinamico() Then
            oMessageBox.MostrarError(Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.sbErroresCompilacion.ToString, "Compilando código dinámico de tabla de impuestos en evento New de formulario para emisión Comprobantes A", "Corregir la tabla de impuestos en Percepciones e impuestos en Parámetros.", Nothing)
        End If

        Fenix_Codigo_Impuestos_Dinamico_GT.oImpuestos.IniciarColeccionImpuestos()

        ' Every total starts at zero, shown as "0.00". The pattern adds group separators from the
        ' current culture, so 1234.5 would show as "1,234.50".
        txtImporte_subtotal.Text = Format(0, "###,###,##0.00")
        txtImporte_descuento.Text = Format(0, "###,###,##0.00")
        txtImporte_percepcion_iva_no_categorizado.Text = Format(0, "###,###,##0.00")
        txtImporte_otros_impuestos.Text = Format(0, "###,###,##0.00")
        txtImporte_total.Text = Format(0, "###,###,##0.00")
        ' Tooltips are active only when the local configuration value TOOLTIP equals 1; any other
        ' value turns them off.
        ToolTip1.Active = oConfiguracionLocal.TOOLTIP = 1

        '26/8/2019
        txtFecha_desde.Enabled = False
        ' The service period and payment due date start disabled. txtConcepto_SelectedIndexChanged
        ' enables them later when the concept is anything other than Bienes.
        txtFecha_hasta.Enabled = False
        txtFecha_vencimiento_pago.Enabled = False

        '10/6/2021 Se selecciona si es negativo comprobante, si es porque es una nota de crédito
        Dim signo As Integer

        ' Loads an existing invoice for editing; the Else branch prepares a blank one. Every query
        ' below filters on the same three keys: REGISTRO_CUIT, the local number and the record
        ' number.
        If PARAMETRO_REGISTRO Then

            Try

                ' The connection is opened explicitly because the header is read with a SqlCommand
                ' reader, which needs an open connection.
                oSqlConnection.Open()

                '15-4-2020
                'Traer la cabecera
                cadena = "SELECT * FROM VENTAS_FACTURAS " & _
                "WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                      "NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND " & _
                      "REGISTRO = " & PARAMETRO_REGISTRO

                ' HAGO EL SELECT
                Using selectCommand = New SqlCommand(cadena, oSqlConnection)

                    dataReader = selectCommand.ExecuteReader

                    ' Precondition: the header row must exist, since every field below is read
                    ' without checking the result of Read.
                    dataReader.Read()

                    ' 10/6/2021 Asigna si el tipo de comprobante es una nota de crédito que muestra como negativo el total 
                    signo = oTIPOS_COMPROBANTE.SELECT_SIGNO(CInt(dataReader.Item("tipo_comprobante")))

                    ' The delivery-control type is kept in a form-level field so other code in the
                    ' form can use it after load.
                    TIPO_CONTROL_ENTREGA = dataReader.Item("tipo_control_entrega")

                    txtTipo_comprobante.SelectedValue = CShort(dataReader.Item("tipo_comprobante"))
                    txtTipo_regimen.SelectedValue = dataReader.Item("tipo_regimen_facturacion")

                    ' Dates show as day/month/year. NUMERO1 is zero-padded to 5 digits and NUMERO2
                    ' to 8, so 12 and 345 become "00012" and "00000345".
                    txtFecha.Text = Format(dataReader.Item("FECHA"), "dd/MM/yyyy")
                    txtNumero1.Text = Format(dataReader.Item("NUMERO1"), "00000")
                    txtNumero2.Text = Format(dataReader.Item("NUMERO2"), "00000000")

                    ' A null client number marks a walk-in customer: the client box is emptied and
                    ' the eventual-client option is selected. Otherwise the registered-client
                    ' option is selected.
                    If dataReader.Item("NUMERO_CLIENTE") IsNot DBNull.Value Then
                        txtNumero_cliente.Text = dataReader.Item("NUMERO_CLIENTE").ToString
                        opCliente_registrado.Checked = True
                    Else
                        txtNumero_cliente.Text = ""
                        opClienteEventual.Checked = True
                    End If

                    txtTipo_documento.SelectedValue = dataReader.Item("TIPO_DOCUMENTO")
                    txtNumero_documento.Text = dataReader.Item("numero_documento").ToString
                    txtNombre.Text = dataReader.Item("NOMBRE").ToString

                    txtTipo_condicion_iva.SelectedValue = dataReader.Item("condicion_iva")

                    txtCalle.Text = dataReader.Item("calle").ToString
                    txtNumero_casa.Text = dataReader.Item("numero_casa").ToString
                    txtPiso.Text = dataReader.Item("piso").ToString
                    txtDpto.Text = dataReader.Item("dpto").ToString
                    txtLocalidad.Text = dataReader.Item("localidad").ToString
                    txtCP.Text = dataReader.Item("cp").ToString

                    txtCodigo_provincia.SelectedValue = dataReader.Item("codigo_provincia")
                    txtTipo_condicion_venta.SelectedValue = dataReader.Item("condicion_venta")
                    txtConcepto.SelectedValue = dataReader.Item("tipo_concepto_fe")
                    ' Each optional date is copied only when it is not null, so a null leaves the
                    ' field's previous text in place.
                    If Not IsDBNull(dataReader.Item("fecha_desde")) Then
                        txtFecha_desde.Text = Format(dataReader.Item("fecha_desde"), "dd/MM/yyyy")
                    End If
                    If Not IsDBNull(dataReader.Item("fecha_hasta")) Then
                        txtFecha_hasta.Text = Format(dataReader.Item("fecha_hasta"), "dd/MM/yyyy")
                    End If
                    If Not IsDBNull(dataReader.Item("fecha_vence")) Then
                        txtFecha_vencimiento_pago.Text = Format(dataReader.Item("fecha_vence"), "dd/MM/yyyy")
                    End If

                    txtDescripcion.Text = dataReader.Item("descripcion").ToString

                    ' The discount is multiplied by signo before display. If signo is -1, a stored
                    ' -150.00 shows as "150.00".
                    txtImporte_descuento.Text = Format(signo * CDec(dataReader.Item("importe_descuento")), "###,###,##0.00")

                    ' Nullable keys are turned into sentinels, and code that reads these fields
                    ' must test for the matching one. Warehouse, establishment and cash register
                    ' use Short.MinValue, the cash-close number and linked invoice register use
                    ' Integer.MinValue, and the business unit and linked local use Nothing, the
                    ' type's default value.
                    If dataReader.Item("NUMERO_ALMACEN") IsNot DBNull.Value Then
                        NUMERO_ALMACEN = dataReader.Item("NUMERO_ALMACEN")
                    Else
                        NUMERO_ALMACEN = Short.MinValue
                    End If
                    If dataReader.Item("NUMERO_UNIDAD_NEGOCIO") IsNot DBNull.Value Then
                        NUMERO_UNIDAD_NEGOCIO = dataReader.Item("NUMERO_UNIDAD_NEGOCIO")
                    Else
                        NUMERO_UNIDAD_NEGOCIO = Nothing
                    End If
                    If dataReader.Item("NUMERO_ESTABLECIMIENTO") IsNot DBNull.Value Then
                        NUMERO_ESTABLECIMIENTO = dataReader.Item("NUMERO_ESTABLECIMIENTO")
                    Else
                        NUMERO_ESTABLECIMIENTO = Short.MinValue
                    End If
                    If dataReader.Item("NUMERO_CAJA") IsNot DBNull.Value Then
                        NUMERO_CAJA = dataReader.Item("NUMERO_CAJA")
                    Else
                        NUMERO_CAJA = Short.MinValue
                    End If
                    If dataReader.Item("NUMERO_CIERRE_CAJA") IsNot DBNull.Value Then
                        NUMERO_CIERRE_CAJA = dataReader.Item("NUMERO_CIERRE_CAJA")
                    Else
                        NUMERO_CIERRE_CAJA = Integer.MinValue
                    End If
                    If dataReader.Item("NUMERO_LOCAL_FACTURA") IsNot DBNull.Value Then
                        NUMERO_LOCAL_FACTURA_NC = dataReader.Item("NUMERO_LOCAL_FACTURA")
                    Else
                        NUMERO_LOCAL_FACTURA_NC = Nothing
                    End If

                    If dataReader.Item("REGISTRO_FACTURA") IsNot DBNull.Value Then
                        REGISTRO_FACTURA_NC = dataReader.Item("REGISTRO_FACTURA")
                    Else
                        REGISTRO_FACTURA_NC = Integer.MinValue
                    End If


                    txtNumero_vendedor.SelectedValue = dataReader.Item("NUMERO_VENDEDOR")
                    txtTipo_moneda.Text = dataReader.Item("TIPO_MONEDA").ToString
                    ' The currency symbol is looked up from the currency type rather than stored
                    ' on the invoice. The exchange rate is shown with four decimals, so 1 becomes
                    ' "1.0000".
                    txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(dataReader.Item("TIPO_MONEDA"))
                    txtCotizacion_moneda.Text = Format(dataReader.Item("COTIZACION_MONEDA"), "0.0000")

                    ' The other-credits amount and the fiscal rounding are kept in form fields
                    ' rather than controls, with no sign applied.
                    IMPORTE_OTROS_CREDITOS = CDec(dataReader.Item("IMPORTE_OTROS_CREDITOS"))
                    'Agregado 20/5/2024
                    REDONDEO_FISCAL = dataReader.Item("REDONDEO_FISCAL")

                    ' The reader is closed before the shared connection runs the item adapter.
                    ' Without this, the adapter would fail because a SqlConnection normally allows
                    ' only one open reader at a time.
                    dataReader.Close()

                End Using

                'Traer los items

                Using dataAdapter As SqlClient.SqlDataAdapter = _
                    New SqlClient.SqlDataAdapter( _
                    "SELECT * FROM VENTAS_FACTURAS_ITEMS " & _
                    "WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                          "NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND " & _
                          "REGISTRO = " & PARAMETRO_REGISTRO, oSqlConnection)

                    ' LLENO EL DATATABLE
                    dataAdapter.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS)

                    'Dentro del dataset lo regreso a precio positivo para reemplazar el original en el sistema de 
                    'facturación que carg[o en negativo.
                    For Each row As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow In dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows
                        ' Each quantity and amount column of every item is multiplied by signo;
                        ' the unit prices PRECIO and PRECIO_NETO keep their stored sign. With
                        ' signo -1, a stored CANTIDAD of -2 becomes 2.
                        row.CANTIDAD = row.CANTIDAD * signo
                        row.IMPORTE_BONIFICACION = row.IMPORTE_BONIFICACION * signo
                        row.IMPORTE_GRAVADO = row.IMPORTE_GRAVADO * signo
                        row.IMPORTE_EXENTO = row.IMPORTE_EXENTO * signo
                        row.IMPORTE_NO_GRAVADO = row.IMPORTE_NO_GRAVADO * signo
                        row.IMPORTE_IVA = row.IMPORTE_IVA * signo
                        row.IMPORTE_IMPUESTOS_INTERNOS = row.IMPORTE_IMPUESTOS_INTERNOS * signo
                        row.IMPORTE_TOTAL = row.IMPORTE_TOTAL * signo
                        row.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO = row.IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO * signo
                        row.CANTIDAD_REMITIDO = row.CANTIDAD_REMITIDO * signo
                    Next

                    ' Copies each sign-adjusted invoice item into dtITEMS, the table the form
                    ' edits, field by field.
                    For renglon = 0 To dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows.Count - 1
                        Dim vENTAS_FACTURAS_ITEMSRow As DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMSRow = dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Rows(renglon)

                        '27/6/2022
                        Dim registroNewITEMS As DataSetMovimientos_ventas_facturas_manual_B.ITEMSRow = dtITEMS.NewITEMSRow

                        Dim remitido As Decimal
                        ' This runs one query per item line. It fetches the quantity already
                        ' recorded in VENTAS_FACTURAS_REMITOS for that local, register and line.
                        remitido = oVENTAS_FACTURAS_REMITOS.SELECT_SUM_CANTIDAD(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, vENTAS_FACTURAS_ITEMSRow.RENGLON)

                        With registroNewITEMS
                            .RENGLON = vENTAS_FACTURAS_ITEMSRow.RENGLON
                            .CODIGO = vENTAS_FACTURAS_ITEMSRow.CODIGO
                            .DESCRIPCION = vENTAS_FACTURAS_ITEMSRow.DESCRIPCION
                            .TIPO_UNIDAD_MEDIDA = vENTAS_FACTURAS_ITEMSRow.TIPO_UNIDAD_MEDIDA
                            .UNIDAD_MEDIDA = vENTAS_FACTURAS_ITEMSRow.UNIDAD_MEDIDA
                            .CANTIDAD = vENTAS_FACTURAS_ITEMSRow.CANTIDAD
                            .PRECIO = vENTAS_FACTURAS_ITEMSRow.PRECIO
                            .PRECIO_NETO = vENTAS_FACTURAS_ITEMSRow.PRECIO_NETO 'fecha 29/9/2020
                            .PORCENTAJE_BONIFICACION = vENTAS_FACTURAS_ITEMSRow.PORCENTAJE_BONIFICACION
                            .IMPORTE_BONIFICACION = vENTAS_FACTURAS_ITEMSRow.IMPORTE_BONIFICACION
                            .TIPO_PORCENTAJE_IVA = vENTAS_FACTURAS_ITEMSRow.TIPO_PORCENTAJE_IVA
                            .PORCENTAJE_IVA = vENTAS_FACTURAS_ITEMSRow.PORCENTAJE_IVA
                            .PORCENTAJE_IMPUESTO_INTERNO = vENTAS_FACTURAS_ITEMSRow.PORCENTAJE_IMPUESTO_INTERNO
                            .IMPUESTO_INTERNO_FIJO = vENTAS_FACTURAS_ITEMSRow.IMPUESTO_INTERNO_FIJO

                            'Luego este campo [cuando se lee la coleccion ITEMS en el formulario] debe almacenar el impuesto interno calculado.
                            .IMPUESTO_ICLYGN = vENTAS_FACTURAS_ITEMSRow.IMPUESTO_ICLYGN

                            'luego este campo [cuando se lee la coleccion ITEMS el el formulario debe almacenar la tasa hídica]
                            .IMPUESTO_TH = vENTAS_FACTURAS_ITEMSRow.IMPUESTO_TH

                            .IMPORTE_TOTAL = vENTAS_FACTURAS_ITEMSRow.IMPORTE_TOTAL
                            ' The pending-to-deliver quantity is the invoice's remitted quantity
                            ' minus what the remito lookup returned. For example, 10 on the item
                            ' and 4 in remitos gives 6.
                            .CANTIDAD_REMITIDO = vENTAS_FACTURAS_ITEMSRow.CANTIDAD_REMITIDO - remitido
                            .NUMERO_LOTE = vENTAS_FACTURAS_ITEMSRow.NUMERO_LOTE
                            .TIPO_ITEM_STOCK = vENTAS_FACTURAS_ITEMSRow.TIPO_ITEM_STOCK

                            .CODIGO_LISTA_PRECIOS = vENTAS_FACTURAS_ITEMSRow.CODIGO_LISTA_PRECIOS
                        End With
                        ' Rows are added in the order the adapter returned them. The next line
                        ' number is worked out later from the highest RENGLON, not from the row
                        ' count.
                        dtITEMS.AddITEMSRow(registroNewITEMS)
                    Next

                End Using


                'Traer las facturas asociadas
                Using dataAdapter As SqlClient.SqlDataAdapter = _
                    New SqlClient.SqlDataAdapter( _
                    "SELECT * FROM VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS " & _
                    "WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                          "NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND " & _
                          "REGISTRO = " & PARAMETRO_REGISTRO, CADENA_CONEXION_SQLSERVER)

                    ' LLENO EL DATATABLE 
                    Dim VENTAS_FACTURAS_COMPROBANTES_ASOCIADO As New DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSDataTable
                    ' Filling the associated vouchers decides the count shown later on the
                    ' associate-vouchers button.
                    dataAdapter.Fill(dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS)
                End Using

                'Traer los impuestos
                Using dataAdapter As SqlClient.SqlDataAdapter = _
                    New SqlClient.SqlDataAdapter( _
                    "SELECT * FROM VENTAS_FACTURAS_IMPUESTOS " & _
                    "WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                          "NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND " & _
                          "REGISTRO = " & PARAMETRO_REGISTRO & " AND " & _
                          "TIPO_IMPUESTO <> " & TiposImpuestos.IMPUESTO_INTERNO, oSqlConnection)

                    ' LLENO EL DATATABLE
                    dataAdapter.Fill(dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS)

                    'Dentro del dataset lo regreso a precio positivo para reemplazar el original en el sistema de 
                    'facturación que cargo en negativo.
                    For Each row As DataSetMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOSRow In dsMovimientos_ventas_facturas_impuestos.VENTAS_FACTURAS_IMPUESTOS
                        ' Tax base and amount are flipped by signo, the same way as the items.
                        ' BORRADO and MODIFICADO are cleared so every loaded tax row starts out
                        ' not deleted and not changed.
                        row.BASE_IMPONIBLE = row.BASE_IMPONIBLE * signo
                        row.IMPORTE = row.IMPORTE * signo
                        row.BORRADO = False
                        row.MODIFICADO = False
                    Next
                End Using

                ' Looks up the treasury entry recorded for this invoice as a cash sale. All the
                ' payment data below hangs off that entry's register number, not the invoice's.
                Dim registroAsientosTesoreria As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.VentasContado, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)

                ' Nothing compared with a number is zero, so a result of 0 means there is no
                ' treasury entry and no payments, cheques or withholdings are loaded.
                If Not registroAsientosTesoreria = Nothing Then

                    'Traer los pagos 
                    Using dataAdapter As SqlClient.SqlDataAdapter = _
                        New SqlClient.SqlDataAdapter( _
                        "SELECT *, TIPOS_MEDIO_PAGO.DESCRIPCION AS DESCRIPCION_TIPO_MEDIO_PAGO FROM ASIENTOS_TESORERIA_IMPUTACIONES " & _
                        "INNER JOIN TIPOS_MEDIO_PAGO ON " & _
                        "TIPOS_MEDIO_PAGO.TIPO = ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO " & _
                        "WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                        "NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND " & _
                        "REGISTRO = " & registroAsientosTesoreria, oSqlConnection)

                        ' LLENO EL DATATABLE
                        dataAdapter.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES)
                    End Using

                    'Traer los cheques de ingreso
                    Using dataAdapter As SqlClient.SqlDataAdapter = _
                        New SqlClient.SqlDataAdapter( _
                        "SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS " & _
                        "WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                              "NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND " & _
                              "REGISTRO = " & registroAsientosTesoreria, oSqlConnection)

                        ' LLENO EL DATATABLE
                        dataAdapter.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
                    End Using

                    'Traer los cheques de pago
                    Using dataAdapter As SqlClient.SqlDataAdapter = _
                        New SqlClient.SqlDataAdapter( _
                        "SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS " & _
                        "WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                              "NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND " & _
                              "REGISTRO = " & registroAsientosTesoreria, oSqlConnection)

                        ' LLENO EL DATATABLE
                        dataAdapter.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS)
                    End Using

                    ' The VAT withholding goes into the RetencionIVA fields rather than a table.
                    ' It reuses the shared connection, which is free again because the earlier
                    ' adapters returned it to the same state they found it in.
                    Using selectCommand = New SqlCommand( _
                    "SELECT * FROM ASIENTOS_TESORERIA_RETENCION_IVA " & _
                    "WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                          "NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND " & _
                          "REGISTRO = " & registroAsientosTesoreria, oSqlConnection)

                        dataReader = selectCommand.ExecuteReader

                        ' Only the first row is read. With no row, RetencionIVA keeps whatever
                        ' values it already had.
                        If dataReader.Read() Then
                            RetencionIVA.fecha = dataReader.Item("FECHA")
                            RetencionIVA.codigo_regimen = dataReader.Item("codigo_regimen")
                            ' The certificate number goes through ToString, so a null in that
                            ' column yields an empty string instead of DBNull.
                            RetencionIVA.numero_certificado = dataReader.Item("numero_certificado").ToString()
                            RetencionIVA.importe = CDec(dataReader.Item("importe"))
                        End If


                        ' CIERRO El DATAREADER
                        dataReader.Close()

                    End Using

                    'Traer la retencion de iibb soportada
                    Using dataAdapter As SqlClient.SqlDataAdapter = _
                        New SqlClient.SqlDataAdapter( _
                        "SELECT * FROM ASIENTOS_TESORERIA_RETENCION_IIBB " & _
                        "WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & _
                              "NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND " & _
                              "REGISTRO = " & registroAsientosTesoreria, CADENA_CONEXION_SQLSERVER)

                        ' LLENO EL DATATABLE Y CIERRO LA CONEXION
                        dataAdapter.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB)
                    End Using


                End If

            Finally
                ' SIN IMPORTAR QUE SUCEDA ELIMINO LA INSTANCIA DEL SqlConnection
                If Not oSqlConnection Is Nothing Then oSqlConnection.Dispose()
            End Try

            ' Selects the registered-client option again whenever a client number was loaded,
            ' after the connection has been released.
            If txtNumero_cliente.Text <> "" Then
                opCliente_registrado.Checked = True
            End If

            ' The button caption shows how many vouchers are associated, for example "Asociar
            ' comprobantes (3)". With none, it keeps its designer text.
            If dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count > 0 Then
                AsociarComprobantesToolStripButton1.Text = "Asociar comprobantes (" & dsVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count.ToString.Trim & ")"
            End If

            Dim renglonMaximo As Short = -1
            For Each rDataRow As DataRow In dtITEMS.Rows
                If CShort(rDataRow.Item("renglon")) > renglonMaximo Then renglonMaximo = CShort(rDataRow.Item("renglon"))
            Next
            renglon = renglonMaximo + 1
        Else
            ' For a new other-credits voucher, both number parts are shown as zeros, "00000" and
            ' "00000000".
            If CShort(txtTipo_comprobante.SelectedValue) = TiposComprobante.OTROS_CREDITOS Then
                txtNumero1.Text = Format(0, "00000")
                txtNumero2.Text = Format(0, "00000000")
            End If
            ' Assigning Nothing to a numeric field sets it to its default of zero, so a new
            ' invoice starts numbering its lines at 0.
            renglon = Nothing
        End If

        ' TOTALIZA is called once, after both branches have finished, with whatever items and
        ' taxes are now in the datasets.
        Call TOTALIZA()

        ' With DialogResult set to None, clicking Cancel does not close a modal dialog by itself;
        ' closing is left to code.
        cmdCancelar.DialogResult = Windows.Forms.DialogResult.None

        ' Shows the price list code passed in by the caller in the status bar.
        txtCodigoListaPreciosToolStripStatusLabel6.Text = PARAMETRO_CODIGO_LISTA_PRECIOS.ToString

    End Sub

    ''' <summary>
    ''' Restricts keystrokes on the sale-condition combo to digits through the shared KeyPressed
    ''' filter.
    ''' </summary>
    Private Sub txtCondicion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_venta.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtNombre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.GotFocus
        ' Selecting all the text on focus means typing replaces the whole name instead of
        ' inserting into it.
        txtNombre.SelectAll()
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        ' The name field takes text input, so keystrokes are filtered in alphabetic mode.
        KeyPressed(e, KeyPressedENUM.ALFABETICO)
    End Sub

    Private Sub txtNumero_documento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_documento.GotFocus
        ' Selecting all the text on focus lets a new document number overwrite the old one.
        txtNumero_documento.SelectAll()
    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        ' The document number accepts only numeric keystrokes.
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtTipo_documento_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        ' The document type combo accepts numeric keystrokes, so a code can be typed in.
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtCondicion_venta_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_venta.KeyPress
        ' The sale-condition combo accepts only numeric keystrokes.
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtConcepto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConcepto.KeyPress
        ' The concept combo accepts only numeric keystrokes.
        KeyPressed(e, KeyPressedENUM.NUMEROS)

    End Sub

    ''' <summary>
    ''' Enables the service date fields for any concept other than Bienes and disables them for
    ''' Bienes. Nothing changes while flag_new is set, so the fields keep the disabled state set at
    ''' load.
    ''' </summary>
    Private Sub txtConcepto_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConcepto.SelectedIndexChanged
        If Not flag_new Then
            ' DirectCast needs SelectedValue to hold a value of the concept enum type, since it
            ' does no conversion.
            If DirectCast(txtConcepto.SelectedValue, TiposConceptoFacturaVentaENUM) <> TiposConceptoFacturaVentaENUM.Bienes Then
                txtFecha_desde.Enabled = True
                txtFecha_hasta.Enabled = True
                txtFecha_vencimiento_pago.Enabled = True
            Else
                txtFecha_desde.Enabled = False
                txtFecha_hasta.Enabled = False
                txtFecha_vencimiento_pago.Enabled = False
            End If
        End If
    End Sub

    Private Sub txtFecha_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_desde.GotFocus
        ' Each date field selects its contents on focus so that a new date overwrites the old one.
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        ' Same behaviour for the end of the service period.
        txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_vencimiento_pago_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_vencimiento_pago.GotFocus
        ' Same behaviour for the payment due date.
        txtFecha_vencimiento_pago.SelectAll()
    End Sub

    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        ' The date fields use the FECHA mode of KeyPressed, as date text needs different
        ' characters from plain numbers.
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        ' The end date uses the same date filter.
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

    Private Sub txtFecha_vencimiento_pago_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_vencimiento_pago.KeyPress
        ' The due date uses the same date filter.
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        ' The free-text description uses the alphabetic filter.
        KeyPressed(e, KeyPressedENUM.ALFABETICO)
    End Sub

    Private Sub txtCalle_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCalle.GotFocus
        ' Selecting the street text on focus lets it be replaced in one go.
        txtCalle.SelectAll()
    End Sub

    Private Sub txtCalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        ' Street input is filtered in alphabetic mode.
        KeyPressed(e, KeyPressedENUM.ALFABETICO)
    End Sub

    Private Sub txtLocalidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocalidad.GotFocus
        ' Selecting the locality text on focus lets it be overwritten.
        txtLocalidad.SelectAll()
    End Sub

End Class
