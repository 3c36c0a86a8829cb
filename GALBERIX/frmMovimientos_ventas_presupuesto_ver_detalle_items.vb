' Loads the line items of one sales quote into the grid, ordered by line. The quote is picked by
' the shared company key plus the local and record numbers set by the caller. Escape or the exit
' button closes the form.
Imports System.Data.SqlClient
Public Class frmMovimientos_ventas_presupuesto_ver_detalle_items

    ''' <summary>
    ''' Set both fields before showing the form, because Load reads them once to build the query.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer

    Private Sub frmMovimientos_ventas_facturacion_ver_detalle_factura_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape reuses the exit handler, so both ways close the form alike.
            SalirToolStripButton_Click(sender, e)
        End If
    End Sub

    Private Sub frmMovimientos_ventas_facturacion_ver_detalle_factura_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Using adapter As New SqlDataAdapter("SELECT * FROM VENTAS_PRESUPUESTOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                                      Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            'Para Select
            adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
            adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

            Dim dt As DataTable = New DataTable()
            adapter.Fill(dt)


            Dim bnds As BindingSource = New BindingSource()
            bnds.DataSource = dt
            ' Sorting by RENGLON keeps item line order whatever order the query returns.
            bnds.Sort = "RENGLON"

            ' Only columns already defined on the grid appear.
            Me.dg.AutoGenerateColumns = False
            Me.dg.DataSource = bnds

        End Using

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub
End Class
