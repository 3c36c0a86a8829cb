' Event handlers of the payment-order form for the supplier choice, adding purchase invoices and
' picking the income-tax withholding regime. The one-off supplier option clears the supplier
' fields, opens name and document to typing and locks the account-based controls. Adding invoices
' checks the typed number, opens a selection dialog, copies back the checked rows and then totals
' with TOTALIZA. The regime code may come from a search or be typed, and both fill the description
' through the same two-step table lookup.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTABLA_NUMERADORES_SUCURSALES
Imports Fenix_Datos_GT
Imports Fenix_Impresion_preimpreso_GT.mImpresion_Formularios
Imports Fenix_Generacion_Factuas_Borrador_GT.mFacturasBorrador
Imports Fenix_Mensajes_Pantalla
Imports EvriRex.oDriver_IF
Imports Fenix_Codigo_Impuestos_Dinamico_GT.mCalculos
Imports Fenix_Codigo_Impuestos_Dinamico_GT.mCalculos.CValida_alicuota_retencion_ganancias
Imports Fenix_Codigo_Impuestos_Dinamico_GT.mCalculos.TIPO_VALIDA_ALICUOTA
Imports Fenix_Seriales_GT
Imports Fenix_Generador_Listados.oListados
Imports Fenix_Impresion_preimpreso_GT.mImpresion_Formularios.oImpresion_Preimpreso
Imports Fenix_Encripta_Lib.oEncripta
Imports System.Drawing.Printing

Partial Public Class frmMovimientos_ordenes_pago_grabar
    Inherits System.Windows.Forms.Form


    Private Sub opProveedor_eventual_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opEventual.CheckedChanged

        ' Acts only on becoming checked; unchecking changes nothing here.
        If Me.opEventual.Checked Then

            Me.txtNumero_proveedor.Text = ""
            Me.txtNombre.Text = ""
            Me.txtNumero_documento.Text = ""

            ' Resets the document type to the first list entry, so each one-off supplier starts
            ' from a known type.
            Me.txtTipo_documento.SelectedIndex = 0

            Me.txtTipo_documento.Enabled = True
            Me.txtNumero_documento.Enabled = True
            Me.txtNombre.Enabled = True
            ' Account number, its search, the current-account advance and the new-supplier button
            ' are locked, so the supplier is given only by the typed name and document.
            Me.txtNumero_proveedor.Enabled = False
            Me.cmdBuscarCuenta.Enabled = False

            Me.txtImporte_adelanto_ctacte.Enabled = False
            Me.cmdNuevo_proveedor.Enabled = False

            Me.txtNombre.Focus()

        End If

    End Sub
    Private Sub NuevoFacturaVendedorToolStripButton1_Click(sender As Object, e As EventArgs)

        Dim _Numero_proveedor As Integer

        If Integer.TryParse(Me.txtNumero_proveedor.Text, _Numero_proveedor) = False Then

            oMessageBox.MostrarError("Número de cuenta inválido.", "MOVIMIENTOS > ORDENES DE PAGO > Agregar factura.", "", Nothing)

            Exit Sub

        End If

        ' An unknown number stops here, before the dialog opens.
        If oTABLA_VENDEDORES.EXISTE(_Numero_proveedor) = False Then

            oMessageBox.MostrarError("Número de vendedor inexistente.", "MOVIMIENTOS > ORDENES DE PAGO > Agregar factura", "", Nothing)

            Exit Sub

        End If

        With frmMovimientos_ordenes_pago_compras_facturas

            .PARAMETRO_REGISTRO_ORDEN_PAGO = Me.PARAMETRO_REGISTRO

            .PARAMETRO_NUMERO_PROVEEDOR = _Numero_proveedor

            .PARAMETRO_DATATABLE_REMOVES = dsMovimientos_ordenes_pago.COMPRAS_FACTURAS

            .ShowDialog()

            If .CANCELADO = False Then

                For Each _Registro As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow In .dtCOMPRAS_FACTURAS

                    If _Registro.CHECKED Then

                        ' ImportRow copies each checked row into the order's table; unchecked rows
                        ' are dropped, and TOTALIZA runs once after the loop.
                        dsMovimientos_ordenes_pago.COMPRAS_FACTURAS.ImportRow(_Registro)

                    End If

                Next

                TOTALIZA()

            End If

            ' Runs whether or not the dialog was cancelled, after its rows are copied, since a
            ' form shown with ShowDialog is not disposed on closing.
            .Dispose()

        End With

    End Sub
    Private Sub cmdBuscarCodigoRegimenRetencionGanancias_Click(sender As Object, e As EventArgs) Handles cmdBuscarCodigoRegimenRetencionGanancias.Click

        If oBuscar_codigo_regimen_ganancias.Buscar(Integer.MinValue) Then

            Me.txtCodigo_regimen_retencion_ganancias.Text = oBuscar_codigo_regimen_ganancias.CODIGO.ToString

            ' SELECT_CODIGO maps the regime code, and its result is what SELECT_CONCEPTO_RETENCION
            ' takes to return the description.
            Me.txtDescripcion_regimen_retencion_ganancias.Text = oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_CONCEPTO_RETENCION(oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_CODIGO(oBuscar_codigo_regimen_ganancias.CODIGO))

        End If

    End Sub
    Private Sub txtCodigo_regimen_retencion_ganancias_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_regimen_retencion_ganancias.GotFocus

        Me.txtCodigo_regimen_retencion_ganancias.SelectAll()

    End Sub
    Private Sub txtCodigo_regimen_retencion_ganancias_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_regimen_retencion_ganancias.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SOLO_NUMEROS_ENTEROS)

    End Sub
    Private Sub txtCodigo_regimen_retencion_ganancias_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_regimen_retencion_ganancias.LostFocus

        Dim _codigo As Integer

        ' A blank or non-numeric code clears the description but keeps the typed text; a number
        ' with no regime below does the same.
        If Integer.TryParse(Me.txtCodigo_regimen_retencion_ganancias.Text, _codigo) = False Then

            Me.txtDescripcion_regimen_retencion_ganancias.Text = ""

            Exit Sub

        End If

        If oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.EXISTE_CODIGO_REGIMEN(_codigo) = False Then

            Me.txtDescripcion_regimen_retencion_ganancias.Text = ""

            Exit Sub

        End If

        Me.txtDescripcion_regimen_retencion_ganancias.Text = oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_CONCEPTO_RETENCION(oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_CODIGO(_codigo))

    End Sub

End Class
