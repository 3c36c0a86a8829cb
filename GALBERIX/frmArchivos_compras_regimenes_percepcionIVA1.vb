''' <summary>
''' Lists the purchase IVA perception regimes stored for the current REGISTRO_CUIT in a grid and
''' lets the user add, edit and delete them. On load, the form fills one DataTable, which a
''' BindingSource sorts by CODIGO and passes to the grid. Adding and editing open the detail form as
''' a modal dialog. When that dialog is not cancelled, the saved row is read again by its code and
''' imported into the same DataTable, so the grid updates without a full reload. Deleting goes
''' through the table object and then drops the grid row, and every change refreshes the record
''' count in the status bar.
''' </summary>
Public Class frmArchivos_compras_regimenes_percepcionIVA1

    ''' <summary>
    ''' Base query only; each use appends its own parameterized WHERE clause, so every read here
    ''' filters by REGISTRO_CUIT.
    ''' </summary>
    Private SQLSelect As String = "SELECT * FROM TABLA_REGIMEN_PERCEPCION_IVA_COMPRAS"

    ''' <summary>
    ''' Shared by all handlers: new and edited rows are imported into it, and deleted rows leave it
    ''' through the bound grid.
    ''' </summary>
    Private dtRegimenes As New DataTable
    Private bsRegimenes As New BindingSource

    Private Sub frmArchivosRegimenRetencionIva_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' In MDI mode the form is placed at 0,0 and may be maximized; otherwise it takes the fixed
        ' window size and sits 110 pixels below the menu form's top edge.
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = Fenix_Datos_GT.mCONSTANTES._HEIGHT_VENTANA
            Me.Width = Fenix_Datos_GT.mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        Using cnn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()

            ' REGISTRO_CUIT is passed as a parameter instead of being concatenated into the SQL
            ' text.
            Using da As New SqlClient.SqlDataAdapter(SQLSelect & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT", cnn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                da.Fill(dtRegimenes)

                bsRegimenes.DataSource = dtRegimenes
                ' Sorting keeps rows imported later in CODIGO order instead of appending them at
                ' the end.
                bsRegimenes.Sort = "CODIGO"

                ' Columns are defined on the grid itself, so generated columns would add every
                ' field of the table.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsRegimenes

                TotalizaRegistros()

            End Using

        End Using

    End Sub

    Private Sub NuevoToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NuevoToolStripButton.Click

        ' The permission call runs before the dialog is shown.
        Fenix_Seguridad_SQLServer_GT.oSeguridad.AGREGAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "REGIMENES DE PERCEPCION DE IVA")

        With frmArchivos_compras_regimenes_percepcionIVA2

            .ShowDialog()

            ' The dialog reports its outcome through cancelado and, when saved, the record's code
            ' through codigo.
            If .cancelado = False Then

                Using cnn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The connection is not opened here; Fill opens and closes it itself.
                    Using da As New SqlClient.SqlDataAdapter(SQLSelect & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cnn)
                        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", .codigo)

                        Dim dt As New DataTable

                        da.Fill(dt)
                        ' Only the first returned row for the saved code is copied into the grid's
                        ' table.
                        dtRegimenes.ImportRow(dt.Rows(0))

                        ' Find returns the sorted index of the code, so the grid moves to the
                        ' imported row.
                        bsRegimenes.Position = bsRegimenes.Find("CODIGO", .codigo)

                        TotalizaRegistros()

                        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End Using
                End Using

            End If

            ' Disposing the default instance makes the next access create a fresh dialog with no
            ' leftover state.
            .Dispose()

        End With

    End Sub

    Private Sub ModificarToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ModificarToolStripButton.Click

        Fenix_Seguridad_SQLServer_GT.oSeguridad.MODIFICAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "REGIMENES DE PERCEPCION DE IVA")
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        With frmArchivos_compras_regimenes_percepcionIVA2

            ' The dialog loads the record from the code set before ShowDialog.
            .codigo = Convert.ToInt32(dg.CurrentRow.Cells(dgcCodigo.Name).Value)
            .ShowDialog()

            If .cancelado = False Then

                ' The old row is removed first, so importing the reread row replaces it instead of
                ' leaving a duplicate.
                dg.Rows.Remove(dg.CurrentRow)

                Using cnn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Using da As New SqlClient.SqlDataAdapter(SQLSelect & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cnn)
                        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO", .codigo)

                        Dim dt As New DataTable

                        da.Fill(dt)
                        dtRegimenes.ImportRow(dt.Rows(0))

                        bsRegimenes.Position = bsRegimenes.Find("CODIGO", .codigo)

                        TotalizaRegistros()

                        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End Using
                End Using

            End If

            .Dispose()

        End With

    End Sub

    Private Sub BorrarToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BorrarToolStripButton.Click

        Fenix_Seguridad_SQLServer_GT.oSeguridad.BORRAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "REGIMENES DE PERCEPCION DE IVA")
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        ' The code is read before the confirmation prompt, so it belongs to the row selected when
        ' the button was pressed.
        Dim intCodigo As Integer = Convert.ToInt32(dg.CurrentRow.Cells(dgcCodigo.Name).Value)

        ' Button2 makes No the default answer.
        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Fenix_Datos_GT.oTABLA_REGIMENES_PERCEPCION_IVA_COMPRAS.DELETE(intCodigo)

        ' Removing the row through the bound grid also drops it from the DataTable.
        dg.Rows.Remove(dg.CurrentRow)
        TotalizaRegistros()
        MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub TotalizaRegistros()

        ' Counts grid rows, so it runs after each add, edit or delete.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SalirToolStripButton.Click

        ' Reuses the command button's close logic.
        cmdSalir_Click(sender, e)

    End Sub

End Class
