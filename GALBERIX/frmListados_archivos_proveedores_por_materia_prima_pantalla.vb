''' <summary>
''' A master-detail screen. dt1, which this form never fills itself, is bound to dg1 on load, sorted
''' by DESCRIPCION. Entering a dg1 row queries the provider items for that row's CODIGO and the
''' current REGISTRO_CUIT into dt2, which is shown in dg2 sorted by NOMBRE_PROVEEDOR. The status bar
''' then shows dg2's row count. Escape closes the form.
''' </summary>
Public Class frmListados_archivos_proveedores_por_materia_prima_pantalla

    Public dt1 As New DataTable
    Dim dt2 As New DataTable

    Private Sub frmListados_archivos_productores_materia_prima_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim bs1 As New BindingSource

        bs1.DataSource = dt1
        ' The sort lives on the binding source, so dg1 shows rows in DESCRIPCION order and
        ' e.RowIndex refers to that view.
        bs1.Sort = "DESCRIPCION"

        dg1.AutoGenerateColumns = False
        dg1.DataSource = bs1

    End Sub

    Private Sub frmListados_archivos_productores_materia_prima_pantalla_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then

            Me.Close()

        End If

    End Sub

    Private Sub TOTALIZA()

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        Dim sSQL As String
        Dim bs2 As BindingSource

        If dg1.Rows.Count > 0 Then

            sSQL = Fenix_Datos_GT.oTABLA_ITEMS_VENTA_PROVEEDORES.SQL & " WHERE " _
                   & "TABLA_ITEMS_VENTA_PROVEEDORES.REGISTRO_CUIT = @REGISTRO_CUIT" _
                   & " AND TABLA_ITEMS_VENTA_PROVEEDORES.CODIGO = @CODIGO" _
                   & " ORDER BY " _
                   & "TABLA_ITEMS_VENTA_PROVEEDORES.CODIGO"

            Using da As New SqlClient.SqlDataAdapter(sSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                ' The code is read from the row just entered.
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg1.Rows(e.RowIndex).Cells(dgcCodigo.Name).Value)

                ' Clearing first drops the previous row's providers while keeping dt2's columns.
                dt2.Rows.Clear()
                da.Fill(dt2)

                bs2 = New BindingSource

                bs2.DataSource = dt2
                bs2.Sort = "NOMBRE_PROVEEDOR"

                dg2.AutoGenerateColumns = False
                dg2.DataSource = bs2

            End Using

        Else

            dt2.Rows.Clear()
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing

        End If

        ' Called on both branches, so the label always reflects dg2.
        TOTALIZA()

    End Sub

End Class
