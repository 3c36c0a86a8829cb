' Saves a sales receipt ("recibo") entered on this form and handles the form's client lookup and
' extra-concept editing. GRABAR_RECIBO copies the form's working dataset into the typed dataset
' the data layer expects. It then inserts or updates the receipt in one local SQL Server
' transaction and, when credit vouchers are involved, updates their used amounts on a central
' server before committing locally. MostrarDialogoPago opens the collection or payment dialog
' depending on the sign of the total and takes back the treasury dataset that GRABAR_RECIBO later
' saves. PARAMETRO_REGISTRO is shared state: 0 means a new receipt, and after an insert it holds
' the new register.
#Region "Imports"

Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient

#End Region

Partial Public Class frmMovimientos_recibos_grabar
    Inherits System.Windows.Forms.Form

#Region "Movimientos"

    ''' <summary>
    ''' Returns True only when the receipt and any voucher updates have all been committed. It
    ''' returns False when the licence check fails or the central voucher update throws; in both
    ''' cases nothing local is committed. Parse errors in the form's text boxes surface as
    ''' exceptions instead of False.
    ''' </summary>
    Private Function GRABAR_RECIBO() As Boolean

        Dim L_REGISTRO As Integer

        Dim L_CLIENTE_REGISTRADO_CORREO_ELECTRONICO As String

        ' A registered client is identified by the number typed in txtNumero_cliente and carries
        ' its stored e-mail. Otherwise Integer.MinValue marks "no client" and the e-mail is blank.
        ' Integer.Parse throws if the number box is empty or not numeric.
        If opCliente_registrado.Checked Then
            L_REGISTRO = Integer.Parse(txtNumero_cliente.Text)
            L_CLIENTE_REGISTRADO_CORREO_ELECTRONICO = oTABLA_CLIENTES.SELECT_MAIL(L_REGISTRO)
        Else
            L_REGISTRO = Integer.MinValue
            L_CLIENTE_REGISTRADO_CORREO_ELECTRONICO = ""
        End If

        Dim L_PROVINCIA As Short
        ' Both checks are needed: an unselected combo yields Nothing, while a bound null yields
        ' DBNull. Either case is stored as Short.MinValue, which marks "no province".
        If txtCodigo_provincia.SelectedValue IsNot DBNull.Value AndAlso txtCodigo_provincia.SelectedValue IsNot Nothing Then
            L_PROVINCIA = txtCodigo_provincia.SelectedValue
        Else
            L_PROVINCIA = Short.MinValue
        End If

        Dim L_TIPO_DOCUMENTO As Fenix_Datos_GT.mTiposGeneral.TiposDocumentoENUM
        L_TIPO_DOCUMENTO = txtTipo_documento.SelectedValue

        ' Document type 99 never keeps a document number. This matches
        ' txtTipo_documento_SelectedIndexChanged, which disables the box for that type.
        If L_TIPO_DOCUMENTO = 99 Then txtNumero_documento.Text = ""

        ' The data layer's INSERT/UPDATE take a DataSetVENTAS_RECIBOS, so each detail table of the
        ' form's dsMovimientos_recibos is copied field by field into a fresh instance. The form's
        ' own rows are left untouched.
        Dim L_DATASET_RECIBOS_NEW As New DataSetVENTAS_RECIBOS

        For Each R1 As DataSetMovimientos_ventas_recibos.RECIBOS_FACTURASRow In dsMovimientos_recibos.RECIBOS_FACTURAS.Rows
            Dim NF1 As DataSetVENTAS_RECIBOS.RECIBOS_FACTURASRow = L_DATASET_RECIBOS_NEW.RECIBOS_FACTURAS.NewRECIBOS_FACTURASRow
            NF1.RENGLON = R1.RENGLON
            NF1.NUMERO_LOCAL_FACTURA = R1.NUMERO_LOCAL_FACTURA
            NF1.REGISTRO_FACTURA = R1.REGISTRO_FACTURA
            NF1.DESCRIPCION = R1.DESCRIPCION
            NF1.IMPORTE = R1.IMPORTE
            NF1.TIPO_MONEDA = R1.TIPO_MONEDA
            NF1.COTIZACION_MONEDA_RECIBO = R1.COTIZACION_MONEDA_RECIBO
            NF1.COTIZACION_MONEDA_FACTURA = R1.COTIZACION_MONEDA_FACTURA
            L_DATASET_RECIBOS_NEW.RECIBOS_FACTURAS.AddRECIBOS_FACTURASRow(NF1)
        Next

        ' The voucher's REGISTRO in the form row becomes REGISTRO_VALES_COMPRA in the saved row.
        For Each R2 As DataSetMovimientos_ventas_recibos.RECIBOS_VALES_COMPRARow In dsMovimientos_recibos.RECIBOS_VALES_COMPRA
            Dim NV2 As DataSetVENTAS_RECIBOS.RECIBOS_VALES_COMPRARow = L_DATASET_RECIBOS_NEW.RECIBOS_VALES_COMPRA.NewRECIBOS_VALES_COMPRARow
            NV2.REGISTRO_VALES_COMPRA = R2.REGISTRO
            NV2.IMPORTE = R2.IMPORTE
            L_DATASET_RECIBOS_NEW.RECIBOS_VALES_COMPRA.AddRECIBOS_VALES_COMPRARow(NV2)
        Next

        L_DATASET_RECIBOS_NEW.RECIBOS_OTROS_CONCEPTOS.Clear()
        For Each R2 As DataSetMovimientos_ventas_recibos.RECIBOS_OTROS_CONCEPTOSRow In dsMovimientos_recibos.RECIBOS_OTROS_CONCEPTOS
            Dim NRO2 As DataSetVENTAS_RECIBOS.RECIBOS_OTROS_CONCEPTOSRow = L_DATASET_RECIBOS_NEW.RECIBOS_OTROS_CONCEPTOS.NewRECIBOS_OTROS_CONCEPTOSRow
            NRO2.RENGLON = R2.RENGLON
            NRO2.DETALLE = R2.DETALLE
            NRO2.IMPORTE = R2.IMPORTE
            L_DATASET_RECIBOS_NEW.RECIBOS_OTROS_CONCEPTOS.AddRECIBOS_OTROS_CONCEPTOSRow(NRO2)
        Next

        L_DATASET_RECIBOS_NEW.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Clear()
        For Each NV1 As DataSetMovimientos_ventas_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow In dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA
            Dim N3 As DataSetVENTAS_RECIBOS.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow = L_DATASET_RECIBOS_NEW.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.NewRECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow
            N3.RENGLON = NV1.RENGLON
            N3.REGISTRO_RECIBO = NV1.REGISTRO_RECIBO
            N3.IMPORTE = NV1.IMPORTE
            L_DATASET_RECIBOS_NEW.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.AddRECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow(N3)
        Next

        Dim L_TABLE_RETENCIONES_SUFRIDAS_A_BORRAR As New DataTable

        ' Only an existing receipt (non-zero register) can already have vouchers attached. Its
        ' treasury entry is looked up, and the vouchers linked to that entry are read on a
        ' separate connection before the write transaction opens. The result is the state as it
        ' was before this save.
        If PARAMETRO_REGISTRO Then
            Dim L_REGISTRO_TESORERIA As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS, mDB.P_NUMERO_LOCAL, PARAMETRO_REGISTRO)
            Using L_SQL_CONECTION As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                Using ADAPTADOR As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_VALES_COMPRA " &
                                                                 "WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                                                                 " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                                                                 " AND REGISTRO = @REGISTRO", L_SQL_CONECTION)
                    ADAPTADOR.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    ADAPTADOR.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
                    ADAPTADOR.SelectCommand.Parameters.AddWithValue("@REGISTRO", L_REGISTRO_TESORERIA)

                    ADAPTADOR.Fill(L_TABLE_RETENCIONES_SUFRIDAS_A_BORRAR)
                End Using
            End Using
        End If

        ' The licence check comes after the read-only work but before any write, so returning
        ' False here leaves the database unchanged.
        If oDatosLicencia.LICENCIA_VENCIDA(FECHA) Then Return False

        ' Everything between BeginTransaction and Commit runs on this transaction. If an exception
        ' escapes (for example, a Decimal.Parse on an empty total box), the connection is disposed
        ' without a commit and SQL Server rolls the work back.
        Using L_SQL_CONEXCION As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())

            L_SQL_CONEXCION.Open()
            Dim L_SQL_TRANSACTION As SqlTransaction
            L_SQL_TRANSACTION = L_SQL_CONEXCION.BeginTransaction

            ' A zero register takes the insert path. For example, with PARAMETRO_REGISTRO = 0 a
            ' new receipt is created with number NUMERO2; with PARAMETRO_REGISTRO = 1523 the
            ' existing receipt 1523 is rewritten instead.
            If PARAMETRO_REGISTRO = 0 Then
                Dim L_REGISTRO_RECIBO As Integer
                L_REGISTRO_RECIBO = oRECIBOS.INSERT(L_SQL_TRANSACTION, ZenlaNix.oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_RECIBOS_X, FECHA, PARAMETRO_PUNTO_VENTA, NUMERO2,
                                                      txtCodigo_imputacion.Text,
                                                      L_REGISTRO, txtNombre.Text, L_TIPO_DOCUMENTO, txtNumero_documento.Text,
                                                      txtCalle.Text, txtNumero_casa.Text, txtPiso.Text, txtDpto.Text, txtLocalidad.Text, txtCP.Text, L_PROVINCIA,
                                                      txtDescripcion.Text,
                                                      Decimal.Parse(txtTotal_facturas.Text),
                                                      Decimal.Parse(txtTotal_tiques.Text),
                                                      Decimal.Parse(txtTotal_vales_compra.Text),
                                                      Decimal.Parse(txtTotal_otros.Text),
                                                      Decimal.Parse(txtImporte_adelanto.Text),
                                                      Decimal.Parse(txtImporte_pagos_a_cuenta_imputados.Text),
                                                      Decimal.Parse(txtTotal_recibo.Text),
                                                      IMPORTE_RETENCIONES,
                                                      Decimal.Parse(txtImporte_adelanto_ctacte.Text),
                                                      Decimal.Parse(txtImporte_adelanto_diferencia_cambio.Text),
                                                      Byte.Parse(txtTipo_moneda.Text),
                                                      Decimal.Parse(txtCotizacion_moneda.Text),
                                                      PARAMETRO_NUMERO_CAJA, oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PARAMETRO_NUMERO_CAJA), PARAMETRO_NUMERO_UNIDAD_NEGOCIO, L_CLIENTE_REGISTRADO_CORREO_ELECTRONICO,
                                                      L_DATASET_RECIBOS_NEW, dsASIENTOS_TESORERIA,
                                                      RetencionIVA, Application.ProductVersion)
                ' The point of sale's receipt counter is advanced inside the same transaction as
                ' the insert. The number is therefore consumed only if the whole save commits.
                oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_RECIBO(L_SQL_TRANSACTION, PARAMETRO_PUNTO_VENTA, NUMERO2)
                ' Storing the new register makes the next call to GRABAR_RECIBO or
                ' MostrarDialogoPago treat this receipt as an existing one.
                PARAMETRO_REGISTRO = L_REGISTRO_RECIBO
            Else
                ' The update path sends IMPORTE_PAGO_A_CUENTA_IMPUTADO in addition to the insert's
                ' amounts. It does not send the cash-register closing number, the e-mail or the
                ' application version.
                oRECIBOS.UPDATE(L_SQL_TRANSACTION, PARAMETRO_REGISTRO, TIPO_FORMA_EMISION_RECIBO_X, FECHA, PARAMETRO_PUNTO_VENTA, NUMERO2,
                                                      txtCodigo_imputacion.Text,
                                                      L_REGISTRO, txtNombre.Text, L_TIPO_DOCUMENTO, txtNumero_documento.Text,
                                                      txtCalle.Text, txtNumero_casa.Text, txtPiso.Text, txtDpto.Text, txtLocalidad.Text, txtCP.Text, L_PROVINCIA, txtDescripcion.Text,
                                                      Decimal.Parse(txtTotal_facturas.Text),
                                                      Decimal.Parse(txtTotal_tiques.Text),
                                                      Decimal.Parse(txtTotal_vales_compra.Text),
                                                      Decimal.Parse(txtTotal_otros.Text),
                                                      Decimal.Parse(txtImporte_adelanto.Text),
                                                      Decimal.Parse(txtImporte_pagos_a_cuenta_imputados.Text),
                                                      Decimal.Parse(txtTotal_recibo.Text),
                                                      IMPORTE_PAGO_A_CUENTA_IMPUTADO,
                                                      IMPORTE_RETENCIONES,
                                                      Decimal.Parse(txtImporte_adelanto_ctacte.Text),
                                                      Decimal.Parse(txtImporte_adelanto_diferencia_cambio.Text),
                                                      Byte.Parse(txtTipo_moneda.Text),
                                                      Decimal.Parse(txtCotizacion_moneda.Text), PARAMETRO_NUMERO_UNIDAD_NEGOCIO,
                                                      L_DATASET_RECIBOS_NEW, dsASIENTOS_TESORERIA,
                                                      RetencionIVA)

            End If

            ' Central work is needed when vouchers were linked before this save, or are linked now
            ' through the treasury dataset filled by the payment dialog.
            If L_TABLE_RETENCIONES_SUFRIDAS_A_BORRAR.Rows.Count > 0 Or dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.Count > 0 Then
                Try
                    ' The central server uses its own connection and transaction, separate from
                    ' the local one. The central transaction commits first, and the local one
                    ' commits only afterwards, at the end of the method.
                    Using L_SQL_CONECTION_CENTRAL As New SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)

                        Dim L_SQL_TRANSACTION_CENTRAL As SqlTransaction
                        L_SQL_CONECTION_CENTRAL.Open()
                        L_SQL_TRANSACTION_CENTRAL = L_SQL_CONECTION_CENTRAL.BeginTransaction()

                        ' Vouchers previously linked to this receipt are first reset to a used
                        ' amount of 0. The current links are then written. Order matters: a
                        ' voucher kept on the receipt is reset and then set again, ending at its
                        ' new amount; reversing the loops would leave it at 0.
                        If L_TABLE_RETENCIONES_SUFRIDAS_A_BORRAR.Rows.Count > 0 Then
                            For Each L_REGISTRO_ROW As DataRow In L_TABLE_RETENCIONES_SUFRIDAS_A_BORRAR.Rows
                                oVALES_COMPRA.UPDATE_IMPORTE_USADO(L_SQL_TRANSACTION_CENTRAL, L_REGISTRO_ROW.Item("REGISTRO_VALE_COMPRA"), 0)
                            Next
                        End If

                        For Each L_RETENCION_SUFRIDA As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRARow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA
                            oVALES_COMPRA.UPDATE_IMPORTE_USADO(L_SQL_TRANSACTION_CENTRAL, L_RETENCION_SUFRIDA.REGISTRO_VALE_COMPRA, L_RETENCION_SUFRIDA.IMPORTE)
                        Next

                        L_SQL_TRANSACTION_CENTRAL.Commit()
                    End Using

                Catch ex As Exception
                    ' On any central failure the user is told and the local insert or update is
                    ' rolled back. The central transaction is disposed uncommitted, so its changes
                    ' are rolled back too.
                    oMessageBox.MostrarExepcion("No fue posible actualizar los vales de crédito en el servidor central. La operación será cancelada.", "PUNTO DE VENTA A CONSUMIDOR FINAL", ex,
                                                "Restablezca el acceso al servidor y reintente.")
                    L_SQL_TRANSACTION.Rollback()
                    Return False

                End Try
            End If

            ' Reached only when the central step succeeded or was not needed.
            L_SQL_TRANSACTION.Commit()

        End Using

        Return True

    End Function

    ''' <summary>
    ''' Opens the collection dialog for a total of zero or more and the payment dialog for a
    ''' negative total. Returns True when the user confirmed the dialog and False when it was
    ''' cancelled, despite the local variable's name. On confirmation the dialog's treasury dataset
    ''' replaces dsASIENTOS_TESORERIA, which GRABAR_RECIBO then saves.
    ''' </summary>
    Private Function MostrarDialogoPago() As Boolean

        Dim L_CANCELADO As Boolean = False

        ' Math.Sign gives 1 or 0 for non-negative totals. For example, "150.00" gives 1 and opens
        ' collections, while "-150.00" gives -1 and goes to the Else branch.
        If Math.Sign(Decimal.Parse(txtTotal_recibo.Text)) = 1 Or Math.Sign(Decimal.Parse(txtTotal_recibo.Text)) = 0 Then

            With frmMovimientos_tesoreria_cobros

                .PARAMETRO_NOMBRE = txtNombre.Text

                .PARAMETRO_NUMERO_CAJA = PARAMETRO_NUMERO_CAJA
                .PARAMETRO_TIPO_MOVIMIENTO = mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS
                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = mDB.P_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = PARAMETRO_REGISTRO

                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtTotal_recibo.Text)

                ' Retentions are allowed only when the selected document type value is 1. An empty
                ' selection converts to 0 and gives False.
                .PARAMETRO_ADMITE_RETENCIONES = If(CShort(txtTipo_documento.SelectedValue) = 1, True, False)

                ' The current treasury dataset and IVA retention are handed in so the dialog
                ' starts from what was already entered.
                .PARAMETRO_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA

                .PARAMETRO_RETENCION_SUFRIDA_IVA = RetencionIVA

                .PARAMETRO_FECHA = FECHA

                .txtTipo_moneda.Text = txtTipo_moneda.Text
                .txtSigno_moneda.Text = txtSigno_moneda.Text
                .txtCotizacion_moneda.Text = txtCotizacion_moneda.Text

                ' The dialog is modal, so the code below runs only after it closes.
                .ShowDialog()

                If Not .CANCELADO Then
                    ' The IVA retention comes back from this dialog only; the payment branch
                    ' returns just the dataset.
                    dsASIENTOS_TESORERIA = .PARAMETRO_ASIENTOS_TESORERIA
                    RetencionIVA = .PARAMETRO_RETENCION_SUFRIDA_IVA

                    L_CANCELADO = True
                Else
                    L_CANCELADO = False
                End If

                ' The dialogs are used through their default form instances. Disposing the
                ' instance means the next reference to the form name builds a new one, without
                ' values left from this call.
                .Dispose()
            End With

        Else
            With frmMovimientos_tesoreria_pagos
                ' Integer.MinValue is passed as "no supplier", the same marker GRABAR_RECIBO uses
                ' for "no client".
                .PARAMETRO_NUMERO_PROVEEDOR = Integer.MinValue

                .PARAMETRO_NUMERO_CAJA = PARAMETRO_NUMERO_CAJA
                .PARAMETRO_TIPO_MOVIMIENTO = mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBOS
                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = mDB.P_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = PARAMETRO_REGISTRO

                .PARAMETRO_ADMITE_RETENCIONES = If(CShort(txtTipo_documento.SelectedValue) = 1, True, False)

                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtTotal_recibo.Text)

                .PARAMETRO_DATASET_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA

                ' No earnings retention is passed to the payment dialog.
                .PARAMETRO_RETENCION_PRACTICADA_GANANCIAS = Nothing

                .PARAMETRO_FECHA = FECHA

                .txtTipo_moneda.Text = txtTipo_moneda.Text
                .txtSigno_moneda.Text = txtSigno_moneda.Text
                .txtCotizacion_moneda.Text = txtCotizacion_moneda.Text

                .ShowDialog()

                If Not .CANCELADO Then
                    dsASIENTOS_TESORERIA = .PARAMETRO_DATASET_ASIENTOS_TESORERIA
                    L_CANCELADO = True
                Else
                    L_CANCELADO = False
                End If

                .Dispose()
            End With

        End If

        Return L_CANCELADO

    End Function

