''' <summary>
''' Lists the line items of one purchase invoice in a grid. The caller sets PARAMETRO_REGISTRO
''' before the form loads. Load then fetches that record's items for the current REGISTRO_CUIT,
''' together with each item's concept-type description. Escape or the exit button closes the form.
''' </summary>
Public Class frmMovimientos_compras_comprobantes_ver_detalle_factura
    ''' <summary>
    ''' Must be set before the form is shown, because Load reads it only once; if it is left unset,
    ''' the query asks for REGISTRO = 0.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer

    Private Sub frmMovimientos_ventas_facturacion_ver_detalle_factura_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode

            Case Keys.Escape
                ' Escape reuses the exit button's handler, so both paths close the form the same
                ' way.
                Call SalirToolStripButton_Click(sender, e)

        End Select

    End Sub

    Private Sub frmMovimientos_ventas_facturacion_ver_detalle_factura_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The LEFT JOIN keeps items whose TIPO_CONCEPTO has no matching type, leaving
        ' DESCRIPCION_TIPO_CONCEPTO null for them.
        Using DA As New SqlClient.SqlDataAdapter("SELECT *, TIPOS_CONCEPTO_COMPRA.DESCRIPCION AS DESCRIPCION_TIPO_CONCEPTO FROM COMPRAS_FACTURAS_ITEMS LEFT JOIN " &
                                                "TIPOS_CONCEPTO_COMPRA ON TIPOS_CONCEPTO_COMPRA.TIPO = COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO WHERE " &
                                                "REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

            Dim DT As New DataTable

            DA.Fill(DT)

            Dim BS As New BindingSource

            BS.DataSource = DT

            ' Rows are shown in RENGLON order, whatever order the query returns them in.
            BS.Sort = "RENGLON"

            ' The grid shows only the columns already defined on it; no columns are generated from
            ' the table's fields.
            dg.AutoGenerateColumns = False
            dg.DataSource = BS

        End Using
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub
End Class
