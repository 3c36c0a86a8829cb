' Shows and edits the items tied to one rodado number for the current REGISTRO_CUIT. The caller
' sets PARAMETRO_NUMERO_RODADO before the form loads, and Load fills dtTABLA, which reaches grid
' dg through bsTABLA. Adding, deleting and setting the initial km each write through
' oTABLA_RODADOS_ITEMS in a committed transaction. Each then patches the affected row in dtTABLA
' instead of reloading every row. TOTALIZA runs after load, add and delete to refresh the row
' count label.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT

Public Class frmArchivos_rodados_items

    'MUESTRA LA GRILLA DE CONSUMOS
    Public PARAMETRO_NUMERO_RODADO As Int16
    ''' <summary>
    ''' dtTABLA holds the rows the grid shows, and every handler edits it directly so the grid
    ''' follows through this BindingSource.
    ''' </summary>
    Dim bsTABLA As New BindingSource
    Dim dtTABLA As New DataTable
    Private Sub frmArchivos_rodados_items_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using dbCnx As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' The filter is appended to the base SQL of oTABLA_RODADOS_ITEMS, so that SQL must
            ' accept a trailing WHERE clause.
            Dim SQL As String = oTABLA_RODADOS_ITEMS.SQL & " WHERE TABLA_RODADOS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_RODADOS_ITEMS.NUMERO = @NUMERO ORDER BY TABLA_RODADOS_ITEMS.CODIGO"
            Using dbTABLA As New SqlDataAdapter(SQL, dbCnx)
                dbTABLA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                dbTABLA.SelectCommand.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO_RODADO)
                dbTABLA.Fill(dtTABLA)

                ' The key on CODIGO lets the delete handler find a row with Rows.Find, and it
                ' makes ImportRow reject a second row with the same code.
                dtTABLA.PrimaryKey = {dtTABLA.Columns("CODIGO")}
            End Using
        End Using
        bsTABLA.DataSource = dtTABLA
        bsTABLA.Sort = "CODIGO"
        ' Only the columns defined on the grid are shown, such as dgcCodigo, which the handlers
        ' read the code from.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsTABLA
        Call TOTALIZA()
    End Sub

    Private Sub frmArchivos_rodados_items_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape goes through the same path as the exit button.
        If e.KeyCode = Keys.Escape Then SalirToolStripButton_Click(sender, e)
    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click


        Call oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, False, True, True, True, Nothing)

        ' An empty CODIGO after the search means no item was picked.
        If oBuscar_items_venta_sin_precio.CODIGO = "" Then Exit Sub

        ' Checking first avoids a duplicate insert and a key clash when the new row is imported
        ' into dtTABLA.
        If oTABLA_RODADOS_ITEMS.EXISTE(PARAMETRO_NUMERO_RODADO, oBuscar_items_venta_sin_precio.CODIGO) Then
            oMessageBox.MostrarError("Código existente.", "ARCHIVOS > TABLA DE RODADES > ITEMS > Nuevo", "", Nothing)
            Exit Sub
        End If


        Using dbCnx As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dbCnx.Open()
            ' If INSERT throws, Commit is skipped and disposing the connection discards the open
            ' transaction.
            Dim dbTrans As SqlTransaction = dbCnx.BeginTransaction
            oTABLA_RODADOS_ITEMS.INSERT(dbTrans, PARAMETRO_NUMERO_RODADO, oBuscar_items_venta_sin_precio.CODIGO)

            dbTrans.Commit()
        End Using

        ' The saved row is read back through the base SQL so it carries the same columns as the
        ' loaded rows; Rows(0) expects the insert to have produced it.
        Using dbTABLA As New SqlDataAdapter(oTABLA_RODADOS_ITEMS.SQL & " WHERE TABLA_RODADOS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_RODADOS_ITEMS.NUMERO = @NUMERO AND TABLA_RODADOS_ITEMS.CODIGO = @CODIGO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dbTABLA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            dbTABLA.SelectCommand.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO_RODADO)
            dbTABLA.SelectCommand.Parameters.AddWithValue("@CODIGO", oBuscar_items_venta_sin_precio.CODIGO)
            Dim dtTABLA_INSERT As New DataTable
            dbTABLA.Fill(dtTABLA_INSERT)
            'INSERTA
            dtTABLA.ImportRow(dtTABLA_INSERT.Rows(0))
        End Using

        ' Find returns the row's index in the sorted view, which moves the selection onto the new
        ' item.
        bsTABLA.Position = bsTABLA.Find("CODIGO", oBuscar_items_venta_sin_precio.CODIGO)
        Call TOTALIZA()
        oMessageBox.MostrarInformacion("El registro ha sido grabado.", "ARCHIVOS > RODADOS")
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "RODADOS") = False Then Exit Sub

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The code is taken before the confirmation, while the selected row is known to exist.
        Dim CODIGO As String = dg.CurrentRow.Cells(dgcCodigo.Index).Value.ToString

        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        Using dbCnx As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dbCnx.Open()
            Dim dbTRA As SqlTransaction = dbCnx.BeginTransaction
            oTABLA_RODADOS_ITEMS.DELETE(dbTRA, PARAMETRO_NUMERO_RODADO, CODIGO)
            dbTRA.Commit()
        End Using
        ' The local row is removed only after the database delete has committed.
        dtTABLA.Rows.Remove(dtTABLA.Rows.Find(CODIGO))
        Call TOTALIZA()
        oMessageBox.MostrarInformacion("El registro se ha borrado.", "ARCHIVOS > RODADOS")
    End Sub
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub
    Private Sub TOTALIZA()
        ' It counts grid rows, so it must run after dtTABLA changes have reached dg.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString()
    End Sub

    Private Sub KmInicialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KmInicialToolStripMenuItem.Click

        If Me.dg.CurrentRow Is Nothing Then
            Return
        End If

        Dim CODIGO As String = dg.CurrentRow.Cells(dgcCodigo.Index).Value.ToString

        Dim KM As String = InputBox("Ingrese el KM inicial.", "ATENCION")

        ' InputBox returns an empty string on Cancel as well as on blank input.
        If KM = "" Then Exit Sub

        Dim VALOR As Decimal = 0

        ' TryParse follows the current culture, so whether "1500,5" or "1500.5" parses depends on
        ' system settings.
        If Not Decimal.TryParse(KM, VALOR) Then
            oMessageBox.MostrarError("Valor inválido.", "ARCHIVOS > TABLA DE RODADOS > ITEMS DE CONSUMO > Establecer KM inicial.", "", Nothing)
            Exit Sub
        End If

        Using dbCnx As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dbCnx.Open()
            Dim dbTRA As SqlTransaction = dbCnx.BeginTransaction
            oTABLA_RODADOS_ITEMS.UPDATE_KM_INICIAL(dbTRA, PARAMETRO_NUMERO_RODADO, CODIGO, VALOR)
            dbTRA.Commit()
        End Using
        ' Removing the row through the grid marks it deleted in dtTABLA, and AcceptChanges then
        ' drops it so the refreshed row can take its code.
        dg.Rows.Remove(dg.CurrentRow)

        dtTABLA.AcceptChanges()

        Using dbTABLA As New SqlDataAdapter(oTABLA_RODADOS_ITEMS.SQL & " WHERE TABLA_RODADOS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_RODADOS_ITEMS.NUMERO = @NUMERO AND TABLA_RODADOS_ITEMS.CODIGO = @CODIGO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dbTABLA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            dbTABLA.SelectCommand.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO_RODADO)
            dbTABLA.SelectCommand.Parameters.AddWithValue("@CODIGO", CODIGO)
            Dim dtTABLA_COPY As New DataTable
            dbTABLA.Fill(dtTABLA_COPY)
            dtTABLA.ImportRow(dtTABLA_COPY.Rows(0))
        End Using
        ' This selects the refreshed row again, because the remove and import lose the previous
        ' position.
        bsTABLA.Position = bsTABLA.Find("CODIGO", CODIGO)

    End Sub
End Class
