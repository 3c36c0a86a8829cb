''' <summary>
''' Shows, for each crew row (cuadrillero) in a dataset the caller supplies, the summed net weight
''' and amount of its weighing tickets, adds a TOTAL row, and lists the matching tickets in a second
''' grid as the user moves between rows. The caller must set ds, SQL_TIQUES_BASCULA and
''' PARAMETRO_CODIGO_MATERIA_PRIMA before the form loads, because Load reads all three. Both the
''' load totals and the detail list use SQL_TIQUES_BASCULA as a subquery filtered to TIPO_COSECHADOR
''' 1 and the row's number, so the two grids match.
''' </summary>
Public Class frmListados_movimientos_compras_materia_prima_cuadrilleros

    Public PARAMETRO_CODIGO_MATERIA_PRIMA As String
    ''' <summary>
    ''' Inserted as-is as a derived table, so it must return PESO_NETO2, IMPORTE_TOTAL,
    ''' TIPO_COSECHADOR and NUMERO_CUADRILLERO columns.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String

    Public ds As DataSetListados_movimientos_compras_tiques_materia_prima

    Private Sub frmListados_movimientos_compras_materia_prima_cuadrilleros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim CantidadTotal As Decimal = 0
        Dim ImporteTotal As Decimal = 0

        For Each oRow As DataSetListados_movimientos_compras_tiques_materia_prima.CUADRILLEROSRow In ds.CUADRILLEROS.Rows
            Dim sql As String
            Dim TotalCantidadProveedor As Decimal
            Dim TotalImporteProveedor As Decimal

            ' ISNULL gives a crew with no tickets 0 instead of DBNull, so the Decimal assignments
            ' below do not fail.
            sql = "SELECT ISNULL(SUM(PESO_NETO2), 0) AS PESO_NETO2, ISNULL(SUM(IMPORTE_TOTAL), 0) AS IMPORTE_TOTAL" &
                  " FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA" &
                  " WHERE TIQUES_BASCULA.TIPO_COSECHADOR = " & CByte(1) &
                  " AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO"

            Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()

                Using cmd As New SqlClient.SqlCommand(sql, cn)
                    Dim dr As SqlClient.SqlDataReader

                    cmd.Parameters.AddWithValue("@NUMERO_CUADRILLERO", oRow.NUMERO)

                    dr = cmd.ExecuteReader()
                    ' An aggregate without GROUP BY always returns exactly one row, so the result
                    ' of Read is not checked.
                    dr.Read()

                    TotalImporteProveedor = dr("IMPORTE_TOTAL")
                    TotalCantidadProveedor = dr("PESO_NETO2")

                    dr.Close()
                End Using
            End Using

            ' The same argument is passed on every pass, so every crew row gets the same unit.
            oRow.UNIDAD_MEDIDA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(PARAMETRO_CODIGO_MATERIA_PRIMA, Nothing)
            oRow.PESO_NETO2 = TotalCantidadProveedor
            oRow.IMPORTE_TOTAL = TotalImporteProveedor

            CantidadTotal += TotalCantidadProveedor
            ImporteTotal += TotalImporteProveedor
        Next

        ' Built from the running sums, for example crews with 100 and 250 give a total of 350;
        ' UNIDAD_MEDIDA is left unset.
        Dim oNewRowSum As DataSetListados_movimientos_compras_tiques_materia_prima.CUADRILLEROSRow = ds.CUADRILLEROS.NewCUADRILLEROSRow

        oNewRowSum.NOMBRE = "TOTAL"
        oNewRowSum.IMPORTE_TOTAL = ImporteTotal
        oNewRowSum.PESO_NETO2 = CantidadTotal

        ds.CUADRILLEROS.AddCUADRILLEROSRow(oNewRowSum)

        dg1.AutoGenerateColumns = False

        dg1.DataSource = ds.CUADRILLEROS

        For Each column As DataGridViewColumn In dg1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The TOTAL row is last because it was added last and sorting is turned off above.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        dg1.CurrentCell = dg1.Rows(0).Cells(0)
    End Sub

    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' Both tests skip the TOTAL row: with three crews plus the total, rows 0 to 2 load
        ' tickets, and row 3 clears dg2.
        If dg1.Rows.Count > 1 Then
            If e.RowIndex < dg1.Rows.Count - 1 Then

                Dim dt As New DataTable
                Dim sql As String

                sql = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA" &
                      " WHERE TIQUES_BASCULA.TIPO_COSECHADOR = " & CByte(1) &
                      " AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO"

                Using da As New SqlClient.SqlDataAdapter(sql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The crew number is sent as text and SQL Server converts it to the column's
                    ' type.
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_CUADRILLERO", dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString)

                    da.Fill(dt)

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
    End Sub

End Class
