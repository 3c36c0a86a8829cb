' Lists, adds, edits and removes the component rows of one sale item, picked by PARAMETRO_CODIGO
' within the current REGISTRO_CUIT. On load, the rows come from the join built by SQL_ESTRUCTURA
' into a typed dataset table, which feeds the grid through a sorted BindingSource. Each write
' opens its own connection and transaction, calls INSERT, UPDATE or DELETE and commits. It then
' patches only the affected row in memory instead of reloading the table. The dialog
' frmArchivos_items_venta_estructura_grabar collects the input and reports through CANCELADO and
' its text boxes.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTABLA_ITEMS_VENTA_ESTRUCTURA

Public Class frmArchivos_items_venta_estructura
    ''' <summary>
    ''' Code of the parent sale item. Load reads it, and every write and dialog receives it, so the
    ''' caller must assign it before the form is shown.
    ''' </summary>
    Public PARAMETRO_CODIGO As String

    Dim ds As New DataSetArchivos_items_venta
    Dim bs As New BindingSource

    ''' <summary>
    ''' Escape goes through the same handler as the exit button and closes the form.
    ''' </summary>
    Private Sub frmArchivos_items_stock_estructura_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton1_Click(sender, e)
        End If
    End Sub
    Private Sub frmArchivos_items_stock_estructura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Filters on the parent code in TABLA_ITEMS_VENTA_ESTRUCTURA.CODIGO. The grid's CODIGO
        ' column is instead the component code, joined from TABLA_ITEMS_VENTA.
        Using da As New SqlDataAdapter(SQL_ESTRUCTURA() & " WHERE TABLA_ITEMS_VENTA_ESTRUCTURA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA_ESTRUCTURA.CODIGO = @CODIGO",
                                       CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
            da.Fill(ds.TABLA_ITEMS_VENTA_ESTRUCTURA)
        End Using
        bs.DataSource = ds.TABLA_ITEMS_VENTA_ESTRUCTURA
        ' The grid lists components in code order, and bs.Find later searches this same column.
        bs.Sort = "CODIGO"
        ' Only the columns defined on the grid are shown, not one per field of the query.
        dg.AutoGenerateColumns = False
        dg.DataSource = bs
    End Sub

    Private Sub NuevoEstructuraToolStripButton3_Click(sender As Object, e As EventArgs) Handles NuevoEstructuraToolStripButton3.Click
        With frmArchivos_items_venta_estructura_grabar
            .PARAMETRO_CODIGO = PARAMETRO_CODIGO
            .ShowDialog()
            If .CANCELADO = False Then

                Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim tr As SqlTransaction = cn.BeginTransaction

                    ' If txtCantidad does not parse, Decimal.Parse throws before INSERT runs, and
                    ' disposing the connection leaves the open transaction uncommitted.
                    INSERT(tr, PARAMETRO_CODIGO, .txtCodigo_materia_prima.Text, Decimal.Parse(.txtCantidad.Text))
                    tr.Commit()
                End Using
                ' Re-reads just the new row through the join so description and unit come from
                ' TABLA_ITEMS_VENTA. Rows(0) throws when the join returns nothing.
                Using da As New SqlDataAdapter(SQL_ESTRUCTURA() & " WHERE TABLA_ITEMS_VENTA_ESTRUCTURA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA_ESTRUCTURA.CODIGO = @CODIGO AND TABLA_ITEMS_VENTA_ESTRUCTURA.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA",
                                       CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", .txtCodigo_materia_prima.Text)
                    Dim table As New DataTable
                    da.Fill(table)

                    ds.TABLA_ITEMS_VENTA_ESTRUCTURA.ImportRow(table.Rows(0))
                    ' Selects the added row by component code. For example, adding "MP01" moves
                    ' the grid to wherever "MP01" falls in the sorted view.
                    bs.Position = bs.Find("CODIGO", .txtCodigo_materia_prima.Text)
                End Using

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Disposing the default instance makes the next use get a fresh dialog, so no values
            ' carry over from this one.
            .Dispose()
        End With
    End Sub

    Private Sub ModificaEstructuraToolStripButton2_Click(sender As Object, e As EventArgs) Handles ModificaEstructuraToolStripButton2.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The component code of the selected row. It keys both the UPDATE and the dialog's
        ' PARAMETRO_CODIGO_MATERIA_PRIMA.
        Dim codigo As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString
        With frmArchivos_items_venta_estructura_grabar
            .PARAMETRO_CODIGO = PARAMETRO_CODIGO
            .PARAMETRO_CODIGO_MATERIA_PRIMA = codigo
            .ShowDialog()
            If .CANCELADO = False Then
                ' Removing the bound row marks its DataRow deleted, and AcceptChanges drops it, so
                ' the re-fetched row below replaces it instead of duplicating it. When the dialog
                ' is cancelled, nothing is removed.
                dg.Rows.Remove(dg.CurrentRow)
                ds.TABLA_ITEMS_VENTA_ESTRUCTURA.AcceptChanges()

                Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim tr As SqlTransaction = cn.BeginTransaction

                    ' The refresh query below filters on the dialog's txtCodigo_materia_prima
                    ' text, not on codigo.
                    oTABLA_ITEMS_VENTA_ESTRUCTURA.UPDATE(tr, PARAMETRO_CODIGO, codigo, Decimal.Parse(.txtCantidad.Text))
                    tr.Commit()
                End Using
                Using da As New SqlDataAdapter(SQL_ESTRUCTURA() & " WHERE TABLA_ITEMS_VENTA_ESTRUCTURA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA_ESTRUCTURA.CODIGO = @CODIGO AND TABLA_ITEMS_VENTA_ESTRUCTURA.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA",
                                       CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", .txtCodigo_materia_prima.Text)
                    Dim table As New DataTable
                    da.Fill(table)

                    ds.TABLA_ITEMS_VENTA_ESTRUCTURA.ImportRow(table.Rows(0))
                    bs.Position = bs.Find("CODIGO", .txtCodigo_materia_prima.Text)
                End Using

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            .Dispose()
        End With
    End Sub

    Private Sub QuitarEstructuraToolStripButton1_Click(sender As Object, e As EventArgs) Handles QuitarEstructuraToolStripButton1.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' No is the default button, so pressing Enter cancels the delete.
        If MessageBox.Show("Está seguro que desea borrar el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim codigo_materia_prima As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString
        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim tr As SqlTransaction = cn.BeginTransaction

            ' The delete is committed before the grid row is removed. If DELETE throws, the grid
            ' keeps the row.
            DELETE(tr, PARAMETRO_CODIGO, codigo_materia_prima)
            tr.Commit()
        End Using

        dg.Rows.Remove(dg.CurrentRow)
        ds.TABLA_ITEMS_VENTA_ESTRUCTURA.AcceptChanges()
        MessageBox.Show("El registro ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub SalirToolStripButton1_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the shared SELECT without a WHERE, and callers append their conditions starting with
    ''' " WHERE". The inner join drops structure rows whose component has no sale item under the
    ''' same REGISTRO_CUIT.
    ''' </summary>
    Private Function SQL_ESTRUCTURA() As String
        Return "SELECT TABLA_ITEMS_VENTA.CODIGO, TABLA_ITEMS_VENTA.DESCRIPCION, TABLA_ITEMS_VENTA.UNIDAD_MEDIDA, TABLA_ITEMS_VENTA_ESTRUCTURA.CANTIDAD" &
               " FROM TABLA_ITEMS_VENTA_ESTRUCTURA" &
               " INNER JOIN TABLA_ITEMS_VENTA" &
               " ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = TABLA_ITEMS_VENTA_ESTRUCTURA.REGISTRO_CUIT" &
               " AND TABLA_ITEMS_VENTA.CODIGO = TABLA_ITEMS_VENTA_ESTRUCTURA.CODIGO_MATERIA_PRIMA"
    End Function
End Class
