' Lists the sales-item families of the current REGISTRO_CUIT in a grid and lets the user add,
' edit, delete, search them and set or clear their perception flag. The load handler fills
' dtFAMILIAS once and binds it through bsFAMILIAS to dg. After an add, edit or flag change, the
' affected row is read again by CODIGO and imported into dtFAMILIAS, so the grid follows the
' database without a full reload. Each write action first refuses to run when SELECT_NUMERO_LOCAL
' is nonzero and then checks the user's permission. Totaliza keeps the status-bar row counter
' current.
Imports System.Data.SqlClient
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT
Public Class frmArchivos_familias
    ''' <summary>
    ''' dtFAMILIAS is shared by every handler; bsFAMILIAS wraps it so the sort, the search filter
    ''' and the selected position all act on the grid through one view.
    ''' </summary>
    Dim dtFAMILIAS As New DataTable
    Dim bsFAMILIAS As New BindingSource
    ''' <summary>
    ''' In MDI mode the form is anchored at the top-left and may be maximized; otherwise it takes
    ''' the shared window size constants and sits 110 pixels below the top of frmMenu.
    ''' </summary>
    Private Sub frmArchivosItemsVentaM1_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED = True Then Me.WindowState = FormWindowState.Maximized
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
        ' The dgcF_alta, dgcF_modi and dgcUsuario columns are visible only to members of the
        ' SUPERVISORES group.
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' The base SELECT from oTABLA_FAMILIAS_ITEMS is narrowed to the current REGISTRO_CUIT.
            ' The binding source also sorts by CODIGO, so rows imported later take their place in
            ' code order rather than at the end.
            Dim sql = oTABLA_FAMILIAS_ITEMS.SQL & " WHERE TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " ORDER BY CODIGO"
            Using da As New SqlClient.SqlDataAdapter(sql, cn)
                da.Fill(dtFAMILIAS)
                bsFAMILIAS.DataSource = dtFAMILIAS
                bsFAMILIAS.Sort = "CODIGO"
                ' Automatic columns are turned off before binding, so only the columns defined on
                ' the form appear.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsFAMILIAS
            End Using
        End Using
        Totaliza()
    End Sub
    ''' <summary>
    ''' The insert itself happens in the dialog. If cancelado comes back False, the new row is read
    ''' by the code typed in the dialog, added to the local table and selected.
    ''' </summary>
    Private Sub NuevoToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton.Click

        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > FAMILIA DE ITEMS DE VENTA")
            Exit Sub
        End If

        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "FAMILIAS DE ITEMS") = False Then Exit Sub
        With frmArchivos_familias_grabar
            .ShowDialog()

            If .cancelado = False Then
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cn.Open()
                    Dim sql = oTABLA_FAMILIAS_ITEMS.SQL & " WHERE TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND TABLA_FAMILIAS_ITEMS.CODIGO = @CODIGO"
                    Using da As New SqlClient.SqlDataAdapter(sql, cn)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", .txtCodigo.Text)
                        Dim dt As New DataTable
                        da.Fill(dt)
                        ' Rows(0) expects the query to return the row that was just saved for that
                        ' code.
                        dtFAMILIAS.ImportRow(dt.Rows(0))
                        ' Find returns the row's index in the sorted view, so setting Position
                        ' moves the grid selection onto the new row.
                        bsFAMILIAS.Position = bsFAMILIAS.Find("CODIGO", .txtCodigo.Text)
                        Totaliza()
                    End Using
                End Using
            End If
            ' Disposing the default-instance dialog means the next use of
            ' frmArchivos_familias_grabar starts from a fresh form.
            .Dispose()
        End With
    End Sub
    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > FAMILIA DE ITEMS DE VENTA")
            Exit Sub
        End If

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "FAMILIAS DE ITEMS") = False Then Exit Sub
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        With frmArchivos_familias_grabar
            ' Passing the selected code before ShowDialog tells the dialog which family to edit.
            .codigo = CInt(dg.CurrentRow.Cells(dgcCodigo.Name).Value)
            .ShowDialog()
            If .cancelado = False Then
                ' The old row is removed before the updated one is imported, so the family does
                ' not appear twice. Removing a bound grid row also removes it from dtFAMILIAS.
                dg.Rows.Remove(dg.CurrentRow)
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cn.Open()
                    Dim sql = oTABLA_FAMILIAS_ITEMS.SQL & " WHERE TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND TABLA_FAMILIAS_ITEMS.CODIGO = " & .codigo
                    Using da As New SqlClient.SqlDataAdapter(sql, cn)
                        Dim dt As New DataTable
                        da.Fill(dt)
                        dtFAMILIAS.ImportRow(dt.Rows(0))
                        bsFAMILIAS.Position = bsFAMILIAS.Find("CODIGO", .txtCodigo.Text)
                    End Using
                End Using
            End If
            .Dispose()

        End With
    End Sub
    Private Sub BorrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton.Click
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > FAMILIA DE ITEMS DE VENTA")
            Exit Sub
        End If

        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "FAMILIAS DE ITEMS") = False Then Exit Sub
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' The delete is blocked if any TABLA_ITEMS_VENTA row of this REGISTRO_CUIT has this
            ' family in CODIGO_FAMILIA. For example, a count of 3 shows the message and exits
            ' before the confirmation prompt.
            Using cmd As New SqlCommand("SELECT COUNT(*) FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND CODIGO_FAMILIA = @CODIGO_FAMILIA", cn)
                cmd.Parameters.AddWithValue("@CODIGO_FAMILIA", dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString)
                If CInt(cmd.ExecuteScalar) > 0 Then
                    MessageBox.Show("No se puede borrar el registro porque hay registros de ITEMS relacionados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                End If
            End Using
        End Using

        Dim dr As DialogResult = MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        ' Any answer other than No goes ahead. No is the default button, so pressing Enter cancels
        ' the delete.
        If dr <> Windows.Forms.DialogResult.No Then
            ' The database delete runs before the grid row is removed, and the counter is then
            ' refreshed.
            oTABLA_FAMILIAS_ITEMS.DELETE(CType(dg.CurrentRow.Cells(dgcCodigo.Name).Value, Integer))
            dg.Rows.Remove(dg.CurrentRow)
            Totaliza()
            MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        ' The toolbar exit reuses the cmdSalir handler so both close paths behave the same.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub Totaliza()
        ' dg.Rows.Count counts the rows that pass the current filter, so while a search is active
        ' the counter shows the matching rows.
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count
    End Sub

    Private Sub txtBuscar_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuscar.TextChanged
        ' Single quotes are doubled so they are valid inside the filter literal. [, * and % are
        ' bracketed so LIKE matches them as ordinary characters. For example, typing 50% produces
        ' TEXTO_BUSCAR LIKE '%50[%]%'.
        Dim busq = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        bsFAMILIAS.Filter = busq

    End Sub

    Private Sub txtBuscar_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Keystrokes are passed to KeyPressed in the MAYUSCULAS mode.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.MAYUSCULAS)
    End Sub

    ''' <summary>
    ''' UPDATE_PERCEPCION_5329 is called with True inside a transaction. The row is then read again
    ''' in the same way as after an edit, so the grid shows the new flag.
    ''' </summary>
    Private Sub FijarComoBaseParaPercepciónRGToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FijarComoBaseParaPercepciónRGToolStripMenuItem.Click
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > FAMILIA DE ITEMS DE VENTA")
            Exit Sub
        End If

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "FAMILIAS DE ITEMS") = False Then Exit Sub
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        ' The code is converted with CShort, so a code outside the Int16 range throws here before
        ' anything is written.
        Dim CODIGO As Int16 = CShort(dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString)


        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' The update runs in a transaction on this connection, which is committed once it
            ' returns. If the update throws, Commit is skipped and the transaction is rolled back
            ' when the Using block closes the connection.
            Dim tr As SqlTransaction = cn.BeginTransaction
            oTABLA_FAMILIAS_ITEMS.UPDATE_PERCEPCION_5329(tr, CODIGO, True)
            tr.Commit()
        End Using

        ' The stale row is removed before the refreshed copy is imported, for the same reason as
        ' in the edit handler.
        dg.Rows.Remove(dg.CurrentRow)
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim sql = oTABLA_FAMILIAS_ITEMS.SQL & " WHERE TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND TABLA_FAMILIAS_ITEMS.CODIGO = " & CODIGO
            Using da As New SqlClient.SqlDataAdapter(sql, cn)
                Dim dt As New DataTable
                da.Fill(dt)
                dtFAMILIAS.ImportRow(dt.Rows(0))
                bsFAMILIAS.Position = bsFAMILIAS.Find("CODIGO", CODIGO)
            End Using
        End Using
        oMessageBox.MostrarInformacion("El registro ha sido grabado.", "ARCHIVOS > FAMILIAS > Fijar como base para percepción IVA RG 5334/2023")

    End Sub

    ''' <summary>
    ''' Mirrors the handler that sets the flag, but passes False to UPDATE_PERCEPCION_5329 to clear
    ''' it. Its checks, transaction and row refresh are the same.
    ''' </summary>
    Private Sub QuitarComoBaseParaPercepciónIVARG5329ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitarComoBaseParaPercepciónIVARG5329ToolStripMenuItem.Click
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > FAMILIA DE ITEMS DE VENTA")
            Exit Sub
        End If

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "FAMILIAS DE ITEMS") = False Then Exit Sub
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        Dim CODIGO As Int16 = CShort(dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString)

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim tr As SqlTransaction = cn.BeginTransaction
            oTABLA_FAMILIAS_ITEMS.UPDATE_PERCEPCION_5329(tr, CODIGO, False)
            tr.Commit()
        End Using

        ' The stale row is removed before the refreshed copy is imported, so the cleared flag
        ' shows without a duplicate entry.
        dg.Rows.Remove(dg.CurrentRow)
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim sql = oTABLA_FAMILIAS_ITEMS.SQL & " WHERE TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND TABLA_FAMILIAS_ITEMS.CODIGO = " & CODIGO
            Using da As New SqlClient.SqlDataAdapter(sql, cn)
                Dim dt As New DataTable
                da.Fill(dt)
                dtFAMILIAS.ImportRow(dt.Rows(0))
                bsFAMILIAS.Position = bsFAMILIAS.Find("CODIGO", CODIGO)
            End Using
        End Using

        oMessageBox.MostrarInformacion("El registro ha sido grabado.", "ARCHIVOS > FAMILIAS > Fijar como base para percepción IVA RG 5334/2023")

    End Sub
End Class
