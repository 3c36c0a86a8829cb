' Loads a saved PARAMETRO_REGISTRO record into the form, or prepares a new one, and keeps its
' client data in step with TABLA_CLIENTES. On Load the amount boxes are zeroed. A nonzero
' PARAMETRO_REGISTRO makes Load read the header from VENTAS_PRESUPUESTOS and copy its lines from
' VENTAS_PRESUPUESTOS_ITEMS into dtITEMS; a zero value gets a validity date computed from today
' instead. Leaving the client-number box fills the client fields from TABLA_CLIENTES; the sale
' condition, discount and price list are filled only when no record was loaded. Load, the discount
' box and the client lookup all end by calling TOTALIZA. Load also sets the shared counter renglon
' so that new lines are numbered after the stored ones.
Option Strict On
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.oTABLA_ITEMS_VENTA_PRECIOS
Imports Fenix_Datos_GT.DataSetVENTAS_PRESUPUESTOS
Imports ZenlaNix
Imports ZenlaNix.oConfiguracionLocal
Imports ZenlaNix.mConfiguracionLocal
Imports Fenix_Datos_GT.oTABLA_CUITS
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.oTABLA_CLIENTES
Imports Fenix_Datos_GT.mSISTEMA
Imports Fenix_Datos_GT.oTABLA_VENDEDORES
Imports Fenix_Datos_GT.DataSetVENTAS_FACTURAS
Partial Public Class frmMovimientos_ventas_presupuestos_grabar
    Inherits System.Windows.Forms.Form

