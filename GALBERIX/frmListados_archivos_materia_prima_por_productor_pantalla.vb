''' <summary>
''' Lists providers from dt1 sorted by NOMBRE, and each time a row is entered it loads that
''' provider's items into dt2 for the second grid. The caller must fill dt1 before the form loads,
''' because Load only binds it. Each row change refills dt2 using the registro CUIT and the row's
''' dgcNumero, then rebinds dg2 sorted by CODIGO and shows dg2's row count. Escape closes the form.
''' </summary>
Public Class frmListados_archivos_materia_prima_por_productor_pantalla

    Public dt1 As New DataTable
    Private dt2 As New DataTable

    Private Sub frmListados_archivos_productores_materia_prima_pantalla_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        Dim bs As New BindingSource

        bs.DataSource = dt1
        bs.Sort = "NOMBRE"

        ' Columns come from the designer, and RowEnter reads the dgcNumero cell by name.
        dg1.AutoGenerateColumns = False
        dg1.DataSource = bs

    End Sub

    Private Sub frmListados_archivos_productores_materia_prima_pantalla_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub
    Private Sub TOTALIZA()

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        If dg1.Rows.Count > 0 Then

            Dim J1 As String = oTABLA_ITEMS_VENTA_PROVEEDORES.SQL & " WHERE TABLA_ITEMS_VENTA_PROVEEDORES.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA_PROVEEDORES.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR " & _
                                                                       "ORDER BY TABLA_ITEMS_VENTA_PROVEEDORES.CODIGO"


            Using da As New SqlClient.SqlDataAdapter(J1, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                ' e.RowIndex is the row being entered; CurrentRow may still point to the previous
                ' row while RowEnter runs.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dg1.Rows(e.RowIndex).Cells("dgcNumero").Value.ToString)
                ' Clearing first means Fill does not leave the previously entered provider's items
                ' in dt2.
                dt2.Rows.Clear()
                da.Fill(dt2)


                Dim bs2 As New BindingSource
                bs2.DataSource = dt2
                bs2.Sort = "CODIGO"

                bs2.DataSource = dt2

                dg2.AutoGenerateColumns = False
                dg2.DataSource = bs2
            End Using

        Else
            ' With no provider rows, the detail grid is unbound so no stale items stay visible.
            dt2.Rows.Clear()
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing

        End If
        TOTALIZA()

    End Sub
End Class