#End Region

#Region "Textbox de texto"

    Private Sub txtNombre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.LostFocus
        ' Trimming on leaving the box keeps leading and trailing spaces out of the saved name.
        txtNombre.Text = txtNombre.Text.Trim()
    End Sub
#End Region

#Region "Otros conceptos"

    Private Sub AgregarOtrosConceptosToolStripButton_Click(sender As Object, e As EventArgs) Handles AgregarOtrosConceptosToolStripButton.Click
        With frmMovimientos_recibos_otros_conceptos
            .ShowDialog()
            If Not .cancelado Then
                renglon_otros_conceptos += 1
                Dim NROC As DataSetMovimientos_ventas_recibos.RECIBOS_OTROS_CONCEPTOSRow
                NROC = dsMovimientos_recibos.RECIBOS_OTROS_CONCEPTOS.NewRECIBOS_OTROS_CONCEPTOSRow
                NROC.RENGLON = renglon_otros_conceptos
                NROC.DETALLE = .txtDetalle.Text
                NROC.IMPORTE = Decimal.Parse(.txtImporte.Text)
                dsMovimientos_recibos.RECIBOS_OTROS_CONCEPTOS.Rows.Add(NROC)
                bsOTROS_CONCEPTOS.DataSource = dsMovimientos_recibos.RECIBOS_OTROS_CONCEPTOS
                ' Moves the grid's current row to the line just added by searching for its
                ' RENGLON. TOTALIZA then recalculates the totals with the new amount.
                bsOTROS_CONCEPTOS.Position = bsOTROS_CONCEPTOS.Find("RENGLON", renglon_otros_conceptos)
                TOTALIZA()
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Fills the dialog with the selected line, and on confirmation writes the edited values back.
    ''' The row is located in the table by its RENGLON, read from the grid's current row.
    ''' </summary>
    Private Sub ModificarOtrosConceptosToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarOtrosConceptosToolStripButton.Click

        If dgOTROS_CONCEPTOS.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        With frmMovimientos_recibos_otros_conceptos

            .txtDetalle.Text = dgOTROS_CONCEPTOS.CurrentRow.Cells(dgcOtros_conceptos_detalle.Name).Value.ToString
            ' The amount is shown with thousands separators. For example, 1234.5 is shown as
            ' "1,234.50".
            .txtImporte.Text = Format(dgOTROS_CONCEPTOS.CurrentRow.Cells(dgcOtros_conceptos_importe.Name).Value, "###,###,##0.00")

            .ShowDialog()

            If Not .cancelado Then
                Dim ROWS As DataSetMovimientos_ventas_recibos.RECIBOS_OTROS_CONCEPTOSRow
                ' FindByRENGLON uses the table's key on RENGLON, so the grid's RENGLON cell must
                ' match an existing row.
                ROWS = dsMovimientos_recibos.RECIBOS_OTROS_CONCEPTOS.FindByRENGLON(dgOTROS_CONCEPTOS.CurrentRow.Cells(dgcOtros_conceptos_renglon.Name).Value)
                ROWS.DETALLE = .txtDetalle.Text
                ROWS.IMPORTE = Decimal.Parse(.txtImporte.Text)
                bsOTROS_CONCEPTOS.DataSource = dsMovimientos_recibos.RECIBOS_OTROS_CONCEPTOS
                TOTALIZA()
            End If
            .Dispose()
        End With
    End Sub

    Private Sub QuitarOtrosConceptosToolStripButton_Click(sender As Object, e As EventArgs) Handles QuitarOtrosConceptosToolStripButton.Click

        If dgOTROS_CONCEPTOS.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ' Removing the bound grid row deletes the underlying table row. AcceptChanges then makes
        ' the deletion final, so the row does not remain in the table as a Deleted row when
        ' GRABAR_RECIBO reads every row.
        dgOTROS_CONCEPTOS.Rows.Remove(dgOTROS_CONCEPTOS.CurrentRow)
        dsMovimientos_recibos.RECIBOS_OTROS_CONCEPTOS.AcceptChanges()
        TOTALIZA()
    End Sub