#Region "Load"
    Private Sub frmMovimientos_ventas_presupuestos_comprobante1_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load

        ' Called first in Load, before TOTALIZA runs at the end of this method.
        oMovimientos_ventas_facturas_impuestos_calculo.IniciaCompilador()

        ' The mask "###,###,##0.00" shows 0 as "0.00" and, for example, 1234567.5 as
        ' "1,234,567.50", with separators taken from the current culture.
        txtPorcentaje_descuento.Text = Format(0, "###,###,##0.00")

        txtImporte_subtotal.Text = Format(0, "###,###,##0.00")
        txtImporte_iva.Text = Format(0, "###,###,##0.00")
        txtImporte_impuestos_internos.Text = Format(0, "###,###,##0.00")
        txtImporte_otros_impuestos.Text = Format(0, "###,###,##0.00")
        txtImporte_total.Text = Format(0, "###,###,##0.00")

        ' Tooltips are active only when the local configuration value TOOLTIP is exactly 1.
        ToolTip1.Active = (oConfiguracionLocal.TOOLTIP = 1)

        ' The "00000" mask pads the point of sale to five digits, so 3 shows as "00003".
        PuntoVentaToolStripStatusLabel2.Text = "PUNTO DE VENTA: " & Format(PARAMETRO_PUNTO_VENTA, "00000")  '18-06-2014
        '==============================================================================================================
        'INICIALIZACION DE VARIABLES PARA CALCULO DE FACTURA
        '==============================================================================================================

        txtImporte_subtotal.Text = Format(0, "###,###,##0.00")
        ' This block repeats the resets above and also zeroes txtImporte_descuento, which the
        ' first block leaves alone.
        txtImporte_descuento.Text = Format(0, "###,###,##0.00")
        txtImporte_iva.Text = Format(0, "###,###,##0.00")
        txtImporte_impuestos_internos.Text = Format(0, "###,###,##0.00")
        txtImporte_otros_impuestos.Text = Format(0, "###,###,##0.00")
        txtImporte_total.Text = Format(0, "###,###,##0.00")

        ToolTip1.Active = (oConfiguracionLocal.TOOLTIP = 1)

        ' A nonzero PARAMETRO_REGISTRO loads a stored record for editing; zero starts a new one.
        If PARAMETRO_REGISTRO <> 0 Then

            PanelNumero.Visible = True

            ' The header read and the item fill share this one connection, which is closed when
            ' the outer Using ends.
            Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()

                ' A record is identified by three keys together: REGISTRO_CUIT, NUMERO_LOCAL and
                ' REGISTRO.
                Using cm As New SqlCommand("SELECT * FROM VENTAS_PRESUPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cm.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    cm.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    Dim dr As SqlDataReader = cm.ExecuteReader()
                    ' Only the first matching row is read, and every field below comes from it.
                    dr.Read()

                    txtFecha.Text = Format(dr.Item("FECHA"), "dd/MM/yyyy")
                    txtNumero1.Text = Format(dr.Item("NUMERO1"), "00000")
                    txtNumero2.Text = Format(dr.Item("NUMERO2"), "00000000")

                    ' A null NUMERO_CLIENTE selects the occasional-client option with an empty
                    ' number box; any value selects the registered-client option.
                    If dr.Item("NUMERO_CLIENTE") IsNot DBNull.Value Then
                        txtNumero_cliente.Text = dr.Item("NUMERO_CLIENTE").ToString
                        opCliente_registrado.Checked = True
                    Else
                        txtNumero_cliente.Text = ""
                        opCliente_eventual.Checked = True
                    End If

                    ' Assigning SelectedValue selects the combo entry whose value member equals
                    ' the stored code.
                    txtTipo_documento.SelectedValue = dr.Item("TIPO_DOCUMENTO")
                    txtNumero_documento.Text = dr.Item("numero_documento").ToString

                    txtNombre.Text = dr.Item("NOMBRE").ToString

                    txtTipo_condicion_iva.SelectedValue = dr.Item("condicion_iva")

                    txtCalle.Text = dr.Item("calle").ToString
                    txtNumero_casa.Text = dr.Item("numero_casa").ToString
                    txtPiso.Text = dr.Item("piso").ToString
                    txtDpto.Text = dr.Item("dpto").ToString
                    txtLocalidad.Text = dr.Item("localidad").ToString
                    txtCP.Text = dr.Item("cp").ToString
                    txtCodigo_provincia.SelectedValue = dr.Item("codigo_provincia")

                    txtCondicion_venta.SelectedValue = dr.Item("condicion_venta")
                    txtDescripcion.Text = dr.Item("descripcion").ToString


                    ' The percentage uses the "0.00" mask, with no group separators, while the
                    ' discount amount below uses the grouped mask.
                    txtPorcentaje_descuento.Text = Format(dr.Item("PORCENTAJE_DESCUENTO"), "0.00") '11-03-2015
                    txtImporte_descuento.Text = Format(CDec(dr.Item("importe_descuento")), "###,###,##0.00")

                    txtCodigo_lista_precios.SelectedValue = dr.Item("codigo_lista_precios")

                    txtFecha_vigencia.Text = Format(dr.Item("fecha_vigencia"), "dd/MM/yyyy")

                    ' Replaces the seller parameter with the record's own seller, so the
                    ' REGISTRO_PERFIL_VENTAS lookup at the end of Load uses that seller.
                    PARAMETRO_NUMERO_VENDEDOR = CInt(dr.Item("NUMERO_VENDEDOR"))

                    ' The reader must be closed before the adapter below runs, because an
                    ' SqlConnection allows only one open reader at a time unless multiple active
                    ' result sets are enabled.
                    dr.Close()
                End Using

                Using adp As New SqlDataAdapter("SELECT * FROM VENTAS_PRESUPUESTOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                    adp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    adp.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    adp.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    ' Typed table for the stored lines; each row is copied into dtITEMS below.
                    Dim dt As New VENTAS_PRESUPUESTOS_ITEMSDataTable
                    adp.Fill(dt)

                    ' Each stored line becomes a new dtITEMS row. Under Option Strict On, the
                    ' Format and CStr results can only be assigned to String columns, so CANTIDAD,
                    ' PRECIO_NETO and the amounts are kept as display text in dtITEMS.
                    For r As Integer = 0 To dt.Rows.Count - 1
                        Dim row As VENTAS_PRESUPUESTOS_ITEMSRow = CType(dt.Rows(r), VENTAS_PRESUPUESTOS_ITEMSRow)

                        Dim dr As DataSetMovimientos_ventas_presupuesto.ITEMSRow = dtITEMS.NewITEMSRow
                        dr.RENGLON = row.RENGLON
                        dr.CODIGO = row.CODIGO
                        dr.DESCRIPCION = row.DESCRIPCION
                        dr.TIPO_UNIDAD_MEDIDA = row.TIPO_UNIDAD_MEDIDA
                        dr.UNIDAD_MEDIDA = row.UNIDAD_MEDIDA
                        dr.PORCENTAJE_IMPUESTO_INTERNO = row.PORCENTAJE_IMPUESTO_INTERNO
                        dr.IMPUESTO_INTERNO_FIJO = row.IMPUESTO_INTERNO_FIJO
                        dr.IMPUESTO_ICLYGN = row.IMPUESTO_ICLYGN
                        dr.IMPUESTO_TH = row.IMPUESTO_TH
                        dr.CANTIDAD = CStr(row.CANTIDAD)
                        ' The price is formatted with the global FORMATO_PRECIO mask, not with the
                        ' two-decimal mask used for the amounts.
                        dr.PRECIO_NETO = Format(row.PRECIO, FORMATO_PRECIO)
                        dr.PORCENTAJE_BONIFICACION = Format(row.PORCENTAJE_BONIFICACION, "###,###,##0.00")
                        dr.IMPORTE_BONIFICACION = Format(row.IMPORTE_BONIFICACION, "###,###,##0.00")
                        dr.TIPO_PORCENTAJE_IVA = row.TIPO_PORCENTAJE_IVA
                        dr.PORCENTAJE_IVA = row.PORCENTAJE_IVA
                        dr.IMPORTE_TOTAL = Format(row.IMPORTE_TOTAL, "###,###,##0.00")
                        dr.TIPO_ITEM_STOCK = row.TIPO_ITEM_STOCK
                        ' Every line takes the price list from the header combo, which was set
                        ' from the stored record above.
                        dr.CODIGO_LISTA_PRECIOS = CInt(txtCodigo_lista_precios.SelectedValue)
                        ' PRECIO_TABLA_ITEMS holds the current list price for this code from the
                        ' price table, separate from the stored PRECIO copied into PRECIO_NETO.
                        dr.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(row.CODIGO, CInt(txtCodigo_lista_precios.SelectedValue))

                        dtITEMS.Rows.Add(dr)
                    Next
                End Using
            End Using

            If txtNumero_cliente.Text <> "" Then
                opCliente_registrado.Checked = True
            End If

            Dim auxRenglon As Short = -1
            For Each row As DataRow In dtITEMS.Rows
                If CShort(row.Item("renglon")) > auxRenglon Then
                    auxRenglon = CShort(row.Item("renglon"))
                End If
            Next
            renglon = CShort(auxRenglon + 1)

        Else
            ' A new record has no number yet, so the number panel is hidden.
            PanelNumero.Visible = False

            renglon = 0 'ITEMS NUEVOS DE PRESUPUESTOS
            ' DateSerial rolls an overflowing day into the next month. For example, 28 January
            ' plus 10 days gives DateSerial(year, 1, 38), which is 7 February.
            txtFecha_vigencia.Text = Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day + SELECT_DIAS_VIGENCIA_PRESUPUESTO(mDB.REGISTRO_CUIT)), "dd/MM/yyyy")
        End If

        ' For a loaded record, PARAMETRO_NUMERO_VENDEDOR was just replaced with the record's own
        ' seller, so the profile follows that seller.
        REGISTRO_PERFIL_VENTAS = oTABLA_VENDEDORES.SELECT_REGISTRO_PERFIL_VENTAS(PARAMETRO_NUMERO_VENDEDOR)

        ' Load passes False here, while the handlers for user edits pass True.
        TOTALIZA(False)

        ' With DialogResult set to None, clicking Cancel does not close a modal form by itself;
        ' cmdCancelar_Click decides after asking the user to confirm.
        cmdCancelar.DialogResult = DialogResult.None
    End Sub
