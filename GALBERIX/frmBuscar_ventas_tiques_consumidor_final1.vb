' Collects search criteria for point-of-sale tiques and turns them into a SQL condition for a
' caller that shows this dialog and then reads two public fields. The constructor fills five
' drop-downs from lookup tables, each with an extra blank row that means "no filter". On accept,
' cmdAceptar_Click validates the typed numbers and dates and requires at least one payment option.
' It then appends one " AND ..." clause per filled criterion against PUNTOS_VENTAS_TIQUES,
' expressing receipt criteria as correlated EXISTS subqueries on RECIBOS and RECIBOS_TIQUES.
' Accept and cancel both only hide the form, so CANCELADO and SQL_WHERE stay readable; F3 runs the
' client search, F12 runs accept, and keystrokes go to the shared KeyPressed routine.
Imports Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports System.Math
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.oTABLA_CLIENTES

Public Class frmBuscar_ventas_tiques_consumidor_final1

    ''' <summary>
    ''' Starts True, so closing the dialog any way other than a successful accept reports a
    ''' cancellation; cmdAceptar_Click is the only place that sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Holds the filter built on accept: a condition with no WHERE keyword whose clauses name
    ''' PUNTOS_VENTAS_TIQUES columns, so the caller must use it in a query over that table. A failed
    ''' validation leaves its previous value untouched, because it is only reset after all checks
    ''' pass.
    ''' </summary>
    Public SQL_WHERE As String = ""

    ''' <summary>
    ''' Loads every lookup list before the dialog is shown. The first three queries share one opened
    ''' connection; the last two give the adapter the connection string, so Fill opens and closes a
    ''' connection of its own.
    ''' </summary>
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        Using sqlCON As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            sqlCON.Open()

            Using sqlDAB As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE", sqlCON)
                Dim sqlDTT As New DataTable
                sqlDAB.Fill(sqlDTT)
                ' The appended row has every column DBNull; it is the "any type" choice, and
                ' cmdAceptar_Click skips the filter when SelectedValue is DBNull.
                Dim sqlROW As DataRow = sqlDTT.NewRow()
                sqlDTT.Rows.Add(sqlROW)

                Dim sqlBDS As New BindingSource
                sqlBDS.DataSource = sqlDTT
                sqlBDS.Sort = "DESCRIPCION"
                txtTipo_comprobante.DataSource = sqlBDS
                txtTipo_comprobante.ValueMember = "TIPO"
                txtTipo_comprobante.DisplayMember = "DESCRIPCION"
                ' Index 0 is the blank row because a DataView sort places null values before all
                ' others; the same holds for each of the five lists.
                txtTipo_comprobante.SelectedIndex = 0
            End Using

            Using sqlDAB As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", sqlCON)
                Dim sqlDTT As New DataTable
                sqlDAB.Fill(sqlDTT)
                Dim sqlROW As DataRow = sqlDTT.NewRow()
                sqlDTT.Rows.Add(sqlROW)

                Dim sqlBDS As New BindingSource
                sqlBDS.DataSource = sqlDTT
                sqlBDS.Sort = "TIPO"
                txtCondicion_venta.DataSource = sqlBDS
                txtCondicion_venta.ValueMember = "TIPO"
                txtCondicion_venta.DisplayMember = "DESCRIPCION"
                txtCondicion_venta.SelectedIndex = 0
            End Using

            ' Only sellers whose REGISTRO_CUIT equals the module-level REGISTRO_CUIT are listed.
            Using sqlDAB As New SqlDataAdapter("SELECT NUMERO, NOMBRE FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = " & REGISTRO_CUIT, sqlCON)
                Dim sqlDTT As New DataTable
                sqlDAB.Fill(sqlDTT)

                'Crear una nueva fila para el DataTable
                Dim newRow As DataRow = sqlDTT.NewRow()
                ' NUMERO is DBNull so the blank choice yields DBNull as SelectedValue, while
                ' NOMBRE is an empty string so the list shows an empty entry.
                newRow("numero") = DBNull.Value
                newRow("nombre") = "" ' Valor vacío para el nombre
                sqlDTT.Rows.Add(newRow)

                Dim sqlBDS As New BindingSource
                sqlBDS.DataSource = sqlDTT
                sqlBDS.Sort = "NUMERO"
                txtNumero_vendedor.DataSource = sqlBDS
                txtNumero_vendedor.ValueMember = "NUMERO"
                txtNumero_vendedor.DisplayMember = "NOMBRE"
                txtNumero_vendedor.SelectedIndex = 0
            End Using
        End Using
        ' For locales the blank row is recognised later by SelectedIndex 0 rather than by its
        ' value, so it must stay first after sorting by NUMERO.
        Using sqlDAB As New SqlDataAdapter("SELECT NUMERO, DESCRIPCION FROM TABLA_LOCALES", CADENA_CONEXION_SQLSERVER)
            Dim sqlDTL As New DataTable
            sqlDAB.Fill(sqlDTL)

            '(2021-12-15) (FASE-1)
            Dim miFILA As DataRow = sqlDTL.NewRow()
            sqlDTL.Rows.Add(miFILA)

            Dim sqlBDS As New BindingSource
            sqlBDS.DataSource = sqlDTL
            sqlBDS.Sort = "NUMERO"
            txtNumero_local.ValueMember = "NUMERO"
            txtNumero_local.DisplayMember = "DESCRIPCION"
            txtNumero_local.DataSource = sqlBDS
            txtNumero_local.SelectedIndex = 0
        End Using

        ' Each caja is shown as number and description joined, e.g. number 3 with description
        ' Mostrador displays "3 - Mostrador"; LTRIM removes the leading spaces STR pads the number
        ' with.
        Using sqlDAB As New SqlDataAdapter("SELECT NUMERO, LTRIM(STR(NUMERO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TABLA_CAJAS", CADENA_CONEXION_SQLSERVER)
            Dim sqlDTL As New DataTable
            sqlDAB.Fill(sqlDTL)

            '(2021-12-15) (FASE-1)
            Dim miFILA As DataRow = sqlDTL.NewRow()
            sqlDTL.Rows.Add(miFILA)

            Dim sqlBDS As New BindingSource
            sqlBDS.DataSource = sqlDTL
            sqlBDS.Sort = "NUMERO"
            txtNumero_caja.ValueMember = "NUMERO"
            txtNumero_caja.DisplayMember = "DESCRIPCION"
            txtNumero_caja.DataSource = sqlBDS
            txtNumero_caja.SelectedIndex = 0
        End Using
    End Sub

    ''' <summary>
    ''' Keystrokes in each field go through the shared KeyPressed routine, and the second argument
    ''' picks its mode; this list uses NORMAL_NO_VALIDAR.
    ''' </summary>
    Private Sub txtCondicion_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        KeyPressed(e, NORMAL_NO_VALIDAR)
    End Sub

    ''' <summary>
    ''' Handles txtNumero2, the comprobante number, in NUMERO mode.
    ''' </summary>
    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, NUMERO)
    End Sub

    ''' <summary>
    ''' F3 in the client box runs the same search as the button, filling both number and name.
    ''' </summary>
    Private Sub txtNumero_cliente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNumero_cliente.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdBuscarCliente_Click(sender, e)
        End If
    End Sub

    Private Sub txtNumero_cliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, NUMERO)
    End Sub

    ''' <summary>
    ''' Handles txtNumero1, the punto de venta box, in NUMERO mode.
    ''' </summary>
    Private Sub txtPunto_de_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, NUMERO)
    End Sub

    Private Sub txtTipo_comprobante_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_comprobante.KeyPress
        KeyPressed(e, NORMAL_NO_VALIDAR)
    End Sub

    ''' <summary>
    ''' Works in two phases. First each non-empty field is parsed, and the first failure shows a
    ''' message, focuses that field and leaves without touching SQL_WHERE or CANCELADO. Then the
    ''' filter is rebuilt from scratch.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim COMPROBANTE_NUMERO1 As Int32
        ' Empty means no filter. A value too large for Int32, such as 3000000000, fails TryParse
        ' and is rejected, so only text that parses as Int32 reaches the clause built later.
        If txtNumero1.Text <> "" Then
            If Not Int32.TryParse(txtNumero1.Text, COMPROBANTE_NUMERO1) Then
                MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                txtNumero1.Focus()
                Exit Sub
            End If
        End If

        Dim COMPROBANTE_NUMERO2 As Int32
        If txtNumero2.Text <> "" Then
            If Not Int32.TryParse(txtNumero2.Text, COMPROBANTE_NUMERO2) Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                txtNumero2.Focus()
                Exit Sub
            End If
        End If

        Dim CLIENTE_NUMERO As Int32
        If txtNumero_cliente.Text <> "" Then
            If Not Int32.TryParse(txtNumero_cliente.Text, CLIENTE_NUMERO) Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                txtNumero_cliente.Focus()
                Exit Sub
            End If
        End If

        Dim FECHA_DESDE As Date
        Dim FECHA_HASTA As Date
        ' The date boxes are masked, and "  /  /" is the text of an unfilled mask, so only a box
        ' with something typed is checked; anything else must parse as a date in the current
        ' culture.
        If txtFecha_desde.Text <> "  /  /" Then
            If Not Date.TryParse(txtFecha_desde.Text, FECHA_DESDE) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        End If
        If txtFecha_hasta.Text <> "  /  /" Then
            If Not Date.TryParse(txtFecha_hasta.Text, FECHA_HASTA) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        End If


        ' Receipt numbers follow the same rule: an empty box is skipped, and anything else must
        ' parse as Int32 before it is put into the EXISTS subqueries.
        Dim RECIBO_NUMERO1 As Int32
        If txtNumero_recibo_numero1.Text <> "" Then
            If Not Int32.TryParse(txtNumero_recibo_numero1.Text, RECIBO_NUMERO1) Then
                MessageBox.Show("Número de orden de pago incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                txtNumero_recibo_numero1.Focus()
                Exit Sub
            End If
        End If

        Dim RECIBO_NUMERO2 As Int32
        If txtNumero_recibo_numero2.Text <> "" Then
            If Not Int32.TryParse(txtNumero_recibo_numero2.Text, RECIBO_NUMERO2) Then
                MessageBox.Show("Número de orden de pago incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                txtNumero_recibo_numero2.Focus()
                Exit Sub
            End If
        End If

        Dim FECHA_RECIBO_DESDE As Date
        Dim FECHA_RECIBO_HASTA As Date
        If txtFecha_recibo_desde.Text <> "  /  /" Then
            If Not Date.TryParse(txtFecha_recibo_desde.Text, FECHA_RECIBO_DESDE) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                txtFecha_recibo_desde.Focus()
                Exit Sub
            End If
        End If
        If txtFecha_recibo_hasta.Text <> "  /  /" Then
            If Not Date.TryParse(txtFecha_recibo_hasta.Text, FECHA_RECIBO_HASTA) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                txtFecha_recibo_hasta.Focus()
                Exit Sub
            End If
        End If

        ' The cierre de caja number is validated the same way before it is appended to the filter
        ' as typed.
        Dim NUMERO_CIERRE_CAJA As Int32
        If txtNumero_cierre_caja.Text <> "" Then
            If Not Int32.TryParse(txtNumero_cierre_caja.Text, NUMERO_CIERRE_CAJA) Then
                MessageBox.Show("Nº de cierre de caja inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                txtNumero_cierre_caja.Focus()
                Exit Sub
            End If
        End If

        ' At least one payment box must be ticked, because with both unticked the payment clause
        ' below matches no row. The tab holding them is brought to the front first so the user
        ' sees them.
        If Not chkCobrado.Checked And Not chkFalta_cobrar.Checked Then
            TabControl1.SelectedIndex = 1
            MostrarError("Indique al menos una de las opciones de pago.", "ATENCION", "BUSCAR > VENTAS > FACTURAS", Nothing)
            chkCobrado.Focus()
            Exit Sub
        End If


        ' Reset so an instance reused after an earlier accept drops old clauses. Each clause
        ' appended below starts with " AND ", which is stripped once at the end.
        SQL_WHERE = ""
        ' The blank row gives DBNull, so no type filter is added.
        If txtTipo_comprobante.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE &= " AND PUNTOS_VENTAS_TIQUES.TIPO_COMPROBANTE = " & txtTipo_comprobante.SelectedValue.ToString()
        End If
        ' Dates are written as yyyyMMdd literals, a form SQL Server reads the same under any
        ' language setting. IsDate is false for an unfilled mask, so empty boxes add nothing.
        If IsDate(txtFecha_desde.Text) Then
            SQL_WHERE &= " AND PUNTOS_VENTAS_TIQUES.FECHA >= '" & Date.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        End If

        If IsDate(txtFecha_hasta.Text) Then
            SQL_WHERE &= " AND PUNTOS_VENTAS_TIQUES.FECHA <= '" & Date.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
        End If
        ' Single quotes are doubled so the letter stays inside the string literal.
        If txtLetra.Text <> "" Then
            SQL_WHERE &= " AND PUNTOS_VENTAS_TIQUES.LETRA = '" & txtLetra.Text.Replace("'", "''") & "'"
        End If
        ' Appended as typed; the first phase ensured it parses as Int32.
        If txtNumero1.Text <> "" Then
            SQL_WHERE &= " AND PUNTOS_VENTAS_TIQUES.NUMERO1 = " & txtNumero1.Text
        End If
        If txtNumero2.Text <> "" Then
            SQL_WHERE &= " AND PUNTOS_VENTAS_TIQUES.NUMERO2 = " & txtNumero2.Text
        End If
        If txtNumero_cliente.Text <> "" Then
            SQL_WHERE &= " AND PUNTOS_VENTAS_TIQUES.NUMERO_CLIENTE = " & txtNumero_cliente.Text
        End If
        If txtCondicion_venta.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE &= " AND PUNTOS_VENTAS_TIQUES.CONDICION_VENTA = " & txtCondicion_venta.SelectedValue.ToString()
        End If
        ' Checks Nothing as well as DBNull, unlike the other lists; either one means no seller
        ' filter.
        If Not (txtNumero_vendedor.SelectedValue Is Nothing Or txtNumero_vendedor.SelectedValue Is DBNull.Value) Then
            SQL_WHERE &= " AND PUNTOS_VENTAS_TIQUES.NUMERO_VENDEDOR = " & txtNumero_vendedor.SelectedValue.ToString()
        End If
        ' AND binds tighter than OR, so this reads (paid = total AND cobrado) OR (paid <> total
        ' AND falta cobrar). With only Cobrado ticked it becomes "... AND 1 = 1 OR ... AND 1 = 0",
        ' keeping only fully paid tiques; with both ticked both kinds are kept. This clause is
        ' appended on every accept.
        SQL_WHERE &= " AND (PUNTOS_VENTAS_TIQUES.IMPORTE_PAGADO = PUNTOS_VENTAS_TIQUES.IMPORTE_TOTAL AND " & IIf(chkCobrado.Checked, "1 = 1", "1 = 0").ToString() & " OR PUNTOS_VENTAS_TIQUES.IMPORTE_PAGADO <> PUNTOS_VENTAS_TIQUES.IMPORTE_TOTAL AND " & IIf(chkFalta_cobrar.Checked, "1 = 1", "1 = 0").ToString() & ")"


        If txtNumero_recibo_numero1.Text <> "" Then
            ' Each receipt criterion adds its own EXISTS, tied to the current tique through
            ' REGISTRO_CUIT and REGISTRO_FACTURA. When a receipt number and a receipt date are
            ' both given, two different receipts linked to the same tique can satisfy them
            ' separately. The text was padded on LostFocus, e.g. 12 becomes 00012, which SQL still
            ' reads as the number 12.
            Dim SUBQUERY As String = ("SELECT * FROM RECIBOS INNER JOIN RECIBOS_TIQUES ON RECIBOS_TIQUES.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND RECIBOS_TIQUES.REGISTRO = RECIBOS.REGISTRO AND RECIBOS_TIQUES.REGISTRO_CUIT = PUNTOS_VENTAS_TIQUES.REGISTRO_CUIT AND RECIBOS_TIQUES.REGISTRO_FACTURA = PUNTOS_VENTAS_TIQUES.REGISTRO WHERE RECIBOS.NUMERO1 = " & txtNumero_recibo_numero1.Text)
            SQL_WHERE &= " AND EXISTS (" & SUBQUERY & ")"
        End If


        If txtNumero_recibo_numero2.Text <> "" Then
            Dim SUBQUERY As String = ("SELECT * FROM RECIBOS INNER JOIN RECIBOS_TIQUES ON RECIBOS_TIQUES.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND RECIBOS_TIQUES.REGISTRO = RECIBOS.REGISTRO AND RECIBOS_TIQUES.REGISTRO_CUIT = PUNTOS_VENTAS_TIQUES.REGISTRO_CUIT AND RECIBOS_TIQUES.REGISTRO_FACTURA = PUNTOS_VENTAS_TIQUES.REGISTRO WHERE RECIBOS.NUMERO2 = " & txtNumero_recibo_numero2.Text)
            SQL_WHERE &= " AND EXISTS (" & SUBQUERY & ")"
        End If


        If txtFecha_recibo_desde.Text <> "  /  /" Then
            ' Uses the already parsed FECHA_RECIBO_DESDE instead of parsing the text again,
            ' formatted as yyyyMMdd.
            Dim SUBQUERY As String = ("SELECT * FROM RECIBOS INNER JOIN RECIBOS_TIQUES ON RECIBOS_TIQUES.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND RECIBOS_TIQUES.REGISTRO = RECIBOS.REGISTRO AND RECIBOS_TIQUES.REGISTRO_CUIT = PUNTOS_VENTAS_TIQUES.REGISTRO_CUIT AND RECIBOS_TIQUES.REGISTRO_FACTURA = PUNTOS_VENTAS_TIQUES.REGISTRO WHERE RECIBOS.FECHA >= '" & Strings.Format(FECHA_RECIBO_DESDE, "yyyyMMdd") & "'")
            SQL_WHERE &= " AND EXISTS (" & SUBQUERY & ")"
        End If

        If txtFecha_recibo_hasta.Text <> "  /  /" Then
            ' Same as the lower bound, using the parsed FECHA_RECIBO_HASTA as an inclusive upper
            ' limit on RECIBOS.FECHA.
            Dim SUBQUERY As String = ("SELECT * FROM RECIBOS INNER JOIN RECIBOS_TIQUES ON RECIBOS_TIQUES.REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND RECIBOS_TIQUES.REGISTRO = RECIBOS.REGISTRO AND RECIBOS_TIQUES.REGISTRO_CUIT = PUNTOS_VENTAS_TIQUES.REGISTRO_CUIT AND RECIBOS_TIQUES.REGISTRO_FACTURA = PUNTOS_VENTAS_TIQUES.REGISTRO WHERE RECIBOS.FECHA <= '" & Strings.Format(FECHA_RECIBO_HASTA, "yyyyMMdd") & "'")
            SQL_WHERE &= " AND EXISTS (" & SUBQUERY & ")"
        End If


        '(2021-12-15) (FASE-1)
        If txtNumero_local.SelectedIndex <> 0 Then
            ' Index 0 is the blank local row, so any other selection filters by its NUMERO.
            SQL_WHERE &= " AND PUNTOS_VENTAS_TIQUES.NUMERO_LOCAL = " & txtNumero_local.SelectedValue.ToString()
        End If

        If txtNumero_cierre_caja.Text <> "" Then
            SQL_WHERE &= " AND PUNTOS_VENTAS_TIQUES.NUMERO_CIERRE_CAJA = " & txtNumero_cierre_caja.Text
        End If


        ' The blank caja row gives DBNull and adds no filter.
        If txtNumero_caja.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE &= " AND PUNTOS_VENTAS_TIQUES.NUMERO_CAJA = " & txtNumero_caja.SelectedValue.ToString()
        End If

        ' Removes the leading " AND " (five characters), e.g. " AND X = 1 AND Y = 2" becomes "X =
        ' 1 AND Y = 2".
        If SQL_WHERE <> "" Then
            SQL_WHERE = SQL_WHERE.Substring(5)
        Else
            SQL_WHERE = CONST_FILTRO_NULO
        End If

        ' Hide keeps the instance alive so the caller can read CANCELADO and SQL_WHERE. CANCELADO
        ' becomes False only here, after every check has passed.
        CANCELADO = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Opens the client search. A result of 0 is treated as no selection and leaves both boxes
    ''' unchanged; otherwise the name is looked up by that number and shown.
    ''' </summary>
    Private Sub cmdBuscarCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCliente.Click
        Dim NUMERO As Int32 = oBuscar_cliente.Buscar()
        If NUMERO <> 0 Then
            txtNumero_cliente.Text = NUMERO.ToString()
            txtNombre_cliente.Text = SELECT_NOMBRE(NUMERO)
        End If
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Set back to True because an earlier accept on the same instance may have left it False.
        CANCELADO = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The date boxes take keystrokes in NUMERO mode; the mask supplies the slashes.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, NUMERO)
    End Sub

    Private Sub txtFecha_hasta_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, NUMERO)
    End Sub

    ''' <summary>
    ''' F12 received by the form's KeyDown runs the full accept path, validation included.
    ''' </summary>
    Private Sub frmBuscar_ventas_factura1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets typing replace the whole old value; the receipt and cierre boxes
    ''' below do the same.
    ''' </summary>
    Private Sub txtLetra_GotFocus(sender As Object, e As System.EventArgs) Handles txtLetra.GotFocus
        txtLetra.SelectAll()
    End Sub

    Private Sub txtLetra_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLetra.KeyPress
        KeyPressed(e, LETRA)
    End Sub

    ''' <summary>
    ''' The seller list uses LETRA mode, unlike the other drop-downs.
    ''' </summary>
    Private Sub txtNumero_vendedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_vendedor.KeyPress
        KeyPressed(e, LETRA)
    End Sub

    Private Sub txtNumero_orden_pago_numero1_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_recibo_numero1.GotFocus
        txtNumero_recibo_numero1.SelectAll()
    End Sub


    Private Sub txtNumero_orden_pago_numero1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_recibo_numero1.KeyPress
        KeyPressed(e, NUMERO)
    End Sub

    Private Sub txtNumero_orden_pago_numero2_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_recibo_numero2.GotFocus
        txtNumero_recibo_numero2.SelectAll()
    End Sub

    Private Sub txtNumero_orden_pago_numero2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_recibo_numero2.KeyPress
        KeyPressed(e, NUMERO)
    End Sub

    Private Sub txtFecha_orden_pago_desde_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_recibo_desde.GotFocus
        txtFecha_recibo_desde.SelectAll()
    End Sub

    Private Sub txtFecha_orden_pago_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_recibo_desde.KeyPress
        KeyPressed(e, NUMERO)
    End Sub

    Private Sub txtFecha_orden_pago_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_recibo_hasta.GotFocus
        txtFecha_recibo_hasta.SelectAll()
    End Sub

    Private Sub txtFecha_orden_pago_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_recibo_hasta.KeyPress
        KeyPressed(e, NUMERO)
    End Sub

    ''' <summary>
    ''' Pads the receipt's first number to five digits once it parses, e.g. 7 shows as 00007. Text
    ''' that does not parse is left for cmdAceptar_Click to reject.
    ''' </summary>
    Private Sub txtNumero_orden_pago_numero1_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_recibo_numero1.LostFocus
        Dim NUMERO As Int32
        If Int32.TryParse(txtNumero_recibo_numero1.Text, NUMERO) Then
            txtNumero_recibo_numero1.Text = Strings.Format(NUMERO, "00000")
        End If
    End Sub

    ''' <summary>
    ''' Pads the second receipt number to eight digits, e.g. 123 shows as 00000123; text that does
    ''' not parse is left unchanged.
    ''' </summary>
    Private Sub txtNumero_orden_pago_numero2_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_recibo_numero2.LostFocus
        Dim NUMERO As Int32
        If Int32.TryParse(txtNumero_recibo_numero2.Text, NUMERO) Then
            txtNumero_recibo_numero2.Text = Strings.Format(NUMERO, "00000000")
        End If
    End Sub

    Private Sub txtNumero_cierre_caja_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_cierre_caja.GotFocus
        txtNumero_cierre_caja.SelectAll()
    End Sub

    Private Sub txtNumero_cierre_caja_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_cierre_caja.KeyPress
        KeyPressed(e, NUMERO)
    End Sub

    ''' <summary>
    ''' The caja list uses NORMAL_NO_VALIDAR mode, like the comprobante type and sale condition
    ''' lists.
    ''' </summary>
    Private Sub txtNumero_caja_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_caja.KeyPress
        KeyPressed(e, NORMAL_NO_VALIDAR)
    End Sub
End Class
