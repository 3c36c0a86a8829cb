' Shows the accounting accounts of the current REGISTRO_CUIT in a grid, with add, edit, delete and
' text search. Load fills one DataTable through a parameterized query and binds it to the grid via
' a BindingSource sorted by CODIGO. Add and edit open the grabar dialog, then re-read just the
' saved row by its code and import it into the shared table, so no full reload is needed. Delete
' removes the account in the database and then in the grid. Each change ends with
' TotalizaRegistros so the status count matches the grid.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mDB
Imports ZenlaNix
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_contabilidad_cuentas
    ''' <summary>
    ''' dtConceptos holds the rows shared by all handlers, and bsConceptos sits between it and the
    ''' grid so that sorting and filtering change only the view.
    ''' </summary>
    Dim dtConceptos As New DataTable
    Dim bsConceptos As New BindingSource
    Private Sub frmArchivos_conceptos_pago_reciboX_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In MDI mode the form sits at the origin and may be maximized; otherwise it gets a fixed
        ' size and opens 110 pixels below the menu form.
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        Using SqlExcelConn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SqlExcelConn.Open()
            ' Only accounts whose REGISTRO_CUIT matches the current register are loaded, and the
            ' value is passed as a parameter.
            Using SqlAdapter As New SqlClient.SqlDataAdapter(oTABLA_CUENTAS_CONTABLES.SQL & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT", SqlExcelConn)
                SqlAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                SqlAdapter.Fill(dtConceptos)
                bsConceptos.DataSource = dtConceptos
                bsConceptos.Sort = "CODIGO"
                ' With auto-generation off, the grid shows only its designer columns, such as
                ' dgcCodigo.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsConceptos
                TotalizaRegistros()
            End Using
        End Using
    End Sub

    Private Sub NuevoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton.Click
        ' If the permission check fails, the handler returns before the dialog opens and nothing
        ' changes.
        If oSeguridad.AGREGAR(USUARIO, "GESTION", "ARCHIVOS", "CUENTAS CONTABLES") = False Then
            Exit Sub
        End If

        With frmArchivos_contabilidad_cuentas_grabar
            .ShowDialog()
            ' When cancelado is False, the dialog saved the record, and codigo holds its code,
            ' which is used to fetch that single row from the database.
            If .cancelado = False Then
                Using SqlExcelConn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Using SqlAdapter As New SqlClient.SqlDataAdapter(oTABLA_CUENTAS_CONTABLES.SQL & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", SqlExcelConn)
                        SqlAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        SqlAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", .codigo)
                        Dim dt As New DataTable
                        SqlAdapter.Fill(dt)
                        ' Rows(0) needs the saved code to be found; an empty result raises an
                        ' exception here.
                        dtConceptos.ImportRow(dt.Rows(0))
                        ' Find searches the sorted view, and setting Position selects the imported
                        ' row.
                        bsConceptos.Position = bsConceptos.Find("CODIGO", .codigo)
                        TotalizaRegistros()
                        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Using
                End Using
            End If
            ' After Dispose, the next access to the default instance creates a new form, so codigo
            ' and cancelado start fresh.
            .Dispose()
        End With
    End Sub

    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "ARCHIVOS", "CUENTAS CONTABLES") = False Then
            Exit Sub
        End If

        If dg.Rows.Count = 0 Then
            oMessageBox.MostrarError("No hay registros.", "Cuentas contables", "", Nothing)
            Exit Sub
        End If

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        With frmArchivos_contabilidad_cuentas_grabar
            ' Setting codigo before ShowDialog tells the dialog which account to edit.
            .codigo = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString
            .ShowDialog()
            If .cancelado = False Then
                ' The old entry is removed before the updated row is imported, so the list keeps a
                ' single row per code.
                dg.Rows.Remove(dg.CurrentRow)
                Using SqlExcelConn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Using SqlAdapter As New SqlClient.SqlDataAdapter(oTABLA_CUENTAS_CONTABLES.SQL & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", SqlExcelConn)
                        SqlAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        SqlAdapter.SelectCommand.Parameters.AddWithValue("@CODIGO", .codigo)
                        Dim dt As New DataTable
                        SqlAdapter.Fill(dt)
                        dtConceptos.ImportRow(dt.Rows(0))
                        bsConceptos.Position = bsConceptos.Find("CODIGO", .codigo)
                        TotalizaRegistros()
                        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Using
                End Using
            End If
            .Dispose()
        End With
    End Sub

    Private Sub BorrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton.Click
        If oSeguridad.BORRAR(USUARIO, "GESTION", "ARCHIVOS", "CUENTAS CONTABLES") = False Then
            Exit Sub
        End If

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        ' The code is captured before the confirmation, because the current row is removed
        ' afterwards.
        Dim codigoTemp As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString

        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        oTABLA_CUENTAS_CONTABLES.DELETE(codigoTemp)

        dg.Rows.Remove(dg.CurrentRow)

        TotalizaRegistros()

        MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub TotalizaRegistros()
        ' dg.Rows.Count counts the rows visible through the filter, so during a search it shows
        ' matches rather than the total.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' Reuses the cmdSalir handler so that both exit controls close the form the same way.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        ' Quotes are doubled, and [, * and % are bracketed so they match literally in the DataView
        ' LIKE pattern. For example, typing 50% gives TEXTO_BUSCAR LIKE '%50[%]%'. An empty box
        ' gives '%%', which matches every row.
        Dim rowFilter As String = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        bsConceptos.Filter = rowFilter
        TotalizaRegistros()
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        KeyPressed(e, KeyPressedENUM.KEYPRESS_CADENA_ALFANUMERICO_CON_ESPACIOS)
    End Sub
End Class
