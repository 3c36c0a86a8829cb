' Shows the item lines of one stored delivery note in a grid. The caller sets the two public
' parameters before the form loads. The load handler then queries the items matching them and the
' shared REGISTRO_CUIT. Escape or the exit button closes the form.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class frmMovimientos_ventas_remitos_ver_detalle_remito
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer

    Private Sub frmMovimientos_ventas_facturacion_ver_detalle_factura_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If (e.KeyCode = Keys.Escape) Then

            SalirToolStripButton_Click(sender, e)

        End If


    End Sub

    Private Sub frmMovimientos_ventas_facturacion_ver_detalle_factura_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Using da = New SqlDataAdapter("SELECT * FROM VENTAS_REMITOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

            Dim dt As New DataTable
            da.Fill(dt)

            Dim bs = New BindingSource
            bs.DataSource = dt
            ' Sorting on RENGLON fixes the grid order, since the query itself has no ORDER BY.
            bs.Sort = "RENGLON"

            ' Only the columns defined on the grid are shown, so extra fields returned by SELECT *
            ' stay hidden.
            dg.AutoGenerateColumns = False
            dg.DataSource = bs

        End Using

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As System.EventArgs) Handles SalirToolStripButton.Click

        Close()

    End Sub

End Class
