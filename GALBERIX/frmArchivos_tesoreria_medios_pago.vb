' Maintains the list of payment methods for the current REGISTRO_CUIT. On load, the rows are read
' once into dtMedios and shown in the grid through bsMedios, sorted by CODIGO. Adding or editing
' opens the default instance of frmArchivos_tesoreria_medios_pago_grabar. When that dialog is not
' cancelled, its saved row is re-read by code and imported into dtMedios, so the list is not
' reloaded. Deleting removes the row from the database and from the grid, and the search box
' filters bsMedios. TOTALIZA refreshes the row counter after each of these changes.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_tesoreria_medios_pago
    Private dtMedios As New DataTable
    Private bsMedios As New BindingSource

    Private Sub frmArchivos_tesoreria_medios_pago_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' In MDI mode the window sits at the top-left corner and may be maximized. Otherwise it
        ' gets a fixed size and is placed 110 pixels below the menu form.
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0

            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized

            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using da As New SqlClient.SqlDataAdapter(oTABLA_MEDIOS_PAGO.SQL & " WHERE TABLA_MEDIOS_PAGO.REGISTRO_CUIT = " & REGISTRO_CUIT, cn)
                da.Fill(dtMedios)
                bsMedios.DataSource = dtMedios

                ' Sorting by CODIGO keeps imported rows in code order, and Find later returns
                ' positions in that sorted view.
                bsMedios.Sort = "CODIGO"

                ' With AutoGenerateColumns off, only the columns defined on the grid are shown,
                ' whatever else the query returns.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsMedios

                TOTALIZA()

            End Using
        End Using

    End Sub
    Private Sub NuevoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles NuevoToolStripButton.Click

        ' Edits are allowed only where SELECT_NUMERO_LOCAL is 0. Here this check runs before the
        ' permission check, while Modificar and Borrar check permission first.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("La tabla de Impuestos debe ser actualizada en GT Central y luego actualizar tablas en el punto de venta.", "ARCHIVOS > TESORERIA > MEDIOS DE PAGO", "", Nothing)
            Exit Sub
        End If

        If Not oSeguridad.AGREGAR(USUARIO, "GESTION", "ARCHIVOS", "MEDIOS DE PAGO") Then Exit Sub

        With frmArchivos_tesoreria_medios_pago_grabar
            .ShowDialog()
            ' The dialog sets CANCELADO and PARAMETRO_CODIGO; the code it saved is read back to
            ' fetch only that row.
            If .CANCELADO Then GoTo LIMPIAR

            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Using da As New SqlClient.SqlDataAdapter(oTABLA_MEDIOS_PAGO.SQL & " WHERE TABLA_MEDIOS_PAGO.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_MEDIOS_PAGO.CODIGO = " & .PARAMETRO_CODIGO, cn)
                    Dim dt As New DataTable
                    da.Fill(dt)

                    dtMedios.ImportRow(dt.Rows(0))

                    ' Moves the grid selection to the new row. Find searches the sorted, possibly
                    ' filtered view.
                    bsMedios.Position = bsMedios.Find("CODIGO", .PARAMETRO_CODIGO)

                    TOTALIZA()

                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End Using
            End Using

