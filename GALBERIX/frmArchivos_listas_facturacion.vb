' Shows billing lists in a master-detail view: the upper grid holds the TABLA_LISTAS_FACTURACION
' rows for the current REGISTRO_CUIT, and entering one of its rows reloads the lower grid with
' that list's TABLA_LISTAS_FACTURACION_COMPROBANTES rows. Each grid is bound through its own
' BindingSource to a form-level DataTable keyed on its record number. Lists and entries are edited
' in separate dialog forms. After a dialog closes without being cancelled, the saved row is read
' back on its own, imported into the table and selected. Adding, modifying and deleting lists are
' gated by oSeguridad, and a list with entries cannot be deleted.
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT

Public Class frmArchivos_listas_facturacion

    ''' <summary>
    ''' Base list query without a WHERE clause; Load and the list add and modify handlers each
    ''' append their own filter. The left join keeps lists whose TIPO_CONCEPTO_FE has no match and
    ''' exposes the type description under an alias the grid can bind to.
    ''' </summary>
    Dim SQLSelect1 As String = "SELECT *, TIPOS_CONCEPTO_FE.DESCRIPCION AS DESCRIPCION_TIPO_CONCEPTO_FE FROM TABLA_LISTAS_FACTURACION LEFT JOIN TIPOS_CONCEPTO_FE ON TIPOS_CONCEPTO_FE.TIPO = TABLA_LISTAS_FACTURACION.TIPO_CONCEPTO_FE"

    ''' <summary>
    ''' Backing table for dg1, shared by Load, the list handlers and their single-row imports.
    ''' </summary>
    Dim dtREGISTROS1 As New DataTable
    Dim bsREGISTROS1 As New BindingSource
    ''' <summary>
    ''' Window placement follows the local configuration: in MDI mode the form sits at the origin
    ''' and may be maximized; otherwise it takes the shared window size and sits 110 pixels below
    ''' the top of the menu form.
    ''' </summary>
    Private Sub frmArchivosListasFacturacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

        Using CON As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            CON.Open()

            Using SDA1 As New SqlClient.SqlDataAdapter(SQLSelect1 & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT", CON)
                SDA1.SelectCommand.Parameters.AddWithValue("REGISTRO_CUIT", REGISTRO_CUIT)
                SDA1.Fill(dtREGISTROS1)
                ' The key is set after Fill because the column only exists once the adapter has
                ' created it. Rows.Find in ModificarToolStripButton_Click depends on it, both to
                ' read the current list and to remove its old copy.
                dtREGISTROS1.PrimaryKey = {dtREGISTROS1.Columns("registro")}
                bsREGISTROS1.DataSource = dtREGISTROS1
                ' Sorting by REGISTRO places rows imported later in number order rather than at
                ' the end, and Find on the binding source returns their position in that sorted
                ' view.
                bsREGISTROS1.Sort = "REGISTRO"

                ' Columns come from the designer and are bound by name, so the extra columns
                ' returned by SELECT * stay hidden.
                dg1.AutoGenerateColumns = False
                dg1.DataSource = bsREGISTROS1

            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Base entry query, joined with the client name by both REGISTRO_CUIT and client number; the
    ''' left join keeps entries whose client is not found, with NOMBRE left null.
    ''' </summary>
    Dim SQL2 As String = "SELECT TABLA_LISTAS_FACTURACION_COMPROBANTES.*, TABLA_CLIENTES.NOMBRE FROM TABLA_LISTAS_FACTURACION_COMPROBANTES " &
                         "LEFT JOIN TABLA_CLIENTES ON TABLA_CLIENTES.REGISTRO_CUIT = TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_CUIT AND TABLA_CLIENTES.NUMERO = TABLA_LISTAS_FACTURACION_COMPROBANTES.NUMERO_CLIENTE"

    Dim dtREGISTROS2 As New DataTable
    Dim bsREGISTROS2 As New BindingSource

    ''' <summary>
    ''' Runs every time a dg1 row becomes current, including while the grid is first bound, so the
    ''' detail query is repeated on each change of list.
    ''' </summary>
    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        If dg1.Rows.Count > 0 Then
            ' Only an index inside the current row count is queried; otherwise the detail table is
            ' emptied and dg2 is unbound.
            If e.RowIndex <= dg1.Rows.Count - 1 Then
                Using CON As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                    CON.Open()
                    Dim SQL As String = SQL2 & " WHERE TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_LISTA = @REGISTRO_LISTA"
                    Using SDA2 As New SqlClient.SqlDataAdapter(SQL, CON)
                        SDA2.SelectCommand.Parameters.AddWithValue("REGISTRO_CUIT", REGISTRO_CUIT)
                        SDA2.SelectCommand.Parameters.AddWithValue("REGISTRO_LISTA", dg1.Rows(e.RowIndex).Cells("dgc1Registro").Value)

                        ' Fill adds to the rows already in the table, so clearing first keeps
                        ' entries of the previously selected list from staying mixed in.
                        dtREGISTROS2.Rows.Clear()

                        SDA2.Fill(dtREGISTROS2)
                        ' The key on registro_comprobante lets
                        ' ModificarComprobanteToolStripButton_Click find and remove an entry's old
                        ' row before importing its refreshed copy.
                        dtREGISTROS2.PrimaryKey = {dtREGISTROS2.Columns("registro_comprobante")}
                        bsREGISTROS2.DataSource = dtREGISTROS2
                        bsREGISTROS2.Sort = "REGISTRO_COMPROBANTE"

                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = bsREGISTROS2
                    End Using
                End Using
            Else
                dtREGISTROS2.Rows.Clear()
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            ' With no lists at all, dg2 is bound straight to the emptied table instead of through
            ' bsREGISTROS2.
            dtREGISTROS2.Rows.Clear()
            dg2.AutoGenerateColumns = False
            dg2.DataSource = dtREGISTROS2
        End If
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' The toolbar button reuses the exit handler so both close the form the same way.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub NuevoComprobanteToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoComprobanteToolStripButton.Click
        ' An entry can only be added to a selected list.
        If dg1.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione una lista.", "Agregar comprobante a la lista de facturación.", "Indique la lista que desea modificar.")
            Exit Sub
        End If

        ' The dialog's default instance is used: the list number goes in, and after it closes
        ' cancelado and registro_comprobante report the outcome. Dispose at the end discards the
        ' instance, so the next use starts fresh.
        With frmArchivos_listas_facturacion_comprobante
            .registro_lista = Convert.ToInt32(dg1.CurrentRow.Cells("dgc1Registro").Value)
            .ShowDialog()
            If Not .cancelado Then
                'Agrega registro a la tabla correspondiente.
                Dim SQL As String = SQL2 & " WHERE TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_LISTA = @REGISTRO_LISTA AND TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_COMPROBANTE = @REGISTRO_COMPROBANTE"
                ' The new entry is read back by list and entry number with the same joined query
                ' as the grid, so the imported row also carries the client name.
                Using CON As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                    CON.Open()

                    Using SDA As New SqlClient.SqlDataAdapter(SQL, CON)
                        SDA.SelectCommand.Parameters.AddWithValue("REGISTRO_CUIT", REGISTRO_CUIT)
                        SDA.SelectCommand.Parameters.AddWithValue("REGISTRO_LISTA", dg1.CurrentRow.Cells("dgc1Registro").Value)
                        SDA.SelectCommand.Parameters.AddWithValue("REGISTRO_COMPROBANTE", .registro_comprobante)
                        Dim DT As New DataTable
                        SDA.Fill(DT)

                        ' Importing just this row avoids reloading the whole list; the sorted
                        ' binding source then places it by number.
                        dtREGISTROS2.ImportRow(DT.Rows(0))
                        ' Find gives the index in the sorted view, for example entries 3, 5 and 9
                        ' plus a new 7 put 7 at position 2, and setting Position selects it in
                        ' dg2.
                        bsREGISTROS2.Position = bsREGISTROS2.Find("REGISTRO_COMPROBANTE", .registro_comprobante)
                    End Using
                End Using
            End If
            .Dispose()
        End With
    End Sub

    Private Sub ModificarComprobanteToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarComprobanteToolStripButton.Click
        If dg2.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro de lista.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Same flow as adding, except that both the list number and the entry number are passed to
        ' the dialog.
        With frmArchivos_listas_facturacion_comprobante
            .registro_lista = Convert.ToInt32(dg1.CurrentRow.Cells("dgc1Registro").Value)
            .registro_comprobante = Convert.ToInt32(dg2.CurrentRow.Cells("dgc2Registro_comprobante").Value)
            .ShowDialog()
            If Not .cancelado Then
                ' The old row is removed by key before the refreshed copy is imported; importing
                ' it beside the old row would repeat a registro_comprobante value in the keyed
                ' table.
                dtREGISTROS2.Rows.Remove(dtREGISTROS2.Rows.Find(.registro_comprobante))
                'Agrega registro a la tabla correspondiente.
                Dim SQL As String = SQL2 & " WHERE TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_LISTA = @REGISTRO_LISTA AND TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_COMPROBANTE = @REGISTRO_COMPROBANTE"
                Using CON As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                    CON.Open()

                    Using SDA As New SqlClient.SqlDataAdapter(SQL, CON)
                        SDA.SelectCommand.Parameters.AddWithValue("REGISTRO_CUIT", REGISTRO_CUIT)
                        SDA.SelectCommand.Parameters.AddWithValue("REGISTRO_LISTA", dg1.CurrentRow.Cells("dgc1Registro").Value)
                        SDA.SelectCommand.Parameters.AddWithValue("REGISTRO_COMPROBANTE", .registro_comprobante)
                        Dim DT As New DataTable
                        SDA.Fill(DT)

                        dtREGISTROS2.ImportRow(DT.Rows(0))
                        bsREGISTROS2.Position = bsREGISTROS2.Find("REGISTRO_COMPROBANTE", .registro_comprobante)
                    End Using
                End Using
            End If
            .Dispose()
        End With
    End Sub

    Private Sub BorrarComprobanteToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarComprobanteToolStripButton.Click
        If dg2.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro de lista.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Deletion goes ahead on any answer other than No, and No is the default button.
        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.No Then
            ' The entry is deleted in the database by list and entry number, then its grid row is
            ' removed, which takes it out of the bound data without reloading.
            oTABLA_LISTAS_FACTURACION_COMPROBANTES.DELETE(dg1.CurrentRow.Cells("dgc1Registro").Value, dg2.CurrentRow.Cells("dgc2Registro_comprobante").Value)
            dg2.Rows.Remove(dg2.CurrentRow)
            MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        ' The action runs only when oSeguridad.AGREGAR allows it for USUARIO on this menu path;
        ' otherwise the click does nothing here.
        If oSeguridad.AGREGAR(USUARIO, "GESTION", "ARCHIVOS", "LISTAS DE FACTURACION") Then
            With frmArchivos_listas_facturacion_lista
                .ShowDialog()
                If Not .cancelado Then
                    Using CON As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                        CON.Open()

                        'Agrega registro a la tabla correspondiente.
                        Using SDA As New SqlClient.SqlDataAdapter(SQLSelect1 & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CON)
                            SDA.SelectCommand.Parameters.AddWithValue("REGISTRO_CUIT", REGISTRO_CUIT)
                            SDA.SelectCommand.Parameters.AddWithValue("REGISTRO", .registro)
                            Dim DT As New DataTable
                            SDA.Fill(DT)

                            ' Same read-back and single-row import as for entries, with the list
                            ' number the dialog reports through registro.
                            dtREGISTROS1.ImportRow(DT.Rows(0))
                            bsREGISTROS1.Position = bsREGISTROS1.Find("REGISTRO", .registro)
                        End Using
                    End Using
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "ARCHIVOS", "LISTAS DE FACTURACION") Then
            If dg1.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            With frmArchivos_listas_facturacion_lista
                ' The list is looked up by key in the table rather than read from grid cells, so
                ' values whose columns the grid does not show are still available.
                Dim dr As DataRow = dtREGISTROS1.Rows.Find(Convert.ToInt32(dg1.CurrentRow.Cells("dgc1Registro").Value))

                .registro = Convert.ToInt32(dr("registro"))

                .txtDescripcion.Text = dr("descripcion").ToString
                ' Preselects the list's concept type in the dialog by the stored tipo_concepto_fe
                ' value.
                .txtConcepto.SelectedValue = dr("tipo_concepto_fe")

                .ShowDialog()
                If Not .cancelado Then
                    ' The old row is removed by key first, for the same reason as with entries.
                    dtREGISTROS1.Rows.Remove(dtREGISTROS1.Rows.Find(.registro))
                    Using CON As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                        CON.Open()

                        'Agrega registro a la tabla correspondiente.
                        Using SDA As New SqlClient.SqlDataAdapter(SQLSelect1 & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CON)
                            SDA.SelectCommand.Parameters.AddWithValue("REGISTRO_CUIT", REGISTRO_CUIT)
                            SDA.SelectCommand.Parameters.AddWithValue("REGISTRO", .registro)
                            Dim DT As New DataTable
                            SDA.Fill(DT)

                            dtREGISTROS1.ImportRow(DT.Rows(0))
                            bsREGISTROS1.Position = bsREGISTROS1.Find("REGISTRO", .registro)
                        End Using
                    End Using
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If oSeguridad.BORRAR(USUARIO, "GESTION", "ARCHIVOS", "LISTAS DE FACTURACION") Then
            If dg1.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Using CON As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                CON.Open()

                ' Entries are counted before the user is asked to confirm, so a list that still
                ' has entries is refused without a pointless prompt.
                Using CMD1 As New SqlClient.SqlCommand("SELECT COUNT(*) FROM TABLA_LISTAS_FACTURACION_COMPROBANTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_LISTA = @REGISTRO_LISTA", CON)
                    CMD1.Parameters.AddWithValue("REGISTRO_CUIT", REGISTRO_CUIT)
                    CMD1.Parameters.AddWithValue("REGISTRO_LISTA", dg1.CurrentRow.Cells("dgc1Registro").Value)
                    Dim res = Convert.ToInt32(CMD1.ExecuteScalar())
                    If res > 0 Then
                        MessageBox.Show("Existen comprobantes relacionados a esta lista.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End Using
            End Using

            If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.No Then
                ' After the database delete, removing the grid row also takes it out of the bound
                ' table.
                oTABLA_LISTAS_FACTURACION.DELETE(dg1.CurrentRow.Cells("dgc1Registro").Value)
                dg1.Rows.Remove(dg1.CurrentRow)
                MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
End Class
