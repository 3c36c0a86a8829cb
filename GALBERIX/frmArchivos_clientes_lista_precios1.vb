' Lists one client's item prices and keeps the grid in step with a second dialog form that saves
' the changes. Load builds a select that joins the client's prices with the sale item
' descriptions, fills a DataTable keyed by code, and binds it through a BindingSource sorted by
' code. New and Modify open the dialog. When it is confirmed, they re-run the stored select
' narrowed to the saved code and import the fresh row. Delete removes the row in the database
' first, then locally.
Imports Fenix_Datos_GT

Public Class frmArchivos_clientes_lista_precios1
    ''' <summary>
    ''' Must be set by the caller before the form loads, because Load builds the select from it
    ''' once.
    ''' </summary>
    Public numero_cliente As Integer
    Private dtItems As New DataTable
    Private bsItems As New BindingSource
    ''' <summary>
    ''' Built once in Load. New and Modify reuse it, appending a code filter after its WHERE clause.
    ''' </summary>
    Private SQLSelect As String

    Private Sub frmArchivosClientesListaPrecio1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SQLSelect = "SELECT TABLA_CLIENTES_ITEMS_PRECIOS.*, TABLA_ITEMS_VENTA.DESCRIPCION" &
                    " FROM TABLA_CLIENTES_ITEMS_PRECIOS INNER JOIN" &
                    " TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = TABLA_CLIENTES_ITEMS_PRECIOS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = TABLA_CLIENTES_ITEMS_PRECIOS.CODIGO" &
                    " WHERE TABLA_CLIENTES_ITEMS_PRECIOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_CLIENTES_ITEMS_PRECIOS.NUMERO = " & numero_cliente

        Using ConexionESTRUCTURA As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            ConexionESTRUCTURA.Open()
            Using DA As New SqlClient.SqlDataAdapter(SQLSelect, ConexionESTRUCTURA)
                DA.Fill(dtItems)
                ' The primary key on codigo is what lets Rows.Find locate rows in Modify and
                ' Delete.
                dtItems.PrimaryKey = New DataColumn() {dtItems.Columns("codigo")}
                bsItems.DataSource = dtItems
                bsItems.Sort = "CODIGO"
                ' With auto generation off, the grid shows only its designer-defined columns, such
                ' as dgcCodigo.
                dg.AutoGenerateColumns = False
                dg.DataSource = bsItems
            End Using
        End Using
    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton4.Click
        ' The toolbar button reuses the close handler so both exits behave the same.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub NuevoToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles NuevoToolStripButton1.Click
        With frmArchivos_clientes_lista_precios2
            .NUMERO_CLIENTE = numero_cliente
            .ShowDialog()
            ' CANCELADO being False means the dialog saved an item, so the local table needs the
            ' new row.
            If .CANCELADO = False Then
                Dim dtItem As New DataTable
                Using ConexionESTRUCTURA As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                    ConexionESTRUCTURA.Open()
                    ' The appended AND narrows the client and REGISTRO_CUIT filter to the one
                    ' saved code, passed as a parameter.
                    Using DA As New SqlClient.SqlDataAdapter(SQLSelect & " AND TABLA_CLIENTES_ITEMS_PRECIOS.CODIGO = @CODIGO", ConexionESTRUCTURA)
                        DA.SelectCommand.Parameters.AddWithValue("@CODIGO", .txtCodigo.Text)
                        DA.Fill(dtItem)
                    End Using
                End Using
                ' Imports the first returned row, so the grid shows the row as stored, including
                ' its joined description.
                dtItems.ImportRow(dtItem.Rows(0))
                ' Find returns the index within the sorted view, which moves the selection onto
                ' the new row.
                bsItems.Position = bsItems.Find("CODIGO", .txtCodigo.Text)
                MessageBox.Show("El registro fue grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Disposing the default form instance means the next use starts with a fresh dialog.
            .Dispose()
        End With
    End Sub

    Private Sub ModificarToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton2.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        With frmArchivos_clientes_lista_precios2
            .NUMERO_CLIENTE = numero_cliente
            ' Passing the selected row's code makes the dialog open on that item.
            .PARAMETRO_CODIGO = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString
            .ShowDialog()
            If .CANCELADO = False Then
                ' The old row must be removed first, because importing a row with the same code
                ' would clash with the primary key.
                dtItems.Rows.Remove(dtItems.Rows.Find(.txtCodigo.Text))
                Dim dtItem As New DataTable

                Using ConexionESTRUCTURA As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                    ConexionESTRUCTURA.Open()

                    Dim SQLSelectAdicional As String = SQLSelect & " AND TABLA_CLIENTES_ITEMS_PRECIOS.CODIGO = @CODIGO"
                    Using DA As New SqlClient.SqlDataAdapter(SQLSelectAdicional, ConexionESTRUCTURA)
                        DA.SelectCommand.Parameters.AddWithValue("@CODIGO", .txtCodigo.Text)
                        DA.Fill(dtItem)
                    End Using
                End Using

                dtItems.ImportRow(dtItem.Rows(0))
                bsItems.Position = bsItems.Find("CODIGO", .txtCodigo.Text)

                MessageBox.Show("El registro fue grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            .Dispose()
        End With
    End Sub

    Private Sub BorrarToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripButton3.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If MessageBox.Show("Está seguro que desea borrar el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Deletes in the database before removing the local row, which is found by code through
        ' the primary key.
        oTABLA_CLIENTES_ITEMS_PRECIOS.DELETE_TABLA_CLIENTES_ITEMS_PRECIOS(numero_cliente, dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString)
        dtItems.Rows.Remove(dtItems.Rows.Find(dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString))
        MessageBox.Show("El registro fue borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
