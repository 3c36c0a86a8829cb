' Shows and edits the prices that one price list assigns to active sale items. The caller sets
' PARAMETRO_CODIGO_LISTA_PRECIOS before showing the form. Load then fills the shared dtLista
' through PoblarDataGrid, and every later change goes through that same method. The grid is bound
' to dtLista through bsLista, so refilling the table refreshes the grid without rebinding. Edit,
' delete, copy and bulk update each run only against the central database and only after a
' permission check; search only narrows the Where fragment used by later reloads.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT
Public Class frmArchivos_listas_precios_precios

    ''' <summary>
    ''' Read by Load, by every reload and by every write, so it must be assigned before the form is
    ''' shown.
    ''' </summary>
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer

    ''' <summary>
    ''' Created once and then only cleared and refilled, never replaced after construction, so
    ''' bsLista and the grid stay bound to it.
    ''' </summary>
    Private dtLista As DataTable
    Private bsLista As BindingSource
    ''' <summary>
    ''' Raw SQL fragment spliced into the reload query after an AND; "1 = 1" keeps that query valid
    ''' when no search filter is active.
    ''' </summary>
    Private Where As String = "1 = 1"

    Public Sub New()

        InitializeComponent()
        dtLista = New DataTable

        'creo el datatable, el bindingsource y el datagridview. Comienzo con el datatable

        Using cnSQL As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnSQL.Open()
            'lleno el datatable
            Using daLista As New SqlDataAdapter(oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(oConfiguracionLocalEmpresa.NUMERO_ALMACEN, 0) & " WHERE TABLA_ITEMS_VENTA.ACTIVO = 1", cnSQL)
                dtLista = New DataTable
                daLista.Fill(dtLista)
                ' TOTALIZA counts grid rows, and the grid is only bound further down, so the count
                ' shown is settled by the recount in Load.
                TOTALIZA()
            End Using
        End Using

        'creo el cuerpo del datagridview
        bsLista = New BindingSource
        bsLista.DataSource = dtLista
        ' Only the designer columns are shown, fed from dtLista by their DataPropertyName.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsLista
        dgcPrecio_neto.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_PRECIO
        dgcPrecio_final.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_PRECIO
        ' Sorting by DESCRIPCION requires that column to come back from get_SQL.
        bsLista.Sort = "DESCRIPCION"

    End Sub

    Private Sub frmArchivos_listas_precios_precios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

    End Sub

    Private Sub frmArchivos_listas_precios_precios1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'lo pueblo y totalizo.
        txtCodigo_lista.Text = Me.PARAMETRO_CODIGO_LISTA_PRECIOS.ToString
        txtDescripcion_lista.Text = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(Me.PARAMETRO_CODIGO_LISTA_PRECIOS)
        ' Discards the unfiltered rows loaded by the constructor before the filtered reload.
        dtLista.Rows.Clear()
        PoblarDataGrid()
        TOTALIZA()
    End Sub

    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click

        ' A nonzero local number marks a branch database, and edits are refused there.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > ITEMS DE VENTA", "", Nothing)
            Exit Sub
        End If

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "LISTAS DE PRECIOS") = False Then
            Exit Sub
        End If
        If dg.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Dim codigo_item As String
        codigo_item = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString
        ' Items whose price is maintained Desatendido cannot be edited by hand here; the user must
        ' switch the item to Interactivo first.
        If oTABLA_ITEMS_VENTA_PRECIOS.SELECT_TIPO_ACTUALIZACION_PRECIO_VENTA(codigo_item, CInt(Me.PARAMETRO_CODIGO_LISTA_PRECIOS)) = mTiposGeneral.TiposActualizacionPrecioVentaENUM.Desatendido Then
            oMessageBox.MostrarError("El modo de actualización del precio de venta fue establecido como Desatendido.", "ARCHIVOS > LISTAS DE PRECIO > Modificar precio.", _
                                      "Para controlar los precios de forma manual debe cambiar el tipo de actualización a Interactivo ingresando al Item en ARCHIVOS > ITEMS DE VENTA.", Nothing)
            Exit Sub
        End If

        With frmArchivos_listas_precios_precios_modificar
            .codigo_lista_precio = CInt(Me.PARAMETRO_CODIGO_LISTA_PRECIOS)
            .codigo = codigo_item

            .ShowDialog()
            If .cancelado = False Then
                ' The dialog saves the price itself; these lines only copy its parsed text boxes
                ' into the current row so the grid shows the new values without a reload.
                dg.CurrentRow.Cells(dgcPrecio_neto.Name).Value = Decimal.Parse(.txtPrecio_neto.Text)
                dg.CurrentRow.Cells(dgcPrecio_final.Name).Value = Decimal.Parse(.txtPrecio_final.Text)
            End If
            .Dispose()
        End With

    End Sub

    Private Sub BorrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton.Click

        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > ITEMS DE VENTA", "", Nothing)
            Exit Sub
        End If

        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "LISTAS DE PRECIOS") = False Then
            Exit Sub
        End If
        ' When nothing is selected, the current row is selected so the loop below has exactly one
        ' row to delete.
        If dg.SelectedRows.Count = 0 Then
            If dg.CurrentRow Is Nothing Then
                Exit Sub
            End If
            dg.CurrentRow.Selected = True
        End If
        ' List 1 is compared as text and is always refused for deletion.
        If txtCodigo_lista.Text = "1" Then
            MessageBox.Show("Operación no admitida sobre la lista de precios 1", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("Está seguro que desea eliminar el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim codigo_lista As Integer = Integer.Parse(txtCodigo_lista.Text)
        Dim row As DataGridViewRow

        ' The bound is read once at loop start, and each pass removes the first selected row,
        ' which shifts the next one to index 0; with 3 rows selected, index 0 is used three times.
        For n = 0 To dg.SelectedRows.Count - 1
            row = dg.SelectedRows(0)
            'borro el registro realmente!
            oTABLA_ITEMS_VENTA_PRECIOS.DELETE(row.Cells(dgcCodigo.Name).Value.ToString, codigo_lista)
            dg.Rows.Remove(row)
        Next

        Me.Cursor = Cursors.Default
        ' The database is already updated, so this only settles the local row changes left by
        ' removing bound rows.
        dtLista.AcceptChanges()
        TOTALIZA()
        MessageBox.Show("El precio ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub BuscarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarToolStripButton1.Click
        With frmBuscar_items_venta_con_precio1
            .chkActivos.Checked = True
            .chkInactivos.Checked = False
            .ShowDialog()
            If Not .CANCELADO Then
                ' The search dialog's WHERE text replaces the filter and is kept for every later
                ' reload until the copy action resets it.
                Where = .SQL_WHERE
                PoblarDataGrid()
            End If
            .Dispose()
        End With

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub CopiarPreciosToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiarPreciosToolStripButton1.Click

        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > ITEMS DE VENTA", "", Nothing)
            Exit Sub
        End If

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "LISTAS DE PRECIOS") = False Then
            Exit Sub
        End If
        ' Fewer than 2 lists means there is no list other than this one to copy from.
        If oTABLA_LISTAS_PRECIOS.SELECT_COUNT < 2 Then
            MessageBox.Show("No se han encontrado otras listas.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        MessageBox.Show("A continuación deberá seleccionar la lista en la cual están los precios que desea copiar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        Dim dtL As New DataTable
        Using cnSQL As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnSQL.Open()
            ' Offers only lists of the same company, excluding the current list.
            Using daC As New SqlDataAdapter("SELECT * FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO <> @CODIGO ORDER BY CODIGO", cnSQL)
                daC.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                daC.SelectCommand.Parameters.AddWithValue("@CODIGO", txtCodigo_lista.Text)
                daC.Fill(dtL)
            End Using
        End Using

        Dim codigo As Integer

        With frmArchivos_listas_precios_precios_copiar
            .dg.AutoGenerateColumns = False
            .dg.DataSource = dtL
            .ShowDialog()
            If Not .Cancelado Then
                codigo = .codigo
            Else
                ' Integer.MinValue marks a cancelled choice and is tested just after the dialog is
                ' disposed.
                codigo = Integer.MinValue
            End If
            .Dispose()
        End With

        If codigo = Integer.MinValue Then Exit Sub

        If MessageBox.Show("Esta lista quedará igual a la lista seleccionada y los precios anteriores se perderán." + vbCrLf + "Este proceso es irreversible." + vbCrLf + vbCrLf + "Continua?", "ATENCION", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Using cnSQL As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnSQL.Open()
            ' The delete and the insert share one transaction. If either throws, Commit is never
            ' reached and disposing the transaction rolls it back, so the list is never left
            ' emptied.
            Using trSQL As SqlTransaction = cnSQL.BeginTransaction()
            Using cmSQL As New SqlCommand("DELETE FROM TABLA_ITEMS_VENTA_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS", cnSQL, trSQL)
                cmSQL.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                ' The delete uses the parameter while the insert uses txtCodigo_lista.Text; Load
                ' set that text from the same parameter, so both target this list.
                cmSQL.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", Me.PARAMETRO_CODIGO_LISTA_PRECIOS)
                cmSQL.ExecuteNonQuery()
            End Using
            ' Copies only the company, item code and price from the source rows, with the
            ' destination list code put in place of the source one.
            Using cmSQL As New SqlCommand("INSERT TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) SELECT REGISTRO_CUIT, CODIGO, @CODIGO_LISTA_DESTINO, PRECIO FROM TABLA_ITEMS_VENTA_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_ORIGEN", cnSQL, trSQL)
                cmSQL.Parameters.AddWithValue("@CODIGO_LISTA_DESTINO", txtCodigo_lista.Text)
                cmSQL.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmSQL.Parameters.AddWithValue("@CODIGO_LISTA_ORIGEN", codigo)
                cmSQL.ExecuteNonQuery()
            End Using
            trSQL.Commit()
            End Using
        End Using
        ' The filter is cleared so the whole copied list is shown.
        Where = "1 = 1"
        PoblarDataGrid()
        MessageBox.Show("Proceso concluido", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Reloads the grid for this company and list, combining Where with the active-items condition.
    ''' With Where left at its default, the clause ends "AND 1 = 1 AND TABLA_ITEMS_VENTA.ACTIVO =
    ''' 1".
    ''' </summary>
    Private Sub PoblarDataGrid()
        ' Clearing instead of creating a new table keeps the existing binding working.
        dtLista.Rows.Clear()
        Using cnSQL As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnSQL.Open()
            'lleno el datatable
            Using daLista As New SqlDataAdapter(oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(oConfiguracionLocalEmpresa.NUMERO_ALMACEN, 0) & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS AND " & Where & " AND TABLA_ITEMS_VENTA.ACTIVO = 1", cnSQL)
                ' Company and list are passed as parameters; only Where is concatenated as text.
                daLista.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                daLista.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", Me.PARAMETRO_CODIGO_LISTA_PRECIOS)
                daLista.Fill(dtLista)
            End Using
        End Using
        TOTALIZA()

    End Sub

    Private Sub ActualizacionMasivaToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizacionMasivaToolStripButton1.Click

        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("Esta operación se realiza sobre la base de datos central.", "PUNTOS DE VENTA > ARCHIVOS > ITEMS DE VENTA", "", Nothing)
            Exit Sub
        End If

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "LISTAS DE PRECIOS") = False Then
            Exit Sub
        End If

        Dim salir As Boolean
        Dim porcentaje As Decimal
        Dim importe As Decimal

        ' The dialog gives a percentage and a fixed amount; both are parsed only if it was not
        ' cancelled.
        With frmArchivos_listas_precios_precios_actualizacion_masiva
            .ShowDialog()
            If .CANCELADO = False Then
                porcentaje = Decimal.Parse(.txtPorcentaje.Text)
                importe = Decimal.Parse(.txtImporte.Text)
                salir = False
            Else
                salir = True
            End If
            .Dispose()
        End With

        If salir = True Then Exit Sub
        If oMessageBox.MostrarPregunta("Está por cambiar los precios, está seguro ?", "ARCHIVOS > LISTAS DE PRECIOS > Actualización masiva.", System.Windows.Forms.MessageBoxDefaultButton.Button2, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        Dim row As DataGridViewRow
        Dim codigo_item As String
        Dim precio As Decimal
        Dim estado As Integer

        Me.Cursor = Cursors.WaitCursor

        ToolStrip1.Visible = False
        ToolStrip2.Visible = True
        progresoToolStripProgressBar1.Minimum = 0
        ' The progress bar counts selected rows, and only selected rows are updated.
        progresoToolStripProgressBar1.Maximum = dg.SelectedRows.Count

        estado = 0
        ' Every insert and update below runs in one transaction, so a cancel undoes all rows
        ' processed so far.
        Using cnSQL As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnSQL.Open()
            Dim trSQL As SqlClient.SqlTransaction = cnSQL.BeginTransaction
            For Each row In dg.SelectedRows

                'Modifico el precio

                codigo_item = row.Cells(dgcCodigo.Name).Value.ToString
                ' Rows without a net price are skipped but still advance the progress count.
                If row.Cells(dgcPrecio_neto.Name).Value IsNot DBNull.Value Then
                    ' The percentage is applied first and the amount added after. For a net price
                    ' of 200, 10 percent and 5: 200 × 110 / 100 + 5 = 225, then rounded to
                    ' DECIMALES_PRECIO. A percentage of -10 multiplies by 90 / 100.
                    precio = Redondeo(CDec(row.Cells(dgcPrecio_neto.Name).Value) * (100 + porcentaje) / 100 + importe, mVariablesGlobales.DECIMALES_PRECIO)
                    ' EXISTE is called without trSQL; items with no price in this list are
                    ' inserted, and the rest have their price updated.
                    If Not oTABLA_ITEMS_VENTA_PRECIOS.EXISTE(codigo_item, CInt(Me.PARAMETRO_CODIGO_LISTA_PRECIOS)) Then
                        'si no existe, lo doy de alta!
                        oTABLA_ITEMS_VENTA_PRECIOS.INSERT(trSQL, codigo_item, CInt(Me.PARAMETRO_CODIGO_LISTA_PRECIOS), precio, Date.Now, _
                                                          mTiposGeneral.TiposActualizacionPrecioVentaENUM.Inteactivo, Single.MinValue, Single.MinValue, 0D)
                    Else
                        oTABLA_ITEMS_VENTA_PRECIOS.UPDATE_PRECIO_VENTA(trSQL, codigo_item, CInt(Me.PARAMETRO_CODIGO_LISTA_PRECIOS), precio, Date.Now)
                    End If
                End If

                estado = estado + 1
                progresoToolStripProgressBar1.Value = estado
                ' Lets the Cancel button's click run mid-loop; that click hides ToolStrip2, which
                ' is the cancel signal checked next.
                Application.DoEvents()
                ' A hidden ToolStrip2 means the user cancelled, so all changes so far are rolled
                ' back and the loop stops.
                If ToolStrip2.Visible = False Then
                    'se cancela la operación
                    trSQL.Rollback()
                    Exit For
                End If
            Next
            ' Commits only when the loop finished without a cancel.
            If ToolStrip2.Visible = True Then
                trSQL.Commit()
            End If
        End Using
        Me.Cursor = Cursors.Default
        ToolStrip1.Visible = True

        'Actualizo la tabla
        PoblarDataGrid()

        ' ToolStrip2 is still visible only on completion, so the success message is skipped after
        ' a cancel.
        If ToolStrip2.Visible = True Then
            ToolStrip2.Visible = False
            oMessageBox.MostrarInformacion("Proceso concluído.", "ARCHIVOS > LISTAS DE PRECIOS > Actualización masiva.")
        End If

    End Sub

    ''' <summary>
    ''' Counts grid rows, so the status label reflects the current filter and any local deletions.
    ''' </summary>
    Private Sub TOTALIZA()
        RegistrosToolStripStatusLabel.Text = dg.Rows.Count.ToString
    End Sub

    ''' <summary>
    ''' Hiding ToolStrip2 is the cancel signal polled by the bulk update loop after each row.
    ''' </summary>
    Private Sub CancelarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelarToolStripButton1.Click
        ToolStrip1.Visible = True
        ToolStrip2.Visible = False
    End Sub
End Class
