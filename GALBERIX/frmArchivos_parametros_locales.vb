' Lists the table of locales and keeps an in-memory copy in step with the database. On load,
' dtLocales is filled by one query, keyed on numero and bound through bsLocales. Adding or editing
' opens frmArchivos_parametros_locales_grabar; if it is not cancelled, only the saved row is
' re-read by its number and imported, and the position moves to it. Deleting refuses numbers found
' in sales records, deletes inside a transaction and then drops the local row. A fourth dialog
' edits a locale's SQL Server connection data, and Totaliza refreshes the row count after each
' change.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Encripta_Lib.Module1

Public Class frmArchivos_parametros_locales
    ''' <summary>
    ''' bsLocales sits between dtLocales and dg, so Sort and Find work on the NUMERO column, and
    ''' setting Position moves dg's current row.
    ''' </summary>
    Private bsLocales As BindingSource = New BindingSource()
    ''' <summary>
    ''' dtLocales is never reloaded after the form loads; each handler imports or removes single
    ''' rows so it matches the database.
    ''' </summary>
    Private dtLocales As System.Data.DataTable = New System.Data.DataTable()

#Region "** FORM"
    Private Sub frmArchivos_parametros_locales_Load(sender As Object, e As EventArgs) Handles Me.Load

        Using cn = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim sql As String = Fenix_Datos_GT.oTABLA_LOCALES.SQL & " ORDER BY TABLA_LOCALES.NUMERO"
            Using da = New SqlDataAdapter(sql, cn)
                ' Fill opens and closes the connection itself, so no explicit Open is needed here,
                ' unlike the later handlers.
                da.Fill(dtLocales)
                ' The key is set after Fill because Rows.Find in the edit and delete handlers
                ' needs a primary key and throws without one.
                Me.dtLocales.PrimaryKey = New DataColumn() {dtLocales.Columns("numero")}
            End Using
        End Using '***** using conexion
        bsLocales.DataSource = Me.dtLocales
        ' Rows imported later are appended to the end of dtLocales, and this sort still shows them
        ' in number order.
        bsLocales.Sort = "NUMERO"

        ' Only the designer columns appear, so lookups such as Cells("dgcNumero") keep finding
        ' their column.
        dg.AutoGenerateColumns = False '*** importante
        dg.DataSource = bsLocales

        Totaliza()

    End Sub 'Private Sub frmArchivos_parametros_locales_Load(sender As Object, e As EventArgs)

#End Region

