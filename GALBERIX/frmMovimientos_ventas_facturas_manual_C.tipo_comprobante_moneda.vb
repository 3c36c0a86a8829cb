' Handlers for the manual sales-invoice form cover removing item rows, keeping the voucher type
' combo and its AFIP code box in step, choosing the invoice currency and exchange rate, and
' choosing the price list. Removing a row is refused while remittance imputations reference that
' row in either direction; otherwise the row leaves dtITEMS and TOTALIZA recomputes totals. The
' AFIP code box and the voucher combo update each other: LostFocus sets the combo, and the combo's
' SelectedIndexChanged rewrites the box from the selected type.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_facturas_manual_C
    Inherits System.Windows.Forms.Form

    'PARAMETROS DE ENTRADA

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton3.Click
        If dg.CurrentRow IsNot Nothing Then
            Dim vCurrent_renglon = CShort(dg.CurrentRow.Cells(dgcRenglon.Name).Value)
            ' The row is looked up before the checks but is removed only after both imputation
            ' counts come back zero; indexing (0) takes the first row whose RENGLON matches the
            ' grid's current row.
            Dim drItems = CType(dtITEMS.Select("RENGLON = '" & vCurrent_renglon.ToString & "'")(0), DataSetMovimientos_ventas_facturas_C.ITEMSRow)
            ' Remittances imputing this invoice row block removal, so the link is never left
            ' pointing at a missing row.
            If oVENTAS_REMITOS_FACTURAS.SELECT_COUNT_REGISTRO_FACTURA_RENGLON_FACTURA(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, vCurrent_renglon) > 0 Then
                oMessageBox.MostrarError("No puede realizarse la operación porque uno o más remitos imputan este renglón.",
                                         "Quitar renglón de factura.",
                                         "Elimine todas las imputaciones de remitos a este renglón (rectificar imputación de facturas en el módulo Remitos).",
                                         Nothing)
                Exit Sub
            End If
            If oVENTAS_FACTURAS_REMITOS.COUNT_VENTAS_FACTURAS_REMITOS(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, vCurrent_renglon) > 0 Then
                oMessageBox.MostrarError("No puede realizarse la operación porque el renglón imputa uno o más remitos.",
                                         "Quitar renglón de factura.",
                                         "Elimine todas las imputaciones del renglón a los remitos (rectificar imputación de remitos en el módulo Facturación).",
                                         Nothing)
                Exit Sub
            End If
            ' After removal, TOTALIZA recomputes the invoice totals from the remaining rows.
            dtITEMS.Rows.Remove(drItems)
            TOTALIZA()
        End If
    End Sub
    Private Sub txtTipo_comprobante_afip_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_comprobante_afip.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.KeyPressENUM_EnteroSinSigno)
    End Sub
    Private Sub txtTipo_comprobante_afip_LostFocus(sender As Object, e As EventArgs) Handles txtTipo_comprobante_afip.LostFocus
        txtTipo_comprobante_afip.Text = txtTipo_comprobante_afip.Text.Trim
        If Not txtTipo_comprobante_afip.Text = "" Then
            Dim vTipo_comprobante_afip As Short
            If Not Short.TryParse(txtTipo_comprobante_afip.Text, vTipo_comprobante_afip) Then
                ' Clearing the selection raises SelectedIndexChanged with SelectedValue Nothing,
                ' which in turn blanks the AFIP code box.
                txtTipo_comprobante.SelectedIndex = -1
            Else
                ' An AFIP code that does not exist leaves the current combo selection as it was.
                If oTIPOS_COMPROBANTE.EXISTE_TIPO_AFIP(vTipo_comprobante_afip) Then
                    ' Setting SelectedValue fires SelectedIndexChanged, which writes the AFIP code
                    ' of the chosen type back into the box.
                    txtTipo_comprobante.SelectedValue = oTIPOS_COMPROBANTE.SELECT_TIPO(vTipo_comprobante_afip)
                End If
            End If
        End If
    End Sub
    Private Sub txtTipo_comprobante_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtTipo_comprobante.SelectedIndexChanged
        If txtTipo_comprobante.SelectedValue Is Nothing Then
            txtTipo_comprobante_afip.Text = ""
        Else
            ' -32768 (Short.MinValue) returned for the selected type leaves the AFIP box empty
            ' instead of showing that number.
            If Not oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CShort(txtTipo_comprobante.SelectedValue)) = -32768 Then
                txtTipo_comprobante_afip.Text = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(CShort(txtTipo_comprobante.SelectedValue)).ToString
            Else
                txtTipo_comprobante_afip.Text = ""
            End If
        End If
    End Sub
    Private Sub cmdBuscarTipoComprobante_Click(sender As Object, e As EventArgs) Handles cmdBuscarTipoComprobante.Click
        ' A nonzero result from Buscar means a type was picked, and TIPO then holds it; zero
        ' leaves the form unchanged.
        If oBuscarTiposComprobante.Buscar <> 0 Then
            txtTipo_comprobante.SelectedValue = oBuscarTiposComprobante.TIPO
            txtTipo_comprobante.Focus()
        End If
    End Sub
    Private Sub TipoMonedaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TipoMonedaExtranjeraToolStripMenuItem.Click
        Dim _TipoMoneda As mTiposGeneral.TiposMonedaENUM = oBuscar_tipos_moneda.Buscar(True)
        If _TipoMoneda <> 0 Then
            Dim vcotiz As Decimal = 1
            ' The stored exchange rate for the chosen currency is offered as the InputBox default,
            ' so the user can simply confirm it.
            Dim vCotizacion As String = oTIPOS_MONEDA.SELECT_COTIZACION(_TipoMoneda).ToString
            vCotizacion = InputBox("Ingrese la cotización por " & vbNewLine & oTIPOS_MONEDA.SELECT_DESCRIPCION(_TipoMoneda), , vCotizacion)
            ' An empty answer, which is what InputBox returns on cancel, leaves the current
            ' currency fields unchanged.
            If vCotizacion <> "" Then
                ' Decimal.TryParse follows the current culture's separators; on failure all three
                ' currency fields keep their previous values.
                If Not Decimal.TryParse(vCotizacion, vcotiz) Then
                    oMessageBox.MostrarError("Importe inválido.",
                           "MOVIMIENTOS > VENTAS > FACTURACION > Moneda")
                    Exit Sub
                End If
                txtTipo_moneda.Text = _TipoMoneda
                txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(_TipoMoneda)
                ' The rate is shown with four decimals, e.g. 1234.5 becomes 1234.5000.
                txtCotizacion_moneda.Text = Format(vcotiz, "0.0000")
            End If
        End If
    End Sub
    Private Sub MonedaLocalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MonedaLocalToolStripMenuItem.Click
        txtTipo_moneda.Text = mVariablesGlobales.MONEDA_LOCAL
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(mVariablesGlobales.MONEDA_LOCAL)
        ' Local currency always carries a rate of 1, shown as 1 with four decimals.
        txtCotizacion_moneda.Text = Format(1, "0.0000")
    End Sub
    Private Sub ListaPreciosToolStripButton1_Click(sender As Object, e As EventArgs) Handles ListaPreciosToolStripButton1.Click
        Dim vcodigo_lista_precios As Integer = oBuscar_listas_precio.Buscar(Integer.MinValue)
        ' Nothing for an Integer is 0, so any nonzero code returned by the search replaces the
        ' list price code and its status label.
        If vcodigo_lista_precios <> Nothing Then
            PARAMETRO_CODIGO_LISTA_PRECIOS = vcodigo_lista_precios
            txtCodigoListaPreciosToolStripStatusLabel6.Text = PARAMETRO_CODIGO_LISTA_PRECIOS.ToString
        End If
    End Sub
End Class
