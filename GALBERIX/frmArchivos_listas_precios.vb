' Shows the price lists of the current REGISTRO_CUIT in a grid and lets the user add, edit or
' delete them. Load fills dtListas_precio, which is wrapped by bsListas_precio and sorted by
' CODIGO, and the grid is bound to that wrapper. After the editor dialog saves, add and edit fetch
' just the affected row by its code and import it into the table, so the grid updates without a
' full reload. Add, edit and delete are refused when SELECT_NUMERO_LOCAL is nonzero and also need
' the matching oSeguridad permission. TOTALIZA shows the number of grid rows in the status bar.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT
Public Class frmArchivos_listas_precios

    ''' <summary>
    ''' Holds the loaded rows. The grid shows them through bsListas_precio, so a row imported here
    ''' appears in the grid at its sorted CODIGO position.
    ''' </summary>
    Dim dtListas_precio As New DataTable
    Dim bsListas_precio As New BindingSource
    Dim Where As String = "1 = 1"


    Private Sub frmArchivosItemsVentaM1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' In MDI mode the form sits at the top-left corner and may be maximized. Otherwise it gets
        ' a fixed size and is placed 110 pixels below frmMenu.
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

        Using myconnection As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            myconnection.Open()
            ' The REGISTRO_CUIT filter goes in as a parameter, so its value is never pasted into
            ' the SQL text.
            Dim Sql As String = oTABLA_LISTAS_PRECIOS.SQL + " WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO"
            Using Adapter As New SqlClient.SqlDataAdapter(Sql, myconnection)
                Adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                Adapter.Fill(dtListas_precio)

                bsListas_precio.DataSource = dtListas_precio
                bsListas_precio.Sort = "CODIGO"
                ' With AutoGenerateColumns off, the grid shows only its designer columns, such as
                ' dgcCodigo, and not every column of the table.
                Me.dg.AutoGenerateColumns = False
                Me.dg.DataSource = bsListas_precio
            End Using
        End Using

        TOTALIZA()

    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        ' A nonzero SELECT_NUMERO_LOCAL means a local database, where changes to price lists are
        ' refused.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > ITEMS DE VENTA", "", Nothing)
            Exit Sub
        End If

        ' When the permission check returns False, nothing further happens here.
        If oSeguridad.AGREGAR(USUARIO, "GESTION", "ARCHIVOS", "LISTAS DE PRECIOS") Then
            With frmArchivos_listas_precios_nuevo
                .ShowDialog()
                ' The dialog sets CANCELADO. The follow-up query runs only when something was
                ' saved.
                If (Not .CANCELADO) Then
                    Using oConnection As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        oConnection.Open()
                        Dim sSql As String = oTABLA_LISTAS_PRECIOS.SQL + " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO"
                        Using Adapter As New SqlClient.SqlDataAdapter(sSql, oConnection)
                            Adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                            Adapter.SelectCommand.Parameters.AddWithValue("@CODIGO", .txtCodigo.Text)
                            Dim dt As New DataTable
                            Adapter.Fill(dt)
                            ' Only the first returned row is imported, so the query relies on the
                            ' saved code being found; an empty result makes Rows(0) throw.
                            dtListas_precio.ImportRow(dt.Rows(0))
                            ' Find returns the row's index in the sorted view. Setting Position to
                            ' it selects the new row in the grid.
                            bsListas_precio.Position = bsListas_precio.Find("CODIGO", .txtCodigo.Text)
                            TOTALIZA()
                        End Using
                    End Using
                End If

                ' The editor is the VB default form instance. Disposing it makes the next access
                ' build a fresh form, so no state carries over between uses.
                .Dispose()

            End With
        End If
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click

        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar la operación escogida en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > ITEMS DE VENTA", "", Nothing)
            Exit Sub
        End If

        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "ARCHIVOS", "LISTAS DE PRECIOS") Then

            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            With frmArchivos_listas_precios_nuevo
                ' PARAMETRO_CODIGO is set before ShowDialog so the dialog opens the selected list
                ' for editing. The cell value must convert to an integer.
                .PARAMETRO_CODIGO = CInt(dg.CurrentRow.Cells(dgcCodigo.Name).Value)
                .ShowDialog()
                If (Not .CANCELADO) Then
                    ' The old row leaves the bound grid, and so its table, before the updated copy
                    ' is imported. Without this the list would hold both versions.
                    dg.Rows.Remove(dg.CurrentRow)
                    Using oConnection As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        oConnection.Open()
                        Dim sSql As String = oTABLA_LISTAS_PRECIOS.SQL + " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO"
                        Using Adapter As New SqlClient.SqlDataAdapter(sSql, oConnection)
                            Adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                            Adapter.SelectCommand.Parameters.AddWithValue("@CODIGO", CStr(.PARAMETRO_CODIGO))
                            Dim dt As New DataTable
                            Adapter.Fill(dt)
                            dtListas_precio.ImportRow(dt.Rows(0))
                            bsListas_precio.Position = bsListas_precio.Find("CODIGO", .txtCodigo.Text)
                        End Using
                    End Using
                End If
                .Dispose()

            End With
        End If
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click

        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realizar esta operación en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > ITEMS DE VENTA", "", Nothing)
            Exit Sub
        End If

        If oSeguridad.BORRAR(USUARIO, "GESTION", "ARCHIVOS", "LISTAS DE PRECIOS") Then

            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If oGT_META_DATOS.SELECT_NUMERO_LOCAL = 0 Then
                ' The check compares the text of the cell, so code 1 matches "1", and list 1 can
                ' never be deleted from here.
                If dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString = "1" Then
                    MessageBox.Show("No puede eliminar la lista de precios Nº 1", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If


            ' MessageBoxDefaultButton.Button2 makes No the default, so pressing Enter does not
            ' confirm this irreversible delete.
            If MessageBox.Show("Ha seleccionado Borrar una lista de precios." + vbNewLine + vbNewLine +
                               "Este proceso es irreversible." + vbNewLine +
                               "Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' The database row is deleted first and the grid row is removed afterwards, so the
            ' grid only changes once the DELETE call has returned.
            oTABLA_LISTAS_PRECIOS.DELETE(CInt(dg.CurrentRow.Cells(dgcCodigo.Name).Value))
            dg.Rows.Remove(dg.CurrentRow)

            TOTALIZA()

            MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

  
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' The toolbar button and cmdSalir share one close path.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub TOTALIZA()
        ' The count comes from the grid's rows, not from dtListas_precio, so it follows imports
        ' and removals as they show in the grid.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count
    End Sub

    Private Sub ListasPrecioConsFinalToolStripButton1_Click(sender As Object, e As EventArgs) Handles ListasPrecioConsFinalToolStripButton1.Click
        ' The consumer price-list dialog opens only while a grid row is selected.
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "ARCHIVOS > CAJAS > Medios de pago.", "", Nothing)
            Exit Sub
        End If

        With frmArchivos_cajas_listas_consumidores_finales
            .ShowDialog()
            .Dispose()
        End With
    End Sub
End Class
