' Shows the current company's suppliers in a searchable grid and runs new, modify and delete on
' them. Load fills dtProveedores once, keyed by NUMERO, and later changes are applied one row at a
' time: RELEER reloads a supplier after the edit dialog reports a save, and Borrar drops the
' deleted row locally. Each editing action stops unless the local number in the metadata is 0, and
' then checks the user's permission. TOTALIZA recounts the visible rows after every change.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_proveedores
    Private bsProveedores As New BindingSource
    Private dtProveedores As New DataTable

    ''' <summary>
    ''' TEXTO_BUSCAR joins number, document, name and locality with spaces. ISNULL keeps one missing
    ''' column from making the whole text NULL, so the search still matches the other parts.
    ''' </summary>
    Private Const SQL_PROVEEDORES As String = "SELECT TABLA_PROVEEDORES.*, LTRIM(STR(TABLA_PROVEEDORES.NUMERO)) + ' ' + ISNULL(TABLA_PROVEEDORES.NUMERO_DOCUMENTO, '') + ' ' + ISNULL(TABLA_PROVEEDORES.NOMBRE, '') + ' ' + ISNULL(TABLA_PROVEEDORES.LOCALIDAD, '') AS TEXTO_BUSCAR FROM TABLA_PROVEEDORES WHERE TABLA_PROVEEDORES.REGISTRO_CUIT = @REGISTRO_CUIT"

    Private Sub frmArchivos_proveedores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' When INTERFAZ_MDI is set, the form sits at the top left and may open maximized;
        ' otherwise it takes the fixed window size.
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
        End If

        Me.Cursor = Cursors.WaitCursor
        Using DA As New SqlDataAdapter(SQL_PROVEEDORES & " ORDER BY TABLA_PROVEEDORES.NOMBRE", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            DA.Fill(dtProveedores)
        End Using
        ' The key lets RELEER and Borrar locate rows with Rows.Find.
        dtProveedores.PrimaryKey = {dtProveedores.Columns("NUMERO")}

        bsProveedores.DataSource = dtProveedores
        ' Sorting keeps the grid in name order after RELEER appends a reloaded row at the end of
        ' the table.
        bsProveedores.Sort = "NOMBRE"

        dg.AutoGenerateColumns = False
        dg.DataSource = bsProveedores

        TOTALIZA()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>Reads supplier <paramref name="numero"/> again into the list (after it was added or changed) and selects it.</summary>
    Private Sub RELEER(ByVal numero As Integer)
        ' The old copy is removed first, because importing a second row with the same NUMERO would
        ' violate the key. For a new supplier Find returns Nothing and nothing is removed.
        Dim fila As DataRow = dtProveedores.Rows.Find(numero)
        If fila IsNot Nothing Then dtProveedores.Rows.Remove(fila)
        Using DA As New SqlDataAdapter(SQL_PROVEEDORES & " AND TABLA_PROVEEDORES.NUMERO = @NUMERO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            DA.SelectCommand.Parameters.AddWithValue("@NUMERO", numero)
            Dim DT As New DataTable
            DA.Fill(DT)
            If DT.Rows.Count > 0 Then dtProveedores.ImportRow(DT.Rows(0))
        End Using
        dtProveedores.AcceptChanges()
        bsProveedores.Position = bsProveedores.Find("NUMERO", numero)
        TOTALIZA()
    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        ' Any installation whose local number is not 0 is refused before the permission check.
        If Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0 Then
            oMessageBox.MostrarError("La actualización de estos registros deben ser realizadas en GT Central.", "PUNTOS DE VENTA > ARCHIVOS > PROVEEDORES", "", Nothing)
            Exit Sub
        End If
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "PROVEEDORES") Then
            ' No PARAMETRO_NUMERO is assigned here, and the saved number is read back from the
            ' dialog's txtNumero, so that text must parse as an integer. Dispose makes the next
            ' use of the default instance start fresh.
            With frmArchivos_proveedores_grabar
                .ShowDialog()
                If Not .CANCELADO Then
                    RELEER(Integer.Parse(.txtNumero.Text))
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        If Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0 Then
            oMessageBox.MostrarError("La actualización de estos registros deben ser realizadas en GT Central.", "PUNTOS DE VENTA > ARCHIVOS > PROVEEDORES", "", Nothing)
            Exit Sub
        End If
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "PROVEEDORES") Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("Seleccione un proveedor.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            With frmArchivos_proveedores_grabar
                ' The dgcNumero cell supplies the key both to the dialog and, after a save, to
                ' RELEER.
                .PARAMETRO_NUMERO = CInt(dg.CurrentRow.Cells("dgcNumero").Value)
                .ShowDialog()
                If Not .CANCELADO Then
                    RELEER(.PARAMETRO_NUMERO)
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0 Then
            oMessageBox.MostrarError("La actualización de estos registros deben ser realizadas en GT Central.", "PUNTOS DE VENTA > ARCHIVOS > PROVEEDORES", "", Nothing)
            Exit Sub
        End If
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "PROVEEDORES") Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim NUMERO As Integer = CInt(dg.CurrentRow.Cells("dgcNumero").Value)
            ' Button2 is the default button, so pressing Enter at this prompt answers No.
            If MessageBox.Show("Está seguro que desea borrar el proveedor Nº " & NUMERO & " - " & oTABLA_PROVEEDORES.SELECT_NOMBRE(NUMERO) & " ?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Exit Sub
            End If
            'POSIBLES ERRORES DE INTEGRIDAD
            If oCOMPRAS_FACTURAS.EXISTE_PROVEEDOR(NUMERO) OrElse oCOMPRAS_RECEPCION.EXISTE_PROVEEDOR(NUMERO) OrElse
               oTABLA_ITEMS_VENTA_PROVEEDORES.EXISTE_PROVEEDOR(NUMERO) OrElse oTABLA_ITEMS_VENTA_CUADRILLEROS.EXISTE_PROVEEDOR(NUMERO) OrElse
               oTIQUES_BASCULA.EXISTE_PROVEEDOR(NUMERO) OrElse oTRANSACCIONES_TESORERIA.EXISTE_PROVEEDOR(NUMERO) OrElse
               oASIENTOS_TESORERIA.EXISTE_PROVEEDOR(NUMERO) OrElse oASIENTOS_COSTOS_CONCEPTOS.EXISTE_PROVEEDOR(NUMERO) OrElse
               oASIENTOS_STOCK.EXISTE_PROVEEDOR(NUMERO) Then
                ' Reached when any of the nine checks finds a reference. OrElse stops at the first
                ' one found, so the later tables are not queried.
                oMessageBox.MostrarError("No puede borrar el proveedor Nº " & NUMERO & " porque hay comprobantes, ítems o asientos que lo referencian.", "ARCHIVOS > PROVEEDORES > Borrar", "", Nothing)
                Exit Sub
            End If
            Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                CN.Open()
                ' If DELETE throws, Commit is skipped and disposing the connection rolls the
                ' transaction back, so the local row stays in place.
                Dim TRA As SqlTransaction = CN.BeginTransaction
                oTABLA_PROVEEDORES.DELETE(TRA, NUMERO)
                TRA.Commit()
            End Using
            ' Delete followed by AcceptChanges removes the row from the table at once, and the
            ' binding takes it off the grid.
            dtProveedores.Rows.Find(NUMERO).Delete()
            dtProveedores.AcceptChanges()
            TOTALIZA()
        End If
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub TOTALIZA()
        ' This counts grid rows, so the total follows the search filter rather than the whole
        ' table.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        ' Every typed character becomes a literal in the LIKE pattern. Quotes are doubled, and [,
        ' * and % are wrapped in brackets; [ is handled first so the brackets added for * and %
        ' are not escaped again. For example, typing 50% gives LIKE '%50[%]%', which matches the
        ' text 50% anywhere in TEXTO_BUSCAR.
        bsProveedores.Filter = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        TOTALIZA()
    End Sub
End Class
