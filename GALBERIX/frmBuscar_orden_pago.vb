' Collects search filters for payment orders and turns them into a SQL condition string that the
' caller reads after the dialog hides. The constructor fills the document-type and cash-box combos
' from the database. The key handlers limit what each box accepts, F3 opens the supplier search
' and F12 triggers Accept. Accept validates the inputs, builds SQL_WHERE, clears cancelado and
' hides the form. Cancel hides it with cancelado set, so callers should check cancelado before
' using SQL_WHERE.
Imports Fenix_Datos_GT
Public Class frmBuscar_orden_pago

    ''' <summary>
    ''' Starts True, and only cmdAceptar_Click sets it False, so the caller learns whether a filter
    ''' was actually confirmed.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Holds the conditions joined by AND without the WHERE keyword, or
    ''' mCONSTANTES.CONST_FILTRO_NULO when no filter was entered.
    ''' </summary>
    Public SQL_WHERE As String


    Public Sub New()

        ' Llamada necesaria para diseñador.
        InitializeComponent()

        ' TIPOS DE DOCUMENTOS
        Using oTipos_Documentos As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_DOCUMENTO ORDER BY TIPO",
                                                                mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Dim oTable As New DataTable

            oTipos_Documentos.Fill(oTable)

            txtTipo_documento.DataSource = oTable
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"

            ' With no type selected the combo text is empty, so Accept adds no document-type
            ' condition.
            txtTipo_documento.SelectedIndex = -1

        End Using

        ' CAJAS
        Using oTipos_Cajas As New SqlClient.SqlDataAdapter("SELECT NUMERO, LTRIM(STR(NUMERO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TABLA_CAJAS",
                                                           mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Dim MyTable As New DataTable
            oTipos_Cajas.Fill(MyTable)
            ' Adds a blank row whose NUMERO is DBNull, giving the user a way to choose no cash
            ' box.
            MyTable.Rows.Add(MyTable.NewRow())

            ' Sorting by NUMERO puts the null row first, which is why index 0 below selects the
            ' blank entry.
            Dim oBindingSource As New BindingSource With {
                .DataSource = MyTable,
                .Sort = "NUMERO"
            }

            txtNumero_caja.ValueMember = "NUMERO"
            txtNumero_caja.DisplayMember = "DESCRIPCION"
            txtNumero_caja.DataSource = oBindingSource

            ' No se visualiza por defecto
            txtNumero_caja.SelectedIndex = 0

        End Using

    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.ALFANUMERICO)
    End Sub


    Private Sub txtNumero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_orden_pago.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERICO)
    End Sub


    Private Sub txtNumero_proveedor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 reuses the supplier search button's handler rather than duplicating it.
            cmdBuscarProveedor_Click(sender, e)
        End If
    End Sub

    Private Sub txtNumero_proveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERICO)
    End Sub

    Private Sub txtPunto_de_venta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_punto_de_venta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERICO)
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        Dim Fecha_Desde, Fecha_Hasta As DateTime
        Dim Numero_punto_de_venta, Numero_orden_pago, Numero_proveedor, Numero_cierre_caja As Integer

        ' FECHA DESDE
        If txtFecha_desde.Text <> "  /  /" Then
            ' A date is checked only when the box differs from its empty mask text "  /  /". A
            ' partly typed date fails TryParse, and the method stops before any filter is built.
            If Not DateTime.TryParse(txtFecha_desde.Text, Fecha_Desde) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        End If

        ' FECHA HASTA
        If txtFecha_hasta.Text <> "  /  /" Then
            If Not DateTime.TryParse(txtFecha_hasta.Text, Fecha_Hasta) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        End If

        ' NUMERO DE PUNTO DE VENTA
        If txtNumero_punto_de_venta.Text <> "" Then
            ' The parsed integer only decides whether the input is valid; the WHERE step below
            ' appends the box text as typed.
            If Not Integer.TryParse(txtNumero_punto_de_venta.Text, Numero_punto_de_venta) Then
                MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_punto_de_venta.Focus()
                Exit Sub
            End If
        End If

        ' NUMERO DE ORDEN DE PAGO
        If txtNumero_orden_pago.Text <> "" Then
            If Not Integer.TryParse(txtNumero_orden_pago.Text, Numero_orden_pago) Then
                MessageBox.Show("Número de orden de pago incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_orden_pago.Focus()
                Exit Sub
            End If
        End If

        ' NUMERO DE PROVEEDOR
        If txtNumero_proveedor.Text <> "" Then
            If Not Integer.TryParse(txtNumero_proveedor.Text, Numero_proveedor) Then
                MessageBox.Show("Número de proveedor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_proveedor.Focus()
                Exit Sub
            End If
        End If

        ' NUMERO DE CIERRE
        If txtNumero_cierre_caja.Text <> "" Then
            If Not Integer.TryParse(txtNumero_cierre_caja.Text, Numero_cierre_caja) Then
                MessageBox.Show("Nº de cierre de caja inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cierre_caja.Focus()
                Exit Sub
            End If
        End If

        ' Ejecutamos la consulta
        SQL_WHERE = ""

        ' Dates are written as yyyyMMdd string literals, a form SQL Server reads the same way
        ' under any language setting.
        If IsDate(txtFecha_desde.Text) Then SQL_WHERE += " AND ORDENES_PAGO.FECHA >= '" + DateTime.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") + "'"
        If IsDate(txtFecha_hasta.Text) Then SQL_WHERE += " AND ORDENES_PAGO.FECHA <= '" + DateTime.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") + "'"

        If txtNumero_punto_de_venta.Text <> "" Then SQL_WHERE += " AND ORDENES_PAGO.NUMERO1 = " + txtNumero_punto_de_venta.Text
        If txtNumero_orden_pago.Text <> "" Then SQL_WHERE += " AND ORDENES_PAGO.NUMERO2 = " + txtNumero_orden_pago.Text

        If txtNumero_proveedor.Text <> "" Then SQL_WHERE += " AND ORDENES_PAGO.NUMERO_PROVEEDOR = " + txtNumero_proveedor.Text
        ' Single quotes are doubled, so AB'1 is sent as 'AB''1'.
        If txtNumero_documento.Text <> "" Then SQL_WHERE += " AND ORDENES_PAGO.NUMERO_DOCUMENTO = '" + txtNumero_documento.Text.Replace("'", "''") + "'"
        ' Filters by SelectedValue, the TIPO code, rather than by the description shown in the
        ' combo.
        If txtTipo_documento.Text <> "" Then SQL_WHERE += " AND ORDENES_PAGO.TIPO_DOCUMENTO = " + txtTipo_documento.SelectedValue.ToString

        ' Spaces become wildcards, so "pago luz" yields LIKE '%pago%luz%', matching both words in
        ' that order with anything between.
        If txtDescripcion.Text <> "" Then SQL_WHERE += " AND ORDENES_PAGO.DESCRIPCION LIKE '%" + txtDescripcion.Text.Replace("'", "''").Replace(" ", "%") + "%'"

        ' Noanulados / anulados
        If Not (chkAnulado.Checked) Or Not (chkNoanulados.Checked) Then
            ' With both boxes checked no condition is added. With only Anulado checked it gives
            ' ANULADO = 1 OR ANULADO = 1, and with only No anulados it gives 0 OR 0. With neither
            ' checked it gives ANULADO = 0 OR ANULADO = 1.
            SQL_WHERE += " AND (ORDENES_PAGO.ANULADO = " + IIf(chkAnulado.Checked, "1", "0").ToString() + " OR ORDENES_PAGO.ANULADO = " + IIf(chkNoanulados.Checked, "0", "1").ToString() + ")"
        End If

        If txtNumero_cierre_caja.Text <> "" Then SQL_WHERE += " AND ORDENES_PAGO.NUMERO_CIERRE_CAJA = " + txtNumero_cierre_caja.Text
        ' The blank cash-box row yields DBNull, so no cash-box condition is added.
        If txtNumero_caja.SelectedValue IsNot DBNull.Value Then SQL_WHERE += " AND ORDENES_PAGO.NUMERO_CAJA = " + txtNumero_caja.SelectedValue.ToString

        If SQL_WHERE <> "" Then
            ' Every condition starts with " AND ", and removing those five characters from the
            ' first one leaves a clean condition list.
            SQL_WHERE = SQL_WHERE.Substring(5)
        Else
            SQL_WHERE = mCONSTANTES.CONST_FILTRO_NULO
        End If

        ' Todo correcto
        cancelado = False
        ' Hide keeps the instance alive, so the caller can still read cancelado and SQL_WHERE.
        Me.Hide()

    End Sub

    Private Sub cmdBuscarProveedor_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarProveedor.Click
        ' A result of 0 means no supplier was chosen, and the existing field values are left
        ' untouched.
        Dim Numero_proveedor As Integer = oBuscar_proveedor.Buscar

        If Numero_proveedor = 0 Then
            Exit Sub
        End If

        txtNumero_proveedor.Text = Numero_proveedor.ToString
        ' The name is shown for reference only; the filter uses just the number.
        txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(Numero_proveedor)

    End Sub


    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        ' Leaves SQL_WHERE as it was, so callers must check cancelado before using it.
        Me.Hide()
    End Sub

    Private Sub txtFecha_desde_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        ' Date boxes accept the same restricted keys as the numeric fields.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERICO)
    End Sub

    Private Sub txtFecha_hasta_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMERICO)
    End Sub

    Private Sub txtNumero_documento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.ALFANUMERICO)
    End Sub

    Private Sub txtTipo_documento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        ' Typing in the type combo is limited to lowercase letters and spaces.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.LETRAS_MINUSCULAS_ESPACIOS)
    End Sub

    Private Sub frmBuscar_orden_pago_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            ' F12 runs the same validation and filter building as the Accept button.
            cmdAceptar_Click(sender, e)
        End If
    End Sub
End Class
