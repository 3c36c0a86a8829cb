' Collects a provider and a commission amount for a receipt, and can show the receipt's invoices.
' Provider and amount boxes are checked as focus leaves them and again when Accept is pressed. The
' form hides instead of closing, so the caller can read CANCELADO and the text boxes afterwards.
' PARAMETRO_REGISTRO_RECIBO must be set before the invoices button is used, because the query
' filters on it.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTablas
Imports Fenix_Datos_GT.mFacturasTipos
Imports Fenix_Datos_GT.mTiposGeneral

Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_recibos_comision

    ''' <summary>
    ''' Starts True and is set False only by cmdAceptar after every check passes, so hiding the form
    ''' any other way counts as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True

	''' <summary>
	''' Receipt record number that the invoices query matches against RECIBOS_FACTURAS.REGISTRO.
	''' </summary>
	Public PARAMETRO_REGISTRO_RECIBO As Integer

    ' constructor
    Public Sub New()

        ' inicializa componentes
        InitializeComponent()

        ' valores
        txtImporte_adelanto.Text = Format(CInt(0), "###,###,##0.00")
		txtImporte_comision_facturas.Text = Format(CInt(0), "###,###,##0.00")
		txtImporte_comision_adelanto.Text = Format(CInt(0), "###,###,##0.00")
		txtImporte_imputacion_adelanto.Text = Format(CInt(0), "###,###,##0.00")
		txtImporte_comision_imputacion_adelanto.Text = Format(CInt(0), "###,###,##0.00")

    End Sub

	' EVENTOS del FORMULARIO
	Private Sub cmdBuscarProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarProveedor.Click

		Dim ID As Integer = oBuscar_proveedor.Buscar()

		' Buscar returns 0 when no provider is chosen, and the number box is then left as it was.
		If ID = 0 Then
			txtNumero_proveedor.Focus()
		Else
			txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(ID)
			txtNumero_proveedor.Text = ID.ToString()
			txtNumero_proveedor.Focus()
			' Sending TAB moves focus off the number box, which runs its LostFocus lookup and
			' advances to the next control.
			SendKeys.Send("{TAB}")
		End If

	End Sub
	Private Sub txtNumero_proveedor_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.GotFocus

		txtNumero_proveedor.SelectAll()

	End Sub
	Private Sub txtNumero_proveedor_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.LostFocus

		Dim proveedor As Integer

		' An unparseable or unknown provider only clears the name with no message, and cmdAceptar
		' rejects it later.
		If Not Integer.TryParse(txtNumero_proveedor.Text, proveedor) Then

			txtNombre_proveedor.Text = ""

			Exit Sub

		End If

		If Not oTABLA_PROVEEDORES.EXISTE(proveedor) Then

			txtNombre_proveedor.Text = ""

			Exit Sub

		End If

		txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(proveedor)

	End Sub

	Private Sub txtImporte_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporte_comision_facturas.GotFocus

		txtImporte_comision_facturas.SelectAll()

	End Sub
	Private Sub txtImporte_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_comision_facturas.KeyPress

		KeyPressed(e, KeyPressedENUM.Decimales)

	End Sub
	Private Sub txtImporte_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporte_comision_facturas.LostFocus

		Dim importe As Decimal

		' Text that does not parse is left as typed. Otherwise it is reformatted with two
		' decimals, for example 1234.5 becomes 1,234.50.
		If Not Decimal.TryParse(txtImporte_comision_facturas.Text, importe) Then Exit Sub

		txtImporte_comision_facturas.Text = Format(importe, "###,###,##0.00")

	End Sub

	Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

		Dim proveedor As Integer
		Dim importe As Decimal

		' The checks run in order: provider is numeric, provider exists, then the commission is a
		' decimal. The first failure focuses the offending box and leaves CANCELADO unchanged.
		If Not Integer.TryParse(txtNumero_proveedor.Text, proveedor) Then
			txtNumero_proveedor.Focus()
			Exit Sub
		End If

		If Not oTABLA_PROVEEDORES.EXISTE(proveedor) Then
			txtNumero_proveedor.Focus()
			Exit Sub
		End If

		If Not Decimal.TryParse(txtImporte_comision_facturas.Text, importe) Then
			txtImporte_comision_facturas.Focus()
			Exit Sub
		End If

		CANCELADO = False

		' Hide keeps the instance and its values alive for the caller.
		Me.Hide()

	End Sub
	Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

		CANCELADO = True

		Me.Hide()

	End Sub
	Private Sub txtNumero_proveedor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress

		KeyPressed(e, KeyPressedENUM.EnterosPositivos)

	End Sub
	Private Sub frmMovimientos_ventas_facturacion_comision_venta_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

		' Escape does the same as the Cancel button.
		If e.KeyCode = Keys.Escape Then cmdCancelar_Click(sender, e)

	End Sub
	Private Sub txtNumero_proveedor_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown

		' F3 opens the same provider search as the button.
		If e.KeyCode = Keys.F3 Then cmdBuscarProveedor_Click(sender, e)

	End Sub
	Private Sub PorcentajeSobreAdelantoNetoToolStripButton1_Click(sender As Object, e As EventArgs) Handles PorcentajeSobreAdelantoNetoToolStripButton1.Click

		Dim porcentaje As Decimal

		' solicita el porcentaje
		If Not Decimal.TryParse(InputBox("Ingrese el porcentaje ...", "Porcentaje sobre adelanto Neto", Format(0, "###,###,##0.00")), porcentaje) Then
			' A non-numeric percentage shows an error and leaves the commission unchanged.
			oMessageBox.MostrarError("Porcentaje inválido.", "MOVIMIENTOS > RECIBOS > Establecer comisiones", "", Nothing)
			Exit Sub
		End If

		' establece la comisión
		txtImporte_comision_adelanto.Text = Format(Decimal.Parse(txtImporte_adelanto.Text) / CDbl(1.21) * CDbl(porcentaje) / 100, "###,###,##0.00")

		' establece el foco
		txtImporte_comision_adelanto.Focus()

	End Sub
	Private Sub PorcentajeSobreAdelantoToolStripButton1_Click(sender As Object, e As EventArgs) Handles PorcentajeSobreAdelantoToolStripButton1.Click

		Dim porcentaje As Decimal

		' solicita el porcentaje
		If Not Decimal.TryParse(InputBox("Ingrese el porcentaje ...", "Porcentaje sobre adelanto", Format(0, "###,###,##0.00")), porcentaje) Then
			oMessageBox.MostrarError("Porcentaje inválido.", "MOVIMIENTOS > RECIBOS > Establecer comisiones", "", Nothing)
			Exit Sub
		End If

		' establece la comisión
		txtImporte_comision_adelanto.Text = Format(Decimal.Parse(txtImporte_adelanto.Text) * porcentaje / 100, "###,###,##0.00")

		' establece el foco
		txtImporte_comision_adelanto.Focus()

	End Sub
	Private Sub txtImporte_comision_adelanto_GotFocus(sender As Object, e As EventArgs) Handles txtImporte_comision_adelanto.GotFocus

		txtImporte_comision_adelanto.SelectAll()

	End Sub
	Private Sub txtImporte_comision_adelanto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte_comision_adelanto.KeyPress

		KeyPressed(e, KeyPressedENUM.Decimales)

	End Sub
	Private Sub ComoToolStripButton1_Click(sender As Object, e As EventArgs) Handles ComoToolStripButton1.Click

		' The help form is shown modally and disposed right after it closes.
		With frmWebBrowserComoTrabaja

			' establece la url
			.PARAMETRO_ARCHIVO_TXT = "http://help.example/ayudas/gt/como trabaja/frmMovimientos_recibos_comision.txt"

			' muestra la ayuda con la url indicada
			.ShowDialog()

			' libera el formulario una vez utilizado
			.Dispose()

		End With

	End Sub

	Private Sub FacturasToolStripButton1_Click(sender As Object, e As EventArgs) Handles FacturasToolStripButton1.Click

		Dim sql As String
		Dim TABLA As New DataTable

		' Joins this receipt's invoice rows to the sales-invoice query converted to local
		' currency, matching on store number and record. It is filtered by the current CUIT record
		' and the receipt, and adds the date, invoice number, vendor total and a net amount equal
		' to the gravado, exento and no-gravado sum.
		sql = "SELECT RECIBOS_FACTURAS.*, VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO_FACTURA, " &
				"VENTAS_FACTURAS.MONTO_GRAVADO + VENTAS_FACTURAS.MONTO_EXENTO + VENTAS_FACTURAS.MONTO_NO_GRAVADO AS IMPORTE_NETO, " &
				"VENTAS_FACTURAS.VENDEDOR_IMPORTE_TOTAL " &
				"FROM RECIBOS_FACTURAS INNER JOIN (" & oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.MonedaLocal) & ") AS VENTAS_FACTURAS " &
				"ON VENTAS_FACTURAS.NUMERO_LOCAL = RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA AND VENTAS_FACTURAS.REGISTRO = RECIBOS_FACTURAS.REGISTRO_FACTURA " &
				"WHERE RECIBOS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " " &
				"AND RECIBOS_FACTURAS.REGISTRO = " & PARAMETRO_REGISTRO_RECIBO

		' Fill opens and closes the connection itself. The filled table is handed to the invoices
		' form, which is shown modally and then disposed.
		Using A As New SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER)
			A.Fill(TABLA)
			With frmMovimientos_recibos_comision_facturas
				.PARAMETRO_TABLA = TABLA
				.ShowDialog()
				.Dispose()
			End With
		End Using

	End Sub
End Class
