' Lists the TABLA_ALMACENES rows for the current mDB.REGISTRO_CUIT in a grid, and lets the user
' add, edit and delete them. At load, all matching rows fill the local DataTable dtAlmacenes,
' which reaches the grid through a sorted BindingSource. Adding and editing both go through the
' frmArchivos_almacenes_grabar dialog. Afterwards only the affected row is re-queried and imported
' into the local table, instead of reloading everything. Deleting runs in a transaction and then
' drops the row locally. Every change ends with TOTALIZA, so the count label stays in step.
Imports ZenlaNix.oConfiguracionLocal
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTABLA_ALMACENES
Imports Fenix_Mensajes_Pantalla.oMessageBox
Public Class frmArchivos_almacenes
    ''' <summary>
    ''' Binds dtAlmacenes to the grid and sorts it. Positions and Find results are indexes into this
    ''' sorted view, not into the table.
    ''' </summary>
    Dim bsVendedores As New BindingSource
    ''' <summary>
    ''' Local copy of the rows. Its primary key on numero is what lets Rows.Find locate a row by
    ''' number when editing and deleting.
    ''' </summary>
    Dim dtAlmacenes As New DataTable
#Region "CREATE"
    Private Sub frmArchivos_almacenes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' In MDI mode the form is pinned to the top-left corner and may be maximized. Otherwise it
        ' gets a fixed size and sits 110 pixels below the menu form.
        If INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0

            If FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = Fenix_Datos_GT.mCONSTANTES._HEIGHT_VENTANA
            Me.Width = Fenix_Datos_GT.mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Fill opens and closes the connection itself, so Open is not called here.
        Using mConn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim mSql As String = Fenix_Datos_GT.oTABLA_ALMACENES.SQL & " WHERE TABLA_ALMACENES.REGISTRO_CUIT = @REGISTRO_CUIT"
            Using mCommand As New SqlDataAdapter(mSql, mConn)
                mCommand.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                mCommand.Fill(dtAlmacenes)
                ' The key must be set after Fill and before any Rows.Find call; Find throws on a
                ' table with no primary key.
                dtAlmacenes.PrimaryKey = {dtAlmacenes.Columns.Item("numero")}
            End Using
        End Using

        bsVendedores.DataSource = dtAlmacenes
        bsVendedores.Sort = "NUMERO"

        ' Only the designer columns, such as dgcNumero, are shown; no column is generated from the
        ' query.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsVendedores

        TOTALIZA()

        Me.Cursor = Cursors.Default
    End Sub
#End Region
#Region "BTNS NAVEGACION"
    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        With frmArchivos_almacenes_grabar
            .ShowDialog()
            ' The row is re-read only when the dialog did not report cancelado.
            If Not .cancelado Then
                Using mConn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    mConn.Open()
                    Dim mSql As String = Fenix_Datos_GT.oTABLA_ALMACENES.SQL & " WHERE TABLA_ALMACENES.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ALMACENES.NUMERO = @NUMERO"
                    Using mCommand As New SqlDataAdapter(mSql, mConn)
                        mCommand.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        mCommand.SelectCommand.Parameters.AddWithValue("@NUMERO", .txtNumero.Text)
                        Dim tbAUX As New DataTable
                        mCommand.Fill(tbAUX)
                        ' Imports a copy of the freshly saved row, so the grid shows the values as
                        ' the database holds them.
                        dtAlmacenes.ImportRow(tbAUX.Rows(0))
                    End Using
                End Using
                ' The position is looked up in the sorted view. With numbers 1, 3 and 5 present, a
                ' new 4 lands at index 2.
                bsVendedores.Position = bsVendedores.Find("NUMERO", Integer.Parse(.txtNumero.Text))
                TOTALIZA()
            End If
            ' Disposing the default instance means the next access builds a fresh dialog.
            .Dispose()
        End With
    End Sub
    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        With frmArchivos_almacenes_grabar
            ' The key is passed in and its box is locked. This keeps txtNumero equal to the old
            ' row's number, which the lookup below relies on.
            .numero = dg.CurrentRow.Cells.Item("dgcNumero").Value
            .txtNumero.Enabled = False
            .ShowDialog()
            If Not .cancelado Then
                ' The stale row must go first; importing a second row with the same key would
                ' break the primary key constraint.
                dtAlmacenes.Rows.Remove(dtAlmacenes.Rows.Find(Integer.Parse(.txtNumero.Text)))
                Using mConn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    mConn.Open()
                    Dim mSql As String = Fenix_Datos_GT.oTABLA_ALMACENES.SQL & " WHERE TABLA_ALMACENES.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ALMACENES.NUMERO = @NUMERO"
                    Using mCommand As New SqlDataAdapter(mSql, mConn)
                        mCommand.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        mCommand.SelectCommand.Parameters.AddWithValue("@NUMERO", .txtNumero.Text)
                        Dim tbAUX As New DataTable
                        mCommand.Fill(tbAUX)
                        dtAlmacenes.ImportRow(tbAUX.Rows(0))
                        TOTALIZA()
                    End Using
                End Using
                bsVendedores.Position = bsVendedores.Find("NUMERO", Integer.Parse(.txtNumero.Text))
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El registro ha sido grabado.", "ARCHIVOS > ALMACENES > Modificar")
            End If
            .Dispose()
        End With
    End Sub
    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The delete is blocked if any stock entry item still refers to this number. The check
        ' runs before the user is asked to confirm.
        If Fenix_Datos_GT.oASIENTOS_STOCK_ITEMS.SELECT_EXISTE_NUMERO_ALMACEN(CShort(dg.CurrentRow.Cells.Item("dgcNumero").Value)) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Se encontraron referencias en registros de Asientos de Stock.", "Borrar vendedor", "", Nothing)
            Exit Sub
        End If

        ' No is the default button, and any answer other than No proceeds.
        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.No Then
            Using mConn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                mConn.Open()
                Dim oTrans As SqlTransaction
                oTrans = mConn.BeginTransaction
                Fenix_Datos_GT.oTABLA_ALMACENES.DELETE(oTrans, CShort(dg.CurrentRow.Cells.Item("dgcNumero").Value))
                oTrans.Commit()
            End Using
            ' The local row is removed only after the commit, using the number still in the
            ' current grid row.
            dtAlmacenes.Rows.Remove(dtAlmacenes.Rows.Find(dg.CurrentRow.Cells.Item("dgcNumero").Value))
            TOTALIZA()
            MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' The toolbar exit reuses the button handler, so closing happens in one place.
        cmdSalir_Click(sender, e)
    End Sub
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
#End Region
#Region "FUNCIONES"
    Private Sub TOTALIZA()
        ' Counts the grid rows, which follow the bound view after each add, edit or delete.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub
#End Region
End Class
