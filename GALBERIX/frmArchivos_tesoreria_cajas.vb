' Lists the cash boxes (cajas) of the current REGISTRO_CUIT in a grid and lets the user add, edit,
' delete, search and open their payment-method settings. All rows are read once into dtCajas at
' load and shown through bsCajas, which carries the sort and the search filter. After each add or
' edit, only the saved row is read back from the database and merged into dtCajas, so the whole
' list is not reloaded. Each change ends with TOTALIZA so the status bar count stays current.
Imports System.Data.SqlClient
Public Class frmArchivos_tesoreria_cajas
    ''' <summary>
    ''' Every sort and filter goes through this binding source, so the grid shows a view while
    ''' dtCajas keeps all loaded rows.
    ''' </summary>
    Dim bsCajas As New BindingSource
    Dim dtCajas As New DataTable
    Private Sub frmArchivosClientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'FORMULARIO
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        'DATOS
        Dim sSQL As String = oTABLA_CAJAS.SQL & " WHERE TABLA_CAJAS.REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY TABLA_CAJAS.DESCRIPCION"
        ' Only cajas of the current REGISTRO_CUIT are loaded, ordered by description before
        ' bsCajas re-sorts them by number.
        Using da As SqlDataAdapter = New SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.Fill(dtCajas)
            ' The key on numero lets Rows.Find locate a caja by its number when it is edited or
            ' deleted.
            dtCajas.PrimaryKey = New DataColumn() {dtCajas.Columns("numero")}
        End Using

        bsCajas.DataSource = dtCajas
        bsCajas.Sort = "NUMERO"

        dg.AutoGenerateColumns = False
        dg.DataSource = bsCajas

        ' TOTALIZA counts grid rows, so the total reflects the active filter.
        TOTALIZA()

    End Sub

    Private Sub NuevoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton.Click
        ' Without add permission the click does nothing.
        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CAJAS") Then
            With frmArchivos_tesoreria_cajas_grabar
                .ShowDialog()
                ' After a confirmed save, only the new row is queried by its number and imported;
                ' dt.Rows(0) expects the saved row to be found.
                If Not .CANCELADO Then
                    Using sqlX As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        sqlX.Open()
                        Dim sSQL As String = oTABLA_CAJAS.SQL & " WHERE TABLA_CAJAS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_CAJAS.NUMERO = @NUMERO"
                        Using da As SqlDataAdapter = New SqlDataAdapter(sSQL, sqlX)
                            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            da.SelectCommand.Parameters.AddWithValue("@NUMERO", .txtNumero.Text)
                            Dim dt As New DataTable
                            da.Fill(dt)
                            dtCajas.ImportRow(dt.Rows(0))
                        End Using
                    End Using
                    ' Moves the grid selection to the newly added caja.
                    bsCajas.Position = bsCajas.Find("NUMERO", Int32.Parse(.txtNumero.Text))
                    TOTALIZA()
                End If

                ' Disposing the default instance means the next access builds a fresh form, so
                ' PARAMETRO_NUMERO and the disabled number box do not carry over to the next use.
                .Dispose()
            End With
        End If
    End Sub

    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CAJAS") Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("Seleccione un cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            With frmArchivos_tesoreria_cajas_grabar
                ' The dialog is told which caja to edit. Its number box is locked so the key
                ' cannot change, which lets the old row be found by that same number.
                .PARAMETRO_NUMERO = dg.CurrentRow.Cells("dgcNumero").Value
                .txtNumero.Enabled = False
                .ShowDialog()
                If Not .CANCELADO Then
                    ' The stale local row is removed and replaced by a fresh copy read from the
                    ' database, because the dialog writes only to the database.
                    dtCajas.Rows.Remove(dtCajas.Rows.Find(Int32.Parse(.txtNumero.Text)))
                    Using sqlX As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        sqlX.Open()
                        Dim sSQL As String = oTABLA_CAJAS.SQL & " WHERE TABLA_CAJAS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_CAJAS.NUMERO = @NUMERO"
                        Using da As SqlDataAdapter = New SqlDataAdapter(sSQL, sqlX)
                            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            da.SelectCommand.Parameters.AddWithValue("@NUMERO", .txtNumero.Text)
                            Dim dt As New DataTable
                            da.Fill(dt)
                            dtCajas.ImportRow(dt.Rows(0))
                            TOTALIZA()
                        End Using
                    End Using
                    bsCajas.Position = bsCajas.Find("NUMERO", Int32.Parse(.txtNumero.Text))
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub BorrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton.Click
        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CAJAS") Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Deletion is refused while any sales invoice refers to this caja number.
            If oVENTAS_FACTURAS.SELECT_EXISTE_NUMERO_CAJA(dg.CurrentRow.Cells("dgcNumero").Value) Then
                oMessageBox.MostrarError("Se encontraron referencias en registros de ventas.", "ARCHIVOS > CAJAS > Borrar", "", Nothing)
                Exit Sub
            End If

            ' No is the default button, so pressing Enter cancels the delete.
            If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' The database row is deleted first. The current grid row still exists at this point,
            ' so its number can be used again to remove the local copy.
            oTABLA_CAJAS.DELETE(dg.CurrentRow.Cells("dgcNumero").Value)
            dtCajas.Rows.Remove(dtCajas.Rows.Find(dg.CurrentRow.Cells("dgcNumero").Value))
            TOTALIZA()
            MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        ' Shares the close logic with cmdSalir.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub TOTALIZA()
        ' Counts the rows the grid shows after filtering, not all rows in dtCajas.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

    Private Sub MediosPagoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediosPagoToolStripButton1.Click
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "ARCHIVOS > CAJAS > Medios de pago.", "", Nothing)
            Exit Sub
        End If

        ' A non-zero local number only triggers a warning; the dialog still opens.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0 Then
            oMessageBox.MostrarInformacion("Va a ingresar a la parametrización de medios de pago de la caja sin embargo si quiere cambiarla lo debe realizar en el Servidor con GT Central y lugeo debe seguir el procedimiento de Descargar las tablas actulizadas en el punto de venta.", "ARCHIVOS > TESORERIA > CAJAS > Medios de pago")
        End If

        With frmArchivos_tesoreria_cajas_medios_pago
            .PARAMETRO_NUMERO = dg.CurrentRow.Cells("dgcNumero").Value
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub txtBuscar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuscar.TextChanged
        ' Escapes the search text for a DataView LIKE filter. For example, typing 50% gives
        ' "TEXTO_BUSCAR LIKE '%50[%]%'", and O'HARA becomes O''HARA, so the characters are matched
        ' literally.
        Dim sTexto As String = ""
        For Each c As Char In txtBuscar.Text
            If c = "*"c OrElse c = "%"c OrElse c = "["c OrElse c = "]"c Then
                sTexto &= "[" & c & "]"
            ElseIf c = "'"c Then
                sTexto &= "''"
            Else
                sTexto &= c
            End If
        Next
        Dim mFiltro As String = "TEXTO_BUSCAR LIKE '%" & sTexto & "%'"
        ' An empty box gives LIKE '%%', which matches every row.
        bsCajas.Filter = mFiltro
        TOTALIZA()
    End Sub

    Private Sub txtBuscar_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Keystrokes are passed to the shared KeyPressed handler in its MAYUSCULAS mode.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.MAYUSCULAS)
    End Sub
End Class
