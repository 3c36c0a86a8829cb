''' <summary>
''' Shows one sales order and its item lines for the current tax registration, and lets the user
''' void part of one line's quantity. PARAMETRO_NUMERO_LOCAL and PARAMETRO_REGISTRO must be set
''' before the form loads, since both load queries and the later update use them. Load fills the
''' header text boxes, then fills a table that reaches the grid through a binding source. Choosing a
''' row, by the toolbar button or Enter, opens a modal dialog seeded with that line's quantities. On
''' confirmation the voided amount is saved through the data layer and the grid row is patched in
''' place instead of reloaded.
''' </summary>
Public Class frmMovimientos_ventas_pedidos_anular_cantidad
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer
    ''' <summary>
    ''' Holds the item rows, including CANTIDAD_PENDIENTE, which is computed by the query rather
    ''' than stored.
    ''' </summary>
    Private dtITEMS1 As New DataTable
    Private bsDATAGRID1 As New BindingSource
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.bsDATAGRID1.DataSource = Me.dtITEMS1
        ' Set before DataSource (given after the Fill) so that only the designer columns appear,
        ' each bound by its DataPropertyName.
        Me.dg1.AutoGenerateColumns = False

    End Sub
    Private Sub frmMovimientos_ventas_facturas_rectificar_pedidos_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub frmMovimientos_ventas_facturas_rectificar_pedidos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'muestro datos de cabecera factura
        MostrarItemsFactura()
    End Sub
    Private Sub MostrarItemsFactura()
        Using oConn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConn.Open()

            'muestro datos de cabecera facturas
            Using oComm As New SqlClient.SqlCommand("SELECT * FROM VENTAS_PEDIDOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", oConn)
                oComm.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                oComm.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                oComm.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                ' The return value of Read is not checked, so the order header must exist; with no
                ' matching row the Item reads below raise an exception.
                Dim r As SqlClient.SqlDataReader = oComm.ExecuteReader
                r.Read()
                Me.txtFecha.Text = Format(r.Item("FECHA"), "dd/MM/yyyy")
                ' Zero-pads the number for display, for example 12 becomes "00012" and 345 becomes
                ' "00000345" in the next line.
                Me.txtNumero1.Text = Format(r.Item("NUMERO1"), "00000")
                Me.txtNumero2.Text = Format(r.Item("NUMERO2"), "00000000")
                r.Close()
            End Using

            'consulta common del dgitems
            Dim sqlSELECT1 As String
            ' Pending quantity is ordered minus imputed minus voided, for example 10 - 4 - 1 = 5.
            ' The inner join leaves out any line whose code has no row in TABLA_ITEMS_VENTA.
            sqlSELECT1 = "SELECT" &
            " VENTAS_PEDIDOS_ITEMS.RENGLON," &
            " VENTAS_PEDIDOS_ITEMS.CODIGO," &
            " VENTAS_PEDIDOS_ITEMS.DESCRIPCION," &
            " VENTAS_PEDIDOS_ITEMS.TIPO_UNIDAD_MEDIDA," &
            " VENTAS_PEDIDOS_ITEMS.UNIDAD_MEDIDA," &
            " VENTAS_PEDIDOS_ITEMS.CANTIDAD," &
            " VENTAS_PEDIDOS_ITEMS.CANTIDAD_IMPUTADO," &
            " VENTAS_PEDIDOS_ITEMS.CANTIDAD_ANULADO," &
            " VENTAS_PEDIDOS_ITEMS.CANTIDAD - VENTAS_PEDIDOS_ITEMS.CANTIDAD_IMPUTADO - VENTAS_PEDIDOS_ITEMS.CANTIDAD_ANULADO AS CANTIDAD_PENDIENTE," &
            " VENTAS_PEDIDOS_ITEMS.OBSERVACIONES" &
            " FROM VENTAS_PEDIDOS_ITEMS" &
            " INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = VENTAS_PEDIDOS_ITEMS.CODIGO" &
            " WHERE VENTAS_PEDIDOS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_PEDIDOS_ITEMS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_PEDIDOS_ITEMS.REGISTRO = @REGISTRO"
            Using da1 As New SqlClient.SqlDataAdapter(sqlSELECT1, oConn)
                da1.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                da1.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                da1.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                ' Fill adds rows to dtITEMS1 and creates its columns on first use; it runs once
                ' per load.
                da1.Fill(dtITEMS1)
            End Using
            ' Bound once Fill has given the table its columns, which the grid's columns bind to by name.
            Me.dg1.DataSource = Me.bsDATAGRID1

        End Using
    End Sub
    Private Sub AnularCantidadToolStripButton_Click(sender As Object, e As EventArgs) Handles AnularCantidadToolStripButton.Click
        ' With no current row there is no line to void, so the user is told and nothing else
        ' happens.
        If Me.dg1.CurrentRow Is Nothing Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccione el renglón de factura.", "Anular factura sin remitir.", "", Nothing)
            Exit Sub
        End If
        ' The line number identifies the item in the update call and is kept because the dialog
        ' does not return it.
        Dim ssRENGLON As Short = Me.dg1.CurrentRow.Cells(dgcRenglon.Name).Value
        ' Uses the dialog's default instance; the Dispose call below means the next access creates
        ' a fresh one with cleared fields.
        With My.Forms.frmMovimientos_ventas_pedidos_anular_cantidad_dato
            .parametro_registro = PARAMETRO_REGISTRO
            .parametro_renglon = ssRENGLON
            .parametro_cantidad = Me.dg1.CurrentRow.Cells(dgcCantidad.Name).Value
            .parametro_cantidad_imputado = Me.dg1.CurrentRow.Cells("dgcCantidad_imputado").Value
            .ShowDialog()
            If Not .cancelado Then
                ' Decimal.Parse raises an exception if the dialog's quantity text is not a valid
                ' number.
                Fenix_Datos_GT.oVENTAS_PEDIDOS_ITEMS.UPDATE_CANTIDAD_ANULADO(PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, ssRENGLON, Decimal.Parse(.txtCantidad.Text), .txtObservaciones.Text)
                ' The cell takes the amount entered in the dialog, matching the value passed to
                ' the update call.
                Me.dg1.CurrentRow.Cells("dgcCantidad_anulado").Value = Decimal.Parse(.txtCantidad.Text)
                ' Recomputes pending with the same formula as the query, for example 10 - 4 - 3 =
                ' 3, so the grid matches without a reload.
                Me.dg1.CurrentRow.Cells("dgcCantidad_pendiente").Value = CDec(Me.dg1.CurrentRow.Cells(dgcCantidad.Name).Value) - CDec(Me.dg1.CurrentRow.Cells("dgcCantidad_imputado").Value) - CDec(Me.dg1.CurrentRow.Cells("dgcCantidad_anulado").Value)
                Me.dg1.CurrentRow.Cells("dgcObservaciones").Value = .txtObservaciones.Text
                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            .Dispose()
        End With

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub
    Private Sub dg1_KeyDown(sender As Object, e As KeyEventArgs) Handles dg1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the grid does the same as the toolbar button, acting on the current row.
            AnularCantidadToolStripButton_Click(sender, e)
        End If
    End Sub
End Class
