' Lets the user enter one expense line of a purchase invoice: choose an expense concept, quantity,
' price and VAT rate, then work out the net amount and the VAT, which can be typed over. Each
' box's LostFocus and the rate combo call TOTALIZA, which writes the public amount fields and
' reformats the boxes. A chain of TextChanged handlers keeps the VAT entry consistent: a new
' quantity, price or rate empties the VAT box, and that empties the deductible box. The caller
' reads CANCELADO and the amount fields after the form hides itself.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_compras_facturas_A_item_gasto
    ''' <summary>
    ''' Stays True unless cmdAceptar_Click passes every check, so closing the form any other way
    ''' reads as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Public PARAMETRO_NUMERO_PROVEEDOR As Integer = 0

    ''' <summary>
    ''' Written by TOTALIZA. They hold the last successful calculation, not what the boxes show
    ''' while they are being edited.
    ''' </summary>
    Public CANTIDAD As Decimal
    Public PRECIO As Decimal
    Public PORCENTAJE_IVA As Decimal
    Public IMPORTE_GRAVADO As Decimal
    Public IMPORTE_EXENTO As Decimal
    Public IMPORTE_NO_GRAVADO As Decimal
    Public IMPORTE_IVA As Decimal
    Public IMPORTE_IVA_COMPUTABLE As Decimal
    Public IMPORTE_SUBTOTAL As Decimal

    '************************************************************************************
    '************************************************************************************
    '************************************************************************************
    Public Sub New()
        ' Llamada requerida por el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Using SQLCn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            SQLCn.Open()

            ' Fills the VAT rate combo from the rate table. Its TIPO values are later cast to
            ' TiposPorcentajeIvaENUM.
            Using SQLDa As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_PORCENTAJE_IVA ORDER BY TIPO", SQLCn)
                Dim SQLDt As New DataTable
                SQLDa.Fill(SQLDt)

                txtTipo_porcentaje_iva.DisplayMember = "DESCRIPCION"
                txtTipo_porcentaje_iva.ValueMember = "TIPO"
                txtTipo_porcentaje_iva.DataSource = SQLDt

                ' Starts with no rate chosen. While SelectedValue is Nothing, TOTALIZA stops at
                ' its first check and cmdAceptar_Click refuses to accept.
                txtTipo_porcentaje_iva.SelectedIndex = -1
            End Using

        End Using

        txtCantidad.Text = Format(1, mVariablesGlobales.FORMATO_CANTIDAD)
        txtPrecio.Text = Format(0, "#,###,###,##0.00####")
        ' This runs after quantity and price are set, because their TextChanged handlers would
        ' clear it. Because the IVA box is not empty, TOTALIZA uses 0.00 as a typed amount until
        ' quantity or price text or the IVA rate changes.
        txtImporte_iva.Text = Format(0, "###,###,##0.00")
        ' Shows a zero net amount until TOTALIZA has enough valid input to replace it.
        txtImporte_neto.Text = Format(0, "###,###,##0.00")
    End Sub

    Private Sub frmMovimientos_compras_facturas_A_item_gasto_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdBuscarConcepto_Click(sender, e)
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.CODIGOS)
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        If txtCodigo.Text <> "" Then
            ' The description is filled only while it is empty. txtCodigo_TextChanged empties it,
            ' so a new code brings in a fresh description, rate and unit, but leaving an unchanged
            ' code keeps any edited description.
            If oTABLA_CONCEPTOS_GASTOS.EXISTE(txtCodigo.Text) Then
                If txtDescripcion.Text = "" Then
                    Using SQLCn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                        SQLCn.Open()

                        Using SQLCmd As New SqlClient.SqlCommand("SELECT * FROM TABLA_CONCEPTOS_GASTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", SQLCn)
                            SQLCmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            SQLCmd.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)

                            Dim SQLDr As SqlClient.SqlDataReader = SQLCmd.ExecuteReader

                            SQLDr.Read()

                            txtDescripcion.Text = SQLDr.Item("descripcion").ToString
                            ' Setting the rate may raise SelectedIndexChanged, which empties the
                            ' VAT box and totals. The TOTALIZA call below covers the case where
                            ' the rate stays the same.
                            txtTipo_porcentaje_iva.SelectedValue = SQLDr.Item("TIPO_PORCENTAJE_IVA")
                            txtUnidad_medida.Text = SQLDr.Item("UNIDAD_MEDIDA").ToString

                            TOTALIZA()
                        End Using
                    End Using
                End If
            End If
        End If
    End Sub

    Private Sub txtCantidad_GotFocus(sender As Object, e As EventArgs) Handles txtCantidad.GotFocus
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.DECIMALES)
    End Sub

    Private Sub txtCantidad_LostFocus(sender As Object, e As EventArgs) Handles txtCantidad.LostFocus
        Dim VALOR As Decimal

        If Decimal.TryParse(txtCantidad.Text, VALOR) Then
            ' Reformatting rewrites the text. When the text changes, txtCantidad_TextChanged
            ' empties the VAT box, so the following TOTALIZA works the VAT out from the rate.
            txtCantidad.Text = Format(VALOR, mVariablesGlobales.FORMATO_CANTIDAD)

            TOTALIZA()
        End If
    End Sub

    Private Sub txtPrecio_GotFocus(sender As Object, e As EventArgs) Handles txtPrecio.GotFocus
        txtPrecio.SelectAll()
    End Sub

    Private Sub txtPrecio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrecio.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.DECIMALES)
    End Sub

    Private Sub txtPrecio_LostFocus(sender As Object, e As EventArgs) Handles txtPrecio.LostFocus
        Dim VALOR As Decimal

        If Decimal.TryParse(txtPrecio.Text, VALOR) Then
            ' Same reformatting as for quantity, but it keeps up to six decimals for unit prices.
            txtPrecio.Text = Format(VALOR, "#,###,###,##0.00####")

            TOTALIZA()
        End If
    End Sub

    Private Sub cmdBuscarConcepto_Click(sender As Object, e As EventArgs) Handles cmdBuscarConceptoGasto.Click
        Dim CODIGO As String

        CODIGO = mBuscar_items_gastos.BuscarConceptoGasto()

        If CODIGO <> "" Then
            ' Setting the code empties the description through TextChanged. The Tab sent
            ' afterwards moves focus off the code box, so txtCodigo_LostFocus loads the concept's
            ' data.
            txtCodigo.Text = CODIGO
            txtCodigo.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        'VALIDACIONES
        If oTABLA_CONCEPTOS_GASTOS.EXISTE(txtCodigo.Text) = False Then
            MessageBox.Show("Concepto inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If

        ' The checks run in screen order, and the first failure focuses its box and stops the
        ' accept.
        If txtTipo_porcentaje_iva.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el porcentaje de iva.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_porcentaje_iva.Focus()
            Exit Sub
        End If

        Dim VALOR_CANTIDAD As Decimal
        If Not Decimal.TryParse(txtCantidad.Text, VALOR_CANTIDAD) Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If

        Dim VALOR_PRECIO As Decimal
        If Not Decimal.TryParse(txtPrecio.Text, VALOR_PRECIO) Then
            MessageBox.Show("Precio inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPrecio.Focus()
            Exit Sub
        End If

        Dim VALOR_IVA As Decimal
        Dim VALOR_IVA_COMPUTABLE As Decimal
        ' A failed parse leaves zero, so an empty IVA box, or an empty or unreadable deductible
        ' box, compares as 0.00.
        If txtImporte_iva.Text <> "" AndAlso Not Decimal.TryParse(txtImporte_iva.Text, VALOR_IVA) Then
            MessageBox.Show("Importe IVA inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_iva.Focus()
            Exit Sub
        End If
        Decimal.TryParse(txtImporte_iva_computable.Text, VALOR_IVA_COMPUTABLE)

        ' If the user answers No, the form stays open for correction.
        If VALOR_IVA <> VALOR_IVA_COMPUTABLE Then
            If oMessageBox.MostrarPregunta("El importe IVA y el importe computable IVA son distintos!!!" & vbCrLf & vbCrLf & "Ignorar y continuar?", "MOVIMIENTOS > COMPRAS > FACTURAS > ITEMS > Aceptar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
        End If

        ' Recalculates so the public amount fields match the boxes as accepted.
        TOTALIZA()

        CANCELADO = False
        ' Hide leaves the instance alive, so the caller can still read its public fields and
        ' controls.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtDescripcion_GotFocus(sender As Object, e As EventArgs) Handles txtDescripcion.GotFocus
        ' Puts the cursor at the end of the description instead of selecting it all, so text can
        ' be added to the loaded description.
        txtDescripcion.SelectionStart = txtDescripcion.Text.Length()
    End Sub

    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter does nothing in the description box.
            e.Handled = True
        End If
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.DESCRIPCIONES)
    End Sub

    Private Sub txtDetalle_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.DESCRIPCIONES)
    End Sub

    Private Sub txtTipo_porcentaje_iva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_porcentaje_iva.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.DESACTIVADO)
    End Sub

    Private Sub txtTipo_porcentaje_iva_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtTipo_porcentaje_iva.SelectedIndexChanged
        ' A new rate throws away any typed VAT so that it is worked out again from the new rate.
        txtImporte_iva.Text = ""
        TOTALIZA()
    End Sub

    Private Sub cmdNuevo_item_gasto_Click(sender As Object, e As EventArgs) Handles cmdNuevo_item_gasto.Click
        With My.Forms.frmArchivos_compras_conceptos_gastos_grabar
            .ShowDialog()

            ' On success the new concept's code goes into txtCodigo, and the Tab triggers the same
            ' lookup as a search.
            If Not .cancelado Then
                txtCodigo.Text = .txtCodigo.Text
                txtCodigo.Focus()
                SendKeys.Send("{TAB}")
            End If

            ' Disposing the default instance means My.Forms creates a new, empty one the next time
            ' it is used.
            .Dispose()
        End With
    End Sub

    Private Sub txtUnidad_medida_compra_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUnidad_medida.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.DESACTIVADO)
    End Sub

    Private Sub TOTALIZA()
        ' The function stops without a message until there is a rate, a numeric quantity and
        ' price, and an existing concept code. Until then, the boxes and fields keep their earlier
        ' values.
        If txtTipo_porcentaje_iva.SelectedValue Is Nothing Then Exit Sub
        If Decimal.TryParse(txtCantidad.Text, CANTIDAD) = False Then Exit Sub
        If Decimal.TryParse(txtPrecio.Text, PRECIO) = False Then Exit Sub
        If Not oTABLA_CONCEPTOS_GASTOS.EXISTE(txtCodigo.Text) Then Exit Sub

        ' An empty VAT box means the VAT is worked out. A VAT box that does not parse leaves
        ' everything unchanged.
        If txtImporte_iva.Text = "" OrElse Decimal.TryParse(txtImporte_iva.Text, IMPORTE_IVA) Then
            ' The subtotal is price times quantity, rounded to two decimals with Redondeo. For
            ' example, 2 × 150 gives 300.00.
            IMPORTE_SUBTOTAL = Redondeo(PRECIO * CANTIDAD, 2)
            PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(CType(CByte(txtTipo_porcentaje_iva.SelectedValue), mTiposGeneral.TiposPorcentajeIvaENUM))

            ' Only one of the three amounts gets the subtotal, depending on the kind of rate. A
            ' rate type not listed here keeps the three amounts from the previous call.
            Select Case CType(CByte(txtTipo_porcentaje_iva.SelectedValue), mTiposGeneral.TiposPorcentajeIvaENUM)
                Case mTiposGeneral.TiposPorcentajeIvaENUM.EXENTA
                    IMPORTE_GRAVADO = 0 'sirve para el calculo de iva
                    IMPORTE_EXENTO = IMPORTE_SUBTOTAL 'no se informa en factura electronica pero sirve para hacer las subdivisiones
                    IMPORTE_NO_GRAVADO = 0 'no se informa en factura electronica pero sirve para hacer las subdivisiones
                Case mTiposGeneral.TiposPorcentajeIvaENUM.NO_GRAVADO
                    IMPORTE_GRAVADO = 0
                    IMPORTE_EXENTO = 0
                    IMPORTE_NO_GRAVADO = IMPORTE_SUBTOTAL
                Case mTiposGeneral.TiposPorcentajeIvaENUM.GRAVADA_21, mTiposGeneral.TiposPorcentajeIvaENUM.GRAVADA_10_5, mTiposGeneral.TiposPorcentajeIvaENUM.GRAVADA_27, mTiposGeneral.TiposPorcentajeIvaENUM.GRAVADA_5
                    IMPORTE_GRAVADO = IMPORTE_SUBTOTAL
                    IMPORTE_EXENTO = 0
                    IMPORTE_NO_GRAVADO = 0
            End Select

            If txtImporte_iva.Text = "" Then
                ' Only the taxed amount carries VAT. If SELECT_PORCENTAJE returns 21 for a 300.00
                ' taxed line, the VAT is 300.00 × 21 / 100 = 63.00. Exempt and non-taxed lines get
                ' 0.00.
                IMPORTE_IVA = Redondeo(IMPORTE_GRAVADO * PORCENTAJE_IVA / 100, 2)
            Else
                ' This Parse cannot fail, because the TryParse above succeeded on this same text.
                IMPORTE_IVA = Decimal.Parse(txtImporte_iva.Text)
            End If

            If txtImporte_iva_computable.Text = "" Then
                ' The deductible VAT follows the VAT unless the user typed a different amount
                ' after the VAT box last changed.
                IMPORTE_IVA_COMPUTABLE = IMPORTE_IVA
            Else
                If Decimal.TryParse(txtImporte_iva_computable.Text, IMPORTE_IVA_COMPUTABLE) = False Then
                    ' An unreadable deductible amount stops the function before any box is
                    ' reformatted.
                    txtImporte_iva_computable.Focus()
                    Exit Sub
                End If
            End If

            ' Writing the VAT box raises txtImporte_iva_TextChanged, which empties the deductible
            ' box. The deductible box must therefore be written after this line, or it would be
            ' left empty.
            txtImporte_iva.Text = Format(IMPORTE_IVA, "###,###,##0.00")
            txtImporte_iva_computable.Text = Format(IMPORTE_IVA_COMPUTABLE, "###,###,##0.00")
            txtImporte_neto.Text = Format(IMPORTE_SUBTOTAL, "###,###,##0.00")
        End If
    End Sub

    Private Sub txtCantidad_TextChanged(sender As Object, e As EventArgs) Handles txtCantidad.TextChanged
        ' An empty VAT box tells TOTALIZA to work the VAT out again from the new quantity.
        txtImporte_iva.Text = ""
    End Sub

    Private Sub txtPrecio_TextChanged(sender As Object, e As EventArgs) Handles txtPrecio.TextChanged
        ' An empty VAT box tells TOTALIZA to work the VAT out again from the new price.
        txtImporte_iva.Text = ""
    End Sub

    Private Sub txtImporte_iva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte_iva.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.DECIMALES)
    End Sub

    Private Sub txtImporte_iva_GotFocus(sender As Object, e As EventArgs) Handles txtImporte_iva.GotFocus
        txtImporte_iva.SelectAll()
    End Sub

    Private Sub txtImporte_iva_LostFocus(sender As Object, e As EventArgs) Handles txtImporte_iva.LostFocus
        ' Lets a VAT amount typed by hand update the deductible amount and the formatting.
        TOTALIZA()
    End Sub

    Private Sub txtImporte_iva_computable_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte_iva_computable.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.DECIMALES)
    End Sub

    Private Sub txtImporte_iva_TextChanged(sender As Object, e As EventArgs) Handles txtImporte_iva.TextChanged
        ' Any change to the VAT, whether typed or written by TOTALIZA, resets the deductible
        ' amount so that it follows the VAT again.
        txtImporte_iva_computable.Text = ""
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
        ' An empty description tells txtCodigo_LostFocus to load the data of the new concept.
        txtDescripcion.Text = ""
    End Sub
End Class
