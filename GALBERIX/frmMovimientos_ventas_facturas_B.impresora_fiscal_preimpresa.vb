' Issues a type B invoice or credit note through a fiscal controller and records it. The click
' handler validates, then lets IF_imprimir_por_controlador_fiscal open the driver, print according
' to the voucher's sign and close the driver. Only when that reports success does it call
' GRABAR_FACTURA_CONTROLADOR_FISCAL, which inserts the invoice and the point of sale's last record
' in one SQL transaction. Afterwards it may print a current-account ticket with retries, shows the
' generated number and hides with CANCELADO False. The save reads the form's NUMERO1, NUMERO2,
' FECHA and HOJAS, which GrabarFacturaPreimpresa fills from the point-of-sale counter for a
' preprinted form.
Partial Public Class frmMovimientos_ventas_facturas_B

    Private Sub cmdImprimirImpresoraFiscal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImprimirImpresoraFiscal.Click

        If Not VALIDA_DATOS() Then
            Exit Sub
        End If

        If Not ValidaDatosImpresoraFiscal() Then
            Exit Sub
        End If

        ' Disabled while the controller prints, so no second click or edit reaches the form during
        ' the operation.
        Me.Enabled = False

        Dim OK As Boolean = IF_imprimir_por_controlador_fiscal()

        Me.Enabled = True

        If OK Then

            ' Saving happens only after the controller reported success, so a failed print records
            ' nothing and leaves the form open.
            GRABAR_FACTURA_CONTROLADOR_FISCAL()

            'tique ctacte
            If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) > 0 AndAlso CByte(txtTipo_condicion_venta.SelectedValue) = CondicionVentaFacturaENUM.CtaCte AndAlso oTABLA_CUITS.SELECT_IMPRIMIR_CONSTANCIA_VENTA_CTACTE(mDB.REGISTRO_CUIT) Then

                ' Reached for a positive-sign voucher sold on current account when the company's
                ' setting asks for a constancy. The sale is already saved at this point.
                Me.Enabled = False
                Dim OK_TIQUE As Boolean

                ' Repeats the constancy print until it succeeds or the user answers No. A No gives
                ' up on the ticket but keeps the saved invoice.
                Do
                    OK_TIQUE = oMovimientos_ventas_facturas_imprimir_comprobante_ctacte_fiscal.ImprimirConstanciaDNF(mDB.P_NUMERO_LOCAL, REGISTRO_VENTAS_FACTURAS_GRABADO)
                    If Not OK_TIQUE Then
                        If oMessageBox.MostrarErrorReintentoSiNo("Hubo un error al imprimir el tique de cta.cte.", "MOVIMIENTOS > FACTURACION > Imprimir por controlador fiscal", MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Exit Do
                    End If
                Loop Until OK_TIQUE

                Me.Enabled = True
            End If

            'mostrar el numero de comprobante generado
            With frmMovimientos_ventas_facturas_mostrar_numero_factura_generado
                .txtTipo.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_TIPO_COMPROBANTE)
                ' The point of sale is padded to 5 digits and the number to 8: 3 and 1234 show as
                ' 00003 and 00001234.
                .txtNumero_punto_venta.Text = Format(NUMERO1, "00000")
                .txtNumero_comprobante.Text = Format(NUMERO2, "00000000")
                .ShowDialog()
                .Dispose()
            End With

            CANCELADO = False
            Me.Hide()

        End If  'imprimio ok


    End Sub

    Private Function IF_imprimir_por_controlador_fiscal() As Boolean

        Try
            ' A failure creating the driver object shows the error and returns False before any
            ' connection to the printer is attempted.
            oDriverImpresoraFiscal = GetObjectImpresoraFiscal()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error al intentar iniciar objeto Impresora Fiscal (GetObjectImpresoraFiscal).", "Imprimir comprobante factura B en controlador fiscal.", ex, "Verifique si se han instalado los OCX y si la impresora conicide con el driver configurado." & vbCrLf & "Verifique las conexiones de los cables, la impresora debe estar encedida, y el puerto serial debe estar habilitado y funcionando.")
            Return False
        End Try

        Try
            oDriverImpresoraFiscal.Comenzar()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error al intentar la conexión con la impresora fiscal", "Método Comenzar de driver fiscal en Imprimir comprobante B", ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")

            Return False
        End Try

        Dim OK As Boolean

        ' A positive sign prints an invoice; a sign of zero or below goes to the credit-note
        ' routine.
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) > 0 Then
            OK = IF_Imprimir_por_controlador_fiscal_factura()
        Else
            OK = IF_Imprimir_por_controlador_fiscal_nota_credito()
        End If


        ' The driver is finished, disposed and cleared after either branch, whatever that branch
        ' returned, before the result is reported.
        oDriverImpresoraFiscal.Finalizar()
        oDriverImpresoraFiscal.Dispose()
        oDriverImpresoraFiscal = Nothing

        If Not OK Then

            MessageBox.Show("No pudo concluir la impresión y registro de la venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return False

        Else

            Return True
        End If


    End Function

    ''' <summary>
    ''' Inserts the sale with its items, treasury entries and withholding, then updates used
    ''' purchase vouchers. Errors surface as exceptions, and the only return is True.
    ''' </summary>
    Private Function GRABAR_FACTURA_CONTROLADOR_FISCAL() As Boolean

        Dim iCLIENTE As Integer

        If Me.opCliente_registrado.Checked = True Then
            ' A registered customer's number must parse as an integer or Parse throws. Otherwise
            ' Integer.MinValue is passed as the customer.
            iCLIENTE = Int32.Parse(Me.txtNumero_cliente.Text)
        Else
            iCLIENTE = Integer.MinValue
        End If

        Dim iPROVINCIA As Short = CType(Me.txtCodigo_provincia.SelectedValue, Short)

        ' With document type code 99 the sale is saved with an empty document number, whatever was
        ' typed.
        If CType(Me.txtTipo_documento.SelectedValue, Short) = 99 Then
            Me.txtNumero_documento.Text = ""
        End If

        Dim CONDICION_COMPROBANTE As mTiposGeneral.TiposCondicionVentaENUM

        ' Any unpaid balance forces current account. A total of 1,000.00 with 600.00 paid in cash
        ' leaves 400.00, so Cuenta_Corriente is used. With 1,000.00 paid in cash, the condition
        ' chosen in the combo is used.
        If Decimal.Parse(Me.txtImporte_total.Text) - Me.SUMA_IMPORTE_CONTADO <> 0 Then
            CONDICION_COMPROBANTE = TiposCondicionVentaENUM.Cuenta_Corriente
        Else
            CONDICION_COMPROBANTE = CType(Me.txtTipo_condicion_venta.SelectedValue, Byte)
        End If

        Using oConexion_SQLServer As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            oConexion_SQLServer.Open()
            ' The invoice insert and the point-of-sale last-record update commit together. An
            ' exception before Commit disposes the connection without committing either.
            Dim oTransaccion As SqlClient.SqlTransaction = oConexion_SQLServer.BeginTransaction

            ' The number range runs from NUMERO2 to NUMERO2 + (HOJAS - 1): 42 with 3 sheets
            ' records 42 to 44, while one sheet records only 42. The discount percentage sent is
            ' the typed one minus the current-account surcharge, e.g. 10 - 5 = 5. All amounts
            ' except the cash amount are rounded to 2 decimals.
            REGISTRO_VENTAS_FACTURAS_GRABADO = oVENTAS_FACTURAS.INSERT(oTransaccion,
                                  mTiposGeneral.TiposRegimenFacturacionENUM.FE,
                                  Me.PARAMETRO_TIPO_FORMA_EMISION,
                                  Me.FECHA,
                                  CType(Me.PARAMETRO_TIPO_COMPROBANTE, Short),
                                  oTIPOS_COMPROBANTE.SELECT_LETRA(CType(Me.PARAMETRO_TIPO_COMPROBANTE, Short)),
                                  Me.NUMERO1,
                                  Me.NUMERO2,
                                  Me.NUMERO2 + (HOJAS - 1),
                                  iCLIENTE,
                                  CType(Me.txtTipo_condicion_iva.SelectedValue, Byte),      ' Codigo Condicion Clientes IVA '
                                  CType(Me.txtTipo_documento.SelectedValue, Short),         ' Codigo Tipo Documento '
                                  Me.txtNumero_documento.Text,
                                  Me.txtNombre.Text,
                                  Me.txtCalle.Text,
                                  Me.txtNumero_casa.Text,
                                  Me.txtPiso.Text,
                                  Me.txtDpto.Text,
                                  Me.txtLocalidad.Text,
                                  Me.txtCP.Text,
                                  iPROVINCIA,
                                  "", ' pais '
                                  CONDICION_COMPROBANTE,
                                  mTiposGeneral.TiposConceptoFacturaVentaENUM.Productos_Destinados_Venta,   ' Concepto de la factura. '
                                  Date.MinValue, ' FECHA_DESDE_SERVICIO'
                                  Date.MinValue, ' FECHA_HASTA_SERVICIO'
                                  Date.MinValue, ' FECHA_VENCIMIENTO_SERVICIO'
                                  Decimal.Parse(Me.txtPorcentaje_descuento.Text) - Me.PORCENTAJE_RECARGO_CTACTE,
                                  Module2.Redondeo(Me.SUMA_IMPORTE_DESCUENTO, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_GRAVADO, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_EXENTO, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_NO_GRAVADO, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_IVA, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_IMPUESTOS_INTERNOS, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_IMPUESTO_ICLYGN, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_IMPUESTO_TH, 2),
                                  0,
                                  0,
                                  Module2.Redondeo(Me.SUMA_IMPORTE_PERCEPCION_IIBB, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_PERCEPCION_MUNICIPAL, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_TASA_FORESTAL, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_OTROS_TRIBUTOS, 2),
                                  Module2.Redondeo(Me.SUMA_IMPORTE_TOTAL, 2),
                                  Me.SUMA_IMPORTE_CONTADO,
                                  Me.REDONDEO_CONTABLE,
                                  Me.REDONDEO_FISCAL,
                                  Me.txtDescripcion.Text,
                                  Me.PARAMETRO_NUMERO_VENDEDOR,
                                  Me.PARAMETRO_TIPO_CONTROL_ENTREGA,
                                  Me.PARAMETRO_NUMERO_ALMACEN,
                                  Me.NUMERO_CAEI,
                                  Date.MinValue,
                                  Me.IMPORTE_PAGADO,
                                  Me.IMPORTE_OTROS_CREDITOS,
                                  Me.PARAMETRO_NUMERO_CAJA,
                                  oTABLA_CAJAS.SELECT_NUMERO_CIERRE(Me.PARAMETRO_NUMERO_CAJA),
                                  Me.PARAMETRO_NUMERO_LOCAL_NC,
                                  Me.PARAMETRO_REGISTRO_FACTURA_NC,
                                  Me.PARAMETRO_REGISTRO_PRESUPUESTO,
                                  1,
                                  Me.HOJAS,
                                  Integer.MinValue,
                                  PARAMETRO_NUMERO_UNIDAD_NEGOCIO,
                                  PARAMETRO_NUMERO_ESTABLECIMIENTO,
                                  CType(Byte.Parse(Me.txtTipo_moneda.Text), TiposMonedaENUM),
                                  Decimal.Parse(Me.txtCotizacion_moneda.Text),
                                  mTiposGeneral.TiposCobranzaFacturaCreditoENUM.PENDIENTE,
                                  False,
                                  Me.dsVENTAS_FACTURAS,
                                  Nothing,
                                  Me.dsASIENTOS_TESORERIA,
                                  Me.RetencionIVA,
                                  Nothing,
                                  Application.ProductVersion)

            oTABLA_PUNTOS_VENTA.UPDATE_ULTIMO_REGISTRO(oTransaccion, Me.NUMERO1, Me.REGISTRO_VENTAS_FACTURAS_GRABADO)
            oTransaccion.Commit()
        End Using

        ' Runs after the commit and only when purchase vouchers were used, so it falls outside the
        ' invoice's transaction.
        If Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.Count > 0 Then
            Me.ActualizarImporteUsadoValesCompra()
        End If

        Return True

    End Function

    ''' <summary>
    ''' Comprobante preimpreso: numera desde el contador del punto de venta, una hoja cada
    ''' lineas_detalle renglones, graba como el comprobante del controlador fiscal y deja el
    ''' ultimo numero usado en el contador.
    ''' </summary>
    Private Sub GrabarFacturaPreimpresa(ByVal lineas_detalle As Integer)
        NUMERO1 = PARAMETRO_PUNTO_VENTA
        ' The next number after the counter stored for this point of sale and voucher type, e.g. a
        ' counter of 41 gives 42.
        NUMERO2 = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(PARAMETRO_PUNTO_VENTA, CType(PARAMETRO_TIPO_COMPROBANTE, Integer)) + 1
        FECHA = Date.Today
        ' A layout with no room for detail lines would give 0 or less; clamping to 1 keeps the
        ' division below valid.
        If lineas_detalle < 1 Then lineas_detalle = 1
        ' 25 items at 12 lines a sheet give Ceiling(2.08) = 3 sheets, and no items still give 1.
        ' More than 255 sheets makes CByte throw.
        HOJAS = CByte(Math.Max(1, Math.Ceiling(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Count / lineas_detalle)))

        ' The save reads the NUMERO1, NUMERO2, FECHA and HOJAS just set. It runs before the
        ' counter moves, so a failed save leaves the counter unchanged.
        GRABAR_FACTURA_CONTROLADOR_FISCAL()

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim ta As SqlClient.SqlTransaction = cn.BeginTransaction
            ' Leaves the counter at the last number the sheets used: 42 with 3 sheets stores 44.
            oTABLA_PUNTOS_VENTA.UPDATE_CONTADOR_FACTURAS(ta, PARAMETRO_PUNTO_VENTA, CType(PARAMETRO_TIPO_COMPROBANTE, Short), NUMERO2 + (HOJAS - 1))
            ta.Commit()
        End Using
    End Sub

End Class
