' Summarises the ticket rows returned by a caller-supplied query per raw material, then lists the
' matching tickets for whichever material is selected. Before the form loads, the caller must set
' SQL_TIQUES_BASCULA and fill ds.MATERIA_PRIMA. On load, each material row gets summed net weight
' and amount from that query, and a TOTAL row is appended. Entering a row in the first grid reruns
' the same wrapped query to fill the second grid with that material's tickets.
Imports System.Data.SqlClient
Imports GALBERIX.DataSetListados_movimientos_compras_tiques_cuadrillero
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTABLAS
Imports System.Globalization.CultureInfo
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mBBDD_GLOBAL
Imports GALBERIX.modPropiedades_Configuracion
Imports GALBERIX.modInicio

Public Class frmListados_movimientos_compras_tiques_bascula_cuadrillero_por_materia_prima

    ''' <summary>
    ''' Used as a derived table, so its result must have CODIGO_MATERIA_PRIMA, PESO_NETO2 and
    ''' IMPORTE_TOTAL columns.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String
    Public ds As DataSetListados_movimientos_compras_tiques_cuadrillero

    Private Sub frmListados_movimientos_compras_cuadrillero_por_proveedores_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim totalImporteTotal As Decimal = Decimal.Zero
        Dim totalNeto2 As Decimal = Decimal.Zero

        For Each row As DataSetListados_movimientos_compras_tiques_cuadrillero.MATERIA_PRIMARow In ds.MATERIA_PRIMA.Rows

            ' The caller's query is spliced in as raw text; only the material code is passed as a
            ' parameter.
            Dim SQL As String = "SELECT SUM(PESO_NETO2) AS PESO_NETO2, SUM(IMPORTE_TOTAL) AS IMPORTE_TOTAL FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO"

            Dim IMPORTE_TOTAL As Decimal
            Dim PESO_NETO2 As Decimal

            Using CN As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                CN.Open()

                Using CMD As New SqlCommand(SQL, CN)

                    CMD.Parameters.AddWithValue("@CODIGO", row.CODIGO)
                    Dim RD As SqlDataReader = CMD.ExecuteReader
                    ' An aggregate without GROUP BY returns exactly one row even when no ticket
                    ' matches, with NULL sums, so Read finds a row and the checks below turn NULL
                    ' into zero.
                    RD.Read()
                    If RD("IMPORTE_TOTAL") IsNot DBNull.Value Then
                        IMPORTE_TOTAL = RD("IMPORTE_TOTAL")
                    Else
                        IMPORTE_TOTAL = 0
                    End If

                    If RD("PESO_NETO2") IsNot DBNull.Value Then
                        PESO_NETO2 = RD("PESO_NETO2")
                    Else
                        PESO_NETO2 = 0
                    End If
                    RD.Close()

                End Using

            End Using

            ' Only the unit is looked up per material; the sums come from the query above.
            row.UNIDAD_MEDIDA = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(row.CODIGO, Nothing)
            row.PESO_NETO2 = PESO_NETO2
            row.IMPORTE_TOTAL = IMPORTE_TOTAL
            ' Running totals for the TOTAL row, e.g. materials with 100 and 250 net give 350.
            totalNeto2 = Decimal.Add(totalNeto2, PESO_NETO2)
            totalImporteTotal = Decimal.Add(totalImporteTotal, IMPORTE_TOTAL)
        Next

        Dim rowTotal = ds.MATERIA_PRIMA.NewMATERIA_PRIMARow
        rowTotal.DESCRIPCION = "TOTAL"
        rowTotal.UNIDAD_MEDIDA = ""
        rowTotal.PESO_NETO2 = totalNeto2
        rowTotal.IMPORTE_TOTAL = totalImporteTotal
        ' The total row is added after every material row, so it is the grid's last row; the
        ' styling below and the RowEnter handler rely on that position.
        ds.MATERIA_PRIMA.AddMATERIA_PRIMARow(rowTotal)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.MATERIA_PRIMA
        For Each columna As DataGridViewColumn In dg1.Columns
            columna.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count

    End Sub

    Private Sub frmListados_movimientos_compras_cuadrillero_por_materia_prima_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' A grid holding only the TOTAL row has no material to detail, so the ticket grid is
        ' cleared.
        If dg1.Rows.Count > 1 Then
            ' The last row is the TOTAL row, which has no material code, so entering it clears the
            ' detail grid instead of querying.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim dt As DataTable = New DataTable()

                Dim SQL As String
                SQL = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO"

                Using da As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    ' The material code is read from the dgc1Codigo cell of the entered row and
                    ' sent as text.
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg1.Rows(e.RowIndex).Cells.Item("dgc1Codigo").Value.ToString)
                    da.Fill(dt)

                    Dim bs As New BindingSource
                    bs.DataSource = dt

                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = bs
                    ' The status count always reflects the rows now bound to the ticket grid.
                    RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count

                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
                RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count
                Exit Sub
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
            RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count
        End If

    End Sub

End Class
