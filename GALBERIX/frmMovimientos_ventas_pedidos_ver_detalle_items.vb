' Shows the item lines of one sales order in a grid. The caller sets the two public fields, Load
' queries the matching rows once and binds them sorted by line, and Escape or the exit button
' closes the form.
Imports Fenix_Datos_GT.mDB

Public Class frmMovimientos_ventas_pedidos_ver_detalle_items

#Region "DECLARACIONES"

    ''' <summary>
    ''' Set both fields before the form loads, because Load reads them only once; later changes do
    ''' not refresh the grid.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer

#End Region

#Region "EVENTOS KEY DOWN"

    Private Sub frmMovimientos_ventas_facturacion_ver_detalle_factura_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Escape reuses the exit button's handler, so both ways of leaving close the form
        ' identically.
        If e.KeyCode = Keys.Escape Then

            SalirToolStripButton_Click(sender, e)

        End If

    End Sub

#End Region

#Region "LOAD"

    Private Sub frmMovimientos_ventas_facturacion_ver_detalle_factura_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The adapter opens and closes its own connection inside Fill; disposing it leaves the
        ' filled table bound.
        Using cAdaptador As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_PEDIDOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER())
            cAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cAdaptador.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
            cAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

            Dim cDt As New DataTable
            cAdaptador.Fill(cDt)

            Dim cBs As New BindingSource
            cBs.DataSource = cDt
            ' Sorting in the binding source puts rows in line order, since the query has no ORDER
            ' BY.
            cBs.Sort = "RENGLON"

            ' Only columns predefined on the grid appear, each matched to a table column by its
            ' DataPropertyName.
            dg.AutoGenerateColumns = False
            dg.DataSource = cBs
        End Using

    End Sub

#End Region

#Region "SALIR"

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click

        Close()

    End Sub

#End Region

End Class
