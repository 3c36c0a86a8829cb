' Shows the business units of the current REGISTRO_CUIT in a grid and keeps a local table in step
' with the database after each add, edit or delete, without reloading the whole list. Load fills
' dtRegistros, keys it on NUMERO and binds it to the grid through a BindingSource sorted by
' NUMERO. The new and modify handlers open the editing dialog, then re-query only the affected row
' and import it. The delete handler checks references from points of sale, asks for confirmation,
' deletes inside a transaction and then removes the grid row. TOTALIZA refreshes the record count
' after each change.
Imports System.Data.SqlClient
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT

Public Class frmArchivos_metadatos_unidades_negocio

    Dim bs As New BindingSource
    Dim dtRegistros As New DataTable

    Private Sub frmArchivos_unidades_negocio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using oCMD As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim sSQL As String = oTABLA_UNIDADES_NEGOCIO.SQL & " WHERE TABLA_UNIDADES_NEGOCIO.REGISTRO_CUIT = @REGISTRO_CUIT"

            Using da As New SqlDataAdapter(sSQL, oCMD)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.Fill(dtRegistros)
                ' The key on NUMERO lets Rows.Find locate a unit by its number in the modify
                ' handler, and it rejects a second row with the same number.
                dtRegistros.PrimaryKey = New DataColumn() {dtRegistros.Columns("NUMERO")}
            End Using
        End Using

        bs.DataSource = dtRegistros

        ' Sorting by NUMERO places imported rows in numeric order, whatever order they were added
        ' in.
        bs.Sort = "NUMERO"

        dg.AutoGenerateColumns = False

        dg.DataSource = bs

        TOTALIZA()
    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        With frmArchivos_metadatos_unidades_negocio_grabar
            .ShowDialog()

            If .cancelado = False Then

                Using oCMD As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    oCMD.Open()

                    Dim sSQL As String = oTABLA_UNIDADES_NEGOCIO.SQL & " WHERE TABLA_UNIDADES_NEGOCIO.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_UNIDADES_NEGOCIO.NUMERO = @NUMERO"

                    Using daf As New SqlDataAdapter(sSQL, oCMD)
                        daf.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        daf.SelectCommand.Parameters.AddWithValue("@NUMERO", .txtNumero.Text)

                        Dim dtf As New DataTable

                        daf.Fill(dtf)

                        ' Only the single saved row is read back and copied in; the other rows of
                        ' the table are left untouched.
                        dtRegistros.ImportRow(dtf.Rows(0))
                    End Using
                End Using

                ' The text is parsed as Integer to match the NUMERO column, so entering "12" moves
                ' the grid selection to the unit numbered 12.
                bs.Position = bs.Find("NUMERO", Integer.Parse(.txtNumero.Text))

                TOTALIZA()
            End If

            ' Disposing the default instance makes the next use of the dialog start from a new
            ' form, so values from this edit do not carry over.
            .Dispose()
        End With
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            With frmArchivos_metadatos_unidades_negocio_grabar
                .numero = dg.CurrentRow.Cells("dgcNumero").Value
                ' The number cannot be edited here because it is the key used afterwards to find
                ' and replace the row.
                .txtNumero.Enabled = False
                .ShowDialog()

                If .cancelado = False Then
                    ' The old row is removed before the refreshed copy is imported, because the
                    ' NUMERO key would otherwise reject the imported row as a duplicate.
                    dtRegistros.Rows.Remove(dtRegistros.Rows.Find(Integer.Parse(.txtNumero.Text)))

                    Using oCMD As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        oCMD.Open()

                        Dim sSQL As String = oTABLA_UNIDADES_NEGOCIO.SQL & " WHERE TABLA_UNIDADES_NEGOCIO.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_UNIDADES_NEGOCIO.NUMERO = @NUMERO"

                        Using daf As New SqlDataAdapter(sSQL, oCMD)
                            daf.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            daf.SelectCommand.Parameters.AddWithValue("@NUMERO", .txtNumero.Text)

                            Dim dtf As New DataTable

                            daf.Fill(dtf)

                            dtRegistros.ImportRow(dtf.Rows(0))

                            TOTALIZA()
                        End Using
                    End Using

                    bs.Position = bs.Find("NUMERO", Integer.Parse(.txtNumero.Text))
                End If

                .Dispose()
            End With
        End If
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Deletion is refused while any point of sale still references this unit number.
        If oTABLA_PUNTOS_VENTA.EXISTE_UNIDAD_NEGOCIO(dg.CurrentRow.Cells("dgcNumero").Value) = True Then
            oMessageBox.MostrarError("Se encontraron referencias en registros de Puntos de venta.", "ARCHIVOS > PARAMETROS > UNIDADES DE NEGOCIO > Borrar.", "", Nothing)
            Exit Sub
        End If

        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub

        Using coneccion As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            coneccion.Open()
            ' If DELETE throws, the Using block closes the connection without Commit, so the
            ' transaction is rolled back and the grid is left unchanged.
            Dim oTRX As SqlClient.SqlTransaction = coneccion.BeginTransaction

            oTABLA_UNIDADES_NEGOCIO.DELETE(oTRX, dg.CurrentRow.Cells("dgcNumero").Value)

            oTRX.Commit()
        End Using

        ' Removing a bound grid row marks its DataRow as deleted; AcceptChanges then drops it from
        ' dtRegistros so the table matches the database.
        Me.dg.Rows.Remove(dg.CurrentRow)

        dtRegistros.AcceptChanges()

        TOTALIZA()

        MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' The toolbar exit reuses the close button's handler, so both close the form the same way.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub TOTALIZA()
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub
End Class
