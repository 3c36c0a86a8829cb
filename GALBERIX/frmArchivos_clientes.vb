' Maintains the client list for the current REGISTRO_CUIT. It loads the clients, with their lookup
' descriptions, into dtClienes and shows them through bsClientes in dg. After each add, edit,
' delete or padron import it updates that local copy without reloading the whole table. The actual
' save happens inside frmArchivos_clientes_grabar; afterwards only the affected client is
' re-queried by NUMERO and merged into dtClienes. The NUMERO primary key set at load is what
' Rows.Find and the remove-then-import refresh rely on. TOTALIZA refreshes the record label after
' the visible rows change.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mTiposGeneral
Imports FE
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_clientes
    ''' <summary>
    ''' Sits between dtClienes and dg. The name sort and the txtBuscar text filter are applied here,
    ''' so dtClienes keeps every loaded row while dg shows only the matching ones. Find and Position
    ''' locate a client by NUMERO within this sorted, filtered view.
    ''' </summary>
    Private bsClientes As New BindingSource
    ''' <summary>
    ''' Local copy of the client rows for this REGISTRO_CUIT, including the joined descriptions and
    ''' TEXTO_BUSCAR. Its primary key on NUMERO, set at load, lets Rows.Find locate a client so it
    ''' can be replaced.
    ''' </summary>
    Private dtClienes As New DataTable
    Private Sub frmArchivos_clientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' In MDI mode the form is pinned to the top-left corner and maximized only when
        ' FORMS_MAXIMIZED is set. Otherwise it takes the standard window size and sits 110 pixels
        ' below frmMenu, aligned with its left edge.
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        ' The wait cursor covers the query and the binding and is reset at the end of the method.
        Me.Cursor = Cursors.WaitCursor
        Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' The same column list is used by every refresh in this form, so imported rows carry
            ' the same columns. LEFT JOINs keep clients whose codes have no match, giving NULL
            ' descriptions; the price list join also matches on REGISTRO_CUIT. TEXTO_BUSCAR joins
            ' number, document, name, locality and observations, with LTRIM removing the padding
            ' STR adds to the number. For example, client 15, document 12345678, name CLIENTE UNO,
            ' locality CENTRO and no observations gives '15 12345678 CLIENTE UNO CENTRO '.
            Dim SQL_STRING As String = "SELECT TABLA_CLIENTES.*, LTRIM(STR(TABLA_CLIENTES.NUMERO)) + ' ' + TABLA_CLIENTES.NUMERO_DOCUMENTO + ' ' + TABLA_CLIENTES.NOMBRE + ' ' + TABLA_CLIENTES.LOCALIDAD + ' ' + ISNULL(TABLA_CLIENTES.OBSERVACIONES, '') AS TEXTO_BUSCAR, TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TABLA_LISTAS_PRECIOS.DESCRIPCION AS DESCRIPCION_LISTA_PRECIOS, TIPOS_CUENTA_CORRIENTE.DESCRIPCION AS DESCRIPCION_TIPO_CUENTA_CORRIENTE FROM TABLA_CLIENTES LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = TABLA_CLIENTES.CONDICION_VENTA LEFT JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = TABLA_CLIENTES.CONDICION_IVA LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = TABLA_CLIENTES.TIPO_DOCUMENTO LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_CLIENTES.CODIGO_PROVINCIA LEFT JOIN TABLA_LISTAS_PRECIOS ON TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = TABLA_CLIENTES.REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = TABLA_CLIENTES.CODIGO_LISTA_PRECIOS LEFT JOIN TIPOS_CUENTA_CORRIENTE ON TIPOS_CUENTA_CORRIENTE.TIPO = TABLA_CLIENTES.TIPO_CUENTA_CORRIENTE WHERE TABLA_CLIENTES.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " ORDER BY TABLA_CLIENTES.NOMBRE"
            Using DA As New SqlDataAdapter(SQL_STRING, CN)
                ' Fill opens and closes the connection itself, so no Open call is needed here.
                DA.Fill(dtClienes)
                ' The key is set after Fill, once the columns exist. DataTable column lookup
                ' ignores case, so 'numero' resolves to NUMERO. Rows.Find in the modify and padron
                ' paths needs this key.
                dtClienes.PrimaryKey = {dtClienes.Columns("numero")}
            End Using
        End Using

        bsClientes.DataSource = dtClienes
        ' Sorting in the binding source, not only in SQL, keeps rows imported later in name order
        ' instead of at the end of dtClienes.
        bsClientes.Sort = "NOMBRE"

        ' With auto generation off, dg shows only its designer-defined columns, such as dgcNumero
        ' and dgcNombre read by the handlers below, although the query returns many more.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsClientes

        TOTALIZA()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        ' A nonzero local number blocks changes from this form: it shows the message and exits
        ' before the permission check. The modify and delete handlers open with the same guard.
        If Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0 Then
            oMessageBox.MostrarError("La actualización de estos registros deben ser realizadas en GT Central.", "PUNTOS DE VENTA > ARCHIVOS > CLIENTES", "", Nothing)
            Exit Sub
        End If
        ' Checks the add permission for the GESTION, ARCHIVOS, CLIENTES entry; when it is denied
        ' this handler does nothing more.
        If (Fenix_Seguridad_SQLServer_GT.oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CLIENTES")) Then
            ' frmArchivos_clientes_grabar is used through its default instance. Disposing it at
            ' the end makes the next use start from a new form rather than one that keeps these
            ' field values.
            With frmArchivos_clientes_grabar
                .ShowDialog()
                ' CANCELADO being False means the dialog saved a client, whose number is then read
                ' back from txtNumero.
                If Not .CANCELADO Then
                    Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CN.Open()
                        ' Re-reads only the saved client, with the same joins as the load query.
                        ' The new row thus arrives with its descriptions and TEXTO_BUSCAR, and
                        ' there is no need to reload every client.
                        Dim SQL_STRING As String = "SELECT TABLA_CLIENTES.*, LTRIM(STR(TABLA_CLIENTES.NUMERO)) + ' ' + TABLA_CLIENTES.NUMERO_DOCUMENTO + ' ' + TABLA_CLIENTES.NOMBRE + ' ' + TABLA_CLIENTES.LOCALIDAD + ' ' + ISNULL(TABLA_CLIENTES.OBSERVACIONES, '') AS TEXTO_BUSCAR, TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TABLA_LISTAS_PRECIOS.DESCRIPCION AS DESCRIPCION_LISTA_PRECIOS, TIPOS_CUENTA_CORRIENTE.DESCRIPCION AS DESCRIPCION_TIPO_CUENTA_CORRIENTE FROM TABLA_CLIENTES LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = TABLA_CLIENTES.CONDICION_VENTA LEFT JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = TABLA_CLIENTES.CONDICION_IVA LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = TABLA_CLIENTES.TIPO_DOCUMENTO LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_CLIENTES.CODIGO_PROVINCIA LEFT JOIN TABLA_LISTAS_PRECIOS ON TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = TABLA_CLIENTES.REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = TABLA_CLIENTES.CODIGO_LISTA_PRECIOS LEFT JOIN TIPOS_CUENTA_CORRIENTE ON TIPOS_CUENTA_CORRIENTE.TIPO = TABLA_CLIENTES.TIPO_CUENTA_CORRIENTE WHERE TABLA_CLIENTES.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO = @NUMERO"
                        Using DA As New SqlDataAdapter(SQL_STRING, CN)
                            DA.SelectCommand.Parameters.AddWithValue("@NUMERO", .txtNumero.Text)
                            Dim DT As New DataTable
                            DA.Fill(DT)
                            ' Rows(0) expects the saved client to be found for this REGISTRO_CUIT.
                            ' ImportRow copies it into dtClienes, where the NUMERO key applies.
                            dtClienes.ImportRow(DT.Rows(0))
                        End Using
                    End Using
                    ' Find returns the row's index in the sorted, filtered view. It returns -1
                    ' when an active txtBuscar filter hides the new client.
                    bsClientes.Position = bsClientes.Find("NUMERO", Integer.Parse(.txtNumero.Text))
                    ' Recounts because the view may now show one more row.
                    TOTALIZA()
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        If Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0 Then
            oMessageBox.MostrarError("La actualización de estos registros deben ser realizadas en GT Central.", "PUNTOS DE VENTA > ARCHIVOS > CLIENTES", "", Nothing)
            Exit Sub
        End If
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CLIENTES") Then
            ' CurrentRow is Nothing when dg has no current row, so there is no client to edit.
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("Seleccione un cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            With frmArchivos_clientes_grabar
                ' PARAMETRO_NUMERO tells the dialog which client to load. Disabling txtNumero
                ' keeps the number fixed, so the key removed and re-read below is the one that was
                ' edited.
                .PARAMETRO_NUMERO = dg.CurrentRow.Cells("dgcNumero").Value
                .txtNumero.Text = .PARAMETRO_NUMERO.ToString
                .txtNumero.Enabled = False
                .ShowDialog()
                ' After a save, the stale row is removed by key before the fresh one is imported.
                ' ImportRow does not add a row that violates the NUMERO primary key, so without
                ' the removal the old data would remain.
                If Not .CANCELADO Then
                    'Modifica el dataset
                    dtClienes.Rows.Remove(dtClienes.Rows.Find(Integer.Parse(.txtNumero.Text)))
                    Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CN.Open()
                        ' Same joined SELECT as the load, narrowed to the edited client, so
                        ' changed codes come back with their new descriptions and TEXTO_BUSCAR is
                        ' rebuilt.
                        Using DA As New SqlDataAdapter("SELECT TABLA_CLIENTES.*, LTRIM(STR(TABLA_CLIENTES.NUMERO)) + ' ' + TABLA_CLIENTES.NUMERO_DOCUMENTO + ' ' + TABLA_CLIENTES.NOMBRE + ' ' + TABLA_CLIENTES.LOCALIDAD + ' ' + ISNULL(TABLA_CLIENTES.OBSERVACIONES, '') AS TEXTO_BUSCAR, TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TABLA_LISTAS_PRECIOS.DESCRIPCION AS DESCRIPCION_LISTA_PRECIOS, TIPOS_CUENTA_CORRIENTE.DESCRIPCION AS DESCRIPCION_TIPO_CUENTA_CORRIENTE FROM TABLA_CLIENTES LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = TABLA_CLIENTES.CONDICION_VENTA LEFT JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = TABLA_CLIENTES.CONDICION_IVA LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = TABLA_CLIENTES.TIPO_DOCUMENTO LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_CLIENTES.CODIGO_PROVINCIA LEFT JOIN TABLA_LISTAS_PRECIOS ON TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = TABLA_CLIENTES.REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = TABLA_CLIENTES.CODIGO_LISTA_PRECIOS LEFT JOIN TIPOS_CUENTA_CORRIENTE ON TIPOS_CUENTA_CORRIENTE.TIPO = TABLA_CLIENTES.TIPO_CUENTA_CORRIENTE WHERE TABLA_CLIENTES.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND TABLA_CLIENTES.NUMERO = @NUMERO", CN)
                            DA.SelectCommand.Parameters.AddWithValue("@NUMERO", .txtNumero.Text)
                            Dim DT As New DataTable
                            DA.Fill(DT)

                            dtClienes.ImportRow(DT.Rows(0))
                        End Using
                    End Using
                    ' Reselects the edited client, which may have moved within the name sort if
                    ' its NOMBRE changed.
                    bsClientes.Position = bsClientes.Find("NUMERO", Integer.Parse(.txtNumero.Text))
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL() <> 0 Then
            oMessageBox.MostrarError("La actualización de estos registros deben ser realizadas en GT Central.", "PUNTOS DE VENTA > ARCHIVOS > CLIENTES", "", Nothing)
            Exit Sub
        End If
        'CONSULTAR EL PERMISO SOBRE LA TABLA PERMISOS
        If Fenix_Seguridad_SQLServer_GT.oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CLIENTES") Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' If no whole row is selected, the current row is selected, so the loop below has at
            ' least one row to process.
            If dg.SelectedRows.Count = 0 Then dg.CurrentRow.Selected = True
            ' The confirmation defaults to No (Button2), so pressing Enter cancels. The count
            ' shown is the number of selected rows.
            If MessageBox.Show("Está seguro que desea borrar " & dg.SelectedRows.Count & " registros ?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Exit Sub
            End If
            ' CANT counts the rows actually deleted. It is both the total reported at the end and
            ' the offset that keeps SelectedRows indexing right as rows disappear.
            Dim CANT As Integer = 0
            ' The upper bound is evaluated once, using the original selection size, even though
            ' SelectedRows shrinks after each deletion.
            For f As Integer = 0 To dg.SelectedRows.Count - 1
                Dim ERROR_EN_CONDICIONES As Boolean = False
                ' Each deletion removes a row from SelectedRows, so f - CANT points at the next
                ' unprocessed one. With three rows selected, f=0 takes index 0 and deletes it,
                ' making CANT=1. Then f=1 takes index 0 again, which is the former second row. If
                ' that row is kept, f=2 with CANT=1 takes index 1, the former third row.
                Dim NUMERO As Integer = dg.SelectedRows(f - CANT).Cells("dgcNumero").Value
                'POSIBLES ERRORES DE INTEGRIDAD
                If Not ERROR_EN_CONDICIONES And oVENTAS_FACTURAS.EXISTE_CLIENTE(NUMERO) Then
                    ERROR_EN_CONDICIONES = True
                    oMessageBox.MostrarError("No puede borrar el cliente porque hay referencias en facturas para el cliente Nº " & NUMERO & " - " & oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO), "ARCHIVOS > CLIENTES > Borrar", "", Nothing)
                End If
                If Not ERROR_EN_CONDICIONES And oCOLA_VENTAS_FACTURAS.EXISTE_CLIENTE(NUMERO) Then
                    ERROR_EN_CONDICIONES = True
                    oMessageBox.MostrarError("No puede borrar el cliente porque hay referencias en solicitudes de CAE pendientes para el cliente Nº " & NUMERO & " - " & oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO), "ARCHIVOS > CLIENTES > Borrar", "", Nothing)
                End If
                If Not ERROR_EN_CONDICIONES And oBORRADOR_VENTAS_FACTURAS.EXISTE_CLIENTE(NUMERO) Then
                    ERROR_EN_CONDICIONES = True
                    oMessageBox.MostrarError("No puede borrar el cliente porque hay referencias en facturación por listas en borrador para el cliente Nº " & NUMERO & " - " & oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO), "ARCHIVOS > CLIENTES > Borrar", "", Nothing)
                End If
                If Not ERROR_EN_CONDICIONES And oVENTAS_REMITOS.EXISTE_CLIENTE(NUMERO) Then
                    ERROR_EN_CONDICIONES = True
                    oMessageBox.MostrarError("No puede borrar el cliente porque hay referencias en remitos para el cliente Nº " & NUMERO & " - " & oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO), "ARCHIVOS > CLIENTES > Borrar", "", Nothing)
                End If
                If Not ERROR_EN_CONDICIONES And oRECIBOS.EXISTE_CLIENTE(NUMERO) Then
                    ERROR_EN_CONDICIONES = True
                    oMessageBox.MostrarError("No puede borrar el cliente porque hay referencias en recibos para el cliente Nº " & NUMERO & " - " & oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO), "ARCHIVOS > CLIENTES > Borrar", "", Nothing)
                End If
                If Not ERROR_EN_CONDICIONES And oVENTAS_PEDIDOS.EXISTE_CLIENTE(NUMERO) Then
                    ERROR_EN_CONDICIONES = True
                    oMessageBox.MostrarError("No puede borrar el cliente porque hay referencias en pedidos de venta para el cliente Nº " & NUMERO & " - " & oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO), "ARCHIVOS > CLIENTES > Borrar", "", Nothing)
                End If
                If Not ERROR_EN_CONDICIONES And oVENTAS_PRESUPUESTOS.EXISTE_CLIENTE(NUMERO) Then
                    ERROR_EN_CONDICIONES = True
                    oMessageBox.MostrarError("No puede borrar el cliente porque hay referencias en presupuestos de venta para el cliente Nº " & NUMERO & " - " & oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO), "ARCHIVOS > CLIENTES > Borrar", "", Nothing)
                End If
                If Not ERROR_EN_CONDICIONES And oTABLA_LISTAS_FACTURACION_COMPROBANTES.EXISTE_CLIENTE(NUMERO) Then
                    ERROR_EN_CONDICIONES = True
                    oMessageBox.MostrarError("No puede borrar el cliente porque hay referencias en listas de facturación para el cliente Nº " & NUMERO & " - " & oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO), "ARCHIVOS > CLIENTES > Borrar", "", Nothing)
                End If
                If Not ERROR_EN_CONDICIONES And oTRANSACCIONES_STOCK.EXISTE_CLIENTE(NUMERO) Then
                    ERROR_EN_CONDICIONES = True
                    oMessageBox.MostrarError("No puede borrar el cliente porque hay referencias en transacciónes de stock para el cliente Nº " & NUMERO & " - " & oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO), "ARCHIVOS > CLIENTES > Borrar", "", Nothing)
                End If
                If Not ERROR_EN_CONDICIONES And oTRANSACCIONES_TESORERIA.EXISTE_CLIENTE(NUMERO) Then
                    oMessageBox.MostrarError("No puede borrar el cliente porque hay referencias en transacciónes de tesorería para el cliente Nº " & NUMERO & " - " & oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO), "ARCHIVOS > CLIENTES > Borrar", "", Nothing)
                    ERROR_EN_CONDICIONES = True
                End If
                If Not ERROR_EN_CONDICIONES And oASIENTOS_TESORERIA.EXISTE_CLIENTE(NUMERO) Then
                    ERROR_EN_CONDICIONES = True
                    oMessageBox.MostrarError("No puede eliminar porque existen registros vinculados en asientos de tesoreria para el cliente Nº " & NUMERO & " - " & oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO), "ARCHIVOS > PROVEEDORES", "", Nothing)
                End If
                If Not ERROR_EN_CONDICIONES And oASIENTOS_STOCK.EXISTE_CLIENTE(NUMERO) Then
                    ERROR_EN_CONDICIONES = True
                    oMessageBox.MostrarError("No puede eliminar porque existen registros vinculados en asientos de stock para el cliente Nº " & NUMERO & " - " & oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO), "ARCHIVOS > PROVEEDORES", "", Nothing)
                End If
                ' Only a client with no references found by the checks above reaches the delete.
                If Not ERROR_EN_CONDICIONES Then
                    Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CN.Open()
                        Dim TRA As SqlTransaction
                        TRA = CN.BeginTransaction
                        oTABLA_CLIENTES.DELETE(NUMERO)
                        TRA.Commit()
                        ' Removing the row from dg deletes the bound row through bsClientes, which
                        ' marks the matching DataRow in dtClienes as deleted. CANT grows only
                        ' here, after a delete.
                        dg.Rows.Remove(dg.SelectedRows(f - CANT))
                        CANT += 1
                    End Using
                Else
                    ' After a blocked client the user may stop (Yes, the default) or continue with
                    ' the rest of the selection. Rows already deleted stay deleted either way.
                    If MessageBox.Show("Desea suspender el proceso?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                        Exit For
                    End If
                End If
            Next
            ' AcceptChanges turns the rows marked deleted into real removals, so Rows.Find and
            ' later imports no longer see them.
            dtClienes.AcceptChanges()
            TOTALIZA()
            ' CANT can be lower than the number confirmed if some clients were blocked or the loop
            ' was stopped.
            MessageBox.Show("Proceso concluído." & vbCrLf & vbCrLf & CANT.ToString & " registros han sido borrados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub BuscarToolStripButton_Click(sender As Object, e As EventArgs) Handles BuscarToolStripButton.Click
        ' frmBuscar_clientes1 supplies a condition in its Where property, which is appended with
        ' AND after the REGISTRO_CUIT condition.
        With frmBuscar_clientes1
            .ShowDialog()
            If Not .cancelado Then
                ' Clearing txtBuscar fires its TextChanged handler, which resets the filter, so
                ' the new result set is not narrowed by an earlier search text.
                txtBuscar.Text = ""
                Me.Cursor = Cursors.WaitCursor
                Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim SQL_STRING As String = "SELECT TABLA_CLIENTES.*, LTRIM(STR(TABLA_CLIENTES.NUMERO)) + ' ' + TABLA_CLIENTES.NUMERO_DOCUMENTO + ' ' + TABLA_CLIENTES.NOMBRE + ' ' + TABLA_CLIENTES.LOCALIDAD + ' ' + ISNULL(TABLA_CLIENTES.OBSERVACIONES, '') AS TEXTO_BUSCAR, TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TABLA_LISTAS_PRECIOS.DESCRIPCION AS DESCRIPCION_LISTA_PRECIOS, TIPOS_CUENTA_CORRIENTE.DESCRIPCION AS DESCRIPCION_TIPO_CUENTA_CORRIENTE FROM TABLA_CLIENTES LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = TABLA_CLIENTES.CONDICION_VENTA LEFT JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = TABLA_CLIENTES.CONDICION_IVA LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = TABLA_CLIENTES.TIPO_DOCUMENTO LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_CLIENTES.CODIGO_PROVINCIA LEFT JOIN TABLA_LISTAS_PRECIOS ON TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = TABLA_CLIENTES.REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = TABLA_CLIENTES.CODIGO_LISTA_PRECIOS LEFT JOIN TIPOS_CUENTA_CORRIENTE ON TIPOS_CUENTA_CORRIENTE.TIPO = TABLA_CLIENTES.TIPO_CUENTA_CORRIENTE WHERE TABLA_CLIENTES.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & .Where & " ORDER BY TABLA_CLIENTES.NOMBRE"
                    Using DA As New SqlDataAdapter(SQL_STRING, CN)
                        ' The rows are cleared and refilled in place rather than replacing
                        ' dtClienes, so bsClientes, dg and the NUMERO primary key stay attached.
                        dtClienes.Rows.Clear()
                        DA.Fill(dtClienes)
                        TOTALIZA()
                    End Using
                End Using
                Me.Cursor = Cursors.Default
            End If
            ' Disposing the default instance makes the next search open a new dialog.
            .Dispose()
        End With
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' Both exit controls share one close path.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub PreciosToolStripButton1_Click(sender As Object, e As EventArgs) Handles PreciosToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The caption and numero_cliente come from the current row, with Convert.ToInt32 turning
        ' the cell value into an Integer. Disposing afterwards gives the next use a new instance.
        With frmArchivos_clientes_lista_precios1
            .Text = "Lista de precios para " & dg.CurrentRow.Cells("dgcNombre").Value.ToString
            .numero_cliente = Convert.ToInt32(dg.CurrentRow.Cells("dgcNumero").Value)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' dg.Rows follows bsClientes after its filter, so the label counts visible clients, not every
    ''' row in dtClienes.
    ''' </summary>
    Private Sub TOTALIZA()
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Creates or updates a client from a padron lookup. A client already stored with the returned
    ''' CUIT has the edit dialog preloaded with the padron data; otherwise a new client is offered
    ''' with the same data. Both branches set CANCELADO and ULTIMO_NUMERO_INGRESADO for the shared
    ''' refresh at the end.
    ''' </summary>
    Private Sub ConsultaPersonasA4AFIPToolStripButton1_Click(sender As Object, e As EventArgs) Handles ConsultaPersonasA4AFIPToolStripButton1.Click
        ' Starts as False and becomes True when the lookup or the edit dialog is cancelled. The
        ' Exit Sub paths leave without reaching the refresh.
        Dim CANCELADO As Boolean
        Dim ULTIMO_NUMERO_INGRESADO As Integer
        With frmBuscar_WS_PadronA5
            .ShowDialog()
            ' PERSONA5 is read before the cancellation check, but padron is only used when the
            ' lookup was not cancelled.
            Dim padron As WSPadronA5.personaReturn = .PERSONA5
            If Not .CANCELADO Then
                ' The CUIT searched is the padron idPersona. A result of Integer.MinValue is
                ' treated as no stored client with that CUIT, which selects the create branch.
                ULTIMO_NUMERO_INGRESADO = oTABLA_CLIENTES.SELECT_NUMERO(TiposDocumentoENUM.CUIT, padron.datosGenerales.idPersona.ToString)
                If ULTIMO_NUMERO_INGRESADO <> Integer.MinValue Then
                    If MessageBox.Show("El cliente ya fue dado de alta." & vbCrLf & vbCrLf & "Desea modificar conforme los datos obtenidos en desde el servidor de AFIP?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                        Exit Sub
                    End If
                    With frmArchivos_clientes_grabar
                        ' PARAMETRO_NUMERO points the dialog at the existing client. The padron
                        ' values below are written into its fields before it is shown.
                        .PARAMETRO_NUMERO = ULTIMO_NUMERO_INGRESADO
                        'NOMBRE
                        If Not padron.datosGenerales.razonSocial Is Nothing Then
                            .txtNombre.Text = padron.datosGenerales.razonSocial
                        Else
                            .txtNombre.Text = padron.datosGenerales.apellido & ", " & padron.datosGenerales.nombre
                        End If
                        'NUMERO DE DOCUMENTO
                        .txtNumero_documento.Text = padron.datosGenerales.idPersona.ToString
                        .txtTipo_documento.SelectedValue = TiposDocumentoENUM.CUIT
                        Dim calle As WSPadronA5.domicilio = padron.datosGenerales.domicilioFiscal
                        ' Strings.Left returns at most 20 characters, or the whole text when it is
                        ' shorter, so a 35-character street is cut to its first 20.
                        .txtCalle.Text = Strings.Left(calle.direccion, 20)
                        .txtLocalidad.Text = Strings.Left(calle.localidad, 20)
                        .txtCP.Text = calle.codPostal
                        .txtCodigo_provincia.SelectedValue = calle.idProvincia

                        ' Without monotributo data, the IVA condition comes from the
                        ' general-regime tax list: impuesto 30 selects IVA_INSCRIPTO and 20
                        ' selects IVA_NO_ALCANZADO. The loop does not stop early, so when both
                        ' appear, the later one in the list wins.
                        If padron.datosMonotributo Is Nothing Then
                            If Not padron.datosRegimenGeneral Is Nothing Then
                                If Not padron.datosRegimenGeneral.impuesto Is Nothing Then
                                    For Each imp As WSPadronA5.impuesto In padron.datosRegimenGeneral.impuesto
                                        If imp.idImpuesto = 30 Then
                                            .txtCondicion_iva.SelectedValue = CInt(Fenix_Datos_GT.mTiposGeneral.TiposCondicionIvaEmpresasENUM.IVA_INSCRIPTO)
                                        ElseIf imp.idImpuesto = 20 Then
                                            .txtCondicion_iva.SelectedValue = CInt(Fenix_Datos_GT.mTiposGeneral.TiposCondicionIvaEmpresasENUM.IVA_NO_ALCANZADO)
                                        End If
                                    Next
                                Else
                                    ' A general regime with no tax list leaves the IVA condition
                                    ' unchanged and only shows a warning.
                                    oMessageBox.MostrarExclamacion("La lista de tributos se recibio sin datos (nothing).", "ARCHIVOS > CLIENTES > Consultar el padrón A4")
                                End If
                            End If
                        Else
                            ' With monotributo data, only impuesto 20 is mapped, to
                            ' IVA_NO_ALCANZADO; other entries leave the condition unchanged.
                            For Each imp As WSPadronA5.impuesto In padron.datosMonotributo.impuesto
                                If imp.idImpuesto = 20 Then
                                    .txtCondicion_iva.SelectedValue = CInt(Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.IVA_NO_ALCANZADO)
                                End If
                            Next
                        End If

                        .ShowDialog()
                        If Not .CANCELADO Then
                            CANCELADO = False
                            ' The saved number is read back from txtNumero for the refresh after
                            ' the With block.
                            ULTIMO_NUMERO_INGRESADO = Integer.Parse(.txtNumero.Text)
                            bsClientes.Position = bsClientes.Find("NUMERO", ULTIMO_NUMERO_INGRESADO)
                            ' The old copy is removed and the removal committed now, so the
                            ' re-read row imported at the end does not clash with the NUMERO key.
                            Dim FILA_EXISTENTE As DataRow = dtClienes.Rows.Find(ULTIMO_NUMERO_INGRESADO)
                            If FILA_EXISTENTE IsNot Nothing Then dtClienes.Rows.Remove(FILA_EXISTENTE)
                            dtClienes.AcceptChanges()
                        Else
                            CANCELADO = True
                        End If
                        .Dispose()
                    End With
                Else
                    If MessageBox.Show("Número de cliente inexistente." & vbCrLf & vbCrLf & "Desea dar de alta a este contribuyente con los datos obtenidos desde el servidor de AFIP?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                        Exit Sub
                    End If
                    ' Create branch: same prefill as above, but PARAMETRO_NUMERO is left unset and
                    ' street and locality are cut to 40 characters instead of 20.
                    With frmArchivos_clientes_grabar
                        'NOMBRE
                        If Not padron.datosGenerales.razonSocial Is Nothing Then
                            .txtNombre.Text = padron.datosGenerales.razonSocial
                        Else
                            .txtNombre.Text = padron.datosGenerales.apellido & ", " & padron.datosGenerales.nombre
                        End If
                        'NUMERO DE DOCUMENTO
                        .txtNumero_documento.Text = padron.datosGenerales.idPersona.ToString
                        .txtTipo_documento.SelectedValue = TiposDocumentoENUM.CUIT
                        Dim calle As WSPadronA5.domicilio = padron.datosGenerales.domicilioFiscal
                        .txtCalle.Text = Strings.Left(calle.direccion, 40)
                        .txtLocalidad.Text = Strings.Left(calle.localidad, 40)
                        .txtCP.Text = calle.codPostal
                        .txtCodigo_provincia.SelectedValue = calle.idProvincia
                        If .txtCalle.Text.Length > 50 Then
                            MessageBox.Show("El campo calle exede los 50 espacios. Corrija esto antes de grabar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                        If padron.datosMonotributo Is Nothing Then
                            If Not padron.datosRegimenGeneral Is Nothing Then
                                If Not padron.datosRegimenGeneral.impuesto Is Nothing Then
                                    For Each imp As WSPadronA5.impuesto In padron.datosRegimenGeneral.impuesto
                                        If imp.idImpuesto = 30 Then
                                            .txtCondicion_iva.SelectedValue = CInt(Fenix_Datos_GT.mTiposGeneral.TiposCondicionIvaEmpresasENUM.IVA_INSCRIPTO)
                                        ElseIf imp.idImpuesto = 20 Then
                                            .txtCondicion_iva.SelectedValue = CInt(Fenix_Datos_GT.mTiposGeneral.TiposCondicionIvaEmpresasENUM.IVA_NO_ALCANZADO)
                                        End If
                                    Next
                                Else
                                    oMessageBox.MostrarExclamacion("La lista de tributos se recibio sin datos (nothing).", "ARCHIVOS > CLIENTES > Consultar el padrón A4")
                                End If
                            End If
                        Else
                            For Each imp As WSPadronA5.impuesto In padron.datosMonotributo.impuesto
                                If imp.idImpuesto = 20 Then
                                    .txtCondicion_iva.SelectedValue = CInt(Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.IVA_NO_ALCANZADO)
                                End If
                            Next
                        End If

                        .ShowDialog()
                        If Not .CANCELADO Then
                            CANCELADO = False
                            ' The number the dialog saved drives the refresh below.
                            ULTIMO_NUMERO_INGRESADO = Integer.Parse(.txtNumero.Text)
                        Else
                            CANCELADO = True
                        End If
                        .Dispose()
                    End With
                End If
            Else
                ' A cancelled lookup skips the refresh.
                CANCELADO = True
            End If
            .Dispose()
        End With
        ' Runs after a save in either branch. It re-reads the client by ULTIMO_NUMERO_INGRESADO
        ' with the shared joined SELECT and imports it. In the update branch the old row was
        ' already removed, so the key does not clash.
        If Not CANCELADO Then
            'Pasa los datos al dataset
            Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                CN.Open()
                ' ULTIMO_NUMERO_INGRESADO is an Integer parsed from txtNumero, placed directly
                ' into the query text.
                Dim SQL_STRING As String = "SELECT TABLA_CLIENTES.*, LTRIM(STR(TABLA_CLIENTES.NUMERO)) + ' ' + TABLA_CLIENTES.NUMERO_DOCUMENTO + ' ' + TABLA_CLIENTES.NOMBRE + ' ' + TABLA_CLIENTES.LOCALIDAD + ' ' + ISNULL(TABLA_CLIENTES.OBSERVACIONES, '') AS TEXTO_BUSCAR, TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TABLA_LISTAS_PRECIOS.DESCRIPCION AS DESCRIPCION_LISTA_PRECIOS, TIPOS_CUENTA_CORRIENTE.DESCRIPCION AS DESCRIPCION_TIPO_CUENTA_CORRIENTE FROM TABLA_CLIENTES LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = TABLA_CLIENTES.CONDICION_VENTA LEFT JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = TABLA_CLIENTES.CONDICION_IVA LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = TABLA_CLIENTES.TIPO_DOCUMENTO LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_CLIENTES.CODIGO_PROVINCIA LEFT JOIN TABLA_LISTAS_PRECIOS ON TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = TABLA_CLIENTES.REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = TABLA_CLIENTES.CODIGO_LISTA_PRECIOS LEFT JOIN TIPOS_CUENTA_CORRIENTE ON TIPOS_CUENTA_CORRIENTE.TIPO = TABLA_CLIENTES.TIPO_CUENTA_CORRIENTE WHERE TABLA_CLIENTES.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO = " & ULTIMO_NUMERO_INGRESADO
                Using DA As New SqlDataAdapter(SQL_STRING, CN)
                    Dim DT As New DataTable
                    DA.Fill(DT)
                    dtClienes.ImportRow(DT.Rows(0))
                End Using
            End Using
            ' Moves the selection to the saved client; the recount follows because a new client
            ' adds a visible row.
            bsClientes.Position = bsClientes.Find("NUMERO", ULTIMO_NUMERO_INGRESADO)
            TOTALIZA()
        End If
    End Sub


    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        Dim FILTRO As String
        ' Builds a contains filter over TEXTO_BUSCAR in DataView expression syntax. Quotes are
        ' doubled, and [, * and % are wrapped in brackets so they match literally. For example,
        ' typing 50% gives TEXTO_BUSCAR LIKE '%50[%]%'. An empty box gives LIKE '%%', which
        ' matches every row with a non-null TEXTO_BUSCAR.
        FILTRO = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        bsClientes.Filter = FILTRO
        TOTALIZA()
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' KeyPress fires before the character is inserted, so KeyPressed can act on each keystroke
        ' in SoloLetras mode before it reaches txtBuscar.
        KeyPressed(e, KeyPressedENUM.SoloLetras)
    End Sub
End Class
