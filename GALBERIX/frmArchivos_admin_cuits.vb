' Maintains the list of active CUIT records in a grid, with add, edit, activate, deactivate,
' delete and search actions. The constructor loads the active rows once into dtCUITS, which is
' bound to the grid through the bsEmpresas binding source. After each change is saved in the
' database, the form patches dtCUITS itself instead of reloading everything. It either refetches
' the single affected row and imports it, or removes it by primary key. Every action first checks
' the user's permission through oSeguridad for the GESTION/ARCHIVOS/CUITS entry.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Seguridad_SQLServer_GT
Public Class frmArchivos_admin_cuits

    ''' <summary>
    ''' The exit button sets this to True before hiding the form, so a caller can read it after the
    ''' form closes.
    ''' </summary>
    Public cancelado As Boolean = True

    Dim dtCUITS As New DataTable
    Dim bsEmpresas As New BindingSource

    ''' <summary>
    ''' Base query with no WHERE clause; each use appends its own filter. TEXTO_BUSCAR joins the
    ''' CUIT and the name with a space, so one search box matches either of them.
    ''' </summary>
    Dim SQL As String = "
      SELECT 
      TABLA_CUITS.*, 
      TABLA_CUITS.CUIT + ' ' + TABLA_CUITS.NOMBRE AS TEXTO_BUSCAR  
      FROM TABLA_CUITS 
      "

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Try
            Using cnLec = New SqlConnection(CADENA_CONEXION_SQLSERVER)
                cnLec.Open()
                ' Only active rows are loaded, so deactivating a row removes it from this table
                ' and activating one adds it back.
                Using daArchivo = New SqlDataAdapter(SQL & " WHERE ACTIVO = 1", cnLec)
                    daArchivo.Fill(dtCUITS)

                    ' The key lets Rows.Find locate a row by its registro value when editing,
                    ' deleting or deactivating. The column lookup ignores case, so "registro"
                    ' matches REGISTRO.
                    dtCUITS.PrimaryKey = {dtCUITS.Columns("registro")}

                    bsEmpresas.DataSource = dtCUITS
                    ' Because the view is sorted by name, bsEmpresas.Find returns a position in
                    ' the sorted view, which is the position later assigned to select a refetched
                    ' row.
                    bsEmpresas.Sort = "NOMBRE"
                    ' The grid only uses its designer columns, such as dgcRegistro, which the
                    ' handlers read the selected registro from.
                    dg.AutoGenerateColumns = False
                    dg.DataSource = bsEmpresas

                End Using
            End Using
        Catch ex As Exception
            ' If loading fails, the error is shown and the form still opens, with an empty or
            ' partial grid.
            MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton3.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub ActivarToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles ActivarToolStripButton5.Click
        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "ARCHIVOS", "CUITS") Then
            With frmArchivos_admin_cuits3_inactivas
                .ShowDialog()
                If Not .cancelado Then

                    ' The row is first marked active in the database, then fetched by registro and
                    ' imported, so it appears without reloading the whole list.
                    oTABLA_CUITS.UPDATE_ACTIVAR(.registro)

                    ' agregar a la tabla local o a la grilla
                    Using cnLec = New SqlConnection(CADENA_CONEXION_SQLSERVER)
                        cnLec.Open()
                        Using daArchivo = New SqlDataAdapter(SQL & " WHERE REGISTRO = " & .registro, cnLec)
                            Dim dtDatos As New DataTable
                            daArchivo.Fill(dtDatos)

                            dtCUITS.ImportRow(dtDatos.Rows(0))
                            bsEmpresas.Position = bsEmpresas.Find("REGISTRO", .registro)
                            MessageBox.Show("El registro ha sido activado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End Using
                    End Using

                End If
                ' The dialog is disposed after each use, whether or not it was cancelled.
                .Dispose()
            End With
        End If
    End Sub

    Private Sub NuevoToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles NuevoToolStripButton1.Click
        If oSeguridad.AGREGAR(USUARIO, "GESTION", "ARCHIVOS", "CUITS") Then
            With frmArchivos_admin_cuits_grabar
                ' A registro of 0 opens the editor for a new record. When the dialog is not
                ' cancelled, PARAMETRO_REGISTRO holds the saved record's registro, which the query
                ' below uses.
                .PARAMETRO_REGISTRO = 0
                .ShowDialog()
                If Not .CANCELADO Then

                    Using cnLec = New SqlConnection(CADENA_CONEXION_SQLSERVER)
                        cnLec.Open()
                        Using daArchivo = New SqlDataAdapter(SQL & " WHERE REGISTRO = " & .PARAMETRO_REGISTRO, cnLec)
                            Dim dtDatos As New DataTable
                            daArchivo.Fill(dtDatos)

                            ' ImportRow copies the fetched row into the bound table, and the grid
                            ' shows it at once in sorted order.
                            dtCUITS.ImportRow(dtDatos.Rows(0))
                            bsEmpresas.Position = bsEmpresas.Find("REGISTRO", .PARAMETRO_REGISTRO)
                            MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End Using
                    End Using

                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub ModificarToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton2.Click
        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "ARCHIVOS", "CUITS") Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            With frmArchivos_admin_cuits_grabar
                ' The registro comes from the hidden dgcRegistro cell of the selected grid row.
                .PARAMETRO_REGISTRO = Convert.ToInt32(dg.CurrentRow.Cells(dgcRegistro.Name).Value)
                .ShowDialog()
                If Not .CANCELADO Then
                    ' The old copy is removed before the refetched row is imported. Otherwise the
                    ' primary key would be duplicated and ImportRow would throw.
                    dtCUITS.Rows.Remove(dtCUITS.Rows.Find(.PARAMETRO_REGISTRO))
                    Using cnLec = New SqlConnection(CADENA_CONEXION_SQLSERVER)
                        cnLec.Open()
                        Using daArchivo = New SqlDataAdapter(SQL & " WHERE REGISTRO = " & .PARAMETRO_REGISTRO, cnLec)
                            Dim dtDatos As New DataTable
                            daArchivo.Fill(dtDatos)

                            dtCUITS.ImportRow(dtDatos.Rows(0))
                            bsEmpresas.Position = bsEmpresas.Find("REGISTRO", .PARAMETRO_REGISTRO)
                            MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End Using
                    End Using
                End If
                .Dispose()
            End With
        End If
    End Sub

    Private Sub BorrarToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripButton3.Click
        ' Deleting needs the BORRAR permission, while activating, deactivating and editing only
        ' need MODIFICAR.
        If oSeguridad.BORRAR(USUARIO, "GESTION", "ARCHIVOS", "CUITS") Then
            If dg.CurrentRow Is Nothing Then

                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            MessageBox.Show("Ha seleccionado borrar una CUIT. En su lugar considere la posibilidad y conveniencia de Desactivarla.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            ' The No button is the default, so pressing Enter cancels the delete.
            If MessageBox.Show(
              "Borrar una CUIT implica perder todos sus configuraciones y movimientos tales como facturas, recibos, y toda otra inforamción que él contenga. 

Está seguro que desea borrar la empresa de la base de datos?",
                            "ATENCION",
                            MessageBoxButtons.YesNo,
                            MessageBoxIcon.Question,
                            MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            Dim registro As Integer = Convert.ToInt32(dg.CurrentRow.Cells(dgcRegistro.Name).Value)

            Me.Cursor = Cursors.WaitCursor
            Try
                Using cnSub As New SqlConnection(CADENA_CONEXION_SQLSERVER)
                    cnSub.Open()
                    ' The delete runs inside a transaction. If DELETE throws, Commit is never
                    ' reached, and disposing the connection rolls the transaction back.
                    Dim trSub = cnSub.BeginTransaction
                    oTABLA_CUITS.DELETE(trSub, registro)
                    trSub.Commit()
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' On failure the local row stays in place, so the grid still matches the database.
                ' The Finally block restores the cursor on both paths.
                Exit Sub
            Finally
                Me.Cursor = Cursors.Default
            End Try

            ' The local row is removed only after the commit has succeeded.
            dtCUITS.Rows.Remove(dtCUITS.Rows.Find(registro))
            MessageBox.Show("La CUIT y todo su contenido ha sido eliminada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    Private Sub DesactivarToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles DesactivarToolStripButton4.Click
        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "ARCHIVOS", "CUITS") Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            MessageBox.Show("Ha seleccionado desactivar una CUIT.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            If MessageBox.Show(
              "Desactivar una CUIT implica que ya no la va a utilizar y es solo a los efectos de mejorar la presentación de la lista de CUITs.

Está seguro que desea ocultar la empresa de la base de datos?",
                            "ATENCION",
                            MessageBoxButtons.YesNo,
                            MessageBoxIcon.Question,
                            MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            Dim registro As Integer = Convert.ToInt32(dg.CurrentRow.Cells(dgcRegistro.Name).Value)

            ' This call is not inside a Try, so an exception here skips the local removal below.
            oTABLA_CUITS.UPDATE_DESACTIVAR(registro)

            ' Deactivated rows fall outside the ACTIVO = 1 list, so the row is dropped from the
            ' local table instead of being refetched.
            dtCUITS.Rows.Remove(dtCUITS.Rows.Find(registro))
            MessageBox.Show("La empresa ha sido desactivada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        ' The text is escaped for a DataView row filter. Quotes are doubled, and [, * and % are
        ' wrapped in brackets so they match literally. For example, typing 20'3 gives TEXTO_BUSCAR
        ' LIKE '%20''3%'. An empty box gives LIKE '%', which shows every loaded row.
        Dim filter = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        bsEmpresas.Filter = filter

    End Sub


    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        KeyPressed(e, KeyPressedENUM.INTxt)

    End Sub

End Class
