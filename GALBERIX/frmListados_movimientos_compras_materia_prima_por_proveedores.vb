' Shows raw-material purchases grouped by supplier. The load handler fills each supplier row of
' the supplied dataset with weight and amount summed from the caller's weighbridge-ticket query.
' It then appends a TOTAL row and binds the result to the upper grid. Entering a supplier row
' re-runs the same ticket query for that supplier and shows its tickets in the lower grid. Both
' queries wrap SQL_TIQUES_BASCULA as a subquery and keep only rows with TIPO_PRODUCTOR = 1, so ds,
' SQL_TIQUES_BASCULA and PARAMETRO_CODIGO_MATERIA_PRIMA must be set before the form loads.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mCONSTANTES

Public Class frmListados_movimientos_compras_materia_prima_por_proveedores
    '---------------------------------------------------------------------------------------------------
    ' CONFIGURACIONES LOCALES DEL FORMULARIO
    '---------------------------------------------------------------------------------------------------
    Public PARAMETRO_CODIGO_MATERIA_PRIMA As String
    '---------------------------------------------------------------------------------------------------
    ' VARIABLES DEL FORMULARIO 
    '---------------------------------------------------------------------------------------------------
    Public SQL_TIQUES_BASCULA As String
    '---------------------------------------------------------------------------------------------------
    ' PROPIEDADES PARA CARGAR EL FORMULARIO MEDIANTE UN DATASET
    '---------------------------------------------------------------------------------------------------
    Public ds As DataSetListados_movimientos_compras_tiques_materia_prima
    '---------------------------------------------------------------------------------------------------
    ' FUNCIONES PROPIAS DEL FORMULARIO
    '---------------------------------------------------------------------------------------------------
    Private Sub frmListados_movimientos_compras_materia_prima_proveedores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ** 01 **
        Dim r As DataSetListados_movimientos_compras_tiques_materia_prima.PROVEEDORESRow
        ' Running totals across all suppliers, written into the TOTAL row once the loop ends.
        Dim IMPORTE_TOTAL_TOTAL As Decimal = 0
        Dim CANTIDAD_TOTAL As Decimal = 0

        For Each r In ds.PROVEEDORES.Rows
            ' ** 02 **
            Dim Sql As String
            Dim IMPORTE_TOTAL As Decimal
            Dim CANTIDAD As Decimal

            ' ** 03 **
            Sql = "SELECT ISNULL(SUM(PESO_NETO2), 0) AS PESO_NETO2, " & _
                        "ISNULL(SUM(IMPORTE_TOTAL), 0) AS IMPORTE_TOTAL " & _
                        "FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = 1 AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            Using cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' ** 04 **
                cn.Open()
                Using cm As SqlClient.SqlCommand = New SqlClient.SqlCommand(Sql, cn)
                    ' ** 05 ** 
                    cm.Parameters.AddWithValue("@NUMERO_PROVEEDOR", r.NUMERO)
                    Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader()

                    ' An aggregate without GROUP BY always returns exactly one row, and ISNULL
                    ' turns a supplier with no tickets into 0. That is why Read is not checked and
                    ' CDec never receives DBNull.
                    dr.Read()

                    IMPORTE_TOTAL = CDec(dr.Item("IMPORTE_TOTAL"))
                    CANTIDAD = CDec(dr.Item("PESO_NETO2"))

                    dr.Close()
                End Using
            End Using

            ' The unit depends only on the raw material code, so every supplier row gets the same
            ' value. The TOTAL row is left without one.
            r.UNIDAD_MEDIDA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(PARAMETRO_CODIGO_MATERIA_PRIMA, Nothing)
            r.PESO_NETO2 = CANTIDAD
            r.IMPORTE_TOTAL = IMPORTE_TOTAL
            CANTIDAD_TOTAL += CANTIDAD
            IMPORTE_TOTAL_TOTAL += IMPORTE_TOTAL
        Next
        ' ** 09 **
        Dim rTOTAL As DataSetListados_movimientos_compras_tiques_materia_prima.PROVEEDORESRow = ds.PROVEEDORES.NewPROVEEDORESRow
        rTOTAL.NOMBRE = "TOTAL"
        rTOTAL.PESO_NETO2 = CANTIDAD_TOTAL
        rTOTAL.IMPORTE_TOTAL = IMPORTE_TOTAL_TOTAL
        ' Appended last, so it becomes the final grid row, which the colouring below and RowEnter
        ' treat as the total.
        ds.PROVEEDORES.AddPROVEEDORESRow(rTOTAL)
        ' ** 010 **
        Me.dg1.AutoGenerateColumns = False
        Me.dg1.DataSource = ds.PROVEEDORES
        ' Sorting is disabled so the TOTAL row cannot move away from the last position.
        For Each c As DataGridViewColumn In Me.dg1.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Me.dg1.Rows(Me.dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        Me.dg1.Rows(Me.dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        Me.dg1.CurrentCell = Me.dg1.Rows(0).Cells(0)

        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS: " & Me.dg2.Rows.Count
    End Sub
    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' A single row can only be TOTAL, and the last index is always TOTAL. For example, with
        ' three suppliers (four rows), entering index 3 clears dg2 instead of querying.
        If dg1.Rows.Count > 1 Then
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim dt As DataTable = New DataTable
                Dim Sql = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = 1 AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
                Using da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(Sql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dg1.Rows(e.RowIndex).Cells("dgc1Numero_proveedor").Value.ToString)
                    da.Fill(dt)
                    Dim bs As BindingSource = New BindingSource
                    bs.DataSource = dt
                    ' The BindingSource sorts the tickets on the client, so the ticket query needs
                    ' no ORDER BY.
                    bs.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"
                    Me.dg2.AutoGenerateColumns = False
                    Me.dg2.DataSource = bs
                End Using
            Else
                Me.dg2.AutoGenerateColumns = False
                Me.dg2.DataSource = Nothing
            End If
        Else
            Me.dg2.AutoGenerateColumns = False
            Me.dg2.DataSource = Nothing
        End If
        Me.RegistrosToolStripStatusLabel.Text = "REGISTROS: " & Me.dg2.Rows.Count
    End Sub

End Class
