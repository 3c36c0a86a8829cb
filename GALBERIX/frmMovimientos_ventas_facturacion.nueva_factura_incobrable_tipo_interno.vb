' Menu and toolbar handlers for the sales-invoice grid `dg`, covering new invoices, edits to
' existing invoices, reprints and read-only views. New invoices start blank, from a presupuesto or
' from a pedido. Edits rectify the delivery-control type, mark or revert an uncollectible invoice,
' or change the internal type. The new-invoice handlers share state through the reference fields
' of `oMovimientosVentasFacturacion`, which must be set before `NuevaFactura` runs. The other
' handlers read NUMERO_LOCAL and REGISTRO from the current row. Edits run guard queries, then
' write inside one SqlTransaction committed before the grid is touched. The grid is then updated
' either by setting a cell or by re-importing the row into `dtREGISTROS` and repositioning
' `bsREGISTROS` on CLAVE_UNICA.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT

Partial Public Class frmMovimientos_ventas_facturacion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changes the delivery-control type of the selected invoice, but only when the user has
    ''' MODIFICAR rights and no remito is linked to the invoice in either direction. The two link
    ''' checks query different tables, so both must pass.
    ''' </summary>
    Private Sub RectificarTipoControlEntregaFacturaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RectificarTipoControlEntregaFacturaToolStripMenuItem1.Click
        If (oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA")) Then
            If (IsNothing(dg.CurrentRow)) Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Exit Sub
            Else
                ' The cell value is converted implicitly to Byte, so a local number above 255 in
                ' the grid would raise an overflow here.
                Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
                Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
                ' The archive-flag check applies only when this installation's P_NUMERO_LOCAL is
                ' nonzero. When the local number is 0, records can be changed regardless of the
                ' flag. When the flag is False, the change is refused.
                If (mDB.P_NUMERO_LOCAL <> 0) Then
                    If (Not oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO)) Then
                        oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "")
                        Exit Sub
                    End If
                End If
                ' Any comprobante type whose sign is negative is rejected. Types with sign 0 or
                ' above pass this check.
                If (oTIPOS_COMPROBANTE.SELECT_SIGNO(oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(NUMERO_LOCAL, REGISTRO)) < 0) Then
                    oMessageBox.MostrarError("Esta opción es exclusiva de facturas.",
                                             "Rectificar tipo de control de entrega.",
                                             "Escoja una factura y reintente.")
                    Exit Sub
                End If
                If (oVENTAS_FACTURAS.SELECT_VENTAS_REMITOS_FACTURAS_COUNT(NUMERO_LOCAL, REGISTRO) > 0) Then
                    oMessageBox.MostrarError("No podrá rectificar porque existen remitos que se vinculan con este comprobante.",
                                             "Rectificar tipo de control de entrega de factura.",
                                             "Ingrese a los remitos y elimine la vinculación.")
                    Exit Sub
                End If
                If (oVENTAS_FACTURAS_REMITOS.SELECT_COUNT(NUMERO_LOCAL, REGISTRO) > 0) Then
                    oMessageBox.MostrarError("No podrá rectificar porque está vinculado a uno o más remitos.",
                                             "Rectificar tipo de control de entrega de factura.",
                                             "Ingrese a rectificar imputación a remitos y elimine la vinculación.")
                    Exit Sub
                End If
                ' The dialog is seeded with the stored type so it opens on the current value. Its
                ' `cancelado` flag decides whether anything is written.
                With frmBuscar_tipo_control_entrega_factura
                    .TIPO_CONTROL_ENTREGA =
                        oVENTAS_FACTURAS.SELECT_TIPO_CONTROL_ENTREGA(NUMERO_LOCAL, REGISTRO)
                    .ShowDialog()
                    If (Not .cancelado) Then
                        ' If UPDATE_TIPO_CONTROL_ENTREGA throws, Commit is never reached, and
                        ' disposing the connection rolls back the open transaction. The exception
                        ' is not caught here, so the success message is skipped.
                        Using dbConnection As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                            dbConnection.Open()
                            Dim dbTran As SqlClient.SqlTransaction
                            dbTran = dbConnection.BeginTransaction
                            oVENTAS_FACTURAS.UPDATE_TIPO_CONTROL_ENTREGA(dbTran, NUMERO_LOCAL, REGISTRO, .TIPO_CONTROL_ENTREGA)
                            dbTran.Commit()
                        End Using
                        oMessageBox.MostrarInformacion("El registro ha sido grabado.",
                                                       "MOVIMIENTOS > FACTURACION > Rectificar control entrega")
                    End If
                    ' The dialog is disposed whether or not it was cancelled.
                    .Dispose()
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts a new invoice from a presupuesto. The invoice and pedido references are first reset
    ''' to their "none" markers (0 for the local number, Integer.MinValue for the registers). Stale
    ''' values from an earlier invoice therefore cannot leak into this one.
    ''' </summary>
    Private Sub NuevoDesdePresupuestosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoDesdePresupuestosToolStripMenuItem.Click
        Try
            oMovimientosVentasFacturacion.NUMERO_LOCAL_FACTURA = 0
            oMovimientosVentasFacturacion.REGISTRO_FACTURA = Integer.MinValue
            oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PEDIDO = Integer.MinValue
            oBuscar_ventas_presupuestos.Buscar()
            ' A REGISTRO of 0 after Buscar means no presupuesto was picked, so no invoice is
            ' started.
            If (oBuscar_ventas_presupuestos.REGISTRO <> 0) Then
                oMovimientosVentasFacturacion.REFERENCIA_NUMERO_LOCAL_PRESUPUESTO = oBuscar_ventas_presupuestos.NUMERO_LOCAL
                oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PRESUPUESTO = oBuscar_ventas_presupuestos.REGISTRO
                NuevaFactura()
            End If
        Catch ex As Exception
            ' Any failure in the search or in NuevaFactura, including database errors, ends up in
            ' this single message.
            oMessageBox.MostrarExepcion("No se pudo iniciar una nueva factura desde Presupuestos.", "MOVIMIENTOS > VENTAS > FACTURACION > Desde presupuestos", ex, "Es posible que se haya perdido conexión con el Servidor central.")
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new invoice from a pedido: the presupuesto and invoice-register references are
    ''' cleared first. The value returned by BuscarVentasPedido becomes the pedido reference, and 0
    ''' means nothing was selected.
    ''' </summary>
    Private Sub NuevoDesdePedidoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevoDesdePedidoToolStripMenuItem.Click
        oMovimientosVentasFacturacion.REFERENCIA_NUMERO_LOCAL_PRESUPUESTO = 0
        oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PRESUPUESTO = Integer.MinValue
        oMovimientosVentasFacturacion.REGISTRO_FACTURA = Integer.MinValue
        oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PEDIDO = mBuscar_ventas_pedidos.BuscarVentasPedido()
        If (oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PEDIDO <> 0) Then NuevaFactura()
    End Sub

    ''' <summary>
    ''' The hardware-key check runs before the permission check. Without the key, the handler exits
    ''' silently.
    ''' </summary>
    Private Sub NuevoToolStripButton1_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton1.Click
        If (Not mHARDKeyGT.VerificarConexionHARDKey()) Then Exit Sub
        If (oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA")) Then
            ' All references are reset so that NuevaFactura creates an invoice with no source
            ' document.
            oMovimientosVentasFacturacion.REFERENCIA_NUMERO_LOCAL_PRESUPUESTO = 0
            oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PRESUPUESTO = Integer.MinValue
            oMovimientosVentasFacturacion.NUMERO_LOCAL_FACTURA = 0
            oMovimientosVentasFacturacion.REGISTRO_FACTURA = Integer.MinValue
            oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PEDIDO = Integer.MinValue
            NuevaFactura()
        End If
    End Sub

    Private Sub VinculacionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VinculacionesToolStripMenuItem.Click
        If (IsNothing(dg.CurrentRow)) Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            Exit Sub
        Else
            Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
            With frmGlobalConsultaComprobantesVinculadosVENTAS
                .VinculacionesVENTAS_FACTURAS(NUMERO_LOCAL, REGISTRO)
                .ShowDialog()
                .Dispose()
            End With
        End If
    End Sub

    Private Sub ReimprimirTiqueDeCtacteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReimprimirConstanciaVentaDeCtacteToolStripMenuItem.Click
        If (oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA")) Then
            If (IsNothing(dg.CurrentRow)) Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
                Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
                If (oVENTAS_FACTURAS.SELECT_CONDICION_VENTA(NUMERO_LOCAL, REGISTRO) <> TiposCondicionVentaENUM.CUENTA_CORRIENTE) Then
                    oMessageBox.MostrarError("No es un comprobante en cuenta corriente.", "MOVIMIENTOS > FACTURACION > Consultas y otros")
                    Exit Sub
                End If
                Select Case oVENTAS_FACTURAS.SELECT_TIPO_REGIMEN(NUMERO_LOCAL, REGISTRO)
                    Case TiposRegimenFacturacionENUM.DNF
                        oMovimientos_ventas_facturas_imprimir_comprobante_ctacte_fiscal.ImprimirConstanciaDNF(NUMERO_LOCAL, REGISTRO)
                    Case Else
                        Select Case oConfiguracionLocalEmpresa.FORMATO_IMPRESION_FACTURA_ELECTRONICA
                            Case TiposFormatoImpresionFEENUM.CRYSTAL_REPORT
                                oMovimientos_ventas_facturas_imprimir_crystal_comprobante_ctacte.Imprimir(NUMERO_LOCAL, REGISTRO)
                            Case TiposFormatoImpresionFEENUM.PRINTER_ROLLO
                                oMovimientos_ventas_facturas_imprimir_printer_rollo_comprobante_ctacte.Imprimir(NUMERO_LOCAL, REGISTRO)
                        End Select
                End Select
                oMessageBox.MostrarInformacion("Impresión concluida.", "MOVIMIENTOS > FACTURACION > Reimprimir constancia de venta en cuetna corriente.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks for the comprobante type, lets oMovimientosVentasFacturacion create the invoice, then
    ''' loads just the new row into the grid.
    ''' </summary>
    Private Sub NuevaFactura()
        ' If the type dialog is cancelled (SIN_DEFINIR), the method stops before anything is created.
        If (oMovimientos_ventas_facturas_dialogo_tipo_comprobante.Buscar() = mTiposGeneral.TiposComprobanteENUM.SIN_DEFINIR) Then Exit Sub
        ' Nuevo returning True is the signal that REGISTRO_NUEVO holds the register of the row
        ' just saved.
        If (oMovimientosVentasFacturacion.Nuevo(oMovimientos_ventas_facturas_dialogo_tipo_comprobante.TIPO_COMPROBANTE)) Then
            Using dbConnection As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                ' The filter uses this installation's P_NUMERO_LOCAL, because new invoices are
                ' always created under the local number of the current installation.
                Dim SQL As String = String.Concat(oVENTAS_FACTURAS.get_SQL(), " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = ",
                                                  mDB.REGISTRO_CUIT, " AND VENTAS_FACTURAS.NUMERO_LOCAL = ",
                                                  mDB.P_NUMERO_LOCAL, " AND VENTAS_FACTURAS.REGISTRO = ",
                                                  oMovimientosVentasFacturacion.REGISTRO_NUEVO)
                Using da As New SqlClient.SqlDataAdapter(SQL, dbConnection)
                    Dim dt As New DataTable
                    ' Fill opens and closes the connection itself, which is why no explicit Open
                    ' is needed here.
                    da.Fill(dt)
                    ' Only the first returned row is imported, and the code expects the query to
                    ' return exactly the new invoice. An empty result would make Rows(0) throw.
                    dtREGISTROS.ImportRow(dt.Rows(0))
                    ' The binding source is moved to the imported row by its CLAVE_UNICA, so the
                    ' new invoice becomes the current grid row. TOTALIZA is called only after that
                    ' import.
                    bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", dt.Rows(0).Item("CLAVE_UNICA"))
                    TOTALIZA()
                End Using
            End Using
        End If
    End Sub

    Private Sub DetalleDeFacturaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConsultaDetalleDeFacturaToolStripMenuItem.Click
        If (IsNothing(dg.CurrentRow)) Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
            With frmMovimientos_ventas_facturacion_ver_detalle_factura
                .PARAMETRO_NUMERO_LOCAL = NUMERO_LOCAL
                .PARAMETRO_REGISTRO = REGISTRO
                .ShowDialog()
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Marks the selected invoice as uncollectible, after the permission, archive-flag,
    ''' unpaid-balance, already-uncollectible and user-confirmation checks.
    ''' </summary>
    Private Sub ActualizarIncobrableToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ActualizarIncobrableToolStripMenuItem1.Click
        If (oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA")) Then
            If (IsNothing(dg.CurrentRow)) Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Exit Sub
            Else
                Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
                Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
                If (mDB.P_NUMERO_LOCAL <> 0) Then
                    If (Not oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO)) Then
                        oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.",
                                                 "MOVIMIENTOS > REMITOS > Modificar", "")
                        Exit Sub
                    End If
                End If
                ' Only an exact zero balance blocks the action. For example, total 1000 and paid
                ' 1000 gives 0, which is refused. Paid 400 gives 600, which proceeds. An overpaid
                ' invoice, where the balance is negative, also proceeds.
                If (oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(NUMERO_LOCAL, REGISTRO) - oVENTAS_FACTURAS.SELECT_IMPORTE_PAGADO(NUMERO_LOCAL, REGISTRO) = 0) Then
                    oMessageBox.MostrarError("El comprobante no registra saldo impago.",
                                             "MOVIMIENTOS > FACTURACION > Establecer incobrable.")
                    Exit Sub
                End If
                If (oVENTAS_FACTURAS.SELECT_INCOBRABLE(NUMERO_LOCAL, REGISTRO)) Then
                    oMessageBox.MostrarError("El registro ya había sido establecido como incobrable con anterioridad.",
                                             "MOVIMIENTOS > FACTURACION > Establecer incobrable.")
                    Exit Sub
                End If
                ' The default button is No (Button2), so pressing Enter cancels. With YesNo,
                ' anything other than No can only be Yes.
                If (MessageBox.Show(
                        "Al marcar como incobrable no volverá a ver este comprobante en los estados de deuda de su cliente, excepto que habilite los comprobantes ""incobrables "".",
                        "ATENCION",
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) _
                    <> Windows.Forms.DialogResult.No) Then
                    Using DBConnect As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                        DBConnect.Open()
                        Dim DbTran As SqlClient.SqlTransaction
                        DbTran = DBConnect.BeginTransaction
                        ' The flag is written inside a transaction that holds this single update.
                        oVENTAS_FACTURAS.UPDATE_INCOBRABLE(DbTran, NUMERO_LOCAL, REGISTRO, True)
                        DbTran.Commit()
                    End Using
                    ' The grid cell is set directly instead of reloading the row, so the rest of
                    ' the row keeps its previously loaded values.
                    dg.CurrentRow.Cells("dgcIncobrable").Value = True
                    MessageBox.Show("El registro ha sido actualizado.", "ATENCION", MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reverts the uncollectible flag. Unlike marking, it asks for no confirmation and does not
    ''' look at the unpaid balance. It only requires the flag to be currently set.
    ''' </summary>
    Private Sub ActualizarRevertirIncobrableToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ActualizarRevertirIncobrableToolStripMenuItem1.Click
        If (oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA")) Then
            If (IsNothing(dg.CurrentRow)) Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Exit Sub
            Else
                Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
                Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
                If (mDB.P_NUMERO_LOCAL <> 0) Then
                    If (Not oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO)) Then
                        oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.",
                                                 "MOVIMIENTOS > REMITOS > Modificar", "")
                        Exit Sub
                    End If
                End If
                If (Not oVENTAS_FACTURAS.SELECT_INCOBRABLE(NUMERO_LOCAL, REGISTRO)) Then
                    oMessageBox.MostrarError("El registro no había sido establecido como incobrable.",
                                             "MOVIMIENTOS > FACTURACION > Establecer incobrable.")
                    Exit Sub
                End If
                Using DBConnect As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                    DBConnect.Open()
                    Dim DbTran As SqlClient.SqlTransaction
                    DbTran = DBConnect.BeginTransaction
                    oVENTAS_FACTURAS.UPDATE_INCOBRABLE(DbTran, NUMERO_LOCAL, REGISTRO, False)
                    DbTran.Commit()
                End Using
                ' Mirrors the database change in the grid without a reload.
                dg.CurrentRow.Cells("dgcIncobrable").Value = False
                MessageBox.Show("El registro ha sido actualizado.", "ATENCION", MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Changes the internal type (1 or 2) of the selected invoice and of each of its following
    ''' sheets, then reloads the row. Before that, it runs several blockers.
    ''' </summary>
    Private Sub ActualizarTipoInternoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActualizarTipoInternoToolStripMenuItem.Click
        ' The blockers are: receipt references and credit-note references. It also blocks a
        ' CONTADO invoice whose payment is already booked in treasury. Remito references only
        ' warn, and the user may choose to continue.
        If (oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA")) Then
            If (IsNothing(dg.CurrentRow)) Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
                Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
                If (mDB.P_NUMERO_LOCAL <> 0) Then
                    If (Not oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO)) Then
                        oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.",
                                                 "MOVIMIENTOS > REMITOS > Modificar", "")
                        Exit Sub
                    End If
                End If
                If (oRECIBOS_FACTURAS.SELECT_COUNT_REGISTRO_FACTURA(NUMERO_LOCAL, REGISTRO) > 0) Then
                    MessageBox.Show("Se encontraron referencias en recibos de facturas.", "ATENCION", MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
                    Exit Sub
                End If
                If (oVENTAS_FACTURAS.SELECT_REGISTRO_FACTURA_COUNT(NUMERO_LOCAL, REGISTRO) > 0) Then
                    MessageBox.Show("Se encontraron referencias en notas de crédito.", "ATENCION", MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
                    Exit Sub
                End If
                If (oVENTAS_REMITOS_FACTURAS.SELECT_FACTURA_COUNT(NUMERO_LOCAL, REGISTRO) > 0) Then
                    ' This is the only check the user can override. Answering No, which is the
                    ' default button, aborts the change.
                    If (MessageBox.Show("Se encontraron referencias en remitos de factura." + vbCrLf + vbCrLf +
                            "Ignorar y continuar?",
                            "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                            MessageBoxDefaultButton.Button2) =
                        Windows.Forms.DialogResult.No) Then Exit Sub
                End If
                ' The treasury lookup applies only to CONTADO sales. A nonzero register returned
                ' for the RECIBOS movement type means the payment exists and the change is
                ' refused.
                If (oVENTAS_FACTURAS.SELECT_CONDICION_VENTA(NUMERO_LOCAL, REGISTRO) = TiposCondicionVentaENUM.CONTADO) Then
                    If (oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.RECIBOS, NUMERO_LOCAL, REGISTRO) <>
                        0) Then
                        MessageBox.Show("Se encontro el pago en tesorería.", "ATENCION", MessageBoxButtons.OK,
                                        MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If
                ' The current type is shown as the default answer in the input box.
                Dim TIPO As Byte = oVENTAS_FACTURAS.SELECT_TIPO_INTERNO(NUMERO_LOCAL, REGISTRO)
                Dim RESPUESTA As String = InputBox("INGRESE TIPO", "ATENCION", TIPO)
                ' InputBox returns an empty string when the user cancels or clears the box. In
                ' that case nothing happens and no message is shown.
                If (RESPUESTA <> "") Then
                    ' TryParse into Byte rejects text, negatives and anything above 255 before the
                    ' 1–2 range test runs.
                    If (Not Byte.TryParse(RESPUESTA, TIPO)) Then
                        oMessageBox.MostrarError("Tipo inválido.",
                                                 "MOVIMIENTOS > VENTAS > FACTURAS > Modificar tipo interno.")
                        Exit Sub
                    Else
                        ' Or evaluates both sides here, which is harmless since both are plain
                        ' comparisons. For example, 0 and 3 both fail.
                        If (TIPO < 1 Or TIPO > 2) Then
                            oMessageBox.MostrarError("Tipo incorrecto (indique 1 o 2).",
                                                     "MOVIMIENTOS > VENTAS > FACTURAS > Modificar tipo interno.")
                            Exit Sub
                        ElseIf (TIPO = oVENTAS_FACTURAS.SELECT_TIPO_INTERNO(NUMERO_LOCAL, REGISTRO)) Then
                            oMessageBox.MostrarError("El tipo indicado coincide con el actual.",
                                                     "MOVIMIENTOS > FACTURACION > Actualizar tipo interno")
                            Exit Sub
                        Else
                            If (MessageBox.Show("Está seguro que desea establecer el tipo interno?",
                                                "ATENCION",
                                                MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                                MessageBoxDefaultButton.Button2) _
                                            <> Windows.Forms.DialogResult.No) Then
                                ' HOJAS is the number of consecutive registers that make up this
                                ' invoice. For example, with REGISTRO 500 and HOJAS 3, registers
                                ' 500, 501 and 502 are updated. With HOJAS 0 the loop does not run
                                ' and an empty transaction is committed.
                                Dim HOJAS As Integer = oVENTAS_FACTURAS.SELECT_HOJAS(NUMERO_LOCAL, REGISTRO)
                                Using DBConnect As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                                    DBConnect.Open()
                                    Dim dbTran As SqlClient.SqlTransaction
                                    dbTran = DBConnect.BeginTransaction
                                    ' All sheets are updated in one transaction, so either every
                                    ' sheet gets the new type or, if an update throws before
                                    ' Commit, none does.
                                    For X As Integer = 0 To HOJAS - 1
                                        oVENTAS_FACTURAS.UPDATE_TIPO_INTERNO(dbTran, NUMERO_LOCAL, REGISTRO + X, TIPO)
                                    Next
                                    dbTran.Commit()
                                End Using
                                Using dbConnection As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                                    Dim SQL As String = String.Concat(oVENTAS_FACTURAS.get_SQL(), " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = ",
                                                                      mDB.REGISTRO_CUIT, " AND VENTAS_FACTURAS.NUMERO_LOCAL = ", NUMERO_LOCAL, " AND VENTAS_FACTURAS.REGISTRO = ",
                                                                      REGISTRO)
                                    Using da As New SqlClient.SqlDataAdapter(SQL, dbConnection)
                                        Dim dt As New DataTable
                                        da.Fill(dt)
                                        ' Removing the bound grid row deletes the underlying
                                        ' DataRow. AcceptChanges then drops it from dtREGISTROS
                                        ' for good, so the re-imported row with the same
                                        ' CLAVE_UNICA does not appear twice. AcceptChanges also
                                        ' accepts any other pending changes in the table.
                                        dg.Rows.Remove(dg.CurrentRow)
                                        dtREGISTROS.AcceptChanges()
                                        dtREGISTROS.ImportRow(dt.Rows(0))
                                        ' The grid is repositioned on the reloaded invoice so it
                                        ' stays selected after the change.
                                        bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", dt.Rows(0).Item("CLAVE_UNICA"))
                                    End Using
                                End Using
                                ' TOTALIZA runs after the remove and import.
                                TOTALIZA()
                                MessageBox.Show("El registro ha sido cambiado.", "ATENCION", MessageBoxButtons.OK,
                                                MessageBoxIcon.Information)
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

End Class
