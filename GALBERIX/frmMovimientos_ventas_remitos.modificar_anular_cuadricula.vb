' Context-menu handlers on the remitos grid change a selected record's establishment, warehouse or
' salesperson number, mark it voided or undo that, and save or restore the grid layout. Each edit
' handler runs the same steps: a permission check, then NUMERO_LOCAL and REGISTRO read from
' dg.CurrentRow. Voided records are refused, and so are records whose archive flag is False unless
' mDB.P_NUMERO_LOCAL is 0. A search dialog picks the new value, which is written in a committed
' transaction; the one row is then re-read and swapped into dtREGISTROS. The void handlers instead
' set the dgcAnulado cell directly and call TOTALIZA to recompute the form's totals.
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Partial Public Class frmMovimientos_ventas_remitos
    Inherits System.Windows.Forms.Form

    Private Sub ModificarNúmeroDeEstablecimientoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarNúmeroDeEstablecimientoToolStripMenuItem.Click
        ' A False result from the permission check ends the handler without any message of its
        ' own.
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") = False Then Exit Sub
        If dg.CurrentRow Is Nothing Then oMessageBox.MostrarError("Seleccione un comprobante.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de Establecimiento", "", Nothing) : Exit Sub
        ' The cell values are converted implicitly, so NUMERO_LOCAL must fit a Byte (0 to 255);
        ' this pair identifies the record in every query and update below.
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        If oVENTAS_REMITOS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) = True Then oMessageBox.MostrarError("La factura está anulada.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de Establecimiento", "", Nothing) : Exit Sub
        ' The empty Then branch means that with P_NUMERO_LOCAL equal to 0 the archive check is
        ' skipped; with any other value the record is editable only while SELECT_FLAG_ARCHIVAR
        ' returns True.
        If mDB.P_NUMERO_LOCAL = 0 Then
        Else
            If oVENTAS_REMITOS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de Establecimiento", "", Nothing) : Exit Sub
        End If
        ' The current number is read from the database rather than from the grid, so the dialog
        ' opens on the stored value.
        Dim NUMERO As Short = oVENTAS_REMITOS.SELECT_NUMERO_ESTABLECIMIENTO(NUMERO_LOCAL, REGISTRO)

        oBuscar_numero_establecimiento.Buscar(NUMERO)
        ' A NUMERO of 0 after Buscar is taken as no selection, and nothing is written.
        If oBuscar_numero_establecimiento.NUMERO = 0 Then Exit Sub
        NUMERO = oBuscar_numero_establecimiento.NUMERO
        Dim sSQL As String

        ' If the update throws, Commit is never reached and disposing the connection ends the
        ' uncommitted transaction, so no partial change is kept.
        Using CONEXION As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue)) : CONEXION.Open()
            Dim TRANSACCION As SqlTransaction = CONEXION.BeginTransaction
            oVENTAS_REMITOS.UPDATE_NUMERO_ESTABLECIMIENTO(TRANSACCION, NUMERO_LOCAL, REGISTRO, NUMERO)
            TRANSACCION.Commit()
        End Using

        ' The filter is appended to oVENTAS_REMITOS.SQL, so that base query must end where a WHERE
        ' clause can follow; REGISTRO_CUIT limits the re-read to the current company's rows.
        sSQL = oVENTAS_REMITOS.SQL & " WHERE VENTAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_REMITOS.REGISTRO = @REGISTRO"
        Using oDataAdapter As New SqlClient.SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
            Dim oDatatable As DataTable = New DataTable()
            ' Fill opens and closes its own connection from the string; the steps below need
            ' Rows(0), so the re-read must return a row.
            oDataAdapter.Fill(oDatatable)
            ' Removing the old row and then calling AcceptChanges commits pending changes in
            ' dtREGISTROS before ImportRow adds the fresh copy, so the edited record appears once
            ' with its new values.
            dg.Rows.Remove(dg.CurrentRow)
            dtREGISTROS.AcceptChanges()
            dtREGISTROS.ImportRow(oDatatable.Rows(0))
            ' Find locates the imported row by CLAVE_UNICA, and setting Position moves the
            ' selection back onto the record that was just edited.
            bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", oDatatable.Rows(0).Item("CLAVE_UNICA"))
        End Using
        oMessageBox.MostrarInformacion("El registro ha sido actualizado.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de Establecimiento")



    End Sub

    ''' <summary>
    ''' Follows the same steps as the establishment handler, except that the chosen warehouse number
    ''' is read straight from oBuscar_numero_almacen.NUMERO instead of a local variable.
    ''' </summary>
    Private Sub ModificarNúmeroDeAlmacenQueEntregoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarNúmeroDeAlmacenQueEntregoToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") = False Then Exit Sub
        If dg.CurrentRow Is Nothing Then oMessageBox.MostrarError("Seleccione un comprobante.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de Almacén", "", Nothing) : Exit Sub
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        If oVENTAS_REMITOS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) = True Then oMessageBox.MostrarError("La factura está anulada.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de Almacén", "", Nothing) : Exit Sub
        If mDB.P_NUMERO_LOCAL = 0 Then
        Else
            If oVENTAS_REMITOS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de Almacén", "", Nothing) : Exit Sub
        End If
        ' The stored warehouse number seeds the dialog; a 0 left in NUMERO afterwards cancels the
        ' change.
        oBuscar_numero_almacen.Buscar(oVENTAS_REMITOS.SELECT_NUMERO_ALMACEN(NUMERO_LOCAL, REGISTRO))
        If oBuscar_numero_almacen.NUMERO = 0 Then Exit Sub

        Using CONEXION As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue)) : CONEXION.Open()
            Dim TRANSACCION As SqlTransaction = CONEXION.BeginTransaction
            ' The dialog's NUMERO is read again here, so it must not change between the 0 check
            ' and the update.
            oVENTAS_REMITOS.UPDATE_NUMERO_ALMACEN(TRANSACCION, NUMERO_LOCAL, REGISTRO, oBuscar_numero_almacen.NUMERO)
            TRANSACCION.Commit()
        End Using

        Dim sSQL As String = oVENTAS_REMITOS.SQL & " WHERE VENTAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_REMITOS.REGISTRO = @REGISTRO"
        Using oDataAdapter As New SqlClient.SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
            Dim oDatatable As DataTable = New DataTable()
            oDataAdapter.Fill(oDatatable)
            dg.Rows.Remove(dg.CurrentRow)
            dtREGISTROS.AcceptChanges()
            dtREGISTROS.ImportRow(oDatatable.Rows(0))
            bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", oDatatable.Rows(0).Item("CLAVE_UNICA"))
        End Using
        oMessageBox.MostrarInformacion("El registro ha sido actualizado.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de Almacén")
    End Sub

    ''' <summary>
    ''' Same sequence for the salesperson number, using oBuscar_tabla_vendedores as the picker.
    ''' </summary>
    Private Sub ModificarNumeroVendedorToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ModificarNumeroVendedorToolStripMenuItem1.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") = False Then Exit Sub
        If dg.CurrentRow Is Nothing Then oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de vendedor", "", Nothing) : Exit Sub

        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        If oVENTAS_REMITOS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) = True Then oMessageBox.MostrarError("La factura está anulada.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de vendedor", "", Nothing) : Exit Sub

        If mDB.P_NUMERO_LOCAL = 0 Then
        Else
            If oVENTAS_REMITOS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de vendedor", "", Nothing) : Exit Sub
        End If

        ' The two True arguments are passed through to the picker unchanged; as with the other
        ' pickers, a NUMERO of 0 afterwards means cancel.
        oBuscar_tabla_vendedores.Buscar(oVENTAS_REMITOS.SELECT_NUMERO_VENDEDOR(NUMERO_LOCAL, REGISTRO), True, True)
        If oBuscar_tabla_vendedores.NUMERO = 0 Then Exit Sub

        Using CONEXION As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue)) : CONEXION.Open()
            Dim TRANSACCION As SqlTransaction = CONEXION.BeginTransaction
            oVENTAS_REMITOS.UPDATE_NUMERO_VENDEDOR(TRANSACCION, NUMERO_LOCAL, REGISTRO, oBuscar_tabla_vendedores.NUMERO)
            TRANSACCION.Commit()
        End Using

        Dim sSQL As String = oVENTAS_REMITOS.SQL & " WHERE VENTAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_REMITOS.REGISTRO = @REGISTRO"
        Using oDataAdapter As New SqlClient.SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
            oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
            Dim oDatatable As DataTable = New DataTable()
            oDataAdapter.Fill(oDatatable)
            dg.Rows.Remove(dg.CurrentRow)
            dtREGISTROS.AcceptChanges()
            dtREGISTROS.ImportRow(oDatatable.Rows(0))
            bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", oDatatable.Rows(0).Item("CLAVE_UNICA"))
        End Using
        oMessageBox.MostrarInformacion("El registro ha sido actualizado.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de vendedor")

    End Sub

    ''' <summary>
    ''' Voids the selected record after two confirmations; unlike the edit handlers, the archive
    ''' check runs before the voided check, and messages go through MessageBox rather than
    ''' oMessageBox.
    ''' </summary>
    Private Sub AnularToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnularToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") = False Then Exit Sub
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        If mDB.P_NUMERO_LOCAL = 0 Then
        Else
            If oVENTAS_REMITOS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing) : Exit Sub
        End If
        ' A record that is already voided is refused, so a second void never reaches the update.
        If oVENTAS_REMITOS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) = True Then
            MessageBox.Show("El registro estaba anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' A count above 0 means remito invoices still refer to this record; the user may proceed
        ' anyway, with No as the default button.
        If oVENTAS_FACTURAS_REMITOS.SELECT_COUNT_REGISTRO_REMITO(NUMERO_LOCAL, REGISTRO, False) > 0 Then
            If MessageBox.Show("Existen referencias en facturas de remito." & vbCrLf & vbCrLf & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Exit Sub
            End If
        End If

        ' The final confirmation also defaults to No, so pressing Enter cancels.
        If MessageBox.Show("Ha seleccionado anular el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            Exit Sub
        End If

        Using CONEXION As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue)) : CONEXION.Open()
            Dim TRANSACCION As SqlTransaction = CONEXION.BeginTransaction
            oVENTAS_REMITOS.UPDATE_ANULAR(TRANSACCION, NUMERO_LOCAL, REGISTRO)
            TRANSACCION.Commit()
        End Using
        ' The grid is updated in place instead of being re-read, and TOTALIZA runs after the cell
        ' change so the totals reflect the new voided state.
        dg.CurrentRow.Cells("dgcAnulado").Value = True
        TOTALIZA()
        MessageBox.Show("El registro ha sido anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Undoes a void; it mirrors the void handler but requires SELECT_ANULADO to be True and has no
    ''' invoice-reference check.
    ''' </summary>
    Private Sub RevertirAnuladoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RevertirAnuladoToolStripMenuItem.Click
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") = False Then Exit Sub
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        If mDB.P_NUMERO_LOCAL = 0 Then

        Else
            If oVENTAS_REMITOS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing) : Exit Sub
        End If
        If oVENTAS_REMITOS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) = False Then
            MessageBox.Show("El registro no estaba anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If MessageBox.Show("Ha seleccionado revertir anular. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            Exit Sub
        End If

        Using CONEXION As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue)) : CONEXION.Open()
            Dim TRANSACCION As SqlTransaction = CONEXION.BeginTransaction
            oVENTAS_REMITOS.UPDATE_REVERTIR_ANULAR(TRANSACCION, NUMERO_LOCAL, REGISTRO)
            TRANSACCION.Commit()
        End Using
        ' The cell is cleared only after Commit, so a failed update leaves the grid showing the
        ' record as still voided.
        dg.CurrentRow.Cells("dgcAnulado").Value = False
        TOTALIZA()
        MessageBox.Show("El registro ha sido restablecido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click
        ' Stores the current layout of dg under NOMBRE_VISTA for the logged-in user.
        GuardarVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click
        ' Reloads the layout previously saved for this user under NOMBRE_VISTA.
        RestablecerVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click
        ' Passing "DEFAULT" instead of a user name loads the shared default layout for the same
        ' view name.
        RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub
End Class
