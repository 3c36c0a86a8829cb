' Lists chacra-type producers from ds.CHACRAS in one grid and their weighbridge tickets in a
' second grid. On load, it wraps the caller-supplied SQL_TIQUES_BASCULA query as a subquery to
' total each row's tickets, writes the amount back into the row and appends a highlighted TOTAL
' row. Entering a row re-runs the same subquery, filtered by that row's number, to fill the detail
' grid. Both public fields must be set before the form loads.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_compras_tiques_bascula_cuadrillero_por_chacra
    ''' <summary>
    ''' Spliced as text into every query here, so it must be a complete SELECT exposing
    ''' TIPO_PRODUCTOR, NUMERO_PROVEEDOR, PESO_NETO2 and IMPORTE_TOTAL.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String
    Public ds As DataSetListados_movimientos_compras_tiques_cuadrillero

    Private Sub frmListados_movimientos_compras_cuadrillero_por_chacra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'CALCULAMOS LAS TOTALES DE LA CABECERA
        Dim IMPORTE_TOTAL As Decimal = 0

        ' One aggregate query per producer row; rows with 100 and 250 give a TOTAL of 350.
        For Each Row As DataSetListados_movimientos_compras_tiques_cuadrillero.CHACRASRow In ds.CHACRAS.Rows
            Dim IMPORTE_TOTAL_POR_CUADRILLERO As Decimal
            Dim PESO_NETO2 As Decimal
            Dim SQL As String = ""

            SQL = "SELECT SUM(PESO_NETO2) AS PESO_NETO2, SUM(IMPORTE_TOTAL) AS IMPORTE_TOTAL " &
                        " FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " &
                        "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & mCONSTANTES.TiposProductor.Chacra & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"

            Using Conexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Conexion.Open()
                Using Comando As New SqlClient.SqlCommand(SQL, Conexion)
                    Comando.Parameters.AddWithValue("@NUMERO_PROVEEDOR", Row.NUMERO)
                    Dim reader As SqlClient.SqlDataReader = Comando.ExecuteReader
                    ' An aggregate without GROUP BY always returns one row, even with no matching
                    ' tickets, so Read needs no check; the sums then come back as DBNull and are
                    ' taken as 0.
                    reader.Read()
                    If reader.Item("IMPORTE_TOTAL") IsNot System.DBNull.Value Then IMPORTE_TOTAL_POR_CUADRILLERO = reader.Item("IMPORTE_TOTAL") Else IMPORTE_TOTAL_POR_CUADRILLERO = 0
                    If reader.Item("PESO_NETO2") IsNot System.DBNull.Value Then PESO_NETO2 = reader.Item("PESO_NETO2") Else PESO_NETO2 = 0
                    reader.Close()
                End Using
            End Using

            Row.IMPORTE_TOTAL = IMPORTE_TOTAL_POR_CUADRILLERO
            IMPORTE_TOTAL = IMPORTE_TOTAL + IMPORTE_TOTAL_POR_CUADRILLERO
        Next


        ' Added after the loop so the total is not summed into itself; it ends up last, which the
        ' styling below and RowEnter depend on.
        Dim Row1 As DataSetListados_movimientos_compras_tiques_cuadrillero.CHACRASRow = ds.CHACRAS.NewCHACRASRow
        Row1.NOMBRE = "TOTAL"
        Row1.IMPORTE_TOTAL = IMPORTE_TOTAL
        ds.CHACRAS.AddCHACRASRow(Row1)


        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.CHACRAS

        For Each c As DataGridViewColumn In dg1.Columns
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        dg1.CurrentCell = dg1.Rows(0).Cells(0)


        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count
    End Sub

    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        If dg1.Rows.Count > 1 Then
            ' The last row is the TOTAL row, which has no supplier, so the detail grid is cleared
            ' instead.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim dt As New DataTable

                Dim SQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA " &
                        "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & mCONSTANTES.TiposProductor.Chacra & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"


                Using AdaptadorLineas As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The supplier number is taken from the bound grid cell and passed as text.
                    AdaptadorLineas.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString)
                    AdaptadorLineas.Fill(dt)
                    Dim ssource As New BindingSource()
                    ssource.DataSource = dt

                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = ssource
                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If

        ' The status label counts detail tickets, not producers.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count
    End Sub
End Class
