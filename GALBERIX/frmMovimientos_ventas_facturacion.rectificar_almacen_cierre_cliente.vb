' Menu handlers on the sales invoice list that correct one field of saved records: store number,
' cash closing number, other-credits amount, description, document number, customer and
' establishment. Each handler follows the same path. It checks the MODIFICAR permission, reads
' NUMERO_LOCAL and REGISTRO from the selected grid row, and validates state through
' oVENTAS_FACTURAS. It then writes the change in its own connection and transaction. Finally it
' removes the old grid row, reloads the record with get_SQL filtered by REGISTRO_CUIT,
' NUMERO_LOCAL and REGISTRO, imports that row into dtREGISTROS and moves bsREGISTROS back onto it
' by CLAVE_UNICA.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.QBE
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_facturacion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Changes the store number of the current invoice. Cancelled invoices are refused. When
    ''' P_NUMERO_LOCAL is set, records already sent to the central server need an explicit
    ''' confirmation before continuing.
    ''' </summary>
    Private Sub RectificarNumeroAlmacenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ModificarNumeroAlmacenToolStripMenuItem1.Click
        ' When MODIFICAR returns False the handler does nothing and shows no message. The same
        ' gate opens every handler here.
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            If dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > VENTAS > FACTURACION > Modificar número de almacén", "", Nothing)
                Return
            End If
            ' The grid cell value is converted implicitly to Byte. A value outside 0 to 255 would
            ' raise an overflow exception here.
            Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            If oVENTAS_FACTURAS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) Then
                oMessageBox.MostrarError("La factura está anulada.", "MOVIMIENTOS > VENTAS > FACTURACION > Modificar número de almacén", "", Nothing)
                Return
            End If
            ' P_NUMERO_LOCAL is used as a Boolean, so any nonzero value turns on the transmission
            ' check.
            If mDB.P_NUMERO_LOCAL Then
                If Not oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) Then
                    oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > VENTAS > FACTURACION > Modificar número de almacén", "", Nothing)
                    ' Unlike the other handlers, this warning can be overridden. Only a No answer
                    ' stops; Button2 makes No the default, so pressing Enter cancels.
                    If oMessageBox.MostrarPregunta("Ignorar y continuar?", "", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
                End If
            End If

            ' The lookup starts from the invoice's current store number and leaves the chosen
            ' value in oBuscar_numero_almacen.NUMERO.
            oBuscar_numero_almacen.Buscar(oVENTAS_FACTURAS.SELECT_NUMERO_ALMACEN(NUMERO_LOCAL, REGISTRO))

            ' The numeric NUMERO is tested as a Boolean, so zero skips the update and the refresh
            ' entirely. For example, if the lookup ends with 0, nothing is written and no message
            ' appears.
            If oBuscar_numero_almacen.NUMERO Then
                Using cON As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cON.Open()
                    ' The transaction wraps one update and is committed at once. The Using block
                    ' closes the connection afterwards.
                    Dim TRA As SqlClient.SqlTransaction = cON.BeginTransaction()
                    oVENTAS_FACTURAS.UPDATE_NUMERO_ALMACEN(TRA, NUMERO_LOCAL, REGISTRO, oBuscar_numero_almacen.NUMERO)
                    TRA.Commit()
                End Using
                ' Reloads the single updated record through the same query used to fill the grid,
                ' so joined and computed columns reflect the new value. Rows(0) assumes the record
                ' still exists.
                Dim CADENA_SELECT As String = oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.TODAS_LAS_MONEDAS) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                   " AND VENTAS_FACTURAS.NUMERO_LOCAL = " & NUMERO_LOCAL & _
                   " AND VENTAS_FACTURAS.REGISTRO = " & REGISTRO

                Using dA As New SqlClient.SqlDataAdapter(CADENA_SELECT, mDB.CADENA_CONEXION_SQLSERVER)
                    Dim DTTEMP As New DataTable
                    dA.Fill(DTTEMP)

                    ' Removing the bound grid row marks its DataRow as deleted in dtREGISTROS.
                    ' AcceptChanges then drops it for good, so the imported copy does not sit next
                    ' to a deleted duplicate.
                    dg.Rows.Remove(dg.CurrentRow)

                    dtREGISTROS.AcceptChanges()
                    ' ImportRow copies the reloaded row into dtREGISTROS, which then shows it in
                    ' the grid through bsREGISTROS.
                    dtREGISTROS.ImportRow(DTTEMP.Rows(0))
                    ' Find returns the index of the row whose CLAVE_UNICA matches, so the cursor
                    ' returns to the edited record instead of staying wherever the removal left
                    ' it.
                    bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", DTTEMP.Rows(0).Item("CLAVE_UNICA"))
                End Using
                oMessageBox.MostrarInformacion("El registro ha sido actualizado.", "MOVIMIENTOS > VENTAS > FACTURACION > Modificar número de almacén")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Assigns one closing number, typed by the user, to every selected invoice. When nothing is
    ''' selected, the current row is selected first so the loops below always see at least one row.
    ''' </summary>
    Private Sub RectificarNumeroCierreCajaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CamibarNumeroCierreCajaToolStripMenuItem1.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then
            If dg.SelectedRows.Count = 0 Then
                If dg.CurrentRow Is Nothing Then
                    MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                dg.CurrentRow.Selected = True
            End If

            ' InputBox returns an empty string both on Cancel and on an empty entry, and both
            ' leave silently.
            Dim strCIERRE As String = InputBox("INGRESE EL Nº DE CIERRE", "ATENCION")
            If strCIERRE = "" Then Exit Sub
            Dim CIERRE As Integer
            ' TryParse rejects entries such as "12a" or values beyond the Int32 range without
            ' throwing.
            If Not Integer.TryParse(strCIERRE, CIERRE) Then
                oMessageBox.MostrarError("Número inválido.", "MOVIMIENTOS > VENTAS > FACTURAS > Modificar número de cierre de caja.", "", Nothing)
                Exit Sub
            End If

            ' Each row is validated and then committed in its own transaction before the next row
            ' is read. If the third of five rows is cancelled, the first two keep the new closing
            ' number, and the handler exits before the grid refresh below.
            For r As Integer = 0 To dg.SelectedRows.Count - 1
                Dim NUMERO_LOCAL As Byte = dg.SelectedRows(r).Cells(dgcNumero_local.Name).Value
                Dim REGISTRO As Integer = dg.SelectedRows(r).Cells(dgcRegistro.Name).Value
                If oVENTAS_FACTURAS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) Then
                    MessageBox.Show("La factura está anulada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                Dim NUMERO_CAJA As Short = oVENTAS_FACTURAS.SELECT_NUMERO_CAJA(NUMERO_LOCAL, REGISTRO)
                ' The invoice's current closing number, read before the update. It is used only to
                ' test whether that closing already exists.
                Dim CIERRE_ANTERIOR As Integer = oVENTAS_FACTURAS.SELECT_NUMERO_CIERRE_CAJA(NUMERO_LOCAL, REGISTRO)

                If mDB.P_NUMERO_LOCAL Then
                    If Not oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) Then
                        oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                        Exit Sub
                    End If
                    ' When a closing with this store, box and previous closing number exists, the
                    ' movement already belongs to a closed cash session and the handler stops.
                    If oCIERRES_CAJA.EXISTE(NUMERO_LOCAL, NUMERO_CAJA, CIERRE_ANTERIOR) Then
                        oMessageBox.MostrarError("El movimiento está incluido en el cierre de la caja Nº: " & NUMERO_CAJA & " CIERRE: " & CIERRE_ANTERIOR & ".", "MOVIMIENTOS > REMITOS > Modificar", "Solicite en administración la rectificación que desea realizar luego del procedimiento de transmisión al Servidor central.", Nothing)
                        Exit Sub
                    End If
                End If


                Using cON As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cON.Open()
                    Dim TRAN As SqlClient.SqlTransaction = cON.BeginTransaction
                    oVENTAS_FACTURAS.UPDATE_NUMERO_CIERRE_CAJA(TRAN, NUMERO_LOCAL, REGISTRO, CIERRE)
                    TRAN.Commit()
                End Using
            Next
            ' AcceptChanges runs before the removals here, so it only settles earlier pending
            ' changes in dtREGISTROS.
            dtREGISTROS.AcceptChanges()

            ' The upper bound is evaluated once, so the loop runs once per originally selected
            ' row. Each pass takes SelectedRows(0) and removes it, so the collection shrinks to
            ' zero. With three rows selected, there are three passes, each consuming the first
            ' remaining selected row.
            For r As Integer = 0 To dg.SelectedRows.Count - 1
                Dim NUMERO_LOCAL As Byte = dg.SelectedRows(0).Cells(dgcNumero_local.Name).Value
                Dim REGISTRO As Integer = dg.SelectedRows(0).Cells(dgcRegistro.Name).Value

                dg.Rows.Remove(dg.SelectedRows(0))

                Dim CADENA_SELECT As String = oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.TODAS_LAS_MONEDAS) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                       " AND VENTAS_FACTURAS.NUMERO_LOCAL = " & NUMERO_LOCAL & _
                       " AND VENTAS_FACTURAS.REGISTRO = " & REGISTRO

                Using dA As New SqlClient.SqlDataAdapter(CADENA_SELECT, mDB.CADENA_CONEXION_SQLSERVER)
                    Dim DTTEMP As New DataTable
                    dA.Fill(DTTEMP)

                    dtREGISTROS.ImportRow(DTTEMP.Rows(0))
                    ' The cursor is moved only after the last selected row has been replaced, so
                    ' it ends on the last reloaded record.
                    If dg.SelectedRows.Count = 0 Then
                        bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", DTTEMP.Rows(0).Item("CLAVE_UNICA"))
                    End If
                End Using
            Next
            MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Overwrites the other-credits amount of the current invoice, which changes its balance,
    ''' through a modal editor. Unlike the store and establishment handlers, it performs no
    ''' cancelled or transmission check.
    ''' </summary>
    Private Sub CambiarImportePagadoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CambiarImportePagadoToolStripMenuItem1.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then

            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The warning is informational only; the operation continues whatever the user clicks.
            MessageBox.Show("Esta operación cambia el saldo del comprobante actualizando el campo Otros créditos pero no emite constancia alguna. Utilice este comando con criterio y únicamente si conoce los alcances y efectos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            ' The default form instance receives the record key before ShowDialog and exposes
            ' CANCELADO and its text box afterwards. Dispose at the end makes the next use create
            ' a fresh instance.
            With frmMovimientos_ventas_facturas_actualizar_otros_creditos
                .PARAMETRO_NUMERO_LOCAL = NUMERO_LOCAL
                .PARAMETRO_REGISTRO = REGISTRO
                .ShowDialog()
                If Not .CANCELADO Then
                    Using cON As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                        cON.Open()
                        Dim TRA As SqlClient.SqlTransaction = cON.BeginTransaction()
                        ' Decimal.Parse follows the current culture's separators and throws if the
                        ' editor's text is not a valid number.
                        oVENTAS_FACTURAS.UPDATE_IMPORTE_OTROS_CREDITOS(TRA, NUMERO_LOCAL, REGISTRO, Decimal.Parse(.txtImporte_otros_creditos.Text))
                        TRA.Commit()
                    End Using
                    ' The row is removed and AcceptChanges is called before the reload, matching
                    ' the order in the store number handler.
                    dg.Rows.Remove(dg.CurrentRow)
                    dtREGISTROS.AcceptChanges()
                    Dim CADENA_SELECT As String = oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.TODAS_LAS_MONEDAS) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                 " AND VENTAS_FACTURAS.NUMERO_LOCAL = " & NUMERO_LOCAL & _
                 " AND VENTAS_FACTURAS.REGISTRO = " & REGISTRO

                    Using dA As New SqlClient.SqlDataAdapter(CADENA_SELECT, mDB.CADENA_CONEXION_SQLSERVER)
                        Dim DTTEMP As New DataTable
                        dA.Fill(DTTEMP)

                        dtREGISTROS.ImportRow(DTTEMP.Rows(0))
                        bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", DTTEMP.Rows(0).Item("CLAVE_UNICA"))
                    End Using

                    MessageBox.Show("El registro ha sido grabado." & vbCrLf & vbCrLf & "Ser recomienda asentar en la descripción el motivo de la modificación ingresando por Actualizar descripción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Writes one description to every selected invoice. All updates share a single transaction, so
    ''' they are committed together.
    ''' </summary>
    Private Sub ActualizarDescripcionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActualizarDescripcionToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then

            ' Selecting the current row when nothing is selected guarantees that both loops below
            ' handle at least one row.
            If dg.SelectedRows.Count = 0 Then
                If dg.CurrentRow Is Nothing Then
                    MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                dg.CurrentRow.Selected = True
            End If

            ' No record key is passed in; the dialog only supplies the new text through
            ' txtDescripcion.
            With frmMovimientos_ventas_facturas_actualizar_descripcion
                .ShowDialog()
                If Not .CANCELADO Then
                    Using cON As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                        cON.Open()
                        Dim TRA As SqlClient.SqlTransaction = cON.BeginTransaction()
                        For r As Integer = 0 To dg.SelectedRows.Count - 1
                            Dim NUMERO_LOCAL As Byte = dg.SelectedRows(r).Cells(dgcNumero_local.Name).Value
                            Dim REGISTRO As Integer = dg.SelectedRows(r).Cells(dgcRegistro.Name).Value
                            oVENTAS_FACTURAS.UPDATE_DESCRIPCION(TRA, NUMERO_LOCAL, REGISTRO, .txtDescripcion.Text)
                        Next
                        TRA.Commit()
                    End Using
                    ' Keeps the CLAVE_UNICA of the last record reloaded, so the cursor is
                    ' positioned once after the loop instead of on every pass.
                    Dim CLAVE_UNICA As String = ""
                    ' The filter uses parameters, so the same query text is reused with fresh
                    ' values for each row.
                    Dim CADENA_SELECT As String = oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.TODAS_LAS_MONEDAS) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO"

                    ' Same shrinking-selection pattern as the closing handler. The bound is fixed
                    ' at the start, and each pass removes SelectedRows(0) before reloading that
                    ' record.
                    For r As Integer = 0 To dg.SelectedRows.Count - 1
                        Dim NUMERO_LOCAL As Byte = dg.SelectedRows(0).Cells(dgcNumero_local.Name).Value
                        Dim REGISTRO As Integer = dg.SelectedRows(0).Cells(dgcRegistro.Name).Value
                        dg.Rows.Remove(dg.SelectedRows(0))

                        Using dA As New SqlClient.SqlDataAdapter(CADENA_SELECT, mDB.CADENA_CONEXION_SQLSERVER)

                            dA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            dA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
                            dA.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)

                            Dim DTTEMP As New DataTable
                            dA.Fill(DTTEMP)

                            dtREGISTROS.ImportRow(DTTEMP.Rows(0))
                            CLAVE_UNICA = DTTEMP.Rows(0).Item("CLAVE_UNICA").ToString
                        End Using

                    Next

                    ' The cursor lands on the record reloaded last, which was the last remaining
                    ' selected row.
                    bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", CLAVE_UNICA)

                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Changes the point-of-sale number and the number range of the current invoice through a modal
    ''' editor, then reloads the record.
    ''' </summary>
    Private Sub ActualizarNúmeroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActualizarNúmeroToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then

            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If


            Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            ' The editor receives the record key before it opens. Its three text boxes are read
            ' only when CANCELADO is False.
            With frmMovimientos_ventas_facturas_modificar_numero
                .PARAMETRO_NUMERO_LOCAL = NUMERO_LOCAL
                .PARAMETRO_REGISTRO = REGISTRO
                .ShowDialog()
                If Not .CANCELADO Then
                    Using cON As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                        cON.Open()
                        Dim TRA As SqlClient.SqlTransaction = cON.BeginTransaction()
                        ' Short.Parse and Integer.Parse throw on empty or non-numeric text. The
                        ' first part must fit a Short, so 40000 would fail while 12 passes.
                        oVENTAS_FACTURAS.UPDATE_NUMERO(TRA, NUMERO_LOCAL, REGISTRO, Short.Parse(.txtNumero1.Text), Integer.Parse(.txtNumero2.Text), Integer.Parse(.txtNumero2_hasta.Text))
                        TRA.Commit()
                    End Using
                    dg.Rows.Remove(dg.CurrentRow)

                    ' The adapter receives the connection unopened; Fill opens and closes it
                    ' itself.
                    Using cON As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                        Dim CADENA_SELECT As String = oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.TODAS_LAS_MONEDAS) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO"
                        Using dA As New SqlClient.SqlDataAdapter(CADENA_SELECT, cON)
                            dA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            dA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
                            dA.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)

                            Dim DTTEMP As New DataTable
                            dA.Fill(DTTEMP)
                            dtREGISTROS.ImportRow(DTTEMP.Rows(0))
                            bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", DTTEMP.Rows(0).Item("CLAVE_UNICA"))
                            ' TOTALIZA runs after the reloaded row is in dtREGISTROS, so it works
                            ' with the updated values.
                            TOTALIZA()
                        End Using
                    End Using

                    MessageBox.Show("Registro grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Replaces the customer of the current invoice with one picked from the customer lookup. The
    ''' customer's name is written together with the number.
    ''' </summary>
    Private Sub ActualizarNumeroClienteToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ActualizarNumeroClienteToolStripMenuItem1.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then

            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            ' The lookup's return value is the chosen customer number. Zero skips the update
            ' because the test below treats the number as a Boolean.
            Dim NUMERO_CLIENTE As Integer = oBuscar_cliente.Buscar()

            If NUMERO_CLIENTE Then
                Using cON As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cON.Open()
                    Dim TRA As SqlClient.SqlTransaction = cON.BeginTransaction()
                    ' The name is read from the customer table at the time of the change and
                    ' stored on the invoice along with the number.
                    oVENTAS_FACTURAS.UPDATE_NUMERO_CLIENTE(TRA, NUMERO_LOCAL, REGISTRO, NUMERO_CLIENTE, oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO_CLIENTE))
                    TRA.Commit()
                End Using
                dg.Rows.Remove(dg.CurrentRow)

                ' The filter values are concatenated into the SQL text here, unlike the
                ' parameterized reloads in the description and number handlers.
                Using cON As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    Dim CADENA_SELECT As String = oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.TODAS_LAS_MONEDAS) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
               " AND VENTAS_FACTURAS.NUMERO_LOCAL = " & NUMERO_LOCAL & _
               " AND VENTAS_FACTURAS.REGISTRO = " & REGISTRO

                    Using dA As New SqlClient.SqlDataAdapter(CADENA_SELECT, cON)
                        Dim DTTEMP As New DataTable
                        dA.Fill(DTTEMP)
                        dtREGISTROS.ImportRow(DTTEMP.Rows(0))
                        bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", DTTEMP.Rows(0).Item("CLAVE_UNICA"))
                        TOTALIZA()
                    End Using
                End Using

                MessageBox.Show("Registro grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Changes the establishment number of the current invoice. It applies the cancelled and
    ''' transmission checks of the store number handler, but here a transmitted record always stops
    ''' the change, with no option to continue.
    ''' </summary>
    Private Sub RectificarNumeroEstablecimientoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RectificarNumeroEstablecimientoToolStripMenuItem1.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then

            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
            Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            If oVENTAS_FACTURAS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) Then
                MessageBox.Show("La factura está anulada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If mDB.P_NUMERO_LOCAL Then
                If Not oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) Then
                    oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                    Exit Sub
                End If
            End If


            ' The current establishment number seeds the lookup, and the same variable is reused
            ' to hold the chosen one.
            Dim NUMERO_ESTABLECIMIENTO As Short = oVENTAS_FACTURAS.SELECT_NUMERO_ESTABLECIMIENTO(NUMERO_LOCAL, REGISTRO)

            oBuscar_numero_establecimiento.Buscar(NUMERO_ESTABLECIMIENTO)

            ' As with the store lookup, a chosen value of zero reads as False and leaves the
            ' invoice unchanged.
            If oBuscar_numero_establecimiento.NUMERO Then
                NUMERO_ESTABLECIMIENTO = oBuscar_numero_establecimiento.NUMERO
                Using cON As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cON.Open()
                    Dim TRA As SqlClient.SqlTransaction = cON.BeginTransaction()
                    oVENTAS_FACTURAS.UPDATE_NUMERO_ESTABLECIMIENTO(TRA, NUMERO_LOCAL, REGISTRO, NUMERO_ESTABLECIMIENTO)
                    TRA.Commit()
                End Using
                Dim CADENA_SELECT As String = oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.TODAS_LAS_MONEDAS) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                   " AND VENTAS_FACTURAS.NUMERO_LOCAL = " & NUMERO_LOCAL & _
                   " AND VENTAS_FACTURAS.REGISTRO = " & REGISTRO

                Using dA As New SqlClient.SqlDataAdapter(CADENA_SELECT, mDB.CADENA_CONEXION_SQLSERVER)
                    Dim DTTEMP As New DataTable
                    dA.Fill(DTTEMP)

                    ' The grid row is removed only after the reload query has filled DTTEMP. A
                    ' failing reload therefore leaves the old row visible, although the update has
                    ' already been committed.
                    dg.Rows.Remove(dg.CurrentRow)

                    dtREGISTROS.AcceptChanges()
                    dtREGISTROS.ImportRow(DTTEMP.Rows(0))
                    bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", DTTEMP.Rows(0).Item("CLAVE_UNICA"))
                End Using
                MessageBox.Show("El registro ha sido actualizado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

End Class