#End Region

#Region "KeyDown"
    Private Sub frmMovimientos_ventas_presupuestos_comprobante1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the save handler and Escape runs the cancel handler. Marking the key as handled
        ' stops further processing of it.
        If e.KeyCode = Keys.F12 Then
            cmdGrabar_Click(sender, e)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Porcentaje descuento"
    Private Sub txtPorcentaje_descuento_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje_descuento.KeyPress
        ' The discount box is filtered by the PORCENTAJE_DESCUENTO category of KeyPressed.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.PORCENTAJE_DESCUENTO)
    End Sub
    Private Sub txtPorcentaje_descuento_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtPorcentaje_descuento.LostFocus
        Dim PORCENTAJE_descuento As Decimal

        ' Text that does not parse is replaced by zero, so for example "abc" becomes "0.00" before
        ' the totals are recomputed.
        If Not Decimal.TryParse(txtPorcentaje_descuento.Text, PORCENTAJE_descuento) Then
            PORCENTAJE_descuento = 0D
        End If

        txtPorcentaje_descuento.Text = Format(PORCENTAJE_descuento, "###,###,##0.00")

        TOTALIZA(True) '3-03-2014
    End Sub
#End Region

#Region "Condicion IVA"
    Private Sub txtTipo_condicion_iva_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_iva.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SOLONROS)
    End Sub
#End Region

