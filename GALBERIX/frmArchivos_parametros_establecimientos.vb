' Maintains a grid of establishment records. On load it fills a DataTable keyed by number from
' oTABLA_ESTABLECIMIENTOS.SQL and binds it through a BindingSource to dg. New and modify open the
' default instance of frmArchivos_parametros_establecimientos_grabar modally. After a save that
' wasn't cancelled, they re-query only that record by number and import it into the local table
' rather than reloading everything. Delete refuses number 1 and numbers used by sales invoices,
' asks for confirmation, then deletes in the database before removing the local row, and every
' change ends with Totaliza refreshing the count.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_establecimientos
    Private bsTabla As New BindingSource
    Private dtTabla As New DataTable
    Private Sub frmArchivos_parametros_establecimientos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim sql As String = oTABLA_ESTABLECIMIENTOS.SQL + " ORDER BY TABLA_ESTABLECIMIENTOS.NUMERO"
            Using da As New SqlClient.SqlDataAdapter(sql, cn)
                da.Fill(dtTabla)
                ' The primary key on the number column is what lets Rows.Find locate a record in
                ' the modify and delete handlers.
                dtTabla.PrimaryKey = New DataColumn() {dtTabla.Columns("numero")}
            End Using
        End Using
        bsTabla.DataSource = dtTabla
        ' Sorting the view by NUMERO keeps records imported later in number order, and
        ' bsTabla.Find returns positions in this sorted view.
        bsTabla.Sort = "NUMERO"
        dg.AutoGenerateColumns = False
        dg.DataSource = bsTabla

        Totaliza()

    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click

        ' This takes the form's default instance; disposing it at the end makes the next access
        ' build a fresh form with empty fields.
        Dim f As frmArchivos_parametros_establecimientos_grabar = frmArchivos_parametros_establecimientos_grabar

        ' The number is editable only when creating, since it is the key the saved record is
        ' re-read by.
        f.txtNumero.Enabled = True

        f.ShowDialog()

        If f.CANCELADO = False Then
            'Traigo solo el registro que grabe para agregarlo en dg
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using da As New SqlClient.SqlDataAdapter(oTABLA_ESTABLECIMIENTOS.SQL + " WHERE TABLA_ESTABLECIMIENTOS.NUMERO = @NUMERO", cn)
                    ' The number comes from the dialog's text box after saving, so Integer.Parse
                    ' throws if that text isn't numeric.
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO", Integer.Parse(f.txtNumero.Text))
                    Dim dt As New DataTable
                    da.Fill(dt)
                    ' Only the first returned row is imported, and Rows(0) fails if the saved
                    ' number isn't found.
                    dtTabla.ImportRow(dt.Rows(0))
                End Using
            End Using
            ' Selects the new record in the grid by looking its number up in the sorted binding
            ' view.
            bsTabla.Position = bsTabla.Find("NUMERO", Integer.Parse(f.txtNumero.Text))
            Totaliza()
            MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        f.Dispose()
        f = Nothing


    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click


        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim f As frmArchivos_parametros_establecimientos_grabar = frmArchivos_parametros_establecimientos_grabar

        f.txtNumero.Enabled = False

        ' CByte raises an overflow for numbers above 255.
        f.PARAMETRO_NUMERO = CByte(dg.CurrentRow.Cells("dgcNumero").Value)

        f.txtNumero.Enabled = False

        f.ShowDialog()

        If f.CANCELADO = False Then


            'Borro el anterior, importo el nuevo
            dtTabla.Rows.Remove(dtTabla.Rows.Find(Integer.Parse(f.txtNumero.Text)))

            'Traigo el registro que acabo de modificar y lo agrego al dg
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                ' The old row was removed from dtTabla just before this, so importing the re-read
                ' row under the same number doesn't clash with the primary key.
                Using da As New SqlClient.SqlDataAdapter(oTABLA_ESTABLECIMIENTOS.SQL + " WHERE TABLA_ESTABLECIMIENTOS.NUMERO = @NUMERO", cn)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO", Integer.Parse(f.txtNumero.Text))
                    Dim dt As New DataTable
                    da.Fill(dt)
                    dtTabla.ImportRow(dt.Rows(0))
                    Totaliza()
                End Using
            End Using
            bsTabla.Position = bsTabla.Find("NUMERO", Integer.Parse(f.txtNumero.Text))
            MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        f.Dispose()
        f = Nothing


    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim NUMERO As Int16 = CShort(dg.CurrentRow.Cells("dgcNumero").Value)


        ' Establishment 1 can never be deleted from here.
        If NUMERO = 1 Then
            oMessageBox.MostrarError("Este registro está protegido por el sistema.", "PARAMETROS > ESTABLECIMIENTOS > Borrar", "", Nothing)
            Exit Sub
        End If

        ' A number that sales invoices still reference is kept, so those records don't lose their
        ' establishment.
        If oVENTAS_FACTURAS.SELECT_EXISTE_NUMERO_ESTABLECIMIENTO(NUMERO) Then
            oMessageBox.MostrarError("Se encontraron referencias en registros de ventas.", "PARAMETROS > ESTABLECIMIENTOS > Borrar", "", Nothing)
            Exit Sub
        End If

        ' Button2 makes No the default answer, so pressing Enter cancels.
        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            Exit Sub
        Else
            'Borrar
            oTABLA_ESTABLECIMIENTOS.DELETE(CByte(dg.CurrentRow.Cells("dgcNumero").Value))
            ' The current grid row is read again here, before removal, so it still identifies the
            ' deleted record.
            dtTabla.Rows.Remove(dtTabla.Rows.Find(dg.CurrentRow.Cells("dgcNumero").Value))
            Totaliza()
            MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' The toolbar exit reuses the button's handler so both close the form the same way.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub Totaliza()

        ' Counts the rows shown by the grid rather than the rows in dtTabla.
        RegistrosToolStripStatusLabel.Text = dg.Rows.Count.ToString()

    End Sub
End Class