#End Region

#Region "Métodos propio"

    ''' <summary>
    ''' For a registered client, identity fields are locked because they are filled by the client
    ''' lookup, and the current-account advance can be entered. For a walk-in client the reverse
    ''' applies: the client number is cleared and the advance is reset to "0.00", so no
    ''' current-account amount is carried over.
    ''' </summary>
    Private Sub opClienteRegistrado_CheckedChanged(sender As Object, e As EventArgs) Handles opCliente_registrado.CheckedChanged

        If opCliente_registrado.Checked = True Then
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False
            txtNumero_cliente.Enabled = True
            txtImporte_adelanto_ctacte.Enabled = True
            txtNumero_cliente.Focus()
        Else
            txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            txtNombre.Enabled = True
            txtNumero_cliente.Enabled = False
            txtNumero_cliente.Text = ""
            txtImporte_adelanto_ctacte.Enabled = False
            txtImporte_adelanto_ctacte.Text = Format(0, "###,###,##0.00")
            txtNombre.Focus()
        End If
    End Sub


    Private Sub LimpiarPantalla()

    End Sub

#End Region

#Region "Eventos propio"

    Private Sub txtNumero_cliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumero_cliente.KeyDown

        ' F3 in the client number box runs the same search as the search button.
        If e.KeyCode = Keys.F3 Then cmdBuscarCliente_Click(sender, e)

    End Sub

    Private Sub txtNumero_cliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        ' Keystrokes go through the shared KeyPressed filter in numeric mode.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERICO)
    End Sub

    ''' <summary>
    ''' Runs on leaving the box and also directly from cmdBuscarCliente_Click. Non-numeric or empty
    ''' text changes nothing. A valid number first clears the identity, address and total fields,
    ''' and then fills them from the client's row if one is found.
    ''' </summary>
    Private Sub txtNumero_cliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente.LostFocus

        txtNumero_cliente.Text = txtNumero_cliente.Text.Trim()

        Dim NUMERO_CLIENTE As Integer

        If Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) Then

            ' Clearing first means an unknown client number leaves the fields empty instead of
            ' showing the previous client's data.
            txtTipo_documento.SelectedIndex = -1
            txtNumero_documento.Text = ""
            txtNombre.Text = ""
            txtCalle.Text = ""
            txtNumero_casa.Text = ""
            txtPiso.Text = ""
            txtDpto.Text = ""
            txtLocalidad.Text = ""
            txtCP.Text = ""
            txtCodigo_provincia.SelectedValue = -1
            txtTotal_facturas.Text = Format(0, "0.00")
            txtTotal_otros.Text = Format(0, "0.00")
            txtTotal_recibo.Text = Format(0, "0.00")
            txtDeudaToolStripStatusLabel.Text = "$ 0.00"
            Dim L_IMPORTEctacte As Decimal
            Dim L_IMPORTEctacte_pagos_adelantados As Decimal
            Using L_SQL_CONEXCION As New Data.SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                L_SQL_CONEXCION.Open()
                Using L_SQL_COMMAND As New Data.SqlClient.SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", L_SQL_CONEXCION)
                    L_SQL_COMMAND.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    L_SQL_COMMAND.Parameters.AddWithValue("@NUMERO", NUMERO_CLIENTE)
                    Dim OBJ_SQL_READER As Data.SqlClient.SqlDataReader = L_SQL_COMMAND.ExecuteReader
                    If OBJ_SQL_READER.Read Then
                        ' The document type is read through SELECT_TIPO_DOCUMENTO instead of the
                        ' reader's columns. The remaining fields come from the row just read.
                        txtTipo_documento.SelectedValue = oTABLA_CLIENTES.SELECT_TIPO_DOCUMENTO(NUMERO_CLIENTE)
                        txtNumero_documento.Text = OBJ_SQL_READER("numero_documento").ToString
                        txtNombre.Text = OBJ_SQL_READER("NOMBRE").ToString

                        txtCalle.Text = OBJ_SQL_READER("calle").ToString
                        txtNumero_casa.Text = OBJ_SQL_READER("numero_casa").ToString
                        txtPiso.Text = OBJ_SQL_READER("piso").ToString
                        txtDpto.Text = OBJ_SQL_READER("dpto").ToString
                        txtLocalidad.Text = OBJ_SQL_READER("localidad").ToString
                        txtCP.Text = OBJ_SQL_READER("cp").ToString
                        txtCodigo_provincia.SelectedValue = OBJ_SQL_READER("codigo_provincia")
                    End If
                    OBJ_SQL_READER.Close()
                End Using
            End Using
            ' Debt is computed in the receipt's currency: current-account invoices plus
            ' current-account vouchers, minus cash invoices, other credits, and receipts applied
            ' to invoices and vouchers. For example, 1000 + 0 − 200 − 0 − 300 − 0 gives 500, shown
            ' as "500.00". These totals are computed even when no client row was found.
            L_IMPORTEctacte = oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_VENTAS_FACTURAS_CTACTE_IMPORTE_TOTAL(NUMERO_CLIENTE, Nothing, Nothing, True, True, txtTipo_moneda.Text) +
                                oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_VALES_COMPRA_IMPORTE_CTACTE(NUMERO_CLIENTE, Nothing, Nothing) -
                                oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_VENTAS_FACTURAS_IMPORTE_CONTADO(NUMERO_CLIENTE, Nothing, Nothing, True, txtTipo_moneda.Text) -
                                oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_VENTAS_FACTURAS_IMPORTE_OTROS_CREDITOS(NUMERO_CLIENTE, Nothing, Nothing, True, txtTipo_moneda.Text) -
                                oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_FACTURAS(NUMERO_CLIENTE, Nothing, Nothing, True, txtTipo_moneda.Text) -
                                oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_VALES_COMPRA(NUMERO_CLIENTE, Nothing, Nothing, txtTipo_moneda.Text)
            ' Advance payments still available are the total advances received minus the advances
            ' already applied.
            L_IMPORTEctacte_pagos_adelantados = oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_ADELANTOS(NUMERO_CLIENTE, Nothing, Nothing, txtTipo_moneda.Text) -
                                                oTABLA_CLIENTES.SELECT_CTACTE_TOTAL_RECIBOS_IMPORTE_IMPUTACIONES_ADELANTOS(NUMERO_CLIENTE, Nothing, Nothing, txtTipo_moneda.Text)

            txtDeudaToolStripStatusLabel.Text = Format(L_IMPORTEctacte, "###,###,##0.00")
            txtPagosacuentaToolStripStatusLabel.Text = Format(L_IMPORTEctacte_pagos_adelantados, "###,###,##0.00")
            ' Recalculates the receipt totals, since the invoice, other-concept and receipt totals
            ' were just reset to zero.
            TOTALIZA()
        End If
    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERICO)
    End Sub

    Private Sub cmdBuscarCliente_Click(sender As Object, e As EventArgs) Handles cmdBuscarCliente.Click

        Dim REGISTRO As Integer
        ' A result of 0 is treated as "no client chosen" and leaves the box as it was.
        REGISTRO = oBuscar_cliente.Buscar
        If REGISTRO = 0 Then
            txtNumero_cliente.Focus()
            Return
        End If
        txtNumero_cliente.Text = REGISTRO.ToString
        ' Setting Text does not raise LostFocus, so the handler is called directly to load the
        ' client. TAB is then sent to move focus on to the next control.
        txtNumero_cliente_LostFocus(sender, e)
        txtNumero_cliente.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtTipo_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.LISTA)
    End Sub

    Private Sub txtTipo_documento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipo_documento.SelectedIndexChanged

        ' Only applies to walk-in clients; for registered clients the document number stays
        ' disabled. The Short type test skips calls where SelectedValue is not yet a Short, such
        ' as while the combo is being bound or has no selection.
        If opCliente_registrado.Checked = False Then
            If TypeOf txtTipo_documento.SelectedValue Is Short Then
                If CShort(txtTipo_documento.SelectedValue) = 99 Then
                    txtNumero_documento.Enabled = False
                Else
                    txtNumero_documento.Enabled = True
                End If
            End If
        End If

    End Sub

#End Region

End Class
