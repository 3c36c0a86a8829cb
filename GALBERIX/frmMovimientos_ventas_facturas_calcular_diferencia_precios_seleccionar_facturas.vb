' Lets the user build a list of one client's sales invoices, tick the ones to include, and hand
' them back to the caller through FACTURAS. NuevoToolStripButton_Click runs a search dialog and
' loads the matching invoice keys into FACTURAS. MOSTRAR then fills the list view from those keys,
' running one query per key, and TOTALIZA sums the ticked rows. The list view's subitem columns
' are shared state: columns 1 and 2 hold the key and column 8 the formatted total, and later steps
' parse them back. The caller sets PARAMETRO_NUMERO_CLIENTE before searching and reads CANCELADO
' and the CHECKED flags after the form hides.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas
    ''' <summary>
    ''' Starts True, so every way out except cmdGrabar reports a cancellation to the caller.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Client filter used by both the search query and the per-invoice queries, so it must be set
    ''' before the user searches.
    ''' </summary>
    Public PARAMETRO_NUMERO_CLIENTE As Integer
    ''' <summary>
    ''' Holds only NUMERO_LOCAL and REGISTRO for each invoice; cmdGrabar sets CHECKED on the chosen
    ''' rows for the caller to read.
    ''' </summary>
    Public FACTURAS As New DataSetMovimientos_ventas_facturas_calculo_diferencia_precios

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.txtTipo_moneda.Text = "1"
        Me.txtDescripcion_signo.Text = oTIPOS_MONEDA.SELECT_SIGNO(1)
        Me.txtCotizacion_moneda.Text = Format(1, "0.0000")
    End Sub

    Private Sub frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' F12 acts the same as the Cancel button when the form receives key events.
        If e.KeyCode = Keys.F12 Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click

        If lv.CheckedItems.Count = 0 Then
            MessageBox.Show("Debe marcar las facturas que se pagan.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim Registro As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios.FACTURASRow
        For I As Integer = 0 To lv.CheckedItems.Count - 1
            ' The key is parsed back from list columns 1 and 2, which MOSTRAR filled for the same
            ' invoice, so the lookup finds the row added by the search.
            Registro = FACTURAS.FACTURAS.FindByNUMERO_LOCALREGISTRO(Byte.Parse(lv.CheckedItems(I).SubItems(1).Text), Integer.Parse(lv.CheckedItems(I).SubItems(2).Text))
            Registro.CHECKED = True
        Next

        CANCELADO = False
        ' Hiding rather than closing keeps FACTURAS and CANCELADO readable by the caller.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        Dim BUS As New frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas_buscar
        BUS.ShowDialog()
        If Not BUS.CANCELADO Then
            ' A successful search replaces the previous result instead of adding to it, while a
            ' cancelled search leaves the list as it was.
            FACTURAS.FACTURAS.Clear()
            lv.Items.Clear()

            Dim SQL As String

            ' TOP 1000 caps the result. The search dialog's SQL_WHERE is appended after an AND, so
            ' it must be a complete condition on its own.
            SQL = "SELECT TOP 1000 
                                 VENTAS_FACTURAS.*, 
                                 TIPOS_COMPROBANTE.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, 
                                 TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, 
                                 TIPOS_PROVINCIA.NOMBRE AS NOMBRE_JURISDICCION, 
                                 TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA 
                                 FROM (" & oVENTAS_FACTURAS.get_SQL(mTiposGeneral.TiposConversionMonetariaENUM.CotizacionDelDia) & ") AS VENTAS_FACTURAS 
                                 INNER JOIN TIPOS_COMPROBANTE ON TIPOS_COMPROBANTE.TIPO = VENTAS_FACTURAS.TIPO_COMPROBANTE 
                                 INNER JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = VENTAS_FACTURAS.CONDICION_IVA 
                                 LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = VENTAS_FACTURAS.CODIGO_PROVINCIA 
                                 LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = VENTAS_FACTURAS.CONDICION_VENTA 
                                 WHERE 
                                 REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                 NUMERO_CLIENTE = @NUMERO_CLIENTE AND " & BUS.SQL_WHERE


            Using DA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                DA.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", PARAMETRO_NUMERO_CLIENTE)
                Dim DT As New DataTable
                DA.Fill(DT)

                If DT.Rows.Count > 0 Then
                    Dim NEWROW As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios.FACTURASRow

                    For I As Integer = 0 To DT.Rows.Count - 1
                        NEWROW = FACTURAS.FACTURAS.NewFACTURASRow
                        ' Only the key is stored here; MOSTRAR fetches the display fields again
                        ' for each key.
                        NEWROW.NUMERO_LOCAL = CByte(DT.Rows(I)("NUMERO_LOCAL"))
                        NEWROW.REGISTRO = CInt(DT.Rows(I)("REGISTRO"))

                        FACTURAS.FACTURAS.AddFACTURASRow(NEWROW)
                    Next

                    MOSTRAR()
                Else
                    oMessageBox.MostrarError("No se encontraron registros.", "BUSCAR > MOVIMIENTOS > COMPROBANTES DE VENTA", "", Nothing)
                End If
            End Using
        End If
        BUS.Dispose()
        BUS = Nothing

        ' This runs whether or not the search was cancelled, so every listed invoice, old or new,
        ' ends up ticked before totalling.
        For Each item As ListViewItem In lv.Items
            item.Checked = True
        Next

        TOTALIZA()
    End Sub

    Private Sub MOSTRAR()
        lv.Items.Clear()

        Dim TOTAL_UNIDADES As Decimal = 0

        ' A single connection is opened once and reused for every per-invoice query in the loop.
        Using SQL_CONEXION As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SQL_CONEXION.Open()
            Dim Registro As DataSetMovimientos_ventas_facturas_calculo_diferencia_precios.FACTURASRow
            For I As Integer = 0 To FACTURAS.FACTURAS.Count - 1
                Registro = FACTURAS.FACTURAS(I)
                Using SQL_COMMAND As New SqlClient.SqlCommand("SELECT NUMERO_LOCAL, REGISTRO, TIPO_COMPROBANTE, NUMERO1, NUMERO2, FECHA, TIPO_MONEDA, COTIZACION_MONEDA, IMPORTE_TOTAL, DESCRIPCION FROM VENTAS_FACTURAS WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_CLIENTE = @NUMERO_CLIENTE AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO", SQL_CONEXION)
                    SQL_COMMAND.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    SQL_COMMAND.Parameters.AddWithValue("@NUMERO_CLIENTE", PARAMETRO_NUMERO_CLIENTE)
                    SQL_COMMAND.Parameters.AddWithValue("@NUMERO_LOCAL", Registro.NUMERO_LOCAL)
                    SQL_COMMAND.Parameters.AddWithValue("@REGISTRO", Registro.REGISTRO)
                    Dim SQL_DATAREADER As SqlClient.SqlDataReader = SQL_COMMAND.ExecuteReader
                    ' The filter on client, NUMERO_LOCAL and REGISTRO matches one invoice, so only
                    ' the first row is read.
                    SQL_DATAREADER.Read()

                    ' This column order is what cmdGrabar, TOTALIZA and the removal handler parse:
                    ' 1 is NUMERO_LOCAL, 2 is REGISTRO and 8 is the total. For example, NUMERO1 =
                    ' 3 shows as 00003, and a total of 1234567.5 shows as 1,234,567.50 in a
                    ' culture that groups with commas.
                    Dim Item As ListViewItem = lv.Items.Add("")
                    Item.SubItems.Add(SQL_DATAREADER.Item("NUMERO_LOCAL").ToString)
                    Item.SubItems.Add(SQL_DATAREADER.Item("REGISTRO").ToString)
                    Item.SubItems.Add(oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(CInt(SQL_DATAREADER.Item("TIPO_COMPROBANTE"))))
                    Item.SubItems.Add(Format(CInt(SQL_DATAREADER.Item("NUMERO1")), "00000"))
                    Item.SubItems.Add(Format(CInt(SQL_DATAREADER.Item("NUMERO2")), "00000000"))
                    Item.SubItems.Add(Format(CDate(SQL_DATAREADER.Item("FECHA")), "dd/MM/yyyy"))
                    Item.SubItems.Add(oTIPOS_MONEDA.SELECT_SIGNO(CByte(SQL_DATAREADER.Item("TIPO_MONEDA"))))
                    Item.SubItems.Add(Format(CDec(SQL_DATAREADER.Item("IMPORTE_TOTAL")), "###,###,##0.00"))
                    Item.SubItems.Add(SQL_DATAREADER.Item("DESCRIPCION").ToString)
                    ' Items start unticked; NuevoToolStripButton_Click ticks them all after
                    ' MOSTRAR returns.
                    Item.Checked = False

                    TOTAL_UNIDADES += CDec(SQL_DATAREADER.Item("IMPORTE_TOTAL"))

                    SQL_DATAREADER.Close()
                End Using
            Next
        End Using

        Me.txtTotal_unidades.Text = Format(TOTAL_UNIDADES, "###,###,##0.00")
    End Sub

    Private Sub TOTALIZA()
        Dim TOTAL_SELECCION_UNIDADES As Decimal = 0
        Dim TOTAL_SELECCION_PESOS As Decimal = 0

        For Each Item As ListViewItem In Me.lv.Items
            If Item.Checked Then
                Dim NUMERO_LOCAL As Byte = Byte.Parse(Item.SubItems(1).Text)
                Dim REGISTRO As Integer = Integer.Parse(Item.SubItems(2).Text)

                ' Decimal.Parse accepts the grouping separators that Format wrote in the same
                ' culture. For example, ticked totals of 100.00 and 50.00 with a rate of 1.0000
                ' give 150.00 in both boxes, and with a rate of 2 the pesos box shows 300.00.
                TOTAL_SELECCION_UNIDADES += Decimal.Parse(Item.SubItems(8).Text)
                TOTAL_SELECCION_PESOS += Decimal.Parse(Item.SubItems(8).Text) * Decimal.Parse(Me.txtCotizacion_moneda.Text)
            End If
        Next
        Me.txtTotal_seleccionados_unidades.Text = Format(TOTAL_SELECCION_UNIDADES, "###,###,##0.00")
        Me.txtTotal_seleccionados_pesos.Text = Format(TOTAL_SELECCION_PESOS, "###,###,##0.00")
    End Sub

    Private Sub QuitarToolStripButton1_Click(sender As Object, e As EventArgs) Handles QuitarToolStripButton1.Click
        If lv.SelectedItems.Count = 0 Then
            oMessageBox.MostrarError("Seleccione el o los items.", "MOVIMIENTOS > FACTURACION > Facturación de diferencias de precio.", "", Nothing)
            Exit Sub
        End If

        ' Each pass removes the first selected item, because every removal shrinks SelectedItems;
        ' the loop count is fixed when the loop starts.
        For I As Integer = 1 To lv.SelectedItems.Count
            lv.Items.Remove(lv.SelectedItems(0))
        Next

        ' Removed invoices stay in FACTURAS but are no longer listed, so cmdGrabar cannot mark
        ' them; the overall total is recomputed from the remaining rows.
        Dim TOTAL_UNIDADES As Decimal = 0
        For Each Item As ListViewItem In Me.lv.Items
            TOTAL_UNIDADES += Decimal.Parse(Item.SubItems(8).Text)
        Next
        Me.txtTotal_unidades.Text = Format(TOTAL_UNIDADES, "###,###,##0.00")

        TOTALIZA()
    End Sub
End Class
