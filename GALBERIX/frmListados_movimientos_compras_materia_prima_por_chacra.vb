' Shows a two-level purchase listing. On load, each CHACRAS row of the supplied dataset gets the
' summed net weight and amount from a caller-supplied ticket query. That query is filtered to
' producer type 2 and to the row's NUMERO, and a TOTAL row is then appended. Entering a row of dg1
' loads that row's individual tickets into dg2, and the TOTAL row clears dg2. The fields ds,
' SQL_TIQUES_BASCULA and PARAMETRO_CODIGO_MATERIA_PRIMA must be set before the form loads, because
' Load reads them.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient

Public Class frmListados_movimientos_compras_materia_prima_por_chacra
    Public PARAMETRO_CODIGO_MATERIA_PRIMA As String
    ''' <summary>
    ''' Embedded as a derived table, so it must be a complete SELECT exposing TIPO_PRODUCTOR,
    ''' NUMERO_PROVEEDOR, PESO_NETO2 and IMPORTE_TOTAL.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String
    Public ds As DataSetListados_movimientos_compras_tiques_materia_prima

    Private Sub frmListados_movimientos_compras_tiques_bascula_chacras_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim TOTAL_IMPORTE_TOTAL As Decimal = 0
        Dim TOTAL_PESO_NETO2 As Decimal = 0

        For Each rE As DataSetListados_movimientos_compras_tiques_materia_prima.CHACRASRow In ds.CHACRAS.Rows
            Dim IMPORTE_TOTAL_DB As Decimal
            Dim PESO_NETO2_DB As Decimal
            Dim SQL As String = ""
            ' ISNULL around each SUM turns a supplier with no tickets into 0 instead of NULL, so
            ' the CDec calls below never meet DBNull; the aggregate always yields one row, so a
            ' single Read suffices.
            SQL = "SELECT ISNULL(SUM(PESO_NETO2), 0) AS PESO_NETO2, ISNULL(SUM(IMPORTE_TOTAL), 0) AS IMPORTE_TOTAL" & _
                        " FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & CStr(CByte(2)) & _
                        " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            Using dbConnection As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                dbConnection.Open()
                Using dbCommand As New SqlCommand(SQL, dbConnection)
                    dbCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", rE.NUMERO)
                    Dim dr As SqlDataReader
                    dr = dbCommand.ExecuteReader
                    dr.Read()
                    IMPORTE_TOTAL_DB = CDec(dr.Item("IMPORTE_TOTAL"))
                    PESO_NETO2_DB = CDec(dr.Item("PESO_NETO2"))
                    dr.Close()
                End Using
            End Using
            ' The unit depends only on the material parameter, so every row receives the same
            ' value.
            rE.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(PARAMETRO_CODIGO_MATERIA_PRIMA, Nothing)
            rE.PESO_NETO2 = PESO_NETO2_DB
            rE.IMPORTE_TOTAL = IMPORTE_TOTAL_DB
            TOTAL_PESO_NETO2 += PESO_NETO2_DB
            TOTAL_IMPORTE_TOTAL += IMPORTE_TOTAL_DB
        Next rE
        ' Added after the loop so the total is not summed into itself; for example, rows of 100
        ' and 250 give 350. It becomes the last row, which dg1_RowEnter relies on.
        Dim cfTotal As DataSetListados_movimientos_compras_tiques_materia_prima.CHACRASRow = ds.CHACRAS.NewCHACRASRow
        cfTotal.NOMBRE = "TOTAL"
        cfTotal.PESO_NETO2 = TOTAL_PESO_NETO2
        cfTotal.IMPORTE_TOTAL = TOTAL_IMPORTE_TOTAL
        ds.CHACRAS.AddCHACRASRow(cfTotal)
        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.CHACRAS
        For Each cl As DataGridViewColumn In dg1.Columns
            cl.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Highlights the last grid row, the TOTAL row just appended.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        ' Moving to the first row lets dg1_RowEnter fill dg2 with that row's tickets.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & CStr(dg2.Rows.Count)
    End Sub

    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' With no CHACRAS rows only TOTAL remains, so the count is 1 and dg2 is cleared.
        If dg1.Rows.Count > 1 Then
            'si no llego a la última fila el grid 1 ejecuto la consulta para poblar el grid 2
            If e.RowIndex < dg1.Rows.Count - 1 Then
                'si no llego a la última fila ejecuto la consulta
                Dim dt As New DataTable
                Dim SQL As String = ""
                SQL = "SELECT TIQUES_BASCULA.* FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & CStr(CByte(2)) & _
                    " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
                ' Fill opens and closes the connection itself.
                Using adap As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The dgc1Numero cell supplies the same supplier key that Load used for the
                    ' sums.
                    adap.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value)
                    adap.Fill(dt)

                    Dim bs As New BindingSource
                    bs.DataSource = dt

                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = bs
                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If
        ' Recounts after every row change, giving 0 when dg2 was cleared.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & CStr(dg2.Rows.Count)
    End Sub

End Class
