Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Expense concept line of a purchase voucher without VAT breakdown (B, C, purchase settlement B):
''' concept, description, unit, quantity and price; the total is quantity times price. Callers
''' read CANCELADO and the text boxes after the form hides itself.
''' </summary>
Public Class frmMovimientos_compras_facturas_CB_item_gasto
    ''' <summary>
    ''' Starts as True so that closing the dialog any way other than Aceptar counts as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True

    ''' <summary>Supplier of the voucher (0 when not registered).</summary>
    Public PARAMETRO_PROVEEDOR As Integer = 0

    Public Sub New()
        InitializeComponent()
        txtCantidad.Text = Format(1, mVariablesGlobales.FORMATO_CANTIDAD)
        txtPrecio.Text = Format(0, "#,###,###,##0.00####")
        txtImporte_total.Text = Format(0, "###,###,##0.00")
    End Sub

    Private Sub frmMovimientos_compras_facturas_CB_item_gasto_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim CODIGO As String = mBuscar_items_gastos.BuscarConceptoGasto()
            If CODIGO <> "" Then
                txtCodigo.Text = CODIGO
                CargarConcepto()
            End If
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.CODIGOS)
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        CargarConcepto()
    End Sub

    ''' <summary>
    ''' Loads description and unit of the concept when the description is empty (a new code clears
    ''' it), so a description edited on the line is kept.
    ''' </summary>
    Private Sub CargarConcepto()
        If txtCodigo.Text = "" OrElse txtDescripcion.Text <> "" Then Exit Sub
        If Not oTABLA_CONCEPTOS_GASTOS.EXISTE(txtCodigo.Text) Then Exit Sub
        Using SQLCn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            SQLCn.Open()
            Using SQLCmd As New SqlClient.SqlCommand("SELECT DESCRIPCION, UNIDAD_MEDIDA FROM TABLA_CONCEPTOS_GASTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", SQLCn)
                SQLCmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                SQLCmd.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
                Using SQLDr As SqlClient.SqlDataReader = SQLCmd.ExecuteReader
                    If SQLDr.Read() Then
                        txtDescripcion.Text = SQLDr.Item("DESCRIPCION").ToString
                        txtUnidad_medida.Text = SQLDr.Item("UNIDAD_MEDIDA").ToString
                    End If
                End Using
            End Using
        End Using
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
        txtDescripcion.Text = ""
    End Sub

    Private Sub txtCantidad_GotFocus(sender As Object, e As EventArgs) Handles txtCantidad.GotFocus
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtPrecio_GotFocus(sender As Object, e As EventArgs) Handles txtPrecio.GotFocus
        txtPrecio.SelectAll()
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress, txtPrecio.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.DECIMALES)
    End Sub

    Private Sub txtCantidad_LostFocus(sender As Object, e As EventArgs) Handles txtCantidad.LostFocus
        Dim VALOR As Decimal
        If Decimal.TryParse(txtCantidad.Text, VALOR) Then txtCantidad.Text = Format(VALOR, mVariablesGlobales.FORMATO_CANTIDAD)
    End Sub

    Private Sub txtPrecio_LostFocus(sender As Object, e As EventArgs) Handles txtPrecio.LostFocus
        Dim VALOR As Decimal
        If Decimal.TryParse(txtPrecio.Text, VALOR) Then txtPrecio.Text = Format(VALOR, "#,###,###,##0.00####")
    End Sub

    Private Sub txtCantidad_TextChanged(sender As Object, e As EventArgs) Handles txtCantidad.TextChanged, txtPrecio.TextChanged
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' Total = quantity × price rounded to cents, e.g. 1.5 × 12.3456 = 18.5184 → 18.52. Text that
    ''' does not parse leaves the total as it was.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim CANTIDAD, PRECIO As Decimal
        If Not Decimal.TryParse(txtCantidad.Text, CANTIDAD) Then Exit Sub
        If Not Decimal.TryParse(txtPrecio.Text, PRECIO) Then Exit Sub
        txtImporte_total.Text = Format(Redondeo(CANTIDAD * PRECIO, 2), "###,###,##0.00")
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If oTABLA_CONCEPTOS_GASTOS.EXISTE(txtCodigo.Text) = False Then
            MessageBox.Show("Concepto inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If
        CargarConcepto()
        If txtDescripcion.Text.Trim = "" Then
            MessageBox.Show("Ingrese la descripción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDescripcion.Focus()
            Exit Sub
        End If
        Dim VALOR_CANTIDAD As Decimal
        If Not Decimal.TryParse(txtCantidad.Text, VALOR_CANTIDAD) OrElse VALOR_CANTIDAD <= 0 Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If
        Dim VALOR_PRECIO As Decimal
        If Not Decimal.TryParse(txtPrecio.Text, VALOR_PRECIO) OrElse VALOR_PRECIO < 0 Then
            MessageBox.Show("Precio inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPrecio.Focus()
            Exit Sub
        End If
        TOTALIZA()
        CANCELADO = False
        ' Hidden, not closed, so the caller can still read the boxes after ShowDialog returns.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub
End Class
