' Computes the totals of a purchase invoice and loads supplier details into the form. TOTALIZA
' adds up the item rows to get the subtotal. It then adds the IIBB and local perception rows from
' the tax table and the typed other-taxes amount, and writes each figure as formatted text.
' Leaving the supplier-number box clears the supplier fields. If the number parses and EXISTE
' accepts it, the handler reads that supplier's row from TABLA_PROVEEDORES and its account
' balance. The search button and F3 feed a chosen number into that same handler.
Imports Fenix_Datos_GT.mTiposGeneral

Partial Public Class frmMovimientos_compras_facturas_CB
    Inherits System.Windows.Forms.Form


    Private Sub TOTALIZA()

        Dim lSUBTOTAL As Decimal = 0
        Dim lIMPORTE_PERCEPCION_IIBB As Decimal = 0
        Dim lIMPORTE_PERCEPCION_LOCAL As Decimal = 0
        Dim lIMPORTE_OTROS_TRIBUTOS As Decimal


        ' The total is blanked first, so if the other-taxes parse below fails the total stays
        ' empty while the subtotal is still refreshed.
        txtImporte_total.Text = ""

        For Each oItems As DataSetMovimientos_compras_facturas_CB.ITEMSRow In dsMovimientos_compras_facturas_CB.ITEMS
            lSUBTOTAL += oItems.IMPORTE_TOTAL
        Next
        ' The pattern gives two decimals and group separators, so 1234.5 shows as 1,234.50 under a
        ' culture that uses a comma for grouping.
        txtImporte_subtotal.Text = Format(lSUBTOTAL, "###,###,##0.00")


        For Each oRow As DataSetMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_IMPUESTOSRow In dsMovimientos_compras_facturas_CB.COMPRAS_FACTURAS_IMPUESTOS
            Select Case oRow.TIPO_IMPUESTO
                Case TiposImpuestosENUM.PERCEPCION_INGRESOS_BRUTOS
                    lIMPORTE_PERCEPCION_IIBB += oRow.IMPORTE
                ' This case has no body, so PERCEPCION_IVA rows count toward none of the totals;
                ' tax types with no case are ignored too.
                Case TiposImpuestosENUM.PERCEPCION_IVA
                Case TiposImpuestosENUM.PERCEPCION_LOCAL
                    lIMPORTE_PERCEPCION_LOCAL += oRow.IMPORTE
            End Select
        Next


        ' Text that doesn't parse, such as an empty box, ends the method here, so the perception
        ' boxes keep their old values.
        If Not Decimal.TryParse(txtImporte_otros_tributos.Text, lIMPORTE_OTROS_TRIBUTOS) Then
            Exit Sub
        End If


        Me.txtImporte_percepcion_iibb.Text = Format(lIMPORTE_PERCEPCION_IIBB, "###,###,##0.00")
        Me.txtImporte_percepcion_municipal.Text = Format(lIMPORTE_PERCEPCION_LOCAL, "###,###,##0.00")

        txtImporte_otros_tributos.Text = Format(lIMPORTE_OTROS_TRIBUTOS, "###,###,##0.00")
        ' Worked example: items of 100 and 50, one IIBB row of 3, one local row of 2, and other
        ' taxes of 1 give 156.00.
        txtImporte_total.Text = Format(lSUBTOTAL + lIMPORTE_PERCEPCION_IIBB + lIMPORTE_PERCEPCION_LOCAL + lIMPORTE_OTROS_TRIBUTOS, "###,###,##0.00")

    End Sub

    Private Sub txtDescripcion_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.TEXTO)
    End Sub

    Private Sub txtNumero_cliente_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero_proveedor.GotFocus
        Me.txtNumero_proveedor.SelectAll()
    End Sub

    Private Sub txtNumero_cliente_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        ' F3 runs the same search as the button.
        If e.KeyCode = Keys.F3 Then cmdBuscarProveedor_Click(sender, e)
    End Sub
    Private Sub txtNumero_cliente_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub
    Private Sub txtNumero_proveedor_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero_proveedor.LostFocus


        ' Clearing comes first, so a blank, non-numeric or unknown number leaves the supplier
        ' fields empty.
        Me.LimpiarPantalla()

        txtNumero_proveedor.Text = txtNumero_proveedor.Text.Trim

        Dim lNumero_proveedor As Integer

        If Integer.TryParse(txtNumero_proveedor.Text, lNumero_proveedor) Then
            If Not Fenix_Datos_GT.oTABLA_PROVEEDORES.EXISTE(lNumero_proveedor) Then
                ' NO EXISTE EL PROVEEDOR
            Else

                Using lConexion As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    lConexion.Open()

                    Using lComando As New SqlClient.SqlCommand("SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", lConexion)
                        ' The supplier is looked up by both REGISTRO_CUIT and number, and only the
                        ' first row returned is read.
                        lComando.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                        lComando.Parameters.AddWithValue("@NUMERO", lNumero_proveedor)
                        Dim lLector As SqlClient.SqlDataReader = lComando.ExecuteReader

                        If lLector.Read Then

                            txtNombre.Text = lLector("NOMBRE").ToString
                            txtTipo_documento.SelectedValue = lLector("TIPO_DOCUMENTO")
                            txtNumero_documento.Text = lLector("numero_documento").ToString
                            txtCondicion_iva.SelectedValue = lLector("condicion_iva")

                            txtCodigo_jurisdiccion.SelectedValue = lLector("codigo_provincia")


                            txtNumero_insciibb.Text = lLector("numero_insciibb").ToString

                            txtCondicion_venta.SelectedValue = lLector("condicion_venta")

                        End If

                        lLector.Close()

                    End Using
                End Using

                ' The balance is fetched after the reader and connection are closed, and only for
                ' a supplier that EXISTE accepted.
                txtImporte_saldo_ctacte.Text = Format(Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_SALDO_CTACTE(lNumero_proveedor, Nothing, Nothing), "###,###,##0.00")

            End If
        End If

    End Sub
    Private Sub LimpiarPantalla()
        txtNumero_documento.Text = ""
        txtNombre.Text = ""

        txtCondicion_iva.SelectedIndex = -1
        txtCondicion_venta.SelectedIndex = -1
        txtCodigo_jurisdiccion.SelectedIndex = -1

        txtNumero_insciibb.Text = ""

        ' Zero is written in the same pattern, so the box shows 0.00 rather than being left blank.
        txtImporte_saldo_ctacte.Text = Format(0, "###,###,##0.00")

    End Sub

    Private Sub cmdBuscarProveedor_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarProveedor.Click
        Dim lru As Integer
        lru = oBuscar_proveedor.Buscar

        ' A result of 0 is taken as no selection, and focus returns to the number box.
        If lru = 0 Then
            Me.txtNumero_proveedor.Focus()
            Exit Sub
        Else
            Me.txtNumero_proveedor.Text = lru.ToString
            ' Calling the handler directly loads the supplier at once. The TAB sent below then
            ' moves focus away, which raises LostFocus, so the load runs a second time.
            Me.txtNumero_proveedor_LostFocus(sender, e)
            Me.txtNumero_proveedor.Focus()
            SendKeys.Send("{TAB}")
            Exit Sub
        End If

    End Sub

End Class
