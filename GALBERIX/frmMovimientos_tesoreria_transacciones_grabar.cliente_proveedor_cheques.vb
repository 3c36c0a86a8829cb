' Event handlers for the treasury transaction entry form, covering the party, voucher-number,
' account and cheque inputs. Choosing registered client, registered supplier or eventual decides
' whether the party is looked up by number or typed in by hand, and every switch clears the party
' fields. A typed or searched party number is looked up in the client or supplier table for the
' current REGISTRO_CUIT, which fills the name and document fields. The cheque toolbar buttons hand
' the shared dataset dsASIENTOS_TESORERIA to a dialog, turn each checked cheque into imputation
' rows in that dataset, and then call TOTALIZA to refresh the totals. Text boxes are trimmed on
' leave and filtered on key press through KeyPressed.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
Imports Fenix_Mensajes_Pantalla.oMessageBox

Partial Public Class frmMovimientos_tesoreria_transacciones_grabar
    Inherits System.Windows.Forms.Form

    '//Parametros que recibe el formulario para obtener los datos de la transacción

    Private Sub txtNumero_cliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente_proveedor.LostFocus

        ' Only the two registered options do a lookup, so with eventual selected, leaving the box
        ' changes nothing.
        If opClienteRegistrado.Checked Then

            ' The trimmed text is written back so the box shows exactly the value that gets
            ' parsed.
            txtNumero_cliente_proveedor.Text = txtNumero_cliente_proveedor.Text.Trim()

            Dim mNumero As Integer
            ' Empty or non-numeric text skips the query and jumps past the lookup, so the name and
            ' document fields keep whatever they held before.
            If Not Integer.TryParse(txtNumero_cliente_proveedor.Text, mNumero) Then
                GoTo salida
            End If

            Using oConexion1 As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oConexion1.Open()
                ' REGISTRO_CUIT limits the match to records of the current registry, so the same
                ' NUMERO can belong to a different client elsewhere without being found here.
                Using oComando1 As New SqlClient.SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", oConexion1)
                    oComando1.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    oComando1.Parameters.AddWithValue("@NUMERO", mNumero)
                    Dim oDataReader1 As SqlDataReader = oComando1.ExecuteReader
                    ' If no client matches, the fields are not cleared and keep their earlier
                    ' contents; only the first matching row is read.
                    If oDataReader1.Read() Then
                        txtNombre.Text = oDataReader1("NOMBRE").ToString
                        ' The document type is always set to DNI, whatever type the stored client
                        ' has.
                        txtTipo_documento.SelectedValue = TiposDocumentoENUM.DNI
                        txtNumero_documento.Text = oDataReader1("numero_documento").ToString
                    End If
                    ' Closing the reader before the Using blocks end releases it before the
                    ' command and connection are disposed.
                    oDataReader1.Close()
                End Using
            End Using

' Target of the client branch's GoTo when the number does not parse; the supplier branch repeats
' the same steps against TABLA_PROVEEDORES.
salida:
        ElseIf opProveedorRegistrado.Checked Then

            txtNumero_cliente_proveedor.Text = txtNumero_cliente_proveedor.Text.Trim()

            Dim mNumero As Integer
            If Not Integer.TryParse(txtNumero_cliente_proveedor.Text, mNumero) Then
                GoTo salida2
            End If

            Using oConexion1 As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oConexion1.Open()
                Using oComando1 As New SqlClient.SqlCommand("SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", oConexion1)
                    oComando1.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    oComando1.Parameters.AddWithValue("@NUMERO", mNumero)
                    Dim oDataReader1 As SqlDataReader = oComando1.ExecuteReader
                    ' The same rules as the client branch apply here: with no match the fields
                    ' keep their values, and the type is always DNI.
                    If oDataReader1.Read() Then
                        txtNombre.Text = oDataReader1("NOMBRE").ToString
                        txtTipo_documento.SelectedValue = TiposDocumentoENUM.DNI
                        txtNumero_documento.Text = oDataReader1("NUMERO_DOCUMENTO").ToString
                    End If
                    oDataReader1.Close()
                End Using
            End Using