LIMPIAR:
            ' Disposing the default instance means the next use of
            ' frmArchivos_tesoreria_medios_pago_grabar gets a fresh form with no leftover
            ' CANCELADO or PARAMETRO_CODIGO.
            .Dispose()
        End With

    End Sub


    Private Sub ModificarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton.Click
        If Not oSeguridad.MODIFICAR(USUARIO, "GESTION", "ARCHIVOS", "MEDIOS DE PAGO") Then Exit Sub

        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("La tabla de Impuestos debe ser actualizada en GT Central y luego actualizar tablas en el punto de venta.", "ARCHIVOS > TESORERIA > MEDIOS DE PAGO", "", Nothing)
            Exit Sub
        End If

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim CODIGO As Short = CShort(dg.CurrentRow.Cells(dgcCodigo.Name).Value)

        With frmArchivos_tesoreria_medios_pago_grabar
            ' Passing the selected code tells the dialog which payment method to load for editing.
            .PARAMETRO_CODIGO = CODIGO

            .ShowDialog()
            If .CANCELADO Then GoTo LIMPIAR

            ' The old grid row is removed before the refreshed row is imported, so the edited code
            ' appears once with its new values.
            dg.Rows.Remove(dg.CurrentRow)

            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Using da As New SqlClient.SqlDataAdapter(oTABLA_MEDIOS_PAGO.SQL & " WHERE TABLA_MEDIOS_PAGO.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_MEDIOS_PAGO.CODIGO = " & .PARAMETRO_CODIGO, cn)
                    Dim dt As New DataTable
                    da.Fill(dt)

                    dtMedios.ImportRow(dt.Rows(0))

                    bsMedios.Position = bsMedios.Find("CODIGO", .PARAMETRO_CODIGO)

                    TOTALIZA()

                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End Using
            End Using

LIMPIAR:
            .Dispose()
        End With

    End Sub


    Private Sub BorrarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripButton.Click

        If Not oSeguridad.BORRAR(USUARIO, "GESTION", "ARCHIVOS", "MEDIOS DE PAGO") Then Exit Sub

        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("La tabla de Impuestos debe ser actualizada en GT Central y luego actualizar tablas en el punto de venta.", "ARCHIVOS > TESORERIA > MEDIOS DE PAGO", "", Nothing)
            Exit Sub
        End If

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        End If

        Dim CODIGO As Short = CShort(dg.CurrentRow.Cells(dgcCodigo.Index).Value)

        ' The delete is refused when the table holds a single payment method.
        If oTABLA_MEDIOS_PAGO.SELECT_COUNT = 1 Then
            oMessageBox.MostrarError("No puede eliminar el único medio de pago disponible.", "ARCHIVOS > MEDIOS DE PAGO > Borrar", "", Nothing)
            Exit Sub
        End If

        ' Button2 (No) is the default, and any answer other than No goes ahead. The database row
        ' is deleted first, and only then is the grid row removed.
        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.No Then

            oTABLA_MEDIOS_PAGO.DELETE_PAGO(CODIGO)

            dg.Rows.Remove(dg.CurrentRow)

            TOTALIZA()

            MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub TOTALIZA()
        ' Counts the grid rows, so after a filter it shows only the matching rows.
        RegistrosToolStripStatusLabel.Text = dg.Rows.Count.ToString

    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton.Click
        ' Both exit controls close the form through the same handler.
        cmdSalir_Click(sender, e)

    End Sub

    Private Sub txtBuscar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBuscar.TextChanged
        Dim strFiltro As String
        Dim sbBuscar As New System.Text.StringBuilder

        ' Escapes the typed text for a DataView LIKE expression. A quote is doubled to stay inside
        ' the literal, and [, ], * and % are wrapped in brackets so they match literally. For
        ' example, "50%" becomes "50[%]", which gives TEXTO_BUSCAR LIKE '%50[%]%'.
        For Each c As Char In txtBuscar.Text
            Select Case c
                Case "'"c : sbBuscar.Append("''")
                Case "["c, "]"c, "*"c, "%"c : sbBuscar.Append("[" & c & "]")
                Case Else : sbBuscar.Append(c)
            End Select
        Next

        ' An empty box yields LIKE '%%', so the filter no longer narrows by text.
        strFiltro = "TEXTO_BUSCAR LIKE '%" & sbBuscar.ToString & "%'"
        bsMedios.Filter = strFiltro

        TOTALIZA()

    End Sub

    Private Sub txtBuscar_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Each keystroke in the search box is handed to KeyPressed before the text changes.
        KeyPressed(e)
    End Sub

End Class
