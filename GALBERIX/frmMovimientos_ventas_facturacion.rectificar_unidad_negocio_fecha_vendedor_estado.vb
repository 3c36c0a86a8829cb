' Adds maintenance actions to the sales invoicing grid: changing an invoice's business unit, date,
' salesperson, FCE state or status code, and opening tax and payment-means views for the chosen
' row. Each edit handler checks the user's modify permission through oSeguridad.MODIFICAR. When
' the database is a branch (P_NUMERO_LOCAL nonzero), it then refuses records whose archive flag is
' already False, meaning they were transmitted. It asks for the new value through a search object
' or a dialog and writes it through oVENTAS_FACTURAS inside a SQL transaction. Finally it re-reads
' each changed invoice with oVENTAS_FACTURAS.SQL, so the row in dtREGISTROS, and the grid bound
' through bsREGISTROS, shows the stored values. Handlers that act on several rows use
' dg.SelectedRows, and select the current row first when nothing is selected.
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient

Partial Public Class frmMovimientos_ventas_facturacion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changes the business unit of the single invoice under the grid cursor, then swaps the grid
    ''' row for a freshly read copy.
    ''' </summary>
    Private Sub RectificarNumeroUnidadNegocioToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RectificarNumeroUnidadNegocioToolStripMenuItem1.Click
        ' When MODIFICAR returns False this handler does nothing further.
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            If Me.dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("Seleccione un comprobante.", "MOVIMIENTOS > FACTURACION > Modificar número de Unidad de negocio")
            Else
                ' An invoice is keyed by the pair of local number and registro, read from the grid
                ' cells; the cell values must fit Byte and Integer or CType throws.
                Dim NUMERO_LOCAL As Byte = CType(Me.dg.CurrentRow.Cells(Me.dgcNumero_local.Name).Value, Byte)
                Dim REGISTRO As Integer = CType(Me.dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value, Integer)

                ' Annulled invoices are refused only when running against the central server,
                ' while a branch refuses rows that have already been transmitted; a row that
                ' passes both checks goes on to the search.
                If mDB.SERVIDOR_CENTRAL AndAlso oVENTAS_FACTURAS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) Then
                    oMessageBox.MostrarError("La factura está anulada.", "MOVIMIENTOS > FACTURACION > Modificar número de Unidad de negocio")
                ElseIf mDB.P_NUMERO_LOCAL <> 0 AndAlso oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then
                    oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > FACTURACION > Modificar número de Unidad de negocio")
                Else
                    ' The stored unit seeds the search so it opens on the current value.
                    Dim NUMERO_UNIDAD_NEGOCIO As Byte = oVENTAS_FACTURAS.SELECT_NUMERO_UNIDAD_NEGOCIO(NUMERO_LOCAL, REGISTRO)

                    oBuscar_numero_unidad_negocio.Buscar(NUMERO_UNIDAD_NEGOCIO)

                    ' A NUMERO of 0 after the search is taken as no choice, and nothing is written
                    ' or refreshed.
                    If oBuscar_numero_unidad_negocio.NUMERO <> 0 Then
                        NUMERO_UNIDAD_NEGOCIO = oBuscar_numero_unidad_negocio.NUMERO

                        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                            cn.Open()
                            Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction

                            ' If the update throws, Commit is never reached and disposing the
                            ' connection rolls the open transaction back, so the invoice keeps its
                            ' old unit.
                            oVENTAS_FACTURAS.UPDATE_NUMERO_UNIDAD_NEGOCIO(tr, NUMERO_LOCAL, REGISTRO, NUMERO_UNIDAD_NEGOCIO)

                            tr.Commit()
                        End Using

                        ' Narrows oVENTAS_FACTURAS.SQL to one invoice by company CUIT
                        ' registration, local and registro; Rows(0) below expects at least one row
                        ' back, and an empty result would throw after the update was already
                        ' committed.
                        Dim SQL_STRING As String = oVENTAS_FACTURAS.SQL & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO"
                        Using Adpt As New SqlClient.SqlDataAdapter(SQL_STRING, mDB.CADENA_CONEXION_SQLSERVER)
                            Adpt.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            Adpt.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
                            Adpt.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)

                            Dim dtTEMP As New DataTable
                            Adpt.Fill(dtTEMP)

                            'Agregar a bs
                            Me.dtREGISTROS.Rows.Remove(CType(Me.dg.CurrentRow.DataBoundItem, DataRowView).Row)
                            ' The row leaves dtREGISTROS, and so the grid, before the refreshed
                            ' copy is added.
                            Me.dtREGISTROS.AcceptChanges()
                            Me.dtREGISTROS.ImportRow(dtTEMP.Rows(0))
                            ' Find locates the refreshed row by CLAVE_UNICA so the cursor returns
                            ' to the edited invoice instead of wherever the removal left it.
                            Me.bsREGISTROS.Position = Me.bsREGISTROS.Find("CLAVE_UNICA", dtTEMP.Rows(0)("CLAVE_UNICA"))
                        End Using

                        oMessageBox.MostrarInformacion("El registro ha sido actualizado.", "MOVIMIENTOS > FACTURACION > Modificar número de Unidad de negocio")
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Read-only view of the current invoice's taxes; unlike the edit handlers it asks for no
    ''' modify permission.
    ''' </summary>
    Private Sub ConsultaImpuestosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaImpuestosToolStripMenuItem.Click
        If IsNothing(Me.dg.CurrentRow) Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim NUMERO_LOCAL As Byte = CType(Me.dg.CurrentRow.Cells(Me.dgcNumero_local.Name).Value, Byte)
            Dim REGISTRO As Integer = CType(Me.dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value, Integer)

            With frmMovimientos_ventas_facturacion_ver_detalle_factura_impuestos
                .PARAMETRO_NUMERO_LOCAL = NUMERO_LOCAL
                .PARAMETRO_REGISTRO = REGISTRO
                .ShowDialog()
                ' Disposing the default form instance after the modal dialog closes means the next
                ' access builds a fresh form, so parameters and state from an earlier call do not
                ' carry over.
                .Dispose()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Shows the payment means used for the current invoice, taken from its treasury entry.
    ''' </summary>
    Private Sub MediosDePagoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediosDePagoToolStripMenuItem.Click
        If IsNothing(Me.dg.CurrentRow) Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim NUMERO_LOCAL As Byte = CType(Me.dg.CurrentRow.Cells(Me.dgcNumero_local.Name).Value, Byte)
            Dim REGISTRO As Integer = CType(Me.dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value, Integer)

            With frmMovimientos_ordenes_pago_consulta_medios_pago
                ' The payment-means form works on treasury entries, so the invoice key is first
                ' mapped, with the FacturaVenta movement type, to the local and registro of its
                ' treasury entry.
                .PARAMETRO_NUMERO_LOCAL = oASIENTOS_TESORERIA.SELECT_NUMERO_LOCAL(mTiposGeneral.TiposMovimientosTesoreriaENUM.FacturaVenta, NUMERO_LOCAL, REGISTRO)
                .PARAMETRO_REGISTRO = oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.FacturaVenta, NUMERO_LOCAL, REGISTRO)
                .ShowDialog()
                .Dispose()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Sets one new date on every selected invoice in a single confirmed operation.
    ''' </summary>
    Private Sub RectificarFechaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RectificarFechaToolStripMenuItem1.Click

        If Not oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then Exit Sub

        ' With no selection the current row is selected, so the loops below see at least one row;
        ' with no current row either, there is nothing to act on.
        If Me.dg.SelectedRows.Count = 0 Then
            If IsNothing(Me.dg.CurrentRow) Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                Me.dg.CurrentRow.Selected = True
            End If
        End If

        'MOSTRAR FORMULARIO
        Dim FEC As Date
        Dim NUM_LOC As Byte
        Dim REG As Integer

        ' Every row is checked before the date dialog opens, so one transmitted record stops the
        ' whole operation and nothing is written.
        For Each DRow As DataGridViewRow In Me.dg.SelectedRows
            NUM_LOC = CType(DRow.Cells(Me.dgcNumero_local.Name).Value, Byte)
            REG = CType(DRow.Cells(Me.dgcRegistro.Name).Value, Integer)

            If mDB.P_NUMERO_LOCAL <> 0 AndAlso oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUM_LOC, REG) = False Then
                oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > VENTAS > FACTURACION > Rectificar fecha")
                Exit Sub
            End If
        Next

        With frmMovimientos_ventas_facturas_actaulizar_fecha
            .ShowDialog()
            If Not .CANCELADO Then
                ' CType parses the text box with the current culture; a cancelled dialog sets FEC
                ' to Nothing, which for Date is its minimum value, and the test below then skips
                ' everything.
                FEC = CType(.txtFecha.Text, Date)
            Else
                FEC = Nothing
            End If
            .Dispose()
        End With

        If FEC <> Nothing Then
            ' Any answer other than No goes ahead; the count shown is the number of selected rows.
            If oMessageBox.MostrarPregunta(Me.dg.SelectedRows.Count & " registros van a ser actualizados." & vbNewLine & "Continúa?", "MOVIMIENTOS > VENTAS > FACTURACION > Actualizar fecha", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.No Then

                ' All dates are written in one transaction, so either every selected invoice
                ' changes or, if an update throws before Commit, none does.
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cn.Open()
                    Dim tr As SqlTransaction = cn.BeginTransaction

                    For Each DRow As DataGridViewRow In Me.dg.SelectedRows
                        NUM_LOC = CType(DRow.Cells(Me.dgcNumero_local.Name).Value, Byte)
                        REG = CType(DRow.Cells(Me.dgcRegistro.Name).Value, Integer)

                        oVENTAS_FACTURAS.UPDATE_FECHA(tr, NUM_LOC, REG, FEC)
                    Next

                    tr.Commit()

                    ' The upper bound is fixed when the loop starts. Each pass removes the first
                    ' selected row, which also drops it from SelectedRows, so SelectedRows(0) is
                    ' always the next unprocessed invoice; the imported copy is a new, unselected
                    ' row and is not visited again. Example: three selected rows give passes 0 to
                    ' 2 while the selection shrinks from 3 to 2 to 1 to 0.
                    For i As Integer = 0 To Me.dg.SelectedRows.Count - 1
                        With Me.dg.SelectedRows(0)
                            NUM_LOC = CType(.Cells(Me.dgcNumero_local.Name).Value, Byte)
                            REG = CType(.Cells(Me.dgcRegistro.Name).Value, Integer)
                            ' The key is read before the row is removed, because afterwards that
                            ' grid row no longer exists to read from.
                            Me.dtREGISTROS.Rows.Remove(CType(Me.dg.SelectedRows(0).DataBoundItem, DataRowView).Row)
                        End With

                        Dim SQL_STRING_FACTURA As String = oVENTAS_FACTURAS.SQL & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO"

                        Using Adpt As New SqlClient.SqlDataAdapter(SQL_STRING_FACTURA, mDB.CADENA_CONEXION_SQLSERVER)
                            Adpt.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            Adpt.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUM_LOC)
                            Adpt.SelectCommand.Parameters.AddWithValue("@REGISTRO", REG)

                            Dim dtTEMP As New DataTable
                            Adpt.Fill(dtTEMP)

                            ' The refreshed copy is appended to dtREGISTROS; unlike the single-row
                            ' handlers, the cursor is not moved to it.
                            Me.dtREGISTROS.ImportRow(dtTEMP.Rows(0))
                        End Using
                    Next
                End Using

                oMessageBox.MostrarInformacion("Los registros han sido grabados.", "MOVIMIENTOS > VENTAS > FACTURACION > Rectificar fecha")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Changes the salesperson of the invoice under the grid cursor, with the same annulled and
    ''' transmitted checks as the business-unit change.
    ''' </summary>
    Private Sub ModificarNumeroVendedorToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarNumeroVendedorToolStripMenuItem1.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            If Me.dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > VENTAS > FACTURACION > Modificar número de vendedor")
            Else
                Dim NUMERO_LOCAL As Byte = CType(Me.dg.CurrentRow.Cells(Me.dgcNumero_local.Name).Value, Byte)
                Dim REGISTRO As Integer = CType(Me.dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value, Integer)

                If mDB.SERVIDOR_CENTRAL AndAlso oVENTAS_FACTURAS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) Then
                    oMessageBox.MostrarError("La factura está anulada.", "MOVIMIENTOS > VENTAS > FACTURACION > Modificar número de vendedor")
                ElseIf mDB.P_NUMERO_LOCAL <> 0 AndAlso oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then
                    oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > VENTAS > FACTURACION > Modificar número de vendedor")
                Else
                    ' The stored salesperson seeds the search; a NUMERO of 0 afterwards means
                    ' nothing was chosen and no write happens.
                    Dim NUMERO_VENDEDOR As Byte = oVENTAS_FACTURAS.SELECT_NUMERO_VENDEDOR(NUMERO_LOCAL, REGISTRO)

                    oBuscar_tabla_vendedores.Buscar(NUMERO_VENDEDOR, True, True)

                    If oBuscar_tabla_vendedores.NUMERO <> 0 Then
                        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                            cn.Open()
                            Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction

                            ' The new number is taken straight from the search object, and the
                            ' transaction rolls back on dispose if this call throws.
                            oVENTAS_FACTURAS.UPDATE_NUMERO_VENDEDOR(tr, NUMERO_LOCAL, REGISTRO, oBuscar_tabla_vendedores.NUMERO)

                            tr.Commit()
                        End Using

                        Dim SQL_STRING As String = oVENTAS_FACTURAS.SQL & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO"
                        Using Adpt As New SqlClient.SqlDataAdapter(SQL_STRING, mDB.CADENA_CONEXION_SQLSERVER)
                            Adpt.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            Adpt.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
                            Adpt.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)

                            Dim dtTEMP As New DataTable
                            Adpt.Fill(dtTEMP)

                            'Agregar a bs
                            Me.dtREGISTROS.Rows.Remove(CType(Me.dg.CurrentRow.DataBoundItem, DataRowView).Row)
                            Me.dtREGISTROS.AcceptChanges()
                            ' Same swap as the business-unit handler: the removed row is replaced
                            ' by the re-read one, and bsREGISTROS is then moved to it by
                            ' CLAVE_UNICA.
                            Me.dtREGISTROS.ImportRow(dtTEMP.Rows(0))
                            Me.bsREGISTROS.Position = Me.bsREGISTROS.Find("CLAVE_UNICA", dtTEMP.Rows(0)("CLAVE_UNICA"))
                        End Using

                        oMessageBox.MostrarInformacion("El registro ha sido actualizado.", "MOVIMIENTOS > VENTAS > FACTURACION > Modificar número de vendedor")
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets an FCE state type on every selected invoice after validating the whole selection.
    ''' </summary>
    Private Sub FCEActualizarEstadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCEActualizarEstadoToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            If Me.dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else

                ' An empty selection falls back to the current row so the passes below have
                ' something to iterate.
                If Me.dg.SelectedRows.Count = 0 Then Me.dg.CurrentRow.Selected = True

                'BUSCAR ESTADO
                oBuscar_tipos_estado_factura_credito.Buscar()

                ' The state is chosen before any validation; a TIPO equal to its type's default is
                ' read as a cancelled search and the handler ends without a message.
                If oBuscar_tipos_estado_factura_credito.TIPO <> Nothing Then
                    Dim NUMERO_LOCAL As Byte
                    Dim REGISTRO As Integer

                    '#################
                    'OBTENER REGISTROS
                    Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                        cn.Open()

                        ' This pass only reads. If any selected row is already transmitted, the
                        ' handler leaves before the update pass, so a mixed selection changes
                        ' nothing.
                        For Each DRow As DataGridViewRow In Me.dg.SelectedRows
                            'Obtener datos
                            NUMERO_LOCAL = CType(DRow.Cells(Me.dgcNumero_local.Name).Value, Byte)
                            REGISTRO = CType(DRow.Cells(Me.dgcRegistro.Name).Value, Integer)

                            'Comprobar si ya fue transmitido el comprobante
                            If mDB.P_NUMERO_LOCAL <> 0 AndAlso oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then
                                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Uno o más registros ya fueron transmitidos al Servidor Central. No se hara ningún cambio.", "MOVIMIENTOS > REMITOS > Modificar")
                                Exit Sub
                            End If

                            ' The comprobante type is read from the database, not from the grid
                            ' cells.
                            Dim TIPO_COMPROBANTE As Int16 = oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(NUMERO_LOCAL, REGISTRO)
                            ' Only the FCE types 108 to 116 (invoices, ND and NC of A, B and C) get
                            ' past this check. Any other type in the selection stops the whole
                            ' operation before the update pass opens its transaction.
                            If TIPO_COMPROBANTE < 108 Or TIPO_COMPROBANTE > 116 Then
                                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Uno o más comprobantes no son Facturas, NC o ND de Crédito. No se hará ningún cambio.", "MOVIMIENTOS > REMITOS > Modificar")
                                Exit Sub
                            End If
                        Next
                    End Using
                    '#################

                    '#################
                    'ACTUALIZAR ESTADO
                    Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                        cn.Open()
                        ' One transaction covers every selected row, so the new state is stored
                        ' for all of them or, if an update throws before Commit, for none.
                        Dim TR As SqlTransaction = cn.BeginTransaction

                        For Each DRow As DataGridViewRow In Me.dg.SelectedRows
                            'Obtener datos
                            NUMERO_LOCAL = CType(DRow.Cells(Me.dgcNumero_local.Name).Value, Byte)
                            REGISTRO = CType(DRow.Cells(Me.dgcRegistro.Name).Value, Integer)

                            ' The search's TIPO is converted to TiposEstadoFacturasCreditoENUM for
                            ' the update call.
                            oVENTAS_FACTURAS.UPDATE_TIPO_ESTADO_FACTURA_CREDITO(TR, NUMERO_LOCAL, REGISTRO, CType(oBuscar_tipos_estado_factura_credito.TIPO, mTiposGeneral.TiposEstadoFacturasCreditoENUM))
                        Next

                        TR.Commit()

                        ' Same shrinking-selection refresh as the date handler: the bound is fixed
                        ' at the start, and SelectedRows(0) is always the next row still to
                        ' refresh because each removal drops it from the selection.
                        For i As Integer = 0 To Me.dg.SelectedRows.Count - 1
                            'Obtener datos
                            Dim DRow As DataGridViewRow = Me.dg.SelectedRows(0)
                            NUMERO_LOCAL = CType(DRow.Cells(Me.dgcNumero_local.Name).Value, Byte)
                            REGISTRO = CType(DRow.Cells(Me.dgcRegistro.Name).Value, Integer)

                            'Borrar fila
                            Me.dtREGISTROS.Rows.Remove(CType(Me.dg.SelectedRows(0).DataBoundItem, DataRowView).Row)

                            Dim SQL_STRING_FACTURA As String = oVENTAS_FACTURAS.SQL & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO"

                            Using Adpt As New SqlClient.SqlDataAdapter(SQL_STRING_FACTURA, mDB.CADENA_CONEXION_SQLSERVER)
                                Adpt.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                                Adpt.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
                                Adpt.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)

                                Dim dtTEMP As New DataTable
                                Adpt.Fill(dtTEMP)

                                dtREGISTROS.ImportRow(dtTEMP.Rows(0))

                            End Using
                        Next
                    End Using
                    '#################

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets a status code from the invoice-status table on every selected invoice.
    ''' </summary>
    Private Sub ModificarEstadoComprobanteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarEstadoComprobanteToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            If Me.dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("Seleccione un comprobante.", "MOVIMIENTOS > FACTURACION > Modificar número de Unidad de negocio")
                Exit Sub
            ElseIf Me.dg.SelectedRows.Count = 0 Then
                Me.dg.CurrentRow.Selected = True
            End If

            Dim NUMERO_LOCAL As Byte
            Dim REGISTRO As Integer
            ' All rows are checked before the status search opens, so a transmitted record stops
            ' the handler before anything is asked or written.
            For Each dgRow As DataGridViewRow In Me.dg.SelectedRows
                NUMERO_LOCAL = CType(dgRow.Cells(Me.dgcNumero_local.Name).Value, Byte)
                REGISTRO = CType(dgRow.Cells(Me.dgcRegistro.Name).Value, Integer)

                If mDB.P_NUMERO_LOCAL <> 0 AndAlso oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then
                    oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > FACTURACION > Modificar número de Unidad de negocio")
                    Exit Sub
                End If
            Next

            'BUSCAR ESTADO
            oBuscar_tabla_estados_ventas_facturas.Buscar()

            ' A CODIGO equal to its type's default is read as no choice, and nothing is written.
            If oBuscar_tabla_estados_ventas_facturas.CODIGO <> Nothing Then
                Dim CODIGO As Int16 = oBuscar_tabla_estados_ventas_facturas.CODIGO

                ' Unlike the date and FCE handlers, each row gets its own connection and
                ' transaction, so if one update throws, the rows already processed stay committed.
                For Each dgRow As DataGridViewRow In Me.dg.SelectedRows
                    NUMERO_LOCAL = CType(dgRow.Cells(Me.dgcNumero_local.Name).Value, Byte)
                    REGISTRO = CType(dgRow.Cells(Me.dgcRegistro.Name).Value, Integer)

                    'GRABAR
                    Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                        cn.Open()
                        Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction

                        oVENTAS_FACTURAS.UPDATE_CODIGO_ESTADO(tr, NUMERO_LOCAL, REGISTRO, CODIGO)

                        tr.Commit()
                    End Using
                Next

                ' Runs once per originally selected row, always taking SelectedRows(0) because
                ' each removal shrinks the selection; the imported replacements are not selected.
                For i As Integer = 1 To Me.dg.SelectedRows.Count
                    'OBTENER CLAVE
                    Dim NUM_LOCAL As Byte = CType(Me.dg.SelectedRows(0).Cells(Me.dgcNumero_local.Name).Value, Byte)
                    Dim REG As Integer = CType(Me.dg.SelectedRows(0).Cells(Me.dgcRegistro.Name).Value, Integer)

                    'ELIMINAR FILA
                    Me.dtREGISTROS.Rows.Remove(CType(Me.dg.SelectedRows(0).DataBoundItem, DataRowView).Row)

                    'INSERTAR REGISTRO
                    Dim SQL_STRING As String = oVENTAS_FACTURAS.SQL & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO"
                    Using Adpt As New SqlClient.SqlDataAdapter(SQL_STRING, mDB.CADENA_CONEXION_SQLSERVER)
                        Adpt.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        Adpt.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUM_LOCAL)
                        Adpt.SelectCommand.Parameters.AddWithValue("@REGISTRO", REG)

                        Dim dtTMP As New DataTable
                        Adpt.Fill(dtTMP)

                        'Importar fila
                        Me.dtREGISTROS.ImportRow(dtTMP.Rows(0))

                        'Posicionar bs
                        If Me.dg.SelectedRows.Count = 0 Then Me.bsREGISTROS.Position = Me.bsREGISTROS.Find("CLAVE_UNICA", dtTMP.Rows(0)("CLAVE_UNICA"))
                    End Using
                Next

                ' AcceptChanges runs once after all imports, marking every row in dtREGISTROS as
                ' unchanged.
                Me.dtREGISTROS.AcceptChanges()

                oMessageBox.MostrarInformacion("El registro ha sido actualizado.", "MOVIMIENTOS > FACTURACION > Modificar código de estado.")
            End If
        End If
    End Sub

End Class
