Partial Public Class frmMovimientos_ventas_facturas_manual_C

    Private Sub cmdBuscarCliente_Click(sender As Object, e As EventArgs) Handles cmdBuscarCliente.Click
        PadrónDeClientesToolStripMenuItem_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Limpia los datos del cliente y, si el numero es de un cliente de la empresa, los carga desde
    ''' TABLA_CLIENTES (como en la factura manual A).
    ''' </summary>
    Private Sub txtNumero_cliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente.LostFocus

        Dim Numero_cliente As Integer

        txtTipo_documento.SelectedIndex = -1
        txtNumero_documento.Text = ""
        txtNombre.Text = ""
        txtTipo_condicion_iva.SelectedIndex = -1
        txtCondicion_venta.SelectedIndex = -1
        txtCalle.Text = ""
        txtNumero_casa.Text = ""
        txtPiso.Text = ""
        txtDpto.Text = ""
        txtLocalidad.Text = ""
        txtCP.Text = ""
        If txtCodigo_provincia.Items.Count > 0 Then
            txtCodigo_provincia.SelectedIndex = 0
        End If

        txtNumero_cliente.Text = txtNumero_cliente.Text.Trim

        If Int32.TryParse(txtNumero_cliente.Text, Numero_cliente) = False Then
            Exit Sub
        End If

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            Using cm As New SqlClient.SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn)
                cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cm.Parameters.AddWithValue("@NUMERO", Numero_cliente)

                Using dr As SqlClient.SqlDataReader = cm.ExecuteReader
                    If dr.Read = True Then
                        txtTipo_documento.SelectedValue = dr("TIPO_DOCUMENTO")
                        txtNumero_documento.Text = dr("NUMERO_DOCUMENTO").ToString
                        txtNombre.Text = dr("NOMBRE").ToString
                        txtTipo_condicion_iva.SelectedValue = dr("CONDICION_IVA")
                        txtCondicion_venta.SelectedValue = dr("CONDICION_VENTA")
                        txtCalle.Text = dr("CALLE").ToString
                        txtNumero_casa.Text = dr("NUMERO_CASA").ToString
                        txtPiso.Text = dr("PISO").ToString
                        txtDpto.Text = dr("DPTO").ToString
                        txtLocalidad.Text = dr("LOCALIDAD").ToString
                        txtCP.Text = dr("CP").ToString
                        txtCodigo_provincia.SelectedValue = dr("CODIGO_PROVINCIA")
                    End If
                End Using
            End Using
        End Using

    End Sub

End Class
