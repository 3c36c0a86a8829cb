' Shows one cost concept entry in a dialog and lets the user change its voucher data, cost
' account, expense concept, quantity and amount, then reports whether the user accepted or
' cancelled. Before the form loads, the caller sets PARAMETRO_NUMERO_LOCAL and PARAMETRO_REGISTRO.
' Load reads that row and fills the text boxes. Accept and Cancel only set CANCELADO and hide the
' form, and nothing here writes to the database. Search buttons, lost-focus handlers and SendKeys
' TAB work together so a chosen or typed code always has its description looked up again.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class frmMovimientos_asientos_costos_grabar

    ''' <summary>
    ''' Starts True and only cmdAceptar sets it False, so Escape, Cancel or any other exit reports a
    ''' cancellation.
    ''' </summary>
    Public CANCELADO As Boolean = True

    ''' <summary>
    ''' Together with mDB.REGISTRO_CUIT, these two values identify the row Load reads. With
    ''' PARAMETRO_REGISTRO left at 0, Load reads nothing and the fields keep their designer
    ''' contents.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte = 0
    Public PARAMETRO_REGISTRO As Integer = 0

    Private Sub frmMovimientos_asientos_costos_grabar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Guard: nothing to load unless a register number was supplied.
        If PARAMETRO_REGISTRO = 0 Then Exit Sub

        ' The numeric keys are joined into the SQL text without quotes. CLAVE_UNICA pads the local
        ' number to three digits before the register, so local 7 and register 1234 give '0071234'.
        ' EXCEDENTE is CANTIDAD minus the three destined quantities. The code below reads only the
        ' base table columns, not these computed or joined ones.
        Dim SQL As String = "SELECT " &
                            "ASIENTOS_COSTOS_CONCEPTOS.*, " &
                            "RIGHT('000' + LTRIM(STR(ASIENTOS_COSTOS_CONCEPTOS.NUMERO_LOCAL)), 3) + LTRIM(STR(ASIENTOS_COSTOS_CONCEPTOS.REGISTRO)) AS CLAVE_UNICA, " &
                            "ASIENTOS_COSTOS_CONCEPTOS.CANTIDAD - ASIENTOS_COSTOS_CONCEPTOS.CANTIDAD_DESTINADOS_ORDENES_COMPRA - ASIENTOS_COSTOS_CONCEPTOS.CANTIDAD_DESTINADOS_MANUAL - ASIENTOS_COSTOS_CONCEPTOS.CANTIDAD_DESTINADOS_RESUMEN_VENTAS AS EXCEDENTE, " &
                            "TABLA_CUENTAS_COSTOS.CODIGO AS CODIGO_CUENTA_COSTO, " &
                            "TABLA_CUENTAS_COSTOS.DESCRIPCION AS DESCRIPCION_CUENTA_COSTO, " &
                            "TIPOS_CONCEPTO_COSTO.DESCRIPCION AS DESCRIPCION_TIPO_CONCEPTO " &
                            "FROM ASIENTOS_COSTOS_CONCEPTOS " &
                            "LEFT JOIN TABLA_CUENTAS_COSTOS ON TABLA_CUENTAS_COSTOS.REGISTRO_CUIT = ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT AND TABLA_CUENTAS_COSTOS.REGISTRO = ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUENTA_COSTO " &
                            "LEFT JOIN TIPOS_CONCEPTO_COSTO ON TIPOS_CONCEPTO_COSTO.TIPO = ASIENTOS_COSTOS_CONCEPTOS.TIPO_CONCEPTO " &
                            "WHERE ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " &
                            "ASIENTOS_COSTOS_CONCEPTOS.NUMERO_LOCAL = " & PARAMETRO_NUMERO_LOCAL & " AND " &
                            "ASIENTOS_COSTOS_CONCEPTOS.REGISTRO = " & PARAMETRO_REGISTRO

        Using oCn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oCn.Open()

            Using oCm As New SqlClient.SqlCommand(SQL, oCn)

                Dim oDr As SqlClient.SqlDataReader
                oDr = oCm.ExecuteReader

                ' The read result is not tested, so the addressed row must exist for the Item
                ' calls below to have a current record.
                oDr.Read()

                ' Gives two-digit day and month and a four-digit year, the same format
                ' dtpFecha_CloseUp writes.
                txtFecha.Text = Format(oDr.Item("FECHA"), "dd/MM/yyyy")
                txtLetra_comprobante.Text = oDr.Item("LETRA_COMPROBANTE").ToString
                ' Null voucher numbers leave the boxes untouched. Otherwise values are zero-padded
                ' to the widths the lost-focus handlers also use: 12 becomes "00012" here, and 345
                ' becomes "00000345" in the second box.
                If oDr.Item("NUMERO1_COMPROBANTE") IsNot DBNull.Value Then txtNumero1_comprobante.Text = Format(oDr.Item("NUMERO1_COMPROBANTE"), "00000")
                If oDr.Item("NUMERO2_COMPROBANTE") IsNot DBNull.Value Then txtNumero2_comprobante.Text = Format(oDr.Item("NUMERO2_COMPROBANTE"), "00000000")
                txtNombre_proveedor.Text = oDr.Item("NOMBRE_PROVEEDOR").ToString

                ' The account code and description come from table lookups by the stored account
                ' register, not from the joined columns. A null REGISTRO_CUENTA_COSTO would make
                ' CInt throw.
                txtCodigo_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_CODIGO(CInt(oDr.Item("REGISTRO_CUENTA_COSTO")))
                txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(CInt(oDr.Item("REGISTRO_CUENTA_COSTO")))

                txtUnidad_medida.Text = oDr.Item("UNIDAD_MEDIDA").ToString
                ' The format shows at least two and up to four decimals, so 1234.5 shows as
                ' 1,234.50 (separators follow the current culture).
                txtCantidad.Text = Format(oDr.Item("CANTIDAD"), "###,###,##0.00##")

                txtCodigo_concepto_gasto.Text = oDr.Item("CODIGO_CONCEPTO").ToString
                txtDescripcion_concepto_gasto.Text = oDr.Item("DESCRIPCION_CONCEPTO").ToString

                txtImporte.Text = Format(oDr.Item("IMPORTE"), "###,###,##0.00##")

                ' For movement type 2, the voucher, supplier, concept, quantity, amount and date
                ' controls are locked. The cost account fields, its search button and the unit
                ' stay editable.
                If CByte(oDr.Item("TIPO_MOVIMIENTO")) = 2 Then
                    txtFecha.Enabled = False
                    txtLetra_comprobante.Enabled = False
                    txtNumero1_comprobante.Enabled = False
                    txtNumero2_comprobante.Enabled = False
                    txtNombre_proveedor.Enabled = False

                    txtCodigo_concepto_gasto.Enabled = False
                    cmdBuscarConceptoGasto.Enabled = False
                    txtDescripcion_concepto_gasto.Enabled = False

                    txtCantidad.Enabled = False
                    txtImporte.Enabled = False

                    dtpFecha.Enabled = False

                End If

                ' The reader is closed before the Using blocks dispose the command and the
                ' connection.
                oDr.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' An empty result from the search means nothing was chosen. In that case only the description
    ''' is cleared and the typed code is kept. Otherwise the code is written and its description is
    ''' found by turning the code into a register and then reading that register's description.
    ''' </summary>
    Private Sub cmdBuscarCuentaContable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCuentaCostos.Click

        Dim REGISTRO_CUENTA_COSTOS As String

        REGISTRO_CUENTA_COSTOS = oBuscar_cuenta_costo.Buscar()

        If REGISTRO_CUENTA_COSTOS = "" Then

            txtDescripcion_cuenta_costos.Text = ""

        Else

            txtCodigo_cuenta_costos.Text = REGISTRO_CUENTA_COSTOS
            txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(oTABLA_CUENTAS_COSTOS.REGISTRO(txtCodigo_cuenta_costos.Text))

            ' Focusing the code box and sending TAB moves on as a real Tab would, and that fires
            ' txtCodigo_cuenta_costos_LostFocus, which checks the code again.
            txtCodigo_cuenta_costos.Focus()
            System.Windows.Forms.SendKeys.Send("{TAB}")

        End If

    End Sub

    ''' <summary>
    ''' Selecting all on focus means the first keystroke replaces the whole value; the other
    ''' GotFocus handlers follow the same pattern.
    ''' </summary>
    Private Sub txtCantidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.GotFocus

        txtCantidad.SelectAll()

    End Sub

    ''' <summary>
    ''' Keystroke filtering is handed to the shared KeyPressed routine in decimal mode; the other
    ''' KeyPress handlers pick Entero or Normal the same way.
    ''' </summary>
    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Decimales)

    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo_cuenta_costos.GotFocus

        txtCodigo_cuenta_costos.SelectAll()

    End Sub

    Private Sub txtCodigo_cuenta_costos_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_cuenta_costos.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Entero)

    End Sub


    Private Sub txtDescripcion_gasto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Normal)

    End Sub

    Private Sub txtImporte_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporte.GotFocus

        txtImporte.SelectAll()

    End Sub

    Private Sub txtImporte_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Decimales)

    End Sub

    ''' <summary>
    ''' Hide, not Close, keeps the instance and its field values alive after the dialog ends.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        CANCELADO = True
        Me.Hide()

    End Sub

    Private Sub txtUnidad_medida_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUnidad_medida.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Normal)

    End Sub

    ''' <summary>
    ''' A code not found by EXISTE clears the description, so a stale description never stays next
    ''' to an unknown code.
    ''' </summary>
    Private Sub txtCodigo_cuenta_costos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_cuenta_costos.LostFocus

        If oTABLA_CUENTAS_COSTOS.EXISTE(txtCodigo_cuenta_costos.Text) Then

            txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(oTABLA_CUENTAS_COSTOS.REGISTRO(txtCodigo_cuenta_costos.Text))

        Else

            txtDescripcion_cuenta_costos.Text = ""

        End If

    End Sub

    Private Sub txtNombre_proveedor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre_proveedor.GotFocus

        txtNombre_proveedor.SelectAll()

    End Sub

    Private Sub txtNombre_proveedor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre_proveedor.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Normal)

    End Sub

    Private Sub txtFecha_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha.GotFocus

        txtFecha.SelectAll()

    End Sub

    Private Sub txtFecha_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Entero)

    End Sub

    ''' <summary>
    ''' The picked date is copied into the text box in the same format Load uses, then TAB moves
    ''' focus past it.
    ''' </summary>
    Private Sub dtpFecha_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFecha.CloseUp

        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")

        txtFecha.Focus()
        System.Windows.Forms.SendKeys.Send("{TAB}")

    End Sub

    Private Sub txtLetra_comprobante_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLetra_comprobante.GotFocus

        txtLetra_comprobante.SelectAll()

    End Sub

    Private Sub txtLetra_comprobante_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLetra_comprobante.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Normal)

    End Sub

    Private Sub txtNumero1_comprobante_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero1_comprobante.GotFocus

        txtNumero1_comprobante.SelectAll()

    End Sub

    Private Sub txtNumero1_comprobante_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1_comprobante.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Entero)

    End Sub

    Private Sub txtNumero2_comprobante_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero2_comprobante.GotFocus

        txtNumero2_comprobante.SelectAll()

    End Sub

    Private Sub txtNumero2_comprobante_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2_comprobante.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Entero)

    End Sub

    ''' <summary>
    ''' Unlike the cost account search, an empty result here changes nothing. A chosen code gets its
    ''' description by code directly, with no register step.
    ''' </summary>
    Private Sub cmdBuscarConceptoGasto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarConceptoGasto.Click

        Dim CODIGO_CONCEPTO_GASTO As String

        CODIGO_CONCEPTO_GASTO = mBuscar_items_gastos.BuscarConceptoGasto

        If CODIGO_CONCEPTO_GASTO <> "" Then

            txtCodigo_concepto_gasto.Text = CODIGO_CONCEPTO_GASTO
            txtDescripcion_concepto_gasto.Text = oTABLA_CONCEPTOS_GASTOS.SELECT_DESCRIPCION(CODIGO_CONCEPTO_GASTO)

            ' Same focus-and-TAB step as the account search, so txtCodigo_concepto_gasto_LostFocus
            ' runs afterwards.
            txtCodigo_concepto_gasto.Focus()
            System.Windows.Forms.SendKeys.Send("{TAB}")

        End If

    End Sub

    Private Sub txtCodigo_concepto_gasto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_concepto_gasto.GotFocus

        txtCodigo_concepto_gasto.SelectAll()

    End Sub

    Private Sub txtCodigo_concepto_gasto_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_concepto_gasto.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Entero)

    End Sub

    ''' <summary>
    ''' An empty code exits early. An unknown code keeps whatever description is already shown,
    ''' unlike the cost account box, which clears it.
    ''' </summary>
    Private Sub txtCodigo_concepto_gasto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_concepto_gasto.LostFocus

        If txtCodigo_concepto_gasto.Text = "" Then Exit Sub

        If oTABLA_CONCEPTOS_GASTOS.EXISTE(txtCodigo_concepto_gasto.Text) Then
            txtDescripcion_concepto_gasto.Text = oTABLA_CONCEPTOS_GASTOS.SELECT_DESCRIPCION(txtCodigo_concepto_gasto.Text)
        End If


    End Sub

    Private Sub txtDescripcion_concepto_gasto_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion_concepto_gasto.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Normal)

    End Sub

    ''' <summary>
    ''' Only text that parses as an Integer is padded to five digits ("12" becomes "00012"). Text
    ''' that is not numeric or is too large stays exactly as typed.
    ''' </summary>
    Private Sub txtNumero1_comprobante_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero1_comprobante.LostFocus

        Dim V_COMPROBANTE_1 As Integer

        If Integer.TryParse(txtNumero1_comprobante.Text, V_COMPROBANTE_1) Then txtNumero1_comprobante.Text = Format(V_COMPROBANTE_1, "00000")

    End Sub

    ''' <summary>
    ''' Same rule as the first voucher number, padded to eight digits ("345" becomes "00000345").
    ''' </summary>
    Private Sub txtNumero2_comprobante_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero2_comprobante.LostFocus

        Dim V_COMPROBANTE_2 As Integer

        If Integer.TryParse(txtNumero2_comprobante.Text, V_COMPROBANTE_2) Then txtNumero2_comprobante.Text = Format(V_COMPROBANTE_2, "00000000")

    End Sub

    ''' <summary>
    ''' Escape runs the Cancel handler, so it leaves CANCELADO True and hides the form.
    ''' </summary>
    Private Sub frmMovimientos_asientos_costos_grabar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then cmdCancelar_Click(sender, e)

    End Sub

    Private Sub txtNumero1_comprobante_TextChanged(sender As Object, e As EventArgs) Handles txtNumero1_comprobante.TextChanged

    End Sub
End Class