#Region "Nombre"
    Private Sub txtNombre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.GotFocus
        txtNombre.SelectAll()
    End Sub
    Private Sub txtNombre_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.LETRAS_MAY)
    End Sub
#End Region

#Region "Documento"
    Private Sub txtNumero_documento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_documento.GotFocus
        txtNumero_documento.SelectAll()
    End Sub
    Private Sub txtNumero_documento_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SOLONROS)
    End Sub

    Private Sub txtTipo_documento_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SOLONROS)
    End Sub
#End Region

#Region "Condicion Venta"
    Private Sub txtCondicion_venta_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SOLONROS)
    End Sub
#End Region

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Answering No leaves the form open and unchanged. Yes sets CANCELADO and hides the form
        ' instead of closing it, so the caller can still read CANCELADO and the form's state.
        Dim result = MessageBox.Show("Está seguro que desea cancelar el comprobante?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        CANCELADO = True
        Me.Hide()
    End Sub


    Private Sub txtConcepto_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SOLONROS)
    End Sub

    Private Sub txtLocalidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocalidad.GotFocus
        txtLocalidad.SelectAll()
    End Sub

    Private Sub txtLocalidad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalidad.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.LETRAS_MAY)
    End Sub

    Private Sub txtCP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCP.GotFocus
        txtCP.SelectAll()
    End Sub

    Private Sub txtCP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SOLODIGITOS)
    End Sub

    Private Sub txtNumero_cliente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente.GotFocus
        txtNumero_cliente.SelectAll()
    End Sub

    Private Sub txtNumero_cliente_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown
        ' Enter moves the focus to dg, and F3 opens the client search.
        If e.KeyCode = Keys.Enter Then
            dg.Focus()
        ElseIf e.KeyCode = Keys.F3 Then '29-08-2013
            cmdBuscarCliente_Click(sender, e)
        End If
    End Sub

    Private Sub txtNumero_cliente_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
    End Sub


    Private Sub txtNumero_cliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente.LostFocus
        Dim NUMERO_cliente As Integer

        ErrorDatosToolStripStatusLabel2.Text = ""

        ' An unparseable number stops here only when the registered option is checked. With the
        ' occasional option, NUMERO_cliente stays 0 and the lookup below runs with 0.
        If opCliente_registrado.Checked And Not Integer.TryParse(txtNumero_cliente.Text, NUMERO_cliente) Then
            ErrorDatosToolStripStatusLabel2.Text = "Número de cliente inválido."
            Exit Sub
        End If

        ' The full client row is queried only after EXISTE confirms the number.
        If oTABLA_CLIENTES.EXISTE(NUMERO_cliente) Then
            Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()

                Using cm As New SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT And NUMERO = @NUMERO", cn)
                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cm.Parameters.AddWithValue("@NUMERO", NUMERO_cliente)
                    Dim dr As SqlDataReader = cm.ExecuteReader()

                    If dr.Read Then
                        txtTipo_documento.SelectedValue = dr.Item("TIPO_DOCUMENTO")
                        txtNumero_documento.Text = dr.Item("numero_documento").ToString
                        txtNombre.Text = dr.Item("NOMBRE").ToString
                        txtTipo_condicion_iva.SelectedValue = dr.Item("condicion_iva")

                        txtCalle.Text = dr.Item("calle").ToString
                        txtNumero_casa.Text = dr.Item("numero_casa").ToString
                        txtPiso.Text = dr.Item("piso").ToString
                        txtDpto.Text = dr.Item("dpto").ToString

                        txtLocalidad.Text = dr.Item("localidad").ToString
                        txtCP.Text = dr.Item("cp").ToString
                        txtCodigo_provincia.SelectedValue = dr.Item("codigo_provincia")

                        ' Only a new record (PARAMETRO_REGISTRO = 0) takes the sale condition,
                        ' discount and price list from the client; a loaded record keeps its
                        ' stored values.
                        If PARAMETRO_REGISTRO = 0 Then
                            txtCondicion_venta.SelectedValue = dr.Item("condicion_venta")
                            txtPorcentaje_descuento.Text = Format(dr.Item("porcentaje_descuento"), "###,###,##0.00")

                            ' Price list fallback: the client's own list first, then
                            ' PARAMETRO_CODIGO_LISTA_PRECIOS unless it holds Integer.MinValue, and
                            ' otherwise no selection (-1).
                            If dr.Item("codigo_lista_precios") IsNot DBNull.Value Then
                                txtCodigo_lista_precios.SelectedValue = dr.Item("codigo_lista_precios")
                            Else
                                If PARAMETRO_CODIGO_LISTA_PRECIOS <> Integer.MinValue Then
                                    txtCodigo_lista_precios.SelectedValue = PARAMETRO_CODIGO_LISTA_PRECIOS
                                Else
                                    txtCodigo_lista_precios.SelectedIndex = -1
                                End If
                            End If
                        End If

                        ' Focus moves to the scanner box only when that box is shown.
                        If txtEscaner.Visible Then
                            txtEscaner.Focus()
                        End If


                    End If

                    dr.Close()
                End Using
            End Using
        End If

        ' A missing IVA condition stops the handler before TOTALIZA and the balance lookup run,
        ' and leaves the error in the status bar.
        If txtTipo_condicion_iva.SelectedValue Is Nothing Then
            ErrorDatosToolStripStatusLabel2.Text = "Condición IVA inválido."
            Exit Sub
        End If

        ErrorDatosToolStripStatusLabel2.Text = ""

        TOTALIZA(True)

        ' The account balance shown is for NUMERO_cliente in the currency parsed from
        ' txtTipo_moneda through CByte into TiposMonedaENUM.
        ResumenCuentaToolStripStatusLabel2.Text = Format(CDbl(SELECT_CTACTE_SALDO(NUMERO_cliente, Date.MinValue, Date.MinValue, True, True, CType(CByte(txtTipo_moneda.Text), TiposMonedaENUM))), "###,###,##0.00")
    End Sub