#Region "** TOOLSTRIP | MENU"
    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        ' The dialog's default instance is used; disposing it at the end makes the next click get
        ' a fresh one.
        With frmArchivos_parametros_locales_grabar
            .txtNumero.Enabled = True
            .ShowDialog()
            If .CANCELADO = False Then
                '**** cargar el registro en la table local
                Using cn = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim sql = Fenix_Datos_GT.oTABLA_LOCALES.SQL & " WHERE TABLA_LOCALES.NUMERO = @numero"
                    Using da = New SqlDataAdapter(sql, cn)
                        ' The number typed in the dialog is the key just saved; Integer.Parse
                        ' throws if the text is not numeric.
                        da.SelectCommand.Parameters.AddWithValue("@numero", Integer.Parse(.txtNumero.Text))
                        '*** cargo el registro en una tabla temporal
                        Dim dt = New DataTable
                        da.Fill(dt)
                        '*** importo el registro a la tabla del formulario
                        dtLocales.ImportRow(dt.Rows(0))
                    End Using
                End Using
                '*** posiciono el grid en el registro grabado
                bsLocales.Position = bsLocales.Find("NUMERO", Integer.Parse(.txtNumero.Text))
                Totaliza()

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
            .Dispose()
        End With 'frmgrabar
    End Sub 'Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        With frmArchivos_parametros_locales_grabar
            .txtNumero.Enabled = False
            ' The number comes from the selected row, and txtNumero stays disabled, so the same
            ' number drives both the removal and the re-read below.
            .PARAMETRO_NUMERO = dg.CurrentRow.Cells("dgcNumero").Value
            .txtNumero.Enabled = False
            .ShowDialog()
            If .CANCELADO = False Then
                '**** remuevo la fila modificada de la table local
                dtLocales.Rows.Remove(dtLocales.Rows.Find(Integer.Parse(.txtNumero.Text)))
                '**** cargar el registro en la table local
                Using cn = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim sql = Fenix_Datos_GT.oTABLA_LOCALES.SQL & " WHERE TABLA_LOCALES.NUMERO = @numero"
                    Using da = New SqlDataAdapter(sql, cn)
                        da.SelectCommand.Parameters.AddWithValue("@numero", Integer.Parse(.txtNumero.Text))
                        '*** cargo el registro en una tabla temporal
                        Dim dt = New DataTable
                        da.Fill(dt)
                        '*** importo el registro a la tabla del formulario
                        dtLocales.ImportRow(dt.Rows(0))

                        Totaliza()
                    End Using
                End Using '*** using conexion
                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                '*** posiciono el grid en el registro grabado
                bsLocales.Position = bsLocales.Find("NUMERO", Integer.Parse(.txtNumero.Text))
            End If
            .Dispose()
        End With 'frmgrabar
    End Sub 'Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs)

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The reference check runs before the confirmation, so a locale used in sales is rejected
        ' without asking.
        If oVENTAS_FACTURAS.SELECT_EXISTE_NUMERO_LOCAL(dg.CurrentRow.Cells("dgcNumero").Value) Then
            oMessageBox.MostrarError("Se encontraron referencias en registros de ventas.", "PARAMETROS > LOCALES > Borrar", "", Nothing)
            Exit Sub
        End If

        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Using cn = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' If DELETE throws, Commit is skipped and disposing the connection rolls the
            ' transaction back, leaving dtLocales untouched.
            Dim trn = cn.BeginTransaction

            oTABLA_LOCALES.DELETE(trn, dg.CurrentRow.Cells("dgcNumero").Value)

            trn.Commit()
        End Using

        ' The local row is removed only after the commit, and it is found again by the current
        ' row's number.
        dtLocales.Rows.Remove(dtLocales.Rows.Find(dg.CurrentRow.Cells("dgcNumero").Value))
        Totaliza()

        MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub 'Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub 'Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub 'Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
#End Region

    Private Sub Totaliza()
        ' The count is read from dg's rows, so it reflects dtLocales only through the binding.
        Me.RegistrosToolStripStatusLabel.Text = dg.Rows.Count.ToString()
    End Sub 'Private Sub Totaliza()

#Region "** FUNCIONALIDAD"
    Private Sub ServidorToolStripButton1_Click(sender As Object, e As EventArgs) Handles ServidorToolStripButton1.Click
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "ARCHIVOS > PARAMETROS > LOCALES", "", Nothing)
            Exit Sub
        End If

        ' The cell value is converted to Byte, so a number above 255 raises an overflow here.
        Dim Numero As Byte = dg.CurrentRow.Cells(Me.dgcNumero.Name).Value

        With frmArchivos_parametros_locales_tcpip
            ' The four text fields are prefilled from the stored values, but the password field is
            ' not filled here.
            .txtServidor_sqlserver.Text = oTABLA_LOCALES.SELECT_SERVIDOR_SQLSERVER(Numero)
            .txtinstancia_sqlserver.Text = oTABLA_LOCALES.SELECT_INSTANCIA_SQLSERVER(Numero)
            .txtNombre_base_datos_sqlserver.Text = oTABLA_LOCALES.SELECT_NOMBRE_BASE_DATOS_SQLSERVER(Numero)
            .txtLogin_name_sqlserver.Text = oTABLA_LOCALES.SELECT_LOGIN_NAME_SQLSERVER(Numero)

            .ShowDialog()
            If .CANCELADO = False Then
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim trn = cn.BeginTransaction

                    oTABLA_LOCALES.UPDATE_DATOS_SQLSERVER(trn, Numero, _
                                                          .txtServidor_sqlserver.Text, .txtinstancia_sqlserver.Text, .txtNombre_base_datos_sqlserver.Text, .txtLogin_name_sqlserver.Text, _
                                                          EncriptaDES(.txtPassword_sqlserver.Text, KeyDES, KeyDES))

                    trn.Commit()

                    ' The confirmation shows only after the commit; on an exception the dialog is
                    ' still left undisposed.
                    oMessageBox.MostrarInformacion("Los datos han sido grabados.", "ARCHIVOS > PARAMETROS > TABLA DE LOCALES > DATOS DE SERVIDOR > Grabar")
                End Using 'using cn
            End If
            .Dispose()
        End With

    End Sub

#End Region

End Class
