' Loads an existing sales delivery note (remito) into this form, or prepares a new one, and fills
' the recipient header from a customer or a warehouse. On load, a nonzero PARAMETRO_REGISTRO reads
' the header from VENTAS_REMITOS, copies its lines into dtITEMS and fills the linked invoices into
' dsVENTAS_REMITOS. With a zero PARAMETRO_REGISTRO, the emission form instead chooses LETRA and
' which print or save button appears. Recipient data always comes from the txtNumero_cliente
' LostFocus handler, which cmdBuscarCliente_Click also calls after a search. That handler reads
' txtTipo_destinatario, so the recipient type must be chosen before a number is entered.
Imports Fenix_Datos_GT

Partial Public Class frmMovimientos_ventas_remitos_grabar
    Inherits System.Windows.Forms.Form

    Private Sub frmMovimientos_ventas_remitos_datos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Only local number 0 gets the invoice-imputation button; every other local has it hidden.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL = 0 Then
            Me.ImputarFacturasToolStripButton1.Visible = True
        Else
            Me.ImputarFacturasToolStripButton1.Visible = False
        End If

        ' A nonzero PARAMETRO_REGISTRO means an existing note is opened and its stored values
        ' replace the PARAMETRO_* values; zero means a new note built from the parameters already
        ' set.
        If PARAMETRO_REGISTRO <> 0 Then

            Using cn As New Data.SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()

                ' The header row is identified by the three-part key REGISTRO_CUIT, NUMERO_LOCAL
                ' and REGISTRO, which the item and invoice queries below reuse.
                Using cm As New Data.SqlClient.SqlCommand("SELECT * FROM VENTAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cm.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    cm.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                    Dim dr As Data.SqlClient.SqlDataReader

                    dr = cm.ExecuteReader

                    dr.Read()

                    Me.txtTipo_destinatario.SelectedValue = CType(dr("TIPO_DESTINATARIO"), mTiposGeneral.TiposDestinatarioRemitosVentaENUM)

                    ' A null warehouse is stored as -32768, and that value then shows in the
                    ' status bar.
                    If dr("NUMERO_ALMACEN") IsNot DBNull.Value Then
                        Me.PARAMETRO_NUMERO_ALMACEN = dr("NUMERO_ALMACEN")
                    Else
                        Me.PARAMETRO_NUMERO_ALMACEN = -32768
                    End If

                    ' Only letter "R" maps to the third-party-account type; any other stored
                    ' letter, including "X", loads as a classic remito.
                    If dr("letra").ToString = "R" Then
                        Me.PARAMETRO_TIPO_REMITO_VENTA = mTiposGeneral.TiposRemitoVentaENUM.REMITO_MERCADERIA_CUENTA_ORDEN_DE_TERCEROS
                    Else
                        Me.PARAMETRO_TIPO_REMITO_VENTA = mTiposGeneral.TiposRemitoVentaENUM.REMITO_CLASICO
                    End If

                    Me.PARAMETRO_TIPO_CONTROL_FACTURACION = CType(dr("tipo_control_facturacion"), mTiposGeneral.TiposControlFacturacionRemitoENUM)
                    Me.PARAMETRO_TIPO_FORMA_EMISION = CType(dr("tipo_forma_emision"), mTiposGeneral.TiposFormaEmisionRemitosENUM)
                    Me.LETRA = dr("LETRA").ToString
                    Me.PARAMETRO_PUNTO_VENTA = dr("NUMERO1")
                    Me.NUMERO2 = dr("NUMERO2")
                    Me.FECHA = dr("FECHA")
                    Me.txtNumero_cliente.Text = dr("NUMERO_CLIENTE").ToString
                    Me.txtNombre.Text = dr("NOMBRE").ToString
                    Me.txtNumero_documento.Text = dr("numero_documento").ToString
                    Me.txtTipo_documento.SelectedValue = dr("TIPO_DOCUMENTO")
                    Me.txtTipo_condicion_iva.SelectedValue = dr("condicion_iva")
                    Me.txtCondicion_venta.SelectedValue = dr("condicion_venta")
                    Me.txtNumero_Transportista.SelectedValue = dr("numero_transportista")
                    Me.txtCalle.Text = dr("calle").ToString
                    Me.txtNumero_casa.Text = dr("numero_casa").ToString
                    Me.txtPiso.Text = dr("piso").ToString
                    Me.txtDpto.Text = dr("dpto").ToString
                    Me.txtCP.Text = dr("cp").ToString
                    Me.txtLocalidad.Text = dr("localidad").ToString
                    Me.txtCodigo_provincia.SelectedValue = dr("codigo_provincia")
                    Me.txtDescripcion.Text = dr("descripcion").ToString

                    Me.NOMBRE_CONDUCTOR = dr("NOMBRE_CONDUCTOR").ToString
                    ' TIPO_DOCUMENTO_CONDUCTOR, PROVINCIA_CAMION and PROVINCIA_ACOPLADO keep their
                    ' previous values when the column is null, while the string fields become ""
                    ' through ToString.
                    If dr("TIPO_DOCUMENTO_CONDUCTOR") IsNot DBNull.Value Then
                        Me.TIPO_DOCUMENTO_CONDUCTOR = CType(dr("TIPO_DOCUMENTO_CONDUCTOR"), mTiposGeneral.TiposDocumentoENUM)
                    End If
                    Me.NUMERO_DOCUMENTO_CONDUCTOR = dr("NUMERO_DOCUMENTO_CONDUCTOR").ToString
                    Me.PATENTE_CAMION = dr("PATENTE_CAMION").ToString
                    Me.PATENTE_ACOPLADO = dr("PATENTE_ACOPLADO").ToString

                    If dr("PROVINCIA_CAMION") IsNot DBNull.Value Then
                        Me.PROVINCIA_CAMION = dr("PROVINCIA_CAMION")
                    End If

                    If dr("PROVINCIA_ACOPLADO") IsNot DBNull.Value Then
                        Me.PROVINCIA_ACOPLADO = dr("PROVINCIA_ACOPLADO")
                    End If

                    ' Decimal.MinValue marks a null PESO_BRUTO, PESO_TARA or BULTOS, so code
                    ' reading these fields must treat it as "no value" rather than a weight or
                    ' count.
                    If dr("PESO_BRUTO") IsNot DBNull.Value Then
                        Me.PESO_BRUTO = dr("PESO_BRUTO")
                    Else
                        Me.PESO_BRUTO = Decimal.MinValue
                    End If

                    If dr("PESO_TARA") IsNot DBNull.Value Then
                        Me.PESO_TARA = dr("PESO_TARA")
                    Else
                        Me.PESO_TARA = Decimal.MinValue
                    End If

                    If dr("BULTOS") IsNot DBNull.Value Then
                        Me.BULTOS = dr("BULTOS")
                    Else
                        Me.BULTOS = Decimal.MinValue
                    End If

                    Me.TIPO_PRODUCTO_INYM = dr("TIPO_PRODUCTO_INYM").ToString

                    Me.OBSERVACIONES1 = dr("OBSERVACIONES1").ToString
                    Me.OBSERVACIONES2 = dr("OBSERVACIONES2").ToString
                    Me.OBSERVACIONES3 = dr("OBSERVACIONES3").ToString

                    Me.PARAMETRO_NUMERO_VENDEDOR = CShort(dr("NUMERO_VENDEDOR"))
                    Me.PARAMETRO_NUMERO_UNIDAD_NEGOCIO = dr("NUMERO_UNIDAD_NEGOCIO")
                    Me.PARAMETRO_NUMERO_ESTABLECIMIENTO = dr("NUMERO_ESTABLECIMIENTO")

                    ' The reader must be closed before the adapters below run on the same
                    ' connection, since SqlClient refuses a second command while a reader is open
                    ' on it.
                    dr.Close()

                End Using

                ' Cleared first so rows from a previous load are not kept alongside the ones Fill
                ' brings in.
                Me.dsVENTAS_REMITOS.VENTAS_REMITOS_ITEMS.Clear()

                Using da As New Data.SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_REMITOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO ORDER BY RENGLON", cn)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                    da.Fill(Me.dsVENTAS_REMITOS.VENTAS_REMITOS_ITEMS)

                    ' Each stored line is copied into the editing table dtITEMS; the stored
                    ' CANTIDAD_FACTURADO and CANTIDAD_RECHAZADO columns map to the plural-named
                    ' CANTIDAD_FACTURADOS and CANTIDAD_RECHAZADOS.
                    For Each dw As DataSetVENTAS_REMITOS.VENTAS_REMITOS_ITEMSRow In Me.dsVENTAS_REMITOS.VENTAS_REMITOS_ITEMS.Rows
                        Dim dwNew As DataSetMovimientos_ventas_remitos_R_items.ITEMSRow
                        dwNew = Me.dtITEMS.NewITEMSRow
                        dwNew.RENGLON = dw.RENGLON
                        dwNew.CODIGO = dw.CODIGO
                        dwNew.DESCRIPCION = dw.DESCRIPCION
                        dwNew.TIPO_UNIDAD_MEDIDA = dw.TIPO_UNIDAD_MEDIDA
                        dwNew.UNIDAD_MEDIDA = dw.UNIDAD_MEDIDA
                        dwNew.NUMERO_LOTE = dw.NUMERO_LOTE
                        dwNew.CANTIDAD = dw.CANTIDAD
                        dwNew.CANTIDAD_FACTURADOS = dw.CANTIDAD_FACTURADO
                        dwNew.CANTIDAD_RECHAZADOS = dw.CANTIDAD_RECHAZADO
                        dwNew.TIPO_ITEM_STOCK = dw.TIPO_ITEM_STOCK
                        Me.dtITEMS.Rows.Add(dwNew)
                        Me.RENGLON = dw.RENGLON + 1
                    Next

                End Using

                Me.dsVENTAS_REMITOS.VENTAS_REMITOS_FACTURAS.Clear()

                Using da As New Data.SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_REMITOS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                    da.Fill(Me.dsVENTAS_REMITOS.VENTAS_REMITOS_FACTURAS)

                End Using

            End Using

            ' An existing note can only be saved again, so the fiscal and preprinted print buttons
            ' are hidden and cmdGrabar is shown.
            Me.cmdImprimir_impresora_fiscal.Visible = False
            Me.cmdImprimir_impresora_windows_preimpreso.Visible = False
            Me.cmdGrabar.Visible = True

        Else

            ' New non-electronic notes get "R" for the third-party type and "X" otherwise, while
            ' electronic notes get an empty letter.
            If PARAMETRO_TIPO_FORMA_EMISION <> mTiposGeneral.TiposFormaEmisionRemitosENUM.ELECTRONICO_AFIP Then
                If PARAMETRO_TIPO_REMITO_VENTA = mTiposGeneral.TiposRemitoVentaENUM.REMITO_MERCADERIA_CUENTA_ORDEN_DE_TERCEROS Then
                    Me.LETRA = "R"
                Else
                    Me.LETRA = "X"
                End If
            Else
                Me.LETRA = ""
            End If

            ' Each emission form shows exactly one action: cmdGrabar for electronic notes, or the
            ' print button matching the talonario kind, with cmdGrabar hidden.
            Select Case PARAMETRO_TIPO_FORMA_EMISION

                Case mTiposGeneral.TiposFormaEmisionRemitosENUM.ELECTRONICO_AFIP
                    cmdImprimir_impresora_fiscal.Visible = False
                    cmdImprimir_impresora_windows_hoja_lisa.Visible = False
                    cmdImprimir_impresora_windows_preimpreso.Visible = False
                    cmdGrabar.Visible = True

                Case mTiposGeneral.TiposFormaEmisionRemitosENUM.TALONARIO_PREIMPRESO_EN_IMPRESORA_PREIMPRESA
                    cmdImprimir_impresora_fiscal.Visible = False
                    cmdImprimir_impresora_windows_hoja_lisa.Visible = False
                    cmdImprimir_impresora_windows_preimpreso.Visible = True
                    cmdGrabar.Visible = False

                Case mTiposGeneral.TiposFormaEmisionRemitosENUM.TALONARIO_PREIMPRESO_EN_IMPRESORA_HOJA_LISA
                    cmdImprimir_impresora_fiscal.Visible = False
                    cmdImprimir_impresora_windows_hoja_lisa.Visible = True
                    cmdImprimir_impresora_windows_preimpreso.Visible = False
                    cmdGrabar.Visible = False

                Case mTiposGeneral.TiposFormaEmisionRemitosENUM.TALONARIO_PREIMPRESO_EN_IMPRESORA_FISCAL
                    cmdImprimir_impresora_fiscal.Visible = True
                    cmdImprimir_impresora_windows_hoja_lisa.Visible = False
                    cmdImprimir_impresora_windows_preimpreso.Visible = False
                    cmdGrabar.Visible = False

            End Select

        End If

        ' With the empty letter of an electronic note, the title becomes "REMITO  DE VENTA" with a
        ' double space.
        Me.Text = "REMITO " & LETRA & " DE VENTA"

        ' Zero-padded for display: point of sale 3 shows "00003" and warehouse 12 shows "0012".
        Me.PuntoVentaToolStripStatusLabel2.Text = Format(Me.PARAMETRO_PUNTO_VENTA, "00000")
        Me.AlmacenToolStripStatusLabel6.Text = Format(Me.PARAMETRO_NUMERO_ALMACEN, "0000")
        Me.NumeroVendedorToolStripStatusLabel6.Text = oTABLA_VENDEDORES.SELECT_NOMBRE(Me.PARAMETRO_NUMERO_VENDEDOR)

    End Sub

    ''' <summary>
    ''' Escape goes through cmdCancelar_Click, so it asks the same confirmation before closing.
    ''' </summary>
    Private Sub frmMovimientos_ventas_remitos_datos_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Call cmdCancelar_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Locks the recipient fields, the item edit and remove actions and two print buttons so the
    ''' header cannot change once they are disabled.
    ''' </summary>
    Private Sub DeshabilitarControles()

        Me.ModificarToolStripButton.Enabled = False
        Me.QuitarToolStripButton.Enabled = False
        Me.ModificarImporteToolStripMenuItem.Enabled = False
        Me.opCliente_eventual.Enabled = False
        Me.opCliente_registrado.Enabled = False
        Me.txtNumero_cliente.Enabled = False
        Me.txtNombre.Enabled = False
        Me.txtTipo_documento.Enabled = False
        Me.txtNumero_documento.Enabled = False
        Me.txtCondicion_venta.Enabled = False
        Me.txtNumero_Transportista.Enabled = False
        Me.txtCalle.Enabled = False
        Me.txtNumero_casa.Enabled = False
        Me.txtPiso.Enabled = False
        Me.txtDpto.Enabled = False
        Me.txtLocalidad.Enabled = False
        Me.txtCP.Enabled = False
        Me.txtCodigo_provincia.Enabled = False
        Me.cmdImprimir_impresora_fiscal.Enabled = False
        Me.cmdImprimir_impresora_windows_preimpreso.Enabled = False

    End Sub

    ''' <summary>
    ''' Wired to txtTipo_condicion_iva despite its name; input is filtered through KeyPressed with
    ''' the Numeros category.
    ''' </summary>
    Private Sub txtCondicion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_condicion_iva.KeyPress

        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtNombre_GotFocus(sender As Object, e As System.EventArgs) Handles txtNombre.GotFocus

        Me.txtNombre.SelectAll()

    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress

        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.Letras)

    End Sub

    Private Sub txtNumero_documento_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumero_documento.GotFocus

        Me.txtNumero_documento.SelectAll()

    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress

        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtTipo_documento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress

        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)

    End Sub

    Private Sub txtCondicion_venta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress

        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numeros)

    End Sub

    ''' <summary>
    ''' Answering No leaves the form open with nothing changed. Yes sets CANCELADO before Close, so
    ''' the flag is already set when the form closes.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As System.EventArgs) Handles cmdCancelar.Click

        If MessageBox.Show("Está seguro que desea cancelar el comprobante?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        CANCELADO = True
        Call Close()

    End Sub

    Private Sub txtDomicilio_GotFocus(sender As Object, e As System.EventArgs) Handles txtCalle.GotFocus

        Me.txtCalle.SelectAll()

    End Sub

    Private Sub txtDomicilio_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCalle.KeyPress

        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.Letras)

    End Sub

    Private Sub txtLocalidad_GotFocus(sender As Object, e As System.EventArgs) Handles txtLocalidad.GotFocus

        Me.txtLocalidad.SelectAll()

    End Sub

    Private Sub txtLocalidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocalidad.KeyPress

        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.Letras)

    End Sub

    Private Sub txtCP_GotFocus(sender As Object, e As System.EventArgs) Handles txtCP.GotFocus

        Me.txtCP.SelectAll()

    End Sub

    Private Sub txtCP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCP.KeyPress

        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.Enteros)

    End Sub

    Private Sub txtNumero_cliente_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumero_cliente.GotFocus

        Me.txtNumero_cliente.SelectAll()

    End Sub

    ''' <summary>
    ''' F3 in the number box opens the same search as the search button.
    ''' </summary>
    Private Sub txtNumero_cliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown

        If e.KeyCode = Keys.F3 Then

            Call cmdBuscarCliente_Click(sender, e)

        End If

    End Sub

    Private Sub txtNumero_cliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress

        Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.Enteros)

    End Sub

    ''' <summary>
    ''' Runs every time the number box loses focus, even if the number did not change, so any manual
    ''' edits to the recipient fields are wiped and reloaded.
    ''' </summary>
    Private Sub txtNumero_cliente_LostFocus(sender As Object, e As System.EventArgs) Handles txtNumero_cliente.LostFocus

        ' Trimmed so the parse below accepts padded input: " 125 " becomes "125".
        Me.txtNumero_cliente.Text = Me.txtNumero_cliente.Text.Trim

        ' All recipient fields are cleared first, so an unparsable number or a missing customer
        ' leaves them blank rather than holding the previous recipient.
        Me.txtTipo_documento.SelectedIndex = -1
        Me.txtNumero_documento.Text = ""
        Me.txtNombre.Text = ""
        Me.txtTipo_condicion_iva.SelectedIndex = -1
        Me.txtCondicion_venta.SelectedIndex = -1
        Me.txtCalle.Text = ""
        Me.txtNumero_casa.Text = ""
        Me.txtPiso.Text = ""
        Me.txtDpto.Text = ""
        Me.txtLocalidad.Text = ""
        Me.txtCP.Text = ""

        ' The province combo falls back to its first entry, and only if it has any entries.
        If txtCodigo_provincia.Items.Count > 0 Then
            Me.txtCodigo_provincia.SelectedIndex = 0
        End If

        Dim TIPO_DESTINATARIO As mTiposGeneral.TiposDestinatarioRemitosVentaENUM = CType(txtTipo_destinatario.SelectedValue, mTiposGeneral.TiposDestinatarioRemitosVentaENUM)

        Select Case TIPO_DESTINATARIO

            Case mTiposGeneral.TiposDestinatarioRemitosVentaENUM.CLIENTE

                Dim NUMERO_CLIENTE As Integer

                ' Non-numeric text stops here with the fields already cleared.
                If Not Integer.TryParse(Me.txtNumero_cliente.Text, NUMERO_CLIENTE) Then
                    Exit Sub
                End If

                Using cn As New Data.SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()

                    Using cm As New Data.SqlClient.SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn)
                        cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        cm.Parameters.AddWithValue("@NUMERO", NUMERO_CLIENTE)

                        Dim dr As Data.SqlClient.SqlDataReader

                        dr = cm.ExecuteReader

                        ' If no customer matches the number for this REGISTRO_CUIT, the fields
                        ' stay as cleared above.
                        If dr.Read Then
                            ' The document type comes from a separate oTABLA_CLIENTES lookup by
                            ' number, not from the row being read.
                            Me.txtTipo_documento.SelectedValue = oTABLA_CLIENTES.SELECT_TIPO_DOCUMENTO(NUMERO_CLIENTE)
                            Me.txtNumero_documento.Text = dr("numero_documento").ToString
                            Me.txtNombre.Text = dr("NOMBRE").ToString
                            Me.txtTipo_condicion_iva.SelectedValue = dr("condicion_iva")
                            Me.txtCondicion_venta.SelectedValue = dr("condicion_venta")
                            Me.txtCalle.Text = dr("calle").ToString
                            Me.txtNumero_casa.Text = dr("numero_casa").ToString
                            Me.txtPiso.Text = dr("piso").ToString
                            Me.txtDpto.Text = dr("dpto").ToString
                            Me.txtLocalidad.Text = dr("localidad").ToString
                            Me.txtCP.Text = dr("cp").ToString
                            Me.txtCodigo_provincia.SelectedValue = dr("codigo_provincia")

                        End If

                        dr.Close()

                    End Using

                End Using

            ' For a warehouse, the recipient is the company itself. The name is the warehouse
            ' description, and the document, IVA condition and province come from the CUIT record
            ' of REGISTRO_CUIT. The address fields stay blank.
            Case mTiposGeneral.TiposDestinatarioRemitosVentaENUM.ALMACEN

                Dim NUMERO_ALMACEN As Integer

                If Not Integer.TryParse(Me.txtNumero_cliente.Text, NUMERO_ALMACEN) Then
                    Exit Sub
                End If

                Me.txtNombre.Text = oTABLA_ALMACENES.SELECT_DESCRIPCION(NUMERO_ALMACEN)

                Me.txtTipo_documento.SelectedValue = mTiposGeneral.TiposDocumentoENUM.CUIT
                Me.txtNumero_documento.Text = oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
                Me.txtTipo_condicion_iva.SelectedValue = oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT)

                ' With no customer record, the sale condition defaults to the combo's first entry.
                Me.txtCondicion_venta.SelectedIndex = 0

                Me.txtCodigo_provincia.SelectedValue = oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(mDB.REGISTRO_CUIT)

        End Select

    End Sub

    ''' <summary>
    ''' Opens the search for the chosen recipient type, writes the chosen number into
    ''' txtNumero_cliente and reuses the LostFocus handler to fill the header.
    ''' </summary>
    Private Sub cmdBuscarCliente_Click(sender As Object, e As System.EventArgs) Handles cmdBuscarCliente.Click

        ' Without a recipient type there is no search to choose, so nothing happens.
        If txtTipo_destinatario.SelectedValue Is Nothing Then
            Exit Sub
        End If

        Dim TIPO_DESTINATARIO As mTiposGeneral.TiposDestinatarioRemitosVentaENUM = CType(txtTipo_destinatario.SelectedValue, mTiposGeneral.TiposDestinatarioRemitosVentaENUM)

        Select Case TIPO_DESTINATARIO

            Case mTiposGeneral.TiposDestinatarioRemitosVentaENUM.CLIENTE

                Dim NUMERO_CLIENTE As Integer = oBuscar_cliente.Buscar
                ' A result of 0 is taken as no selection, and the method exits before the focus
                ' change at the end.
                If NUMERO_CLIENTE = 0 Then
                    Exit Sub
                End If
                Me.txtNumero_cliente.Text = NUMERO_CLIENTE.ToString
                Call txtNumero_cliente_LostFocus(sender, e)
                Me.txtDescripcion.Focus()

            Case mTiposGeneral.TiposDestinatarioRemitosVentaENUM.ALMACEN

                ' -32768 is the same value the load uses for a missing warehouse number.
                Dim NUMERO_ALMACEN As Integer = oBuscar_numero_almacen.Buscar(-32768)
                If NUMERO_ALMACEN = 0 Then
                    Exit Sub
                End If
                ' These values are set again by the LostFocus call below, which clears and refills
                ' the same fields for the warehouse case.
                Me.txtNombre.Text = oTABLA_ALMACENES.SELECT_DESCRIPCION(NUMERO_ALMACEN)
                Me.txtTipo_documento.SelectedValue = mTiposGeneral.TiposDocumentoENUM.CUIT
                Me.txtNumero_documento.Text = oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
                Me.txtNumero_cliente.Text = NUMERO_ALMACEN.ToString
                Call Me.txtNumero_cliente_LostFocus(sender, e)
                Me.txtNombre.Focus()

        End Select

        ' This runs after either branch, so the focus set inside the Select is replaced by the
        ' scanner box when it is visible, or by the item grid dg otherwise.
        If Me.txtEscaner.Visible Then
            txtEscaner.Focus()
        Else
            dg.Focus()
        End If

    End Sub

End Class