' Target of the supplier branch's GoTo, so invalid input simply ends the handler.
salida2:

        End If

    End Sub

    ''' <summary>
    ''' Opens the client or supplier search, writes the chosen number into the box, then calls the
    ''' LostFocus handler directly so the name and document are filled at once instead of waiting
    ''' for the box to lose focus.
    ''' </summary>
    Private Sub cmdBuscarClienteProveedor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarClienteProveedor.Click

        If opClienteRegistrado.Checked Then
            Dim mNumero As Integer = oBuscar_cliente.Buscar()
            ' A result of 0 is treated as no selection, so the current number and fields are left
            ' untouched.
            If mNumero = 0 Then Exit Sub
            txtNumero_cliente_proveedor.Text = mNumero.ToString()
            txtNumero_cliente_LostFocus(sender, e)
        Else
            Dim mNumero As Integer = oBuscar_proveedor.Buscar()
            If mNumero = 0 Then Exit Sub
            txtNumero_cliente_proveedor.Text = mNumero.ToString()
            txtNumero_cliente_LostFocus(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' This handler and the supplier and eventual handlers below share the same body and differ
    ''' only in which box gets focus. Registered parties lock the identity fields and enable the
    ''' number box and search button; eventual does the reverse.
    ''' </summary>
    Private Sub opClienteRegistrado_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opClienteRegistrado.CheckedChanged

        ' Both registered options are tested because this handler runs whichever option ends up
        ' checked.
        If opClienteRegistrado.Checked Or opProveedorRegistrado.Checked Then
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False

            txtNumero_cliente_proveedor.Enabled = True
            cmdBuscarClienteProveedor.Enabled = True

            txtNumero_cliente_proveedor.Focus()

        Else
            txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            txtNombre.Enabled = True

            txtNumero_cliente_proveedor.Enabled = False
            cmdBuscarClienteProveedor.Enabled = False

            ' Redundant with the reset below; the number box is cleared on every path.
            txtNumero_cliente_proveedor.Text = ""

            txtNombre.Focus()

        End If

        ' The party fields are cleared on every change, so values looked up for a client never
        ' carry over into a supplier or eventual entry.
        txtNumero_cliente_proveedor.Text = ""
        ' SelectedIndex -1 leaves the document-type combo with no selection rather than a default
        ' type.
        txtTipo_documento.SelectedIndex = -1
        txtNumero_documento.Text = ""
        txtNombre.Text = ""

    End Sub

    Private Sub txtNumero_documento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_documento.GotFocus
        txtNumero_documento.SelectAll()
    End Sub

    ''' <summary>
    ''' The document number accepts integer digits only, through the shared KeyPressed filter.
    ''' </summary>
    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.KeyPress_NumerosEnteros)
    End Sub

    Private Sub txtNumero_documento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_documento.LostFocus
        txtNumero_documento.Text = txtNumero_documento.Text.Trim()
    End Sub

    Private Sub txtTipo_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.KeyPress_Boton)
    End Sub


    ''' <summary>
    ''' Leaving the type combo also trims the document number, so the pair is normalised together.
    ''' </summary>
    Private Sub txtTipo_documento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipo_documento.LostFocus
        txtNumero_documento_LostFocus(sender, e)
    End Sub

    Private Sub txtComprobante_numero1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComprobante_numero1.GotFocus
        txtComprobante_numero1.SelectAll()
    End Sub

    Private Sub txtComprobante_numero2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComprobante_numero2.GotFocus
        txtComprobante_numero2.SelectAll()
    End Sub

    ''' <summary>
    ''' Both voucher number parts are restricted to integers and trimmed on leave.
    ''' </summary>
    Private Sub txtComprobante_numero2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtComprobante_numero2.KeyPress
        KeyPressed(e, KeyPressedENUM.KeyPress_NumerosEnteros)
    End Sub

    Private Sub txtComprobante_numero1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtComprobante_numero1.KeyPress
        KeyPressed(e, KeyPressedENUM.KeyPress_NumerosEnteros)
    End Sub

    Private Sub txtComprobante_numero1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComprobante_numero1.LostFocus
        txtComprobante_numero1.Text = txtComprobante_numero1.Text.Trim()
    End Sub

    Private Sub txtComprobante_numero2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtComprobante_numero2.LostFocus
        txtComprobante_numero2.Text = txtComprobante_numero2.Text.Trim()
    End Sub

    Private Sub txtComprobante_letra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.KeyPress_Alfanumericos)
    End Sub

    Private Sub txtDescripcion_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.KeyPress_Alfanumericos)
    End Sub

    Private Sub opProveedorRegistrado_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opProveedorRegistrado.CheckedChanged

        If opClienteRegistrado.Checked Or opProveedorRegistrado.Checked Then
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False

            txtNumero_cliente_proveedor.Enabled = True
            cmdBuscarClienteProveedor.Enabled = True

            txtNumero_cliente_proveedor.Focus()

        Else
            txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            txtNombre.Enabled = True

            txtNumero_cliente_proveedor.Enabled = False
            cmdBuscarClienteProveedor.Enabled = False

            txtNumero_cliente_proveedor.Text = ""

            ' Unlike the other two handlers, switching via the supplier option into manual entry
            ' focuses the document number instead of the name.
            txtNumero_documento.Focus()

        End If


        txtNumero_cliente_proveedor.Text = ""
        txtTipo_documento.SelectedIndex = -1
        txtNumero_documento.Text = ""
        txtNombre.Text = ""

    End Sub

    ''' <summary>
    ''' Wired to opEventual despite its name; it applies the same toggle and clearing rules as the
    ''' two handlers above.
    ''' </summary>
    Private Sub opOtros_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opEventual.CheckedChanged

        If opClienteRegistrado.Checked Or opProveedorRegistrado.Checked Then
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False

            txtNumero_cliente_proveedor.Enabled = True
            cmdBuscarClienteProveedor.Enabled = True

            txtNumero_cliente_proveedor.Focus()

        Else
            txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            txtNombre.Enabled = True

            txtNumero_cliente_proveedor.Enabled = False
            cmdBuscarClienteProveedor.Enabled = False

            txtNumero_cliente_proveedor.Text = ""

            txtNombre.Focus()

        End If


        txtNumero_cliente_proveedor.Text = ""
        txtTipo_documento.SelectedIndex = -1
        txtNumero_documento.Text = ""
        txtNombre.Text = ""

    End Sub

    ''' <summary>
    ''' Recomputes the displayed totals from scratch over every imputation row, so it must run after
    ''' any batch of rows is added or removed.
    ''' </summary>
    Private Sub TOTALIZA()

        Dim vIMPORTE_INGRESO As Decimal = 0
        Dim vIMPORTE_EGRESO As Decimal = 0

        For Each oRow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows
            ' Deleted rows stay in the table until changes are accepted, and reading their fields
            ' raises an exception in ADO.NET, so they are skipped.
            If Not oRow.RowState = DataRowState.Deleted Then
                ' IMPORTE_DEBE is summed as income and IMPORTE_HABER as outflow.
                vIMPORTE_INGRESO += oRow.IMPORTE_DEBE
                vIMPORTE_EGRESO += oRow.IMPORTE_HABER
            End If
        Next

        txtImporte_ingreso.Text = Format(vIMPORTE_INGRESO, "###,###,##0.00")
        txtImporte_egreso.Text = Format(vIMPORTE_EGRESO, "###,###,##0.00")

        ' Example: rows with debe 1000 and 500 plus one with haber 1500 give ingreso 1,500.00,
        ' egreso 1,500.00 and saldo 0.00; a larger outflow yields a negative saldo. Separators
        ' follow the current culture.
        txtImporte_saldo.Text = Format(vIMPORTE_INGRESO - vIMPORTE_EGRESO, "###,###,##0.00")

    End Sub

    ''' <summary>
    ''' An empty code from the search means nothing was chosen; otherwise both code and description
    ''' are filled, and focus returns to the code box.
    ''' </summary>
    Private Sub cmdBuscarCuentaContable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarCuentaContable.Click

        Dim mCODIGO_CUENTA As String = oBuscar_cuenta_contable.Buscar()
        If Not mCODIGO_CUENTA = "" Then

            txtCodigo_imputacion.Text = mCODIGO_CUENTA
            txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(mCODIGO_CUENTA)

            txtCodigo_imputacion.Focus()

        End If

    End Sub

    Private Sub txtCodigo_imputacion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_imputacion.GotFocus
        txtCodigo_imputacion.SelectAll()
    End Sub

    Private Sub txtCodigo_imputacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_imputacion.KeyPress
        KeyPressed(e, KeyPressedENUM.KeyPress_Alfanumericos)
    End Sub

    Private Sub txtCodigo_imputacion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_imputacion.LostFocus

        ' An unknown code clears the description so no stale text from an earlier account remains.
        If oTABLA_CUENTAS_CONTABLES.EXISTE(txtCodigo_imputacion.Text) Then
            txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(txtCodigo_imputacion.Text)
        Else
            txtDescripcion_imputacion.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Posts own cheques that have been cashed: each checked cheque becomes a debit row, and one
    ''' credit row on the selected account balances the batch.
    ''' </summary>
    Private Sub ChequesPropiosCobradosToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChequesPropiosCobradosToolStripButton1.Click

        ' Only eventual transactions are accepted, since these postings carry no client or
        ' supplier.
        If Not opEventual.Checked Then
            MostrarError("Esta operación no admite clientes o proveedores. Seleccione eventual.", "MOVIMIENTOS > TESORERIA > ASIENTOS DE TESORERIA > Cheques propios cobrados", "", Nothing)
            Exit Sub
        End If

        With frmMovimientos_tesoreria_asientos_grabar_debito_bancario_cheques_propios

            ' The dialog gets the transaction's register and the live dataset, so it works on the
            ' same data this form will save.
            .PARAMETRO_REGISTRO = REGISTRO_ASIENTOS_TESORERIA
            .PARAMETRO_DATASET_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
            .ShowDialog()

            ' Rows are added only when the dialog was confirmed; on cancel the dataset is left as
            ' it was.
            If Not .CANCELADO Then

                'DETALLE DE LAS IMPUTACIONES
                Dim IMPORTE As Decimal = 0

                ' Only rows the user checked in the dialog's cheque list are posted.
                For Each oRow In .dtCHEQUES_PROPIOS_EN_TRANSITO
                    If oRow.CHECKED Then

                        Dim IMPUTACION As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                        'IMPUTACION 
                        IMPUTACION.CODIGO_CUENTA = oASIENTOS_TESORERIA_CHEQUES_PROPIOS.SELECT_CODIGO_CUENTA(oRow.BANCO, oRow.NUMERO_CHEQUE)
                        ' The cheque's account code comes from its own record looked up by bank
                        ' and cheque number, and its description is then read from the treasury
                        ' accounts table.
                        IMPUTACION.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(IMPUTACION.CODIGO_CUENTA)
                        IMPUTACION.TIPO_MEDIO_PAGO = TiposMedioPagoENUM.CHEQUES_PROPIOS_COBRADOS
                        IMPUTACION.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(TiposMedioPagoENUM.CHEQUES_PROPIOS_COBRADOS)
                        IMPUTACION.DESCRIPCION_MEDIO_PAGO = ""
                        IMPUTACION.DETALLE = "CHEQUE " & oRow.BANCO & " Nº " & oRow.NUMERO_CHEQUE & " DEL " & Format(oRow.FECHA_EMISION, "dd/MM/yyyy")
                        IMPUTACION.IMPORTE_DEBE = oRow.IMPORTE
                        IMPUTACION.IMPORTE_HABER = 0
                        IMPUTACION.ESTADO_CONCILIACION = 1
                        IMPUTACION.TIPO_MONEDA = MONEDA_LOCAL
                        IMPUTACION.TIPO_CAMBIO = 1
                        ' Rows.Count also counts deleted rows, so numbering continues past them.
                        ' Example: with 2 rows present and 3 cheques checked, the cheques get
                        ' renglones 3, 4 and 5.
                        IMPUTACION.RENGLON = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count + 1

                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(IMPUTACION)

                        ' Storing the renglon on the cheque row before importing it links the
                        ' imported copy to its imputation row.
                        oRow.RENGLON_IMPUTACION = IMPUTACION.RENGLON

                        ' ImportRow copies the cheque row into the dataset's table of cashed own
                        ' cheques, keeping the value just set.
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.ImportRow(oRow)

                        ' Collects the debit total that the balancing row below credits.
                        IMPORTE += IMPUTACION.IMPORTE_DEBE

                    End If
                Next

                ' The counterpart row is added even when no cheque was checked, in which case its
                ' IMPORTE_HABER is 0.
                Dim IMPUTACION2 As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                'IMPUTACION 
                IMPUTACION2.CODIGO_CUENTA = .txtCodigo_cuenta_debitada.SelectedValue
                IMPUTACION2.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta_debitada.SelectedValue)
                IMPUTACION2.TIPO_MEDIO_PAGO = TiposMedioPagoENUM.TRANSFERENCIA
                IMPUTACION2.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(TiposMedioPagoENUM.TRANSFERENCIA)
                IMPUTACION2.DESCRIPCION_MEDIO_PAGO = ""
                IMPUTACION2.DETALLE = "REGISTRO DE CHEQUES PROPIOS COBRADOS"
                IMPUTACION2.IMPORTE_DEBE = 0
                ' Example: cheques of 1000 and 500 give a 1500 credit here, so this batch leaves
                ' the saldo unchanged.
                IMPUTACION2.IMPORTE_HABER = IMPORTE
                IMPUTACION2.ESTADO_CONCILIACION = 1
                IMPUTACION2.TIPO_MONEDA = MONEDA_LOCAL
                IMPUTACION2.TIPO_CAMBIO = 1
                ' Numbered after the cheque rows; following the earlier example, it gets renglon
                ' 6.
                IMPUTACION2.RENGLON = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count + 1

                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(IMPUTACION2)

                TOTALIZA()

            End If

            ' Disposing the default form instance means the next use of this dialog starts with a
            ' fresh form.
            .Dispose()
            .Close()

        End With

    End Sub

    ''' <summary>
    ''' Posts voided own cheques: each checked cheque becomes a debit row with an "ANULA CHEQUE"
    ''' detail. Unlike the cashed-cheques button, no balancing credit row is created here.
    ''' </summary>
    Private Sub ChequesPropiosAnuladosToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChequesPropiosAnuladosToolStripButton1.Click

        If Not opEventual.Checked Then
            MostrarError("Esta operación no admite clientes o proveedores. Seleccione eventual.", "MOVIMIENTOS > TESORERIA > ASIENTOS DE TESORERIA > Cheques propios anulados", "", Nothing)
            Exit Sub
        End If

        With frmMovimientos_tesoreria_asientos_grabar_cheque_propio_anulado

            .PARAMETRO_REGISTRO = REGISTRO_ASIENTOS_TESORERIA
            .PARAMETRO_DATASET_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
            .ShowDialog()

            If Not .CANCELADO Then

                'DETALLE DE LAS IMPUTACIONES
                Dim IMPORTE As Decimal = 0

                ' The dialog's list is typed as cashed-cheque rows, which lets it be imported into
                ' the voided-cheques table below.
                For Each oRow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSRow In .dtCHEQUES_PROPIOS_EN_TRANSITO
                    If oRow.CHECKED Then

                        Dim IMPUTACION As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                        'IMPUTACION 
                        IMPUTACION.CODIGO_CUENTA = oASIENTOS_TESORERIA_CHEQUES_PROPIOS.SELECT_CODIGO_CUENTA(oRow.BANCO, oRow.NUMERO_CHEQUE)
                        IMPUTACION.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(IMPUTACION.CODIGO_CUENTA)
                        IMPUTACION.TIPO_MEDIO_PAGO = TiposMedioPagoENUM.CHEQUES_PROPIOS_ANULADOS
                        IMPUTACION.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(TiposMedioPagoENUM.CHEQUES_PROPIOS_ANULADOS)
                        IMPUTACION.DESCRIPCION_MEDIO_PAGO = ""
                        IMPUTACION.DETALLE = "ANULA CHEQUE " & oRow.BANCO & " Nº " & oRow.NUMERO_CHEQUE & " DEL " & Format(oRow.FECHA_EMISION, "dd/MM/yyyy")
                        IMPUTACION.IMPORTE_DEBE = oRow.IMPORTE
                        IMPUTACION.IMPORTE_HABER = 0
                        IMPUTACION.ESTADO_CONCILIACION = 1
                        ' The renglon is computed the same way as in the cashed-cheques handler,
                        ' from the current row count plus one.
                        IMPUTACION.RENGLON = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count + 1
                        IMPUTACION.TIPO_MONEDA = MONEDA_LOCAL
                        IMPUTACION.TIPO_CAMBIO = 1

                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Add(IMPUTACION)

                        ' The cheque keeps the renglon of its imputation so the two stay linked
                        ' after import.
                        oRow.RENGLON_IMPUTACION = IMPUTACION.RENGLON

                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.ImportRow(oRow)

                        IMPORTE += IMPUTACION.IMPORTE_DEBE


                    End If
                Next

                ' Totals are refreshed so the new debit rows show up in ingreso and saldo.
                TOTALIZA()

            End If

            .Dispose()
            .Close()

        End With

    End Sub

    ''' <summary>
    ''' The grid shows a border only while it has focus, as a visual cue of where input goes.
    ''' </summary>
    Private Sub dg_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.GotFocus
        dg.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub dg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.LostFocus
        dg.BorderStyle = BorderStyle.None
    End Sub

End Class
