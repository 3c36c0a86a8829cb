' Handles the supplier and payment-on-account parts of a payment order form, plus saving the
' order. Leaving the supplier number field clears the supplier fields, loads the supplier and its
' balances, and calls TOTALIZA. The add, modify and remove buttons edit the in-memory
' ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA table, and TOTALIZA recomputes the displayed totals after
' every change. cmdGrabar_Click validates, fixes the date and number, rejects duplicate numbers
' and calls GRABAR_ORDEN_PAGO. It then hides the form with CANCELADO set, so the caller can still
' read the form's state.
Partial Public Class frmMovimientos_ordenes_pago_grabar
    Inherits System.Windows.Forms.Form

    Private Sub txtNumero_cuenta_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.LostFocus
        ' Every supplier field and both balance labels are reset first, so an unparsable or
        ' unknown number leaves the form blank with zero balances instead of showing the previous
        ' supplier's data.
        txtTipo_documento.SelectedIndex = -1
        txtNumero_documento.Text = ""


        txtNombre.Text = ""
        txtCalle.Text = ""
        txtNumero_casa.Text = ""
        txtPiso.Text = ""
        txtDpto.Text = ""
        txtLocalidad.Text = ""
        txtCP.Text = ""
        txtCodigo_provincia.SelectedIndex = -1

        txtResumenDeudaToolStrip.Text = Format(Decimal.Zero, "###,###,##0.00")
        txtSaldoAdelantosToolStrip.Text = Format(Decimal.Zero, "###,###,##0.00")

        ' The trimmed text is written back to the box, so the same value is later re-parsed by
        ' AgregarImputacionPagosCuentaToolStripButton1_Click.
        txtNumero_proveedor.Text = txtNumero_proveedor.Text.Trim
        Dim Número As Integer
        If Integer.TryParse(txtNumero_proveedor.Text, Número) Then
            Using sqlConexion As New Data.SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                sqlConexion.Open()
                ' The lookup is scoped by REGISTRO_CUIT as well as by number, so only suppliers of
                ' the current REGISTRO_CUIT can match; if no row comes back the fields stay
                ' cleared.
                Using SQLCommand As New SqlClient.SqlCommand("SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", sqlConexion)
                    SQLCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SQLCommand.Parameters.AddWithValue("@NUMERO", Número)
                    Dim SQLReader As SqlClient.SqlDataReader = SQLCommand.ExecuteReader
                    If SQLReader.Read Then
                        txtNombre.Text = SQLReader("NOMBRE").ToString
                        txtTipo_documento.SelectedValue = SQLReader("TIPO_DOCUMENTO")
                        txtNumero_documento.Text = SQLReader("numero_documento").ToString
                        txtCalle.Text = SQLReader("calle").ToString
                        txtNumero_casa.Text = SQLReader("numero_casa").ToString
                        txtPiso.Text = SQLReader("piso").ToString
                        txtDpto.Text = SQLReader("dpto").ToString
                        txtLocalidad.Text = SQLReader("localidad").ToString
                        txtCP.Text = SQLReader("cp").ToString
                        txtCodigo_provincia.SelectedValue = SQLReader("codigo_provincia")
                    End If
                    SQLReader.Close()
                End Using
            End Using

            ' Balances are queried even when no supplier row was found, since only a successful
            ' parse guards this block.
            Dim ResumenDeuda As Decimal = oTABLA_PROVEEDORES.SELECT_SALDO_CTACTE(Número, Date.MinValue, Date.MinValue)
            ' The available advance balance is total advances minus the part already imputed, e.g.
            ' 1,000.00 in advances with 400.00 imputed shows 600.00.
            Dim SaldoAdelantos As Decimal = oTABLA_PROVEEDORES.SELECT_TOTAL_ORDENES_PAGO_IMPORTE_ADELANTOS(Número, Date.MinValue, Date.MinValue) _
                                             - oTABLA_PROVEEDORES.SELECT_TOTAL_ORDENES_PAGO_IMPORTE_IMPUTACIONES_ADELANTOS(Número, Date.MinValue, Date.MinValue)
            txtResumenDeudaToolStrip.Text = Format(ResumenDeuda, "###,###,##0.00")
            txtSaldoAdelantosToolStrip.Text = Format(SaldoAdelantos, "###,###,##0.00")
            ' TOTALIZA is called so the order totals reflect the newly loaded supplier.
            TOTALIZA()
        End If
    End Sub

    ''' <summary>
    ''' Each field KeyPress handler in this class differs only in the second argument it passes to
    ''' KeyPressed.
    ''' </summary>
    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, 2)

    End Sub

    Private Sub txtNumero_documento_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_documento.LostFocus
        txtNumero_documento.Text = txtNumero_documento.Text.Trim
    End Sub

    Private Sub cmdBuscarCuenta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCuenta.Click
        ' A result equal to Nothing, which is zero for Integer, means no supplier was chosen.
        Dim REGISTRO As Integer = oBuscar_proveedor.Buscar()
        If REGISTRO <> Nothing Then
            txtNumero_proveedor.Text = REGISTRO.ToString
            ' The LostFocus handler is called directly, so a supplier picked from the search loads
            ' exactly as if it had been typed and the user had tabbed out.
            txtNumero_cuenta_LostFocus(sender, e)
            txtDescripcion.Focus()
        End If
    End Sub

    Private Sub txtTipo_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, 0)
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' The comprobante is cancelled on any answer except No; No is the default button, so
        ' pressing Enter keeps it open.
        If MessageBox.Show("Está seguro que desea cancelar el comprobante?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.No Then
            ' CANCELADO is set before Hide so the caller, which can still read the hidden form,
            ' knows nothing was saved.
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub txtTipo_documento_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipo_documento.LostFocus
        ' Leaving the document type box reuses the trimming of the document number box.
        txtNumero_documento_LostFocus(sender, e)
    End Sub

    Private Sub txtTipo_documento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipo_documento.SelectedIndexChanged
        ' SelectedValue can be Nothing or not yet a Short while the list is being bound or
        ' cleared; in those cases the Enabled state is left unchanged.
        If TypeOf (txtTipo_documento.SelectedValue) Is Short Then
            ' Only the code 99 disables the document number box; any other Short value enables it.
            If CType(txtTipo_documento.SelectedValue, Short) <> 99 Then
                txtNumero_documento.Enabled = True
            Else
                txtNumero_documento.Enabled = False
            End If
        End If

    End Sub

    Private Sub AgregarImputacionPagosCuentaToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarImputacionPagosCuentaToolStripButton1.Click
        '*********************************************************************************
        'VERIFICACIONES
        '*********************************************************************************
        If opEventual.Checked Then
            oMessageBox.MostrarError("No puede imputar pago a cuenta porque indicó proveedor eventual.", "MOVIMIENTOS > ORDENES DE PAGO > Agregar factura", "", Nothing)
            Return
        End If

        Dim NumeroProveedor As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, NumeroProveedor) Then
            oMessageBox.MostrarError("Número de proveedor inválido.", "MOVIMIENTOS > ORDENES DE PAGO > Agregar factura.", "", Nothing)
            Return
        End If

        If NumeroProveedor = Nothing Then
            oMessageBox.MostrarError("Número de proveedor inválido.", "MOVIMIENTOS > ORDENES DE PAGO > Agregar factura", "", Nothing)
            Return
        End If

        If Not oTABLA_PROVEEDORES.EXISTE(NumeroProveedor) Then
            oMessageBox.MostrarError("Número de proveedor inexistente.", "MOVIMIENTOS > ORDENES DE PAGO > Agregar factura", "", Nothing)
            Return
        End If

        Dim dtPagos_a_cuenta As New DataTable
        Using sqlConexion As New Data.SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            sqlConexion.Open()
            ' Lists this supplier's other non-voided orders that still have an unimputed
            ' payment-on-account balance. REGISTRO <> @REGISTRO excludes the order being edited,
            ' and the NOT EXISTS clause drops orders already imputed by this order in the
            ' database. For a new order @REGISTRO is zero.
            Dim SQL As String = "SELECT REGISTRO, IMPORTE_PAGO_A_CUENTA - IMPORTE_PAGO_A_CUENTA_IMPUTADO AS SALDO_IMPORTE_PAGO_A_CUENTA FROM ORDENES_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO <> @REGISTRO AND ANULADO = 0 AND NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND IMPORTE_PAGO_A_CUENTA - IMPORTE_PAGO_A_CUENTA_IMPUTADO <> 0 AND NOT EXISTS (SELECT * FROM ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND REGISTRO_ORDEN_PAGO = ORDENES_PAGO.REGISTRO)"
            Using sqlAdaptador As New SqlClient.SqlDataAdapter(SQL, sqlConexion)
                sqlAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                sqlAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                sqlAdaptador.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", NumeroProveedor)
                sqlAdaptador.Fill(dtPagos_a_cuenta)
            End Using
        End Using

        'AGREGO IMPUTACIONES EXISTENTES EN CASO DE MODIFICACION.
        If PARAMETRO_REGISTRO <> Nothing Then
            Using sqlAdaptador As New SqlClient.SqlDataAdapter("SELECT * FROM ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                sqlAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                sqlAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                Dim dt As New DataTable
                sqlAdaptador.Fill(dt)
                For Each dr As DataRow In dt.Rows
                    ' These rows are exactly the ones the NOT EXISTS clause excluded above, so
                    ' each REGISTRO appears only once in dtPagos_a_cuenta.
                    Using sqlAdaptador2 As New SqlClient.SqlDataAdapter("SELECT REGISTRO, IMPORTE_PAGO_A_CUENTA - IMPORTE_PAGO_A_CUENTA_IMPUTADO + @IMPORTE AS SALDO_IMPORTE_PAGO_A_CUENTA FROM ORDENES_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        sqlAdaptador2.SelectCommand.Parameters.AddWithValue("@IMPORTE", CDec(dr("IMPORTE")))
                        sqlAdaptador2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        sqlAdaptador2.SelectCommand.Parameters.AddWithValue("@REGISTRO", dr("REGISTRO_ORDEN_PAGO"))
                        sqlAdaptador2.Fill(dtPagos_a_cuenta)
                    End Using
                Next
            End Using
        End If

        'ELIMINO DE LAS OPCIONES DE SELECCION LOS COMPROBANTES YA AGREGADOS EN IMPUTACIONES
        dtPagos_a_cuenta.PrimaryKey = New System.Data.DataColumn() {dtPagos_a_cuenta.Columns(0)}
        ' Orders already in the in-memory imputation table, including ones added in this session
        ' but not yet saved, are removed so they cannot be picked twice.
        For Each drPago_a_cuenta As DataSetMovimientos_tesoreria_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow In dsMovimientos_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA
            Dim dr As DataRow = dtPagos_a_cuenta.Rows.Find(drPago_a_cuenta.REGISTRO_ORDEN_PAGO)
            If dr IsNot Nothing Then
                dtPagos_a_cuenta.Rows.Remove(dr)
            End If
        Next
        ' Comparing Count with Nothing is a comparison with zero, so the message appears when
        ' every candidate was filtered out.
        If dtPagos_a_cuenta.Rows.Count = Nothing Then
            MessageBox.Show("No hay pagos a cuenta para imputar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The dialog receives the candidate table and returns the chosen rows in dtSeleccion,
            ' column 0 holding REGISTRO and "importe" the amount to impute.
            With frmMovimientos_compras_ordenes_pago_dialogo_imputacion_pagos_a_cuenta
                .parametro_dtPagos_a_cuenta = dtPagos_a_cuenta
                .ShowDialog()
                If .cancelado = False Then
                    Using sqlConexion As New Data.SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        sqlConexion.Open()
                        ' One connection is shared by all selected rows; each row re-reads the
                        ' order's numbers, date and description, and the amount comes from the
                        ' dialog's selection.
                        For Each dr As DataRow In .dtSeleccion.Rows
                            Dim DataRow As DataSetMovimientos_tesoreria_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow = dsMovimientos_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.NewORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow
                            Using SQLCommand As New SqlClient.SqlCommand("SELECT REGISTRO, NUMERO1, NUMERO2, FECHA, DESCRIPCION FROM ORDENES_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND ANULADO = 0", sqlConexion)
                                SQLCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                                SQLCommand.Parameters.AddWithValue("@REGISTRO", dr(0))
                                Dim SQLReader As SqlClient.SqlDataReader = SQLCommand.ExecuteReader
                                SQLReader.Read()
                                DataRow.REGISTRO_ORDEN_PAGO = SQLReader("registro")
                                DataRow.NUMERO1 = SQLReader("NUMERO1")
                                DataRow.NUMERO2 = SQLReader("NUMERO2")
                                DataRow.FECHA = Convert.ToDateTime(SQLReader("FECHA"))
                                DataRow.IMPORTE = dr("importe")
                                DataRow.DESCRIPCION = SQLReader("descripcion").ToString
                                dsMovimientos_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Rows.Add(DataRow)
                                ' The reader is closed inside the loop because a connection can
                                ' have only one open reader; without this the next ExecuteReader
                                ' would fail.
                                SQLReader.Close()
                            End Using
                        Next
                    End Using
                End If
                ' Disposing the default form instance makes the next reference create a fresh one,
                ' so no earlier selection carries over.
                .Dispose()
            End With
            ' TOTALIZA runs after the dialog whether it was accepted or cancelled.
            TOTALIZA()
        End If
    End Sub

    Private Sub ModificarImputacionAdelantosToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarImputacionAdelantosToolStripButton2.Click
        If dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el registro que desea modificar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' The key of the selected grid row identifies both the database imputation and the
            ' in-memory row to update.
            Dim Registro As Integer = dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.CurrentRow.Cells("dgcRegistro_orden_pago").Value
            Dim ImporteIMputacion As Decimal = oORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.SELECT_IMPUTACIONES_PAGOS_A_CUENTA_MONTO(PARAMETRO_REGISTRO, Registro)
            With frmMovimientos_compras_pagos_a_cuenta_modificar_importe_pago_a_cuenta
                ' The dialog receives the order's current balance plus what this order already
                ' imputed in the database. For example, a balance of 100.00 with 250.00 already
                ' imputed here gives 350.00.
                .importe_saldo_pago_a_cuenta = oORDENES_PAGO.SELECT_SALDO_PAGO_A_CUENTA(Registro) + ImporteIMputacion
                .ShowDialog()
                If .cancelado = False Then
                    ' Only the IMPORTE of the in-memory row, found by its REGISTRO_ORDEN_PAGO key,
                    ' is changed; the database is written later by GRABAR_ORDEN_PAGO.
                    dsMovimientos_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.FindByREGISTRO_ORDEN_PAGO(Convert.ToInt32(dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.CurrentRow.Cells("dgcRegistro_orden_pago").Value)).IMPORTE = Decimal.Parse(.txtImporte.Text)
                    TOTALIZA()
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub QuitarImputacionAdelantosToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarImputacionAdelantosToolStripButton3.Click
        If dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el comprobante que desea quitar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Rows.Remove(dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.CurrentRow)
            ' AcceptChanges drops rows marked as deleted in the table, so TOTALIZA's loop over it
            ' does not read deleted rows.
            dsMovimientos_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.AcceptChanges()
            TOTALIZA()
        End If
    End Sub

    Private Sub txtCodigo_provincia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_provincia.KeyPress
        KeyPressed(e, 0)
    End Sub

    Private Sub txtCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        KeyPressed(e, 2)
    End Sub

    Private Sub txtDpto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpto.KeyPress
        KeyPressed(e, 2)
    End Sub

    Private Sub txtLocalidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalidad.KeyPress
        KeyPressed(e, 3)
    End Sub

    Private Sub txtNumero_casa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_casa.KeyPress
        KeyPressed(e, 3)
    End Sub

    Private Sub txtCalle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress
        KeyPressed(e, 3)
    End Sub

    Private Sub txtPiso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiso.KeyPress
        KeyPressed(e, 3)
    End Sub

    Private Sub TOTALIZA()
        ' All totals depend on the advance box. If its text does not parse, only
        ' txtTotal_orden_pago is cleared and the other total boxes keep their previous values.
        Dim ImporteAdelanto As Decimal
        Dim Importe_pago_a_cuenta_imputado As Decimal = 0.0
        Dim Importe_facturas As Decimal = 0.0
        Dim Importe_retenciones As Decimal = 0.0

        txtTotal_orden_pago.Text = ""

        If Decimal.TryParse(txtImporte_adelanto_ctacte.Text, ImporteAdelanto) Then
            For Each drFactura As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow In dsMovimientos_ordenes_pago.COMPRAS_FACTURAS
                Importe_facturas += drFactura.IMPORTE
            Next
            ' Importe_retenciones is summed here but does not enter any displayed total.
            For Each drRetencionIVA As DataSetMovimientos_tesoreria_ordenes_pago.VENDEDOR_VENTAS_FACTURASRow In dsMovimientos_ordenes_pago.VENDEDOR_VENTAS_FACTURAS
                Importe_retenciones += drRetencionIVA.IMPORTE
            Next
            Dim Importe_otros As Decimal = 0.0
            For Each drOtros As DataSetMovimientos_tesoreria_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOSRow In dsMovimientos_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOS
                Importe_otros += drOtros.IMPORTE
            Next
            For Each drImputacion As DataSetMovimientos_tesoreria_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow In dsMovimientos_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA
                Importe_pago_a_cuenta_imputado += drImputacion.IMPORTE
            Next
            txtTotal_facturas.Text = Format(Importe_facturas, "###,###,##0.00")
            txtTotal_otros.Text = Format(Importe_otros, "###,###,##0.00")
            txtTotal_importe_imputaciones_pago_a_cuenta.Text = Format(Importe_pago_a_cuenta_imputado, "###,###,##0.00")
            txtImporte_adelanto.Text = Format(ImporteAdelanto, "###,###,##0.00")
            ' Order total = invoices + other concepts + advance − imputed payments on account. For
            ' example, 1,000 + 50 + 200 − 300 shows 950.00.
            txtTotal_orden_pago.Text = Format(Importe_facturas + Importe_otros + ImporteAdelanto - Importe_pago_a_cuenta_imputado, "###,###,##0.00")
        End If

    End Sub

    Private Sub txtImporte_adelanto_ctacte_GotFocus(sender As Object, e As EventArgs) Handles txtImporte_adelanto_ctacte.GotFocus
        ' Selecting all text on focus lets the user overwrite the amount in one go.
        txtImporte_adelanto_ctacte.SelectAll()
    End Sub
    Private Sub txtImporte_adelanto_ctacte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_adelanto_ctacte.KeyPress
        KeyPressed(e, 1)
    End Sub

    Private Sub txtImporte_pago_a_cuenta_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporte_adelanto_ctacte.LostFocus
        Dim Adelanto As Decimal
        ' A valid amount is reformatted with grouping and two decimals before totals are
        ' refreshed; invalid text is left as typed and the totals are not recalculated.
        If Decimal.TryParse(txtImporte_adelanto_ctacte.Text, Adelanto) Then
            txtImporte_adelanto_ctacte.Text = Format(Adelanto, "###,###,##0.00")
            TOTALIZA()
        End If
    End Sub

    Private Sub cmdNuevo_proveedor_Click(sender As Object, e As EventArgs) Handles cmdNuevo_proveedor.Click
        ' Once the new supplier is saved, the supplier option is checked and its number copied in.
        ' Focusing the box and sending TAB then fires txtNumero_proveedor.LostFocus, which loads
        ' the supplier.
        With frmArchivos_proveedores_grabar
            .ShowDialog()
            If .CANCELADO = False Then
                opProveedor.Checked = True
                txtNumero_proveedor.Text = .txtNumero.Text
                txtNumero_proveedor.Focus()
                SendKeys.Send("{TAB}")
            End If
            .Dispose()
        End With
    End Sub

    Private Sub cmdBuscarCuentaContable_Click(sender As Object, e As EventArgs) Handles cmdBuscarCuentaContable.Click
        Dim CodigoCuentaImputacion As String = oBuscar_cuenta_contable.Buscar()
        ' An empty code means the account search returned nothing, so the imputation fields are
        ' left unchanged.
        If CodigoCuentaImputacion <> "" Then
            txtCodigo_imputacion.Text = CodigoCuentaImputacion
            txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CodigoCuentaImputacion)
            txtCodigo_imputacion.Focus()
        End If
    End Sub
    Private Sub txtCodigo_imputacion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_imputacion.GotFocus
        txtCodigo_imputacion.SelectAll()
    End Sub
    Private Sub txtCodigo_imputacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_imputacion.KeyPress
        KeyPressed(e, 3)
    End Sub

    ''' <summary>
    ''' Saving goes through four stages in order: validation, number and date assignment, a
    ''' duplicate-number check, then GRABAR_ORDEN_PAGO. Any failing stage exits without hiding the
    ''' form.
    ''' </summary>
    Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click
        'VALIDACIONES
        If ValidaDatos() = False Then Return


        'SI ES NUEVO ASIGNA NUMERO Y FECHA
        If PARAMETRO_REGISTRO = Nothing Then
            ' A new order gets today's date and the point-of-sale counter plus one, e.g. counter
            ' 120 gives number 121. The counter itself is not changed here.
            FECHA = Date.Today
            NUMERO2 = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_ORDEN_PAGO(PARAMETRO_PUNTO_VENTA) + 1
        Else
            ' An edited order instead lets the user change date, point of sale and number through
            ' a dialog prefilled with the current values, padded to 5 and 8 digits.
            With frmMovimientos_ordenes_pago_grabar_numero
                .txtFecha.Text = Format(FECHA, "dd/MM/yyyy")
                .txtNumero1.Text = Format(PARAMETRO_PUNTO_VENTA, "00000")
                .txtNumero2.Text = Format(NUMERO2, "00000000")
                .ShowDialog()
                Dim MostrarFormularioParaCarga As Boolean
                If .cancelado = False Then
                    FECHA = .txtFecha.Text
                    PARAMETRO_PUNTO_VENTA = Short.Parse(.txtNumero1.Text)
                    NUMERO2 = Integer.Parse(.txtNumero2.Text)
                    ' An edited number may not exceed the counter; with counter 120, number 121 is
                    ' rejected and the form stays open.
                    If NUMERO2 <= oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_ORDEN_PAGO(PARAMETRO_PUNTO_VENTA) Then
                        MostrarFormularioParaCarga = False
                    Else
                        oMessageBox.MostrarError("No se admiten números superiores al contador del comprobante. Último número generado: " & Format(oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_ORDEN_PAGO(PARAMETRO_PUNTO_VENTA), "00000000") & " para el punto de venta " & Format(PARAMETRO_PUNTO_VENTA, "00000"), nombre_modulo, "Ingrese un número inferior o incremente el contador del comprobante en parámetros.", Nothing)
                        MostrarFormularioParaCarga = True
                    End If
                Else
                    MostrarFormularioParaCarga = True
                End If
                .Dispose()
                If MostrarFormularioParaCarga Then
                    Exit Sub
                End If
            End With
        End If


        'VERIFICA QUE NO EXISTA COMPROBANTE CON EL MISMO NUMERO
        Dim REGISTRO As Integer = oORDENES_PAGO.SELECT_REGISTRO(PARAMETRO_PUNTO_VENTA, NUMERO2)
        If REGISTRO <> Nothing Then
            If PARAMETRO_REGISTRO = Nothing Then
                oMessageBox.MostrarError("Número de comprobante existente.", "MOVIMIENTOS > RECIBOS > Grabar", "", Nothing)
                Exit Sub
            Else
                If REGISTRO <> PARAMETRO_REGISTRO Then
                    oMessageBox.MostrarError("Número de comprobante existente.", "MOVIMIENTOS > RECIBOS > Grabar", "", Nothing)
                    Exit Sub
                End If
            End If
        End If

        If PARAMETRO_REGISTRO = Nothing Then
            If GRABAR_ORDEN_PAGO() = False Then
                Exit Sub
            Else
                'GRABA CORRECTAMENTE SE IMPRIME EL RECIBO.
                Me.Cursor = Cursors.WaitCursor
                ' For a new order, the report is built from PARAMETRO_REGISTRO as it stands after
                ' GRABAR_ORDEN_PAGO returns, and shown modally before the form closes.
                Dim HelpPage As frmMovimientos_tesoreria_ordenes_pago_view_report = oMovimientos_ordenes_pago.IMPRIMIR(PARAMETRO_REGISTRO)
                Me.Cursor = Cursors.Default
                HelpPage.ShowDialog()
                HelpPage.Dispose()
            End If
        Else
            If GRABAR_ORDEN_PAGO() = False Then
                Exit Sub
            Else
                oMessageBox.MostrarInformacion("El registro ha sido grabado.", "MOVIMIENTOS > ORDENES DE PAGO > Grabar")
            End If
        End If

        ' CANCELADO = False tells the caller the order was saved; the form is hidden, not closed,
        ' so its fields stay readable.
        CANCELADO = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Adds IMPORTE_HABER − IMPORTE_DEBE over the tesorería imputation rows whose TIPO_MEDIO_PAGO
    ''' is 20 to 24. For example, a type 21 row with 100.00 haber and 0 debe adds 100.00, and a type
    ''' 25 row adds nothing.
    ''' </summary>
    Private Function IMPORTE_RETENCIONES() As Decimal
        Dim Importe_retencion_IIBB_Y_SUSS As Decimal

        For Each dr As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows

            If dr.TIPO_MEDIO_PAGO = 20 Or dr.TIPO_MEDIO_PAGO = 21 Or dr.TIPO_MEDIO_PAGO = 22 Or dr.TIPO_MEDIO_PAGO = 23 Or dr.TIPO_MEDIO_PAGO = 24 Then
                Importe_retencion_IIBB_Y_SUSS = Importe_retencion_IIBB_Y_SUSS + dr.IMPORTE_HABER - dr.IMPORTE_DEBE
            End If
        Next

        Return Importe_retencion_IIBB_Y_SUSS

    End Function


    Private Sub dg_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCOMPRAS_FACTURAS.GotFocus
        ' The invoice grid shows a flat single border while focused and goes back to a 3D border
        ' on losing focus, as a visible focus cue.
        dgCOMPRAS_FACTURAS.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub dg_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCOMPRAS_FACTURAS.LostFocus
        dgCOMPRAS_FACTURAS.BorderStyle = BorderStyle.Fixed3D
    End Sub

End Class
