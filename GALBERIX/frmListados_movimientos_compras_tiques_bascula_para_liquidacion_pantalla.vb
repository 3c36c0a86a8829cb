' Summarises weighbridge purchase tickets per supplier for a settlement and shows the tickets of
' whichever supplier is selected. On load, each supplier row in ds gets its net weight, amount and
' unit from an aggregate query wrapped around SQL_TIQUES_BASCULA, then a TOTAL row is appended and
' the upper grid is bound. Entering a supplier row reruns the same ticket query, filtered by that
' supplier, into the lower grid. Both public fields must be set before the form loads.
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_compras_tiques_bascula_para_liquidacion_pantalla
    ''' <summary>
    ''' Embedded as a derived table in both queries, so it must expose NUMERO_PROVEEDOR, PESO_NETO2,
    ''' IMPORTE_TOTAL and UNIDAD_MEDIDA_MATERIA_PRIMA.
    ''' </summary>
    Public SQL_TIQUES_BASCULA As String
    Public ds As DataSetListados_movimientos_compras_tiques_materia_prima


    Private Sub frmListados_movimientos_compras_materia_prima_proveedores_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        Dim TotalPesosneto As Decimal = 0
        Dim TotalImporte As Decimal = 0
        For Each pr As DataSetListados_movimientos_compras_tiques_materia_prima.PROVEEDORESRow In ds.PROVEEDORES.Rows

            Dim PesoNeto As Decimal
            Dim ImporteTotal As Decimal
            Dim Unidad_de_medida As String

            ' One round trip per supplier. SUM gives NULL for a supplier with no tickets, which
            ' the DBNull checks below turn into 0. MAX keeps a single unit even if the tickets mix
            ' units.
            Dim Consulta As String = "SELECT SUM(PESO_NETO2) AS PESO_NETO2, SUM(IMPORTE_TOTAL) AS IMPORTE_TOTAL, MAX(UNIDAD_MEDIDA_MATERIA_PRIMA) AS UNIDAD_MEDIDA_MATERIA_PRIMA FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using cm As New SqlClient.SqlCommand(Consulta, cn)
                    cm.Parameters.AddWithValue("@NUMERO_PROVEEDOR", pr.NUMERO)
                    Dim rd As SqlClient.SqlDataReader = cm.ExecuteReader
                    ' An aggregate without GROUP BY always returns exactly one row, so the result
                    ' of Read is not checked.
                    rd.Read()
                    ' Aqui obtenemos las sumas dentro de variables en el datareader
                    If rd("IMPORTE_TOTAL") IsNot DBNull.Value Then
                        ImporteTotal = CDec(rd("IMPORTE_TOTAL"))
                    Else
                        ImporteTotal = 0
                    End If
                    If rd("PESO_NETO2") IsNot DBNull.Value Then
                        PesoNeto = CDec(rd("PESO_NETO2"))
                    Else
                        PesoNeto = 0
                    End If
                    ' A NULL unit becomes an empty string here.
                    Unidad_de_medida = rd("UNIDAD_MEDIDA_MATERIA_PRIMA").ToString

                    rd.Close()
                End Using
            End Using

            ' Aqui guardamos las sumas de pesos neto e importes en esas columnas
            pr.UNIDAD_MEDIDA = Unidad_de_medida
            pr.PESO_NETO2 = PesoNeto
            pr.IMPORTE_TOTAL = ImporteTotal
            ' Running totals for the TOTAL row. For example, suppliers with 1200 and 800 kg give
            ' 2000 kg.
            TotalImporte += ImporteTotal
            TotalPesosneto += PesoNeto
        Next

        Dim pn As DataSetListados_movimientos_compras_tiques_materia_prima.PROVEEDORESRow
        pn = ds.PROVEEDORES.NewPROVEEDORESRow
        pn.NOMBRE = "TOTAL"
        pn.PESO_NETO2 = TotalPesosneto
        pn.IMPORTE_TOTAL = TotalImporte
        ' Added last, so it is the final grid row that is coloured below and that RowEnter treats
        ' as having no tickets. Its NUMERO and UNIDAD_MEDIDA stay unset.
        ds.PROVEEDORES.AddPROVEEDORESRow(pn)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.PROVEEDORES
        For Each cl As DataGridViewColumn In dg1.Columns
            cl.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        ' Making row 0 current raises dg1_RowEnter, which fills dg2 with that supplier's tickets.
        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count
    End Sub


    Private Sub frmListados_movimientos_compras_tiques_bascula_proveedores_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Hay que cerrar
            Me.Close()
        End If
    End Sub

    Private Sub dg1_RowEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' With only the TOTAL row present, or when the TOTAL row itself is entered, the lower grid
        ' is cleared instead of queried.
        If dg1.Rows.Count > 1 Then
            If e.RowIndex < dg1.Rows.Count - 1 Then
                ' Buscamos los tiques de este proveedor
                Dim dt As New DataTable
                Dim SQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA & ") AS TIQUES_BASCULA WHERE TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"

                Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The supplier number is sent as a string parameter, so SQL Server converts it
                    ' when comparing with NUMERO_PROVEEDOR.
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dg1.Rows(e.RowIndex).Cells("dgc1Numero_proveedor").Value.ToString)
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
        RegistrosToolStripStatusLabel.Text = "REGISTROS : " & dg2.Rows.Count

    End Sub
End Class
