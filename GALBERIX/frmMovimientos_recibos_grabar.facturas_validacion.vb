' Handles the receipt form's invoice list: adding a registered client's unpaid invoices, removing
' a listed invoice, changing the amount applied to one, and validating the form before saving.
' Adding builds a debt summary from the client's open invoices in the database. It then adds back
' what this receipt (PARAMETRO_REGISTRO) had already applied, drops invoices already listed, and
' lets the user pick in a dialog. Each picked invoice becomes a row in the shared
' dsMovimientos_recibos.RECIBOS_FACTURAS table, which the grid shows through bsRECIBOS_FACTURAS.
' Each handler calls TOTALIZA after it changes those rows, and the menu items simply reuse the
' toolbar handlers.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oVENTAS_FACTURAS
Imports Fenix_Datos_GT.mNumeros_a_letras
Imports Fenix_Mensajes_Pantalla
Partial Public Class frmMovimientos_recibos_grabar
    Inherits System.Windows.Forms.Form


    Private Sub AgregarFacturaToolStripButton_Click(sender As Object, e As EventArgs) Handles AgregarFacturaToolStripButton.Click
        ' An eventual (unregistered) client has no client number, so there are no stored invoices
        ' to list for it.
        If opClienteEventual.Checked Then
            MessageBox.Show("Esta acción es inválida para clientes no registrados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim cliente As Integer
            ' A client number that does not parse as an integer ends the handler without any
            ' message; only a parsed number that is not found gets one.
            If Integer.TryParse(txtNumero_cliente.Text, cliente) Then
                If Not Fenix_Datos_GT.oTABLA_CLIENTES.EXISTE(cliente) Then
                    MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            ' RESUMEN_DEUDA is looked up by the pair NUMERO_LOCAL and REGISTRO, which is how both
            ' the merge below and the removal of already listed invoices find an invoice.
            Dim dsRESUMEN_DEUDA As New DataSetMovimientos_recibos_grabar_imputar_facturas

            Using oConnection1 As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                oConnection1.Open()

                ' The balance is total minus paid minus other credits; for example 1000 − 600 −
                ' 100 gives 300. Only invoices whose balance is not zero are read, and invoices of
                ' TIPO_INTERNO 2, uncollectible ones and voided ones are left out.
                ' NUMERO_UNIDAD_NEGOCIO comes from the left-joined points of sale, so it is null
                ' when no point of sale matches.
                Using oAdapter2 As New SqlClient.SqlDataAdapter("SELECT" _
                 & " VENTAS_FACTURAS.NUMERO_LOCAL," _
                 & " VENTAS_FACTURAS.REGISTRO," _
                 & " TABLA_PUNTOS_VENTA.NUMERO_UNIDAD_NEGOCIO," _
                 & " VENTAS_FACTURAS.TIPO_MONEDA," _
                 & " VENTAS_FACTURAS.IMPORTE_TOTAL - VENTAS_FACTURAS.IMPORTE_PAGADO - VENTAS_FACTURAS.IMPORTE_OTROS_CREDITOS AS IMPORTE_SALDO FROM VENTAS_FACTURAS" _
                 & " AS VENTAS_FACTURAS" _
                 & " LEFT JOIN TABLA_PUNTOS_VENTA ON TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT" _
                 & " AND TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1" _
                 & " WHERE VENTAS_FACTURAS.TIPO_INTERNO <> " & 2 & " AND VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_CLIENTE = @NUMERO_CLIENTE AND VENTAS_FACTURAS.IMPORTE_TOTAL <> VENTAS_FACTURAS.IMPORTE_PAGADO + VENTAS_FACTURAS.IMPORTE_OTROS_CREDITOS AND VENTAS_FACTURAS.INCOBRABLE = 0 AND VENTAS_FACTURAS.ANULADO = 0" _
                 & " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.LETRA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.NUMERO2", oConnection1)
                    oAdapter2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    oAdapter2.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", cliente)
                    oAdapter2.Fill(dsRESUMEN_DEUDA.RESUMEN_DEUDA)
                End Using
            End Using

            ' These are the amounts this same receipt already applied to invoices in the database.
            ' They have already lowered the stored balances, so they are added back below to be
            ' available again while the receipt is edited.
            Dim dtRECIBOS_FACTURAS As New DataTable

            Using oConnection As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                oConnection.Open()

                Using oAdapter3 As New SqlClient.SqlDataAdapter("SELECT" _
                 & " RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA, " _
                 & " RECIBOS_FACTURAS.REGISTRO_FACTURA, " _
                 & " VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO," _
                 & " VENTAS_FACTURAS.TIPO_MONEDA," _
                 & " RECIBOS_FACTURAS.IMPORTE" _
                 & " FROM RECIBOS_FACTURAS" _
                 & " INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = RECIBOS_FACTURAS.REGISTRO_CUIT " _
                 & " AND VENTAS_FACTURAS.NUMERO_LOCAL = RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA" _
                 & " AND VENTAS_FACTURAS.REGISTRO = RECIBOS_FACTURAS.REGISTRO_FACTURA" _
                 & " LEFT JOIN TABLA_PUNTOS_VENTA ON TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT" _
                 & " AND TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1" _
                 & " WHERE RECIBOS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND RECIBOS_FACTURAS.REGISTRO = @REGISTRO", oConnection)
                    oAdapter3.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    oAdapter3.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    oAdapter3.Fill(dtRECIBOS_FACTURAS)
                End Using
            End Using

            ' The merge adds this receipt's own amount to the invoice's open balance. For example,
            ' a stored balance of 300 plus 200 already applied here gives 500. An invoice this
            ' receipt had paid in full has a balance of 0 and was filtered out, so it gets a new
            ' row whose balance is just the applied amount, for example 400.
            For i As Integer = 0 To dtRECIBOS_FACTURAS.Rows.Count - 1 Step 1
                Dim drRESUMEN_DEUDA_FILA As DataSetMovimientos_recibos_grabar_imputar_facturas.RESUMEN_DEUDARow = dsRESUMEN_DEUDA.RESUMEN_DEUDA.FindByNUMERO_LOCALREGISTRO(dtRECIBOS_FACTURAS.Rows(i).Item("NUMERO_LOCAL_FACTURA"), dtRECIBOS_FACTURAS.Rows(i).Item("REGISTRO_FACTURA"))

                If drRESUMEN_DEUDA_FILA Is Nothing Then
                    Dim drdtRECIBOS_FACTURAS_FILA As DataRow = dtRECIBOS_FACTURAS(i)

                    drRESUMEN_DEUDA_FILA = dsRESUMEN_DEUDA.RESUMEN_DEUDA.NewRESUMEN_DEUDARow

                    drRESUMEN_DEUDA_FILA.NUMERO_LOCAL = dtRECIBOS_FACTURAS(i).Item("NUMERO_LOCAL_FACTURA")

                    drRESUMEN_DEUDA_FILA.REGISTRO = dtRECIBOS_FACTURAS(i).Item("REGISTRO_FACTURA")

                    drRESUMEN_DEUDA_FILA.NUMERO_UNIDAD_NEGOCIO = dtRECIBOS_FACTURAS(i).Item("NUMERO_UNIDAD_NEGOCIO")

                    drRESUMEN_DEUDA_FILA.TIPO_MONEDA = dtRECIBOS_FACTURAS(i).Item("TIPO_MONEDA")

                    drRESUMEN_DEUDA_FILA.IMPORTE_SALDO = dtRECIBOS_FACTURAS(i).Item("IMPORTE")

                    ' New rows start unchecked, like the rows filled from the query, so the picker
                    ' opens with nothing selected.
                    drRESUMEN_DEUDA_FILA.CHECKED = False

                    dsRESUMEN_DEUDA.RESUMEN_DEUDA.AddRESUMEN_DEUDARow(drRESUMEN_DEUDA_FILA)

                Else
                    drRESUMEN_DEUDA_FILA.IMPORTE_SALDO += CDec(dtRECIBOS_FACTURAS(i).Item("IMPORTE"))

                End If
            Next

            ' Invoices already in this receipt's grid are taken out of the summary, so the same
            ' invoice cannot be added twice.
            For Each drRECIBOS_FACTURASROW As DataSetMovimientos_ventas_recibos.RECIBOS_FACTURASRow In dsMovimientos_recibos.RECIBOS_FACTURAS
                dsRESUMEN_DEUDA.RESUMEN_DEUDA.RemoveRESUMEN_DEUDARow(dsRESUMEN_DEUDA.RESUMEN_DEUDA.FindByNUMERO_LOCALREGISTRO(drRECIBOS_FACTURASROW.NUMERO_LOCAL_FACTURA, drRECIBOS_FACTURASROW.REGISTRO_FACTURA))
            Next

            ' With nothing left to offer, no dialog is opened and the grid is not changed.
            If dsRESUMEN_DEUDA.RESUMEN_DEUDA.Count = 0 Then
                MessageBox.Show("No hay facturas a cobrar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                ' The picker gets the receipt's currency, sign and rate, plus the summary dataset
                ' itself. After it closes, CHECKED and IMPORTE_SALDO are read back from that same
                ' dataset.
                With frmMovimientos_recibos_grabar_imputar_facturas

                    .txtTipo_moneda.Text = txtTipo_moneda.Text
                    .txtDescripcion_signo.Text = txtSigno_moneda.Text
                    .txtCotizacion_moneda.Text = txtCotizacion_moneda.Text
                    .PARAMETRO_DATASET_RESUMEN_DEUDA = dsRESUMEN_DEUDA

                    .ShowDialog()

                    If Not .CANCELADO Then
                        ' One connection serves every picked invoice. Each reader is closed before
                        ' the next command runs, because by default a connection holds only one
                        ' open reader.
                        Using oConnection As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            oConnection.Open()

                            For Each drRESUMEN_DEUDA_FILA As DataSetMovimientos_recibos_grabar_imputar_facturas.RESUMEN_DEUDARow In .PARAMETRO_DATASET_RESUMEN_DEUDA.RESUMEN_DEUDA

                                If drRESUMEN_DEUDA_FILA.CHECKED Then
                                    Dim drRECIBOS_FACTURAS_FILA As DataSetMovimientos_ventas_recibos.RECIBOS_FACTURASRow = dsMovimientos_recibos.RECIBOS_FACTURAS.NewRECIBOS_FACTURASRow

                                    ' The invoice is read again to get its type, numbers, date,
                                    ' currency, original rate and current stored balance, none of
                                    ' which the summary holds.
                                    Using cmComando As New SqlClient.SqlCommand("SELECT" _
                                        & " VENTAS_FACTURAS.NUMERO_LOCAL," _
                                        & " VENTAS_FACTURAS.REGISTRO," _
                                        & " VENTAS_FACTURAS.TIPO_COMPROBANTE," _
                                        & " VENTAS_FACTURAS.NUMERO1," _
                                        & " VENTAS_FACTURAS.NUMERO2," _
                                        & " VENTAS_FACTURAS.FECHA," _
                                        & " VENTAS_FACTURAS.TIPO_MONEDA," _
                                        & " VENTAS_FACTURAS.COTIZACION_MONEDA," _
                                        & " VENTAS_FACTURAS.IMPORTE_TOTAL - VENTAS_FACTURAS.IMPORTE_PAGADO - VENTAS_FACTURAS.IMPORTE_OTROS_CREDITOS AS IMPORTE_SALDO," _
                                        & " VENTAS_FACTURAS.DESCRIPCION," _
                                        & " VENTAS_FACTURAS.NUMERO_UNIDAD_NEGOCIO" _
                                        & " FROM VENTAS_FACTURAS" _
                                        & " LEFT JOIN TABLA_PUNTOS_VENTA ON TABLA_PUNTOS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND TABLA_PUNTOS_VENTA.NUMERO = VENTAS_FACTURAS.NUMERO1 " _
                                        & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO AND VENTAS_FACTURAS.ANULADO = 0", oConnection)

                                        cmComando.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                                        cmComando.Parameters.AddWithValue("@NUMERO_LOCAL", drRESUMEN_DEUDA_FILA("NUMERO_LOCAL"))
                                        cmComando.Parameters.AddWithValue("@REGISTRO", drRESUMEN_DEUDA_FILA("REGISTRO"))

                                        Dim odbrCOMPROBANTE As SqlClient.SqlDataReader

                                        odbrCOMPROBANTE = cmComando.ExecuteReader

                                        odbrCOMPROBANTE.Read()

                                        ' renglon_ventas_facturas is a form-level counter that
                                        ' goes up by one for each row added, giving each new line
                                        ' its own RENGLON.
                                        renglon_ventas_facturas += 1S

                                        drRECIBOS_FACTURAS_FILA.RENGLON = renglon_ventas_facturas
                                        drRECIBOS_FACTURAS_FILA.NUMERO_LOCAL_FACTURA = odbrCOMPROBANTE("NUMERO_LOCAL")
                                        drRECIBOS_FACTURAS_FILA.REGISTRO_FACTURA = odbrCOMPROBANTE("registro")
                                        drRECIBOS_FACTURAS_FILA.TIPO_COMPROBANTE = odbrCOMPROBANTE("tipo_comprobante")
                                        drRECIBOS_FACTURAS_FILA.DESCRIPCION_CORTA_TIPO_COMPROBANTE = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(odbrCOMPROBANTE("TIPO_COMPROBANTE"))
                                        drRECIBOS_FACTURAS_FILA.NUMERO1 = odbrCOMPROBANTE("NUMERO1")
                                        drRECIBOS_FACTURAS_FILA.NUMERO2 = Convert.ToInt32(odbrCOMPROBANTE("NUMERO2"))
                                        drRECIBOS_FACTURAS_FILA.FECHA = Convert.ToDateTime(odbrCOMPROBANTE("FECHA"))
                                        drRECIBOS_FACTURAS_FILA.TIPO_MONEDA = odbrCOMPROBANTE("TIPO_MONEDA")
                                        drRECIBOS_FACTURAS_FILA.SIGNO_MONEDA = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_SIGNO(odbrCOMPROBANTE("TIPO_MONEDA"))
                                        drRECIBOS_FACTURAS_FILA.COTIZACION_MONEDA_FACTURA = odbrCOMPROBANTE("COTIZACION_MONEDA")
                                        ' The receipt rate comes from the picker's text box, which
                                        ' was filled from this form's rate field above.
                                        drRECIBOS_FACTURAS_FILA.COTIZACION_MONEDA_RECIBO = Decimal.Parse(.txtCotizacion_moneda.Text)
                                        ' IMPORTE is the amount chosen in the picker, in the
                                        ' invoice's currency.
                                        drRECIBOS_FACTURAS_FILA.IMPORTE = drRESUMEN_DEUDA_FILA("IMPORTE_SALDO")
                                        ' For example, an amount of 100 at an invoice rate of 10
                                        ' gives 1000 in pesos. With a receipt rate of 12, the
                                        ' exchange difference is 100 × (12 − 10) = 200.
                                        drRECIBOS_FACTURAS_FILA.IMPORTE_PESOS = CDec(drRESUMEN_DEUDA_FILA("IMPORTE_SALDO")) * CDec(odbrCOMPROBANTE("COTIZACION_MONEDA"))
                                        drRECIBOS_FACTURAS_FILA.IMPORTE_DIFERENCIA_CAMBIO = CDec(drRESUMEN_DEUDA_FILA("IMPORTE_SALDO")) * (CDec(.txtCotizacion_moneda.Text) - CDec(odbrCOMPROBANTE("COTIZACION_MONEDA")))

                                        drRECIBOS_FACTURAS_FILA.DESCRIPCION = odbrCOMPROBANTE("DESCRIPCION").ToString
                                        ' SALDO_FACTURA is the stored balance without this
                                        ' receipt's earlier amounts added back, so it can differ
                                        ' from the balance offered in the picker.
                                        drRECIBOS_FACTURAS_FILA.SALDO_FACTURA = odbrCOMPROBANTE("IMPORTE_SALDO")
                                        drRECIBOS_FACTURAS_FILA.NUMERO_UNIDAD_NEGOCIO = odbrCOMPROBANTE("NUMERO_UNIDAD_NEGOCIO")

                                        odbrCOMPROBANTE.Close()

                                        dsMovimientos_recibos.RECIBOS_FACTURAS.AddRECIBOS_FACTURASRow(drRECIBOS_FACTURAS_FILA)

                                        ' The cursor moves to the new row. CLAVE_UNICA is the
                                        ' local number padded to three digits followed by the
                                        ' register, so local 1 and register 45 give "00145".
                                        bsRECIBOS_FACTURAS.Position = bsRECIBOS_FACTURAS.Find("CLAVE_UNICA", Format(drRECIBOS_FACTURAS_FILA.NUMERO_LOCAL_FACTURA, "000") & drRECIBOS_FACTURAS_FILA.REGISTRO_FACTURA)

                                    End Using

                                End If

                            Next

                        End Using

                    End If

                    ' Disposing the default dialog instance means the next use gets a fresh form
                    ' with no leftover selections.
                    .Dispose()

                End With

                TOTALIZA()

                ' Once a registered client has invoices listed, the client number is locked so it
                ' cannot change under them.
                If opCliente_registrado.Checked And dgFACTURAS.Rows.Count > 0 Then
                    txtNumero_cliente.Enabled = False
                End If
            End If


        End If

    End Sub

    ''' <summary>
    ''' Removes the invoice on the grid's current row and decides whether the client fields may be
    ''' edited again.
    ''' </summary>
    Private Sub QuitarFacturaToolStripButton_Click(sender As Object, e As EventArgs) Handles QuitarFacturaToolStripButton.Click
        If dgFACTURAS.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el comprobante que desea quitar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Removing a bound grid row marks the underlying row as deleted, and a deleted row
            ' still counts in the table. AcceptChanges detaches it, so the count below no longer
            ' includes it. It also marks every other row as unchanged.
            dgFACTURAS.Rows.Remove(dgFACTURAS.CurrentRow)

            dsMovimientos_recibos.RECIBOS_FACTURAS.AcceptChanges()

            ' The client stays locked while anything tied to it remains: listed invoices, imputed
            ' payments on account, purchase vouchers, or a nonzero amount imputed on account. When
            ' all are empty, the number can be typed again, but only for a registered client.
            If dsMovimientos_recibos.RECIBOS_FACTURAS.Count > 0 Or dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Count > 0 Or dsMovimientos_recibos.RECIBOS_VALES_COMPRA.Count > 0 Or IMPORTE_PAGO_A_CUENTA_IMPUTADO <> 0 Then
                txtNumero_cliente.Enabled = False
                cmdBuscarCliente.Enabled = False
                cmdNuevo_cliente.Enabled = False
            Else
                txtNumero_cliente.Enabled = opCliente_registrado.Checked
                cmdBuscarCliente.Enabled = True
                cmdNuevo_cliente.Enabled = True
            End If

            TOTALIZA()

        End If
    End Sub

    ''' <summary>
    ''' Lets the user change the amount applied to the invoice on the current row. The dialog is
    ''' given the most that can be applied.
    ''' </summary>
    Private Sub ModificarFacturaToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarFacturaToolStripButton.Click
        If dgFACTURAS.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el comprobante que desea modificar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            With frmMovimientos_ventas_recibos_modificar_importe_factura

                Dim NUMERO_LOCAL As Byte = dgFACTURAS.CurrentRow.Cells(dgcNumero_local_factura.Index).Value
                Dim REGISTRO As Integer = dgFACTURAS.CurrentRow.Cells(dgcRegistro_factura.Index).Value
                ' The most that can be applied is the stored balance plus what this receipt
                ' already applied to the invoice, the same add-back used when adding. For example,
                ' 300 plus 200 gives 500.
                .PARAMETRO_IMPORTE_SALDO = SELECT_SALDO(NUMERO_LOCAL, REGISTRO) + oRECIBOS_FACTURAS.SELECT_IMPORTE(PARAMETRO_REGISTRO, NUMERO_LOCAL, REGISTRO)
                ' The note names the invoice's currency and sign, because the amount is entered in
                ' that currency and not in the receipt's.
                .txtNotaTipoMoneda.Text = "(*) Recuerde ingresar el importe en " & oTIPOS_MONEDA.SELECT_DESCRIPCION(SELECT_TIPO_MONEDA(NUMERO_LOCAL, REGISTRO)) & " (" & oTIPOS_MONEDA.SELECT_SIGNO(SELECT_TIPO_MONEDA(NUMERO_LOCAL, REGISTRO)) & ")"
                .ShowDialog()

                If Not .CANCELADO Then

                    ' The row is found by the same local number and register that the grid shows,
                    ' and its amounts are rewritten from the dialog's text.
                    Dim drRECIBOS_FACTURAS_FILA As DataSetMovimientos_ventas_recibos.RECIBOS_FACTURASRow = dsMovimientos_recibos.RECIBOS_FACTURAS.FindByNUMERO_LOCAL_FACTURAREGISTRO_FACTURA(NUMERO_LOCAL, REGISTRO)
                    drRECIBOS_FACTURAS_FILA.IMPORTE = Decimal.Parse(.txtImporte.Text)
                    ' The amounts are recalculated from the typed text. Example: 50 at an invoice
                    ' rate of 12 gives 600 in pesos.
                    drRECIBOS_FACTURAS_FILA.IMPORTE_PESOS = Decimal.Parse(.txtImporte.Text) * drRECIBOS_FACTURAS_FILA.COTIZACION_MONEDA_FACTURA
                    ' The exchange difference uses both stored rates. For example, 50 × (receipt
                    ' rate 13 − invoice rate 12) gives 50.
                    drRECIBOS_FACTURAS_FILA.IMPORTE_DIFERENCIA_CAMBIO = Decimal.Parse(.txtImporte.Text) * (drRECIBOS_FACTURAS_FILA.COTIZACION_MONEDA_RECIBO - drRECIBOS_FACTURAS_FILA.COTIZACION_MONEDA_FACTURA)

                    TOTALIZA()

                End If

                .Dispose()

            End With

        End If
    End Sub

    ''' <summary>
    ''' The menu items call the toolbar handlers directly, so both paths run the same checks and
    ''' updates.
    ''' </summary>
    Private Sub AgregarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgregarToolStripMenuItem.Click
        AgregarFacturaToolStripButton_Click(sender, e)
    End Sub

    Private Sub BorrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarToolStripMenuItem.Click
        QuitarFacturaToolStripButton_Click(sender, e)
    End Sub

    Private Sub ModificarImporteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarImporteToolStripMenuItem.Click
        ModificarFacturaToolStripButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure, after a message and often
    ''' after moving focus to the field at fault. For a registered client it also overwrites the
    ''' document fields.
    ''' </summary>
    Private Function ValidaDatos() As Boolean
        ' An empty account code is accepted; only a code that is typed in must exist.
        If Not txtCodigo_imputacion.Text = "" Then
            If Not oTABLA_CUENTAS_CONTABLES.EXISTE(txtCodigo_imputacion.Text) Then
                oMessageBox.MostrarError("Código de cuenta inexistente.", "Ordenes de pago", "", Nothing)
                txtCodigo_imputacion.Focus()
                Return False
            End If
        End If

        ' A document type must be chosen even when it is unknown; the message points to the
        ' unidentified option for that case.
        If IsNothing(txtTipo_documento.SelectedValue) Then
            MessageBox.Show("No seleccionó el tipo de documento, SIN IDENTIFICAR para tipo de documento sin identificar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_documento.Focus()
            Return False
        End If

        ' Document type 1 is checked as a CUIT/CUIL number, as the message shows; other types skip
        ' this check.
        If CShort(txtTipo_documento.SelectedValue) = 1 Then
            If mDB.CuitValido(txtNumero_documento.Text) Then
            Else
                MessageBox.Show("Número de CUIT/CUIL inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_documento.Focus()
                Return False
            End If
        End If


        If txtNombre.Text = "" Then
            MessageBox.Show("Falta indicar el Nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            Return False
        End If

        ' For a registered client, the number must parse and exist. Its stored document type and
        ' number then replace whatever was typed, so the receipt carries the client's own
        ' document.
        If opCliente_registrado.Checked Then
            Dim numero As Integer

            If Integer.TryParse(txtNumero_cliente.Text, numero) Then

                If Not Fenix_Datos_GT.oTABLA_CLIENTES.EXISTE(numero) Then
                    MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If

            Else
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            txtTipo_documento.SelectedValue = Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_TIPO_DOCUMENTO(numero)
            txtNumero_documento.Text = Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_NUMERO_DOCUMENTO(numero)
        Else
            ' For an eventual client, a document that belongs to a registered client is rejected,
            ' and the message gives that client's number. An empty document skips this check.
            If Not txtNumero_documento.Text = "" Then
                If Fenix_Datos_GT.oTABLA_CLIENTES.EXISTE_DOCUMENTO(txtTipo_documento.SelectedValue, txtNumero_documento.Text) Then
                    MessageBox.Show("El número de documento indicado corresponde al cliente registrado Número " & Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_NUMERO(txtTipo_documento.SelectedValue, txtNumero_documento.Text) & ". Cambie el tipo de cliente a Registrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            End If
        End If

        ' Only a negative total is rejected; a total of zero passes.
        If Decimal.Parse(txtTotal_recibo.Text) < 0 Then
            oMessageBox.MostrarError("El importe menor que cero no está admitido.", "MOVIMIENTOS > RECIBOS > Grabar", "", Nothing)
            Return False
        End If

        ' The payment dialog opens only after every earlier check has passed; if it returns False,
        ' validation fails.
        If Not MostrarDialogoPago() Then
            Return False
        End If

        ' This runs after the payment dialog, so it sees the IIBB withholding rows as they stand
        ' when that dialog returns; any such row requires a street.
        If dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB.Count > 0 And txtCalle.Text = "" Then
            MessageBox.Show("El registro de retenciones de IIBB requiere que indique el domicilio del cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCalle.Focus()
            Return False
        End If

        Return True
    End Function

End Class
