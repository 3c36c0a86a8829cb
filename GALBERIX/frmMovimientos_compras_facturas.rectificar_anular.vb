' Menu handlers for the purchase-voucher grid that correct or void the selected voucher, plus the
' search filter and grid-layout commands. Most handlers follow the same path. They check the
' MODIFICAR permission for purchase vouchers and read the REGISTRO key from dg's current row. They
' reject the change when the voucher's state forbids it, then collect the new value from a lookup,
' input box or dialog form. The change is written through an oCOMPRAS_FACTURAS call inside its own
' connection and committed transaction. dg, dtREGISTROS and bsREGISTROS are shared: after a write
' the grid row is dropped and replaced by a fresh copy of the record, and TOTALIZA is re-run by
' the handlers that call it.
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT

Partial Public Class frmMovimientos_compras_facturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changes the warehouse number. The lookup opens on the voucher's current number; a NUMERO of
    ''' 0 after the lookup is treated as no choice, and the handler ends without writing anything.
    ''' </summary>
    Private Sub RectificarNúmeroDeAlmacenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RectificarNúmeroDeAlmacenToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The cell value is converted implicitly to Integer; it is the REGISTRO key used for
            ' every later query and update in this handler.
            Dim REGISTRO_FACTURA As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            If oCOMPRAS_FACTURAS.SELECT_ANULADO(REGISTRO_FACTURA) Then
                MessageBox.Show("La factura está anulada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim SQL As String

            oBuscar_numero_almacen.Buscar(oCOMPRAS_FACTURAS.SELECT_NUMERO_ALMACEN(REGISTRO_FACTURA))
            If oBuscar_numero_almacen.NUMERO = 0 Then
                Exit Sub
            End If

            ' The update runs on its own connection and is committed before the grid is touched,
            ' so the reload below reads the new value.
            Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                CN.Open()
                Dim TR As SqlTransaction = CN.BeginTransaction
                oCOMPRAS_FACTURAS.UPDATE_NUMERO_ALMACEN(TR, REGISTRO_FACTURA, oBuscar_numero_almacen.NUMERO)
                TR.Commit()
            End Using

            ' Removing the bound grid row deletes its DataRow, and AcceptChanges drops it from
            ' dtREGISTROS for good. ImportRow can then add the reloaded copy without a second row
            ' for the same REGISTRO.
            dg.Rows.Remove(dg.CurrentRow)
            dtREGISTROS.AcceptChanges()

            ' The reload is limited to the current company's CUIT and this record. Rows(0) below
            ' assumes the query returns that row; an empty result raises an exception after the
            ' update has already been committed.
            SQL = oCOMPRAS_FACTURAS.SQL & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_FACTURAS.REGISTRO = " & REGISTRO_FACTURA
            Using DA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Dim dt As New DataTable
                DA.Fill(dt)
                dtREGISTROS.ImportRow(dt.Rows(0))
                ' Find returns the index of the reimported row within bsREGISTROS's current sort
                ' and filter, so the selection returns to the edited voucher, which the import
                ' appended at the end of the table.
                bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGISTRO_FACTURA)
            End Using

            oMessageBox.MostrarInformacion("El registro ha sido grabado.", "MOVIMIENTOS > COMPRAS > COMPROBANTES > Cambiar el número de almacén.")
        End If
    End Sub

    ''' <summary>
    ''' Changes the internal type to 1 or 2. It is refused for voided vouchers and for vouchers
    ''' already referenced by payment orders.
    ''' </summary>
    Private Sub CambiarTipoInternoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarTipoInternoToolStripMenuItem1.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim FACTURA As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            If oCOMPRAS_FACTURAS.SELECT_ANULADO(FACTURA) Then
                oMessageBox.MostrarError("La factura está anulada.", "MOVIMIENTOS > COMPRAS > COMPROBANTES DE COMPRA", "", Nothing)
                Exit Sub
            End If

            If oORDENES_PAGO_FACTURAS.SELECT_COUNT_REGISTRO_FACTURA(FACTURA, False) > 0 Then
                MessageBox.Show("Se encontraron referencias en Ordenes de pago.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim TIPO As Byte
            TIPO = CByte(oCOMPRAS_FACTURAS.SELECT_TIPO_INTERNO(FACTURA))

            ' InputBox returns an empty string when the user cancels or clears the box, and either
            ' case ends the handler.
            Dim RESPUESTA As String = InputBox("INGRESE TIPO", "ATENCION", TIPO.ToString)
            If RESPUESTA = "" Then Exit Sub

            Dim SQL As String

            ' TryParse overwrites TIPO with the typed value. Text that is not a whole number from
            ' 0 to 255, such as "abc" or "-1", fails here.
            If Not Byte.TryParse(RESPUESTA, TIPO) Then
                oMessageBox.MostrarError("Tipo inválido.", "MOVIMIENTOS > COMPRAS > FACTURAS > Modificar tipo interno.", "", Nothing)
                Exit Sub
            End If
            ' Example: "3" parses as a Byte but fails this range check; only "1" and "2" continue.
            If TIPO < 1 Or TIPO > 2 Then
                oMessageBox.MostrarError("Tipo incorrecto (indique 1 o 2).", "MOVIMIENTOS > COMPRAS > FACTURAS > Modificar tipo interno.", "", Nothing)
                Exit Sub
            End If

            ' The current type is read again from the database because TIPO no longer holds it
            ' after TryParse. Choosing the type the voucher already has is rejected, so nothing is
            ' written.
            If TIPO = CInt(oCOMPRAS_FACTURAS.SELECT_TIPO_INTERNO(FACTURA)) Then
                oMessageBox.MostrarError("El tipo indicado coincide con el actual.", "MOVIMIENTOS > FACTURACION > Actualizar tipo interno", "", Nothing)
                Exit Sub
            End If

            ' The default button is No, so pressing Enter on the confirmation cancels.
            If MessageBox.Show("Está seguro que desea establecer el tipo interno?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

            Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                CN.Open()
                Dim TR As SqlTransaction = CN.BeginTransaction
                oCOMPRAS_FACTURAS.UPDATE_TIPO_INTERNO(TR, FACTURA, TIPO)
                TR.Commit()
            End Using

            ' Unlike the other handlers, this one removes the grid row only after Fill has
            ' returned, so a failed reload leaves the old row in place.
            Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                SQL = oCOMPRAS_FACTURAS.SQL & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_FACTURAS.REGISTRO = " & FACTURA
                Using DA As New SqlDataAdapter(SQL, CN)
                    Dim dt As New DataTable
                    DA.Fill(dt)
                    dg.Rows.Remove(dg.CurrentRow)
                    dtREGISTROS.AcceptChanges()
                    dtREGISTROS.ImportRow(dt.Rows(0))
                    bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", FACTURA)
                End Using
            End Using

            ' TOTALIZA is run after the row replacement because the voucher's type has changed.
            TOTALIZA()
            MessageBox.Show("El registro ha sido cambiado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Sets the voucher's other-credits amount, which changes its balance. There is no voided or
    ''' payment-order check here, only the warning message shown before the dialog opens.
    ''' </summary>
    Private Sub CambiarImportePagadoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarImportePagadoToolStripMenuItem1.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            MessageBox.Show("Esta operación cambia el saldo del comprobante actualizando el campo Otros créditos pero no emite constancia alguna. Utilice este comando con criterio y únicamente si conoce los alcances y efectos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Dim REGITRO_FACTURA As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            ' The form is used through its default instance: the record key is set before
            ' ShowDialog, and CANCELADO is read afterwards to learn whether the user confirmed.
            With frmMovimientos_compras_facturas_modificar_otros_creditos
                .PARAMETRO_REGISTRO = REGITRO_FACTURA
                .ShowDialog()

                If Not .CANCELADO Then
                    Dim SQL As String

                    Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CN.Open()
                        Dim TR As SqlTransaction = CN.BeginTransaction
                        ' Decimal.Parse uses the current culture, so the dialog's text must be a
                        ' valid number in that format, or the parse throws before the update is
                        ' sent.
                        oCOMPRAS_FACTURAS.UPDATE_IMPORTE_OTROS_CREDITOS(TR, REGITRO_FACTURA, Decimal.Parse(.txtImporte_otros_creditos.Text))
                        TR.Commit()
                    End Using

                    dg.Rows.Remove(dg.CurrentRow)
                    dtREGISTROS.AcceptChanges()

                    SQL = oCOMPRAS_FACTURAS.SQL & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_FACTURAS.REGISTRO = " & REGITRO_FACTURA
                    Using DA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        Dim dt As New DataTable
                        DA.Fill(dt)
                        dtREGISTROS.ImportRow(dt.Rows(0))
                        bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGITRO_FACTURA)
                    End Using

                    MessageBox.Show("El registro ha sido grabado." & vbNewLine & vbNewLine & "Ser recomienda asentar en la descripción el motivo de la modificación ingresando por Actualizar descripción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' Disposing the default instance means the next use of
                ' frmMovimientos_compras_facturas_modificar_otros_creditos creates a fresh form,
                ' with no values left over from this one.
                .Dispose()
            End With
        End If
    End Sub


    ''' <summary>
    ''' Replaces the voucher's description with the text entered in the description dialog. The
    ''' dialog is not given the record key, and voided vouchers are not rejected.
    ''' </summary>
    Private Sub ActualizarDescripcionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizarDescripcionToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim REGITRO_FACTURA As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            With frmMovimientos_compras_facturas_actualizar_descripcion
                .ShowDialog()

                If Not .CANCELADO Then
                    Dim SQL As String

                    Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CN.Open()
                        Dim TR As SqlTransaction = CN.BeginTransaction
                        oCOMPRAS_FACTURAS.UPDATE_DESCRIPCION(TR, REGITRO_FACTURA, .txtDescripcion.Text)
                        TR.Commit()
                    End Using

                    dg.Rows.Remove(dg.CurrentRow)
                    dtREGISTROS.AcceptChanges()

                    SQL = oCOMPRAS_FACTURAS.SQL & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND COMPRAS_FACTURAS.REGISTRO = " & REGITRO_FACTURA
                    Using DA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        Dim dt As New DataTable
                        DA.Fill(dt)
                        dtREGISTROS.ImportRow(dt.Rows(0))
                        bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGITRO_FACTURA)
                    End Using

                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Changes the delivery-control type. The lookup opens on the current type, and a TIPO of 0
    ''' afterwards ends the handler without saving.
    ''' </summary>
    Private Sub CambiarTipoDeControlDeEntregaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarTipoDeControlDeEntregaToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") Then
            If dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > COMPRAS > COMPROBANTES", "", Nothing)
                Exit Sub
            End If

            Dim REGITRO_FACTURA As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            If oCOMPRAS_FACTURAS.SELECT_ANULADO(REGITRO_FACTURA) Then
                oMessageBox.MostrarError("La factura está anulada.", "MOVIMIENTOS > COMPRAS > COMPROBANTES DE COMPRA", "", Nothing)
                Exit Sub
            End If

            ' The value read from the database is assigned to the enum variable, and the value
            ' chosen in the lookup then replaces it.
            Dim TIPO As mTiposGeneral.TiposControlEntregaFacturaCompraENUM
            TIPO = oCOMPRAS_FACTURAS.SELECT_TIPO_CONTROL_ENTREGA(REGITRO_FACTURA)
            oBuscar_tipo_control_entrega_factura_compra.Buscar(TIPO)
            If oBuscar_tipo_control_entrega_factura_compra.TIPO = 0 Then Exit Sub

            TIPO = oBuscar_tipo_control_entrega_factura_compra.TIPO

            ' Only the FACTURA type has a precondition: the voucher must already have a warehouse
            ' number. A stored Short.MinValue is treated as no number set.
            Select Case TIPO
                Case TiposControlEntregaFacturaCompraENUM.FACTURA
                    If oCOMPRAS_FACTURAS.SELECT_NUMERO_ALMACEN(REGITRO_FACTURA) = Short.MinValue Then
                        oMessageBox.MostrarError("Antes de establecer el tipo de entrega con factura debe establecer un número de almacén.", "MOVIMIENTOS > COMPRAS > COMPROBANTES > Cambiar número de almacén", "", Nothing)
                        Exit Sub
                    End If
            End Select

            Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                CN.Open()
                Dim TR As SqlTransaction = CN.BeginTransaction
                oCOMPRAS_FACTURAS.UPDATE_TIPO_CONTROL_ENTREGA(TR, REGITRO_FACTURA, TIPO)
                TR.Commit()
            End Using

            Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' This reload passes the company CUIT and the record key as SQL parameters instead
                ' of joining them into the query text.
                Dim SQL As String = oCOMPRAS_FACTURAS.SQL & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = @REGISTRO"
                Using DA As New SqlDataAdapter(SQL, CN)
                    DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGITRO_FACTURA)
                    Dim dt As New DataTable
                    DA.Fill(dt)

                    dg.Rows.Remove(dg.CurrentRow)
                    dtREGISTROS.AcceptChanges()
                    dtREGISTROS.ImportRow(dt.Rows(0))
                    bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", REGITRO_FACTURA)
                End Using
            End Using

            TOTALIZA()
            oMessageBox.MostrarInformacion("El registro ha sido grabado.", "MOVIMIENTOS > COMPRAS > COMPROBANTES > Cambiar tipo de control de entrega.")
        End If
    End Sub

    ''' <summary>
    ''' Records a cost-centre allocation for the voucher. The voucher must not be voided, cost
    ''' recording must be enabled for the current company, and at least one item row must have
    ''' TIPO_CONCEPTO = 2.
    ''' </summary>
    Private Sub ModificarImputacionPorCentroDeCostoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarImputacionPorCentroDeCostoToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") Then
            If IsNothing(dg.CurrentRow) Then
                oMessageBox.MostrarError("Seleccione un registro.", NOMBRE_MODULO, "", Nothing)
                Exit Sub
            End If

            Dim REGISTRO_OPERACION As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            If oCOMPRAS_FACTURAS.SELECT_ANULADO(REGISTRO_OPERACION) Then
                oMessageBox.MostrarError("El registro está anulado..", NOMBRE_MODULO, "", Nothing)
                Exit Sub
            End If

            If oTABLA_CUITS.SELECT_HABILITAR_REGISTRO_COSTOS(mDB.REGISTRO_CUIT) = False Then
                oMessageBox.MostrarError("El registro de costos no está habilitado.", "MOVIMIENTOS > COMPRAS > COMPROBANTES DE COMPRA > Modificar imputación por centro de costo.", "", Nothing)
                Exit Sub
            End If

            Dim dt As DataTable = oCOMPRAS_FACTURAS_ITEMS.SELECT_COMPRAS_FACTURAS_ITEMS(REGISTRO_OPERACION)
            ' DataTable.Select filters the items in memory. An empty result means the voucher has
            ' no expense lines, and the handler stops.
            Dim rowsGastos() As DataRow = dt.Select("TIPO_CONCEPTO = 2")
            If rowsGastos.Count = 0 Then
                oMessageBox.MostrarError("El movimiento no contiene renglones de conceptos de gastos.", "MOVIMIENTOS > COMPRAS > COMPROBANTES DE COMPRA > Modificar imputación por centro de costo.", "", Nothing)
                Exit Sub
            End If

            ' Integer.MinValue marks that no cost centre was chosen; it stays this way when the
            ' dialog is cancelled or the code box is left empty.
            Dim REGISTRO_COSTO As Integer = Integer.MinValue

            With frmMovimientos_remitos_destino_grabar
                .ShowDialog()

                If Not .CANCELADO Then
                    If Not .txtCodigo_centro_costos.Text = "" Then
                        ' The code typed in the dialog is turned into the cost centre's REGISTRO
                        ' before the dialog is disposed and its controls are no longer available.
                        REGISTRO_COSTO = oTABLA_CENTROS_COSTO.SELECT_REGISTRO(.txtCodigo_centro_costos.Text)
                    Else
                        REGISTRO_COSTO = Integer.MinValue
                    End If
                End If
                .Dispose()
            End With

            ' The allocation is inserted only when a cost centre was resolved. The grid is not
            ' reloaded afterwards, because the voucher row itself is not changed by this insert.
            If Not REGISTRO_COSTO = Integer.MinValue Then
                Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CN.Open()
                    Dim TR As SqlTransaction = CN.BeginTransaction
                    oCOMPRAS_FACTURAS.INSERT_ASIENTOS_COSTOS_DESTINOS(TR, REGISTRO_OPERACION, REGISTRO_COSTO)
                    TR.Commit()
                End Using

                oMessageBox.MostrarInformacion("El registro hasido grabado.", "MOVIMIENTOS > COMPRAS > COMPROBANTES DE COMPRA > Modificar imputación por centro de costos.")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the scale-ticket allocation dialog for a voucher that is not voided. Any saving
    ''' happens inside that dialog, and this form does not reload the row or re-run TOTALIZA
    ''' afterwards.
    ''' </summary>
    Private Sub ImputarTiquesBasculaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImputarTiquesBasculaToolStripMenuItem1.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") Then
            If IsNothing(dg.CurrentRow) Then
                oMessageBox.MostrarError("Seleccione un registro.", NOMBRE_MODULO, "", Nothing)
                Exit Sub
            End If

            Dim FACTURA As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            If oCOMPRAS_FACTURAS.SELECT_ANULADO(FACTURA) Then
                oMessageBox.MostrarError("El registro está anulado.", NOMBRE_MODULO, "", Nothing)
                Exit Sub
            End If

            With frmMovimientos_compras_facturas_imputacion_tiques_bascula
                .PARAMETRO_REGISTRO = FACTURA
                .ShowDialog()
                .Dispose()
            End With
        End If
    End Sub

    Private Sub txtBuscar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuscar.TextChanged
        ' Builds a contains-style filter for the DataView expression language. Quotes are doubled,
        ' and [, * and % are wrapped in brackets so they match literally. [ is replaced before *
        ' and %, so the brackets those replacements add are not escaped a second time. Example:
        ' typing 12*3 gives TEXTO_BUSCAR LIKE '%12[*]3%'.
        Dim f As String = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        bsREGISTROS.Filter = f
    End Sub
    Private Sub txtBuscar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Every key typed in the search box goes through KeyPressed in Numeros mode before the
        ' text changes and the filter is rebuilt.
        KeyPressed(e, KeyPressedENUM.Numeros)
    End Sub

    ''' <summary>
    ''' Voids a voucher. Only vouchers issued as LIQUIDACION qualify, and only when they are not
    ''' already voided and have no payment-order references. The checks run in that order, each
    ''' ending the handler with its own message.
    ''' </summary>
    Private Sub AnularToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnularToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") Then
            If dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("Seleccione un registro.", NOMBRE_MODULO, "", Nothing)
                Exit Sub
            End If

            Dim REGISTRO_FACTURA As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            If oCOMPRAS_FACTURAS.SELECT_TIPO_FORMA_EMISION(REGISTRO_FACTURA) <> TiposFormaEmisionFacturaCompraENUM.LIQUIDACION Then
                oMessageBox.MostrarError("No pueden anular comprobantes de compra distintos de liquidaciones de compra.", NOMBRE_MODULO, "", Nothing)
                Exit Sub
            End If

            If oCOMPRAS_FACTURAS.SELECT_ANULADO(REGISTRO_FACTURA) Then
                oMessageBox.MostrarError("El registro ya había sido anulada.", NOMBRE_MODULO, "", Nothing)
                Exit Sub
            End If

            If oORDENES_PAGO_FACTURAS.SELECT_COUNT_REGISTRO_FACTURA(REGISTRO_FACTURA, False) > 0 Then
                oMessageBox.MostrarError("No se pueden anular porque se encontraron referencias en ordenes de pago.", NOMBRE_MODULO, "", Nothing)
                Exit Sub
            End If

            ' The default button is No, so a stray Enter keypress does not void the voucher.
            If MessageBox.Show("Está seguro que desea anular el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

            Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                CN.Open()
                Dim TR As SqlTransaction = CN.BeginTransaction
                oCOMPRAS_FACTURAS.UPDATE_ANULAR(TR, REGISTRO_FACTURA)
                TR.Commit()
            End Using

            ' Only the voided flag in the grid row is updated, not the whole row reloaded; the
            ' value is written through to the bound DataRow, which TOTALIZA then sees.
            dg.CurrentRow.Cells("dgcAnulado").Value = True
            TOTALIZA()
            MessageBox.Show("El registro ha sido anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Reverses a void. The only precondition is that the voucher is currently voided; the
    ''' issue-type and payment-order checks used when voiding are not repeated here.
    ''' </summary>
    Private Sub RevertirAnuladoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RevertirAnuladoToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "COMPROBANTES DE COMPRA") Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim REGISTRO_FACTURA As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            If oCOMPRAS_FACTURAS.SELECT_ANULADO(REGISTRO_FACTURA) = False Then
                oMessageBox.MostrarError("El no esta anulado.", NOMBRE_MODULO, "", Nothing)
                Exit Sub
            End If

            If MessageBox.Show("Está seguro que desea revertir la anulación del registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

            Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                CN.Open()
                Dim TR As SqlTransaction = CN.BeginTransaction
                ' The company's cost-recording flag is read inside the call and passed to
                ' UPDATE_REVERTIR_ANULAR together with the transaction and the record key.
                oCOMPRAS_FACTURAS.UPDATE_REVERTIR_ANULAR(TR, REGISTRO_FACTURA, oTABLA_CUITS.SELECT_HABILITAR_REGISTRO_COSTOS(mDB.REGISTRO_CUIT))
                TR.Commit()
            End Using

            ' As with voiding, only the voided cell changes locally before TOTALIZA runs again.
            dg.CurrentRow.Cells("dgcAnulado").Value = False
            TOTALIZA()
            MessageBox.Show("El comprobante ha sido recuperado igual que los registros en los archivos de Tesorería.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#Region "Menu cuadricula"

    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click
        ' Saves the grid's current layout under NOMBRE_VISTA for the signed-in user.
        GuardarVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click
        ' Restores the layout this user last saved under NOMBRE_VISTA.
        RestablecerVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click
        ' Restores the layout stored under the user name "DEFAULT", used here as the predetermined
        ' grid.
        RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub

#End Region

End Class
