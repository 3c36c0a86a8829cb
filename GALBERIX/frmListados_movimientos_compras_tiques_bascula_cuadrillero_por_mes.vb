' Computes, for each month row in ds, the total amount of the weighbridge tickets returned by the
' query held in SQL_TIQUES_BASCULA, then appends a TOTAL row with the grand sum and shows the
' months in dg1. Both public fields must be set before the form loads, because Load reads them.
' Entering a month row in dg1 loads that month's tickets into dg2, and the TOTAL row clears dg2.
' Escape closes the form.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class frmListados_movimientos_compras_tiques_bascula_cuadrillero_por_mes

    ''' <summary>
    ''' Inner SELECT that is wrapped as a derived table. It must expose FECHA and IMPORTE_TOTAL, and
    ''' also PESO_NETO2 for the monthly sum.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String
    Public ds As DataSetListados_movimientos_compras_tiques_cuadrillero

    Private Sub frmListados_movimientos_compras_cuadrillero_por_mes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        '********************** CARGAR DATAGRID ************************
        Dim IMPORTE_TOTAL_TOTAL As Decimal = 0
        Dim dr As DataSetListados_movimientos_compras_tiques_cuadrillero.MESESRow

        For Each dr In ds.MESES.Rows
            Dim IMPORTE_TOTAL As Decimal

            ' The month key is a two-digit month, a slash and the year, so month 3 of year 2024
            ' gives "03/2024". The MES values must use the same format to match.
            Dim SQL As String = "SELECT SUM(PESO_NETO2) AS PESO_NETO2, SUM(IMPORTE_TOTAL) AS IMPORTE_TOTAL FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA" & _
                                " WHERE RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES"
            Using cnn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnn.Open()
                Using cms As New SqlCommand(SQL, cnn)
                    cms.Parameters.AddWithValue("@MES", dr.MES)
                    Dim dtr As SqlDataReader = cms.ExecuteReader()
                    ' SUM with no matching tickets still returns one row holding NULL, so Read
                    ' finds a row and the NULL check turns it into 0.
                    dtr.Read()
                    If dtr("IMPORTE_TOTAL") IsNot DBNull.Value Then
                        IMPORTE_TOTAL = CDec(dtr("IMPORTE_TOTAL"))
                    Else
                        IMPORTE_TOTAL = 0
                    End If
                    dtr.Close()
                End Using
            End Using
            dr.IMPORTE_TOTAL = IMPORTE_TOTAL

            IMPORTE_TOTAL_TOTAL += IMPORTE_TOTAL

        Next

        ' Appended after the loop so the TOTAL row is never queried itself. It becomes the last
        ' row, which the styling below and RowEnter rely on.
        Dim drTotal As DataSetListados_movimientos_compras_tiques_cuadrillero.MESESRow = ds.MESES.NewMESESRow
        drTotal.MES = "TOTAL"
        drTotal.IMPORTE_TOTAL = IMPORTE_TOTAL_TOTAL
        ds.MESES.AddMESESRow(drTotal)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.MESES
        For Each d As DataGridViewColumn In dg1.Columns
            d.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Colours the last grid row, which is the TOTAL row added above.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        ' Makes row 0 the current row, which can raise RowEnter and load that month's detail into
        ' dg2.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

    End Sub

    Private Sub frmListados_movimientos_compras_cuadrillero_por_mes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' More than one row means at least one month plus TOTAL. With only TOTAL, or no rows at
        ' all, dg2 is cleared.
        If dg1.Rows.Count > 1 Then
            If e.RowIndex < dg1.Rows.Count - 1 Then
                'SI NO ESTOY EN LA LINEA TOTAL
                Dim dt As New DataTable
                Dim SQL As String
                SQL = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA" & _
                        " WHERE RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES"
                Using da As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' Reads the month key from column dgc1Mes, in the same "MM/yyyy" text format
                    ' used in Load.
                    da.SelectCommand.Parameters.AddWithValue("@MES", dg1.Rows(e.RowIndex).Cells("dgc1Mes").Value.ToString)
                    da.Fill(dt)
                    Dim bs As New BindingSource
                    bs.DataSource = dt
                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = bs
                End Using
            Else
                'SI ESTOY EN LA LINEA TOTAL
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            'SI NO HAY NADA EN EL DATAGRID MESES
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If
    End Sub

End Class