#Region "Limpiar pantalla"
    ''' <summary>
    ''' Clears the client and address fields and the account balance. The province combo goes back
    ''' to its first entry when it has any, rather than to no selection.
    ''' </summary>
    Private Sub LimpiarPantalla()
        txtTipo_documento.SelectedIndex = -1
        txtNumero_documento.Text = ""
        txtNombre.Text = "" '20-10-2012
        txtTipo_condicion_iva.SelectedIndex = -1 '20-10-2012
        txtCondicion_venta.SelectedIndex = -1

        txtCalle.Text = ""
        txtNumero_casa.Text = ""
        txtPiso.Text = ""
        txtDpto.Text = ""

        txtLocalidad.Text = ""
        txtCP.Text = ""
        If txtCodigo_provincia.Items.Count > 0 Then txtCodigo_provincia.SelectedIndex = 0

        txtMail.Text = ""
        txtCodigo_lista_precios.SelectedIndex = -1

        ResumenCuentaToolStripStatusLabel2.Text = ""

    End Sub
#End Region
    Private Sub cmdBuscarCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCliente.Click
        ' The search button and F3 both open the client registry through the menu item's handler.
        PadrónDeClientesToolStripMenuItem_Click(sender, e)
    End Sub
    Private Sub HabilitacionControles(ByVal habilitar As Boolean)

        ' While the occasional option is checked, the client number box and the search button keep
        ' whatever state they already have; all other listed controls follow habilitar.
        If Not opCliente_eventual.Checked Then
            txtNumero_cliente.Enabled = habilitar
            cmdBuscarCliente.Enabled = habilitar
        End If

        txtNombre.Enabled = habilitar
        txtNumero_documento.Enabled = habilitar
        txtTipo_documento.Enabled = habilitar
        txtTipo_condicion_iva.Enabled = habilitar
        txtCalle.Enabled = habilitar
        txtNumero_casa.Enabled = habilitar
        txtPiso.Enabled = habilitar
        txtDpto.Enabled = habilitar
        txtLocalidad.Enabled = habilitar
        txtCP.Enabled = habilitar
        txtCodigo_provincia.Enabled = habilitar
        txtCondicion_venta.Enabled = habilitar
        cmdCancelar.Enabled = habilitar
        opCliente_registrado.Enabled = habilitar
        opCliente_eventual.Enabled = habilitar

    End Sub

    Private Sub Imprimir_impresora_windows_preimpreso(ByVal oFormatoFacturaXML As ClassFormatoComprobanteXML)
        Dim dialogo_impresion = New PrintDialog

        ' Cancelling the print dialog returns before anything is printed.
        If dialogo_impresion.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Dim AUX_PRINTER_NAME As String = dialogo_impresion.PrinterSettings.PrinterName

        For Each p As VB6.Printer In Printers
            If p.DeviceName = AUX_PRINTER_NAME Then
            End If
        Next


        ' Printing is handed off with the current local number and record number only; the XML
        ' format parameter is not passed on.
        oMovimientos_ventas_presupuestos_imprimir.ImprimirPresupuesto(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO)

    End Sub


End Class
