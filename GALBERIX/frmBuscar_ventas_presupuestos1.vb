' Collects search criteria for sales quotes and turns them into a SQL condition on
' VENTAS_PRESUPUESTOS that the caller reads back. The constructor fills four combo boxes from
' lookup tables over one connection, and each list gets an extra blank row meaning "any". The
' accept handler validates the typed numbers and dates first, then rebuilds SQL_WHERE, sets
' cancelado to False and hides the form. Cancel sets cancelado to True and hides it. Because the
' form is hidden rather than closed, both public fields stay readable on the same instance
' afterwards.
Imports Fenix_Datos_GT.mTiposGeneral

Imports Fenix_Datos_GT.mCONSTANTES

Public Class frmBuscar_ventas_presupuestos1

    ''' <summary>
    ''' Starts True and becomes False only when accept gets through every check, so a caller can
    ''' treat any other way out of the form as a cancel.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Holds conditions joined by AND with no leading WHERE keyword, or CONST_FILTRO_NULO when no
    ''' criterion was given.
    ''' </summary>
    Public SQL_WHERE As String = ""


    ''' <summary>
    ''' The four lookups share one open connection, which is disposed with the outer Using block
    ''' once all combos are bound.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Using cnCONEXION As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnCONEXION.Open()

            Using daTabla As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO", cnCONEXION)
                Dim dtTabla As New DataTable
                daTabla.Fill(dtTabla)

                ' The added row has no TIPO value, so it holds DBNull. Sorting by TIPO puts nulls
                ' first, so index 0 is this blank entry.
                Dim drNUEVO_CAMPO As DataRow = dtTabla.NewRow
                dtTabla.Rows.Add(drNUEVO_CAMPO)

                Dim bsFUENTE As New BindingSource
                bsFUENTE.DataSource = dtTabla
                bsFUENTE.Sort = "TIPO"

                txtTipo_documento.DataSource = bsFUENTE
                txtTipo_documento.ValueMember = "TIPO"
                txtTipo_documento.DisplayMember = "DESCRIPCION"
                ' Selecting the blank entry makes SelectedValue DBNull, which cmdAceptar reads as
                ' "do not filter on this field".
                txtTipo_documento.SelectedIndex = 0
            End Using
            Using daTabla As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES", cnCONEXION)
                Dim dtTabla As New DataTable
                daTabla.Fill(dtTabla)

                Dim drNUEVO_CAMPO As DataRow = dtTabla.NewRow
                dtTabla.Rows.Add(drNUEVO_CAMPO)

                Dim bsFUENTE As New BindingSource
                bsFUENTE.DataSource = dtTabla
                bsFUENTE.Sort = "TIPO"

                txtCondicion_iva.DataSource = bsFUENTE
                txtCondicion_iva.ValueMember = "TIPO"
                txtCondicion_iva.DisplayMember = "DESCRIPCION"
                txtCondicion_iva.SelectedIndex = 0
            End Using
            Using daTabla As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", cnCONEXION)
                Dim dtTabla As New DataTable
                daTabla.Fill(dtTabla)

                Dim drNUEVO_CAMPO As DataRow = dtTabla.NewRow
                dtTabla.Rows.Add(drNUEVO_CAMPO)

                Dim bsFUENTE As New BindingSource
                bsFUENTE.DataSource = dtTabla
                bsFUENTE.Sort = "TIPO"

                txtCondicion_venta.DataSource = bsFUENTE
                txtCondicion_venta.ValueMember = "TIPO"
                txtCondicion_venta.DisplayMember = "DESCRIPCION"
                txtCondicion_venta.SelectedIndex = 0
            End Using
            ' Salespeople are limited to the current REGISTRO_CUIT, which is passed as a parameter
            ' and not concatenated into the query.
            Using daTabla As New SqlClient.SqlDataAdapter("SELECT NUMERO, NOMBRE FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT", cnCONEXION)
                daTabla.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                Dim dtTabla As New DataTable
                daTabla.Fill(dtTabla)

                Dim drNUEVO_CAMPO As DataRow = dtTabla.NewRow
                ' The blank row gets an empty NOMBRE so the combo shows empty text, and a null
                ' NUMERO so it sorts first.
                drNUEVO_CAMPO.Item("numero") = DBNull.Value
                drNUEVO_CAMPO.Item("nombre") = ""
                dtTabla.Rows.Add(drNUEVO_CAMPO)

                Dim bsFUENTE As New BindingSource
                bsFUENTE.DataSource = dtTabla
                bsFUENTE.Sort = "NUMERO"

                txtNumero_vendedor.DataSource = bsFUENTE
                txtNumero_vendedor.ValueMember = "NUMERO"
                txtNumero_vendedor.DisplayMember = "NOMBRE"
                txtNumero_vendedor.SelectedIndex = 0

            End Using
        End Using

    End Sub

    Private Sub txtConcepto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.lista)
    End Sub

    Private Sub txtCondicion_iva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_iva.KeyPress
        KeyPressed(e, KeyPressedENUM.lista)
    End Sub

    Private Sub txtCondicion_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        KeyPressed(e, KeyPressedENUM.lista)
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.texto)
    End Sub

    Private Sub txtFecha_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.numeros)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.numeros)
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is attached to txtNumero2, the receipt number box.
    ''' </summary>
    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, KeyPressedENUM.numeros)
    End Sub

    ''' <summary>
    ''' F3 in the client number box runs the same client search as the search button.
    ''' </summary>
    Private Sub txtNumero_cliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdBuscarCliente_Click(sender, e)
        End If
    End Sub

    Private Sub txtNumero_cliente_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, KeyPressedENUM.numeros)
    End Sub

    Private Sub txtNumero_documento_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.numeros)
    End Sub

    ''' <summary>
    ''' Attached to txtNumero1, the point-of-sale number box.
    ''' </summary>
    Private Sub txtPunto_de_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, KeyPressedENUM.numeros)
    End Sub

    Private Sub txtTipo_comprobante_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.lista)
    End Sub

    Private Sub txtTipo_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, KeyPressedENUM.lista)
    End Sub

    ''' <summary>
    ''' Nothing changes until every filled field parses. If one fails, the handler shows a message,
    ''' focuses that box and exits, so SQL_WHERE and cancelado keep their earlier values.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim fechaDESDE As Date
        Dim fechaHASTA As Date
        Dim numeroCLIENTE As Integer
        Dim numeroDOCUMENTO As Long
        Dim numero_de_punto_de_venta As Integer

        If txtNumero1.Text <> "" AndAlso Not Integer.TryParse(txtNumero1.Text, numero_de_punto_de_venta) Then
            MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero1.Focus()
            Exit Sub
        End If

        Dim numero_de_comprobante As Integer

        If txtNumero2.Text <> "" AndAlso Not Integer.TryParse(txtNumero2.Text, numero_de_comprobante) Then
            MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero2.Focus()
            Exit Sub
        End If

        If txtNumero_cliente.Text <> "" AndAlso Not Integer.TryParse(txtNumero_cliente.Text, numeroCLIENTE) Then
            MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_cliente.Focus()
            Exit Sub
        End If

        If txtNumero_documento.Text <> "" AndAlso Not Long.TryParse(txtNumero_documento.Text, numeroDOCUMENTO) Then
            MessageBox.Show("Número de documento incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_documento.Focus()
            Exit Sub
        End If

        ' "  /  /" is the text of an empty date box with only its slash literals, so a blank date
        ' is skipped rather than rejected.
        If txtFecha_desde.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_desde.Text, fechaDESDE) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If txtFecha_hasta.Text <> "  /  /" AndAlso Not Date.TryParse(txtFecha_hasta.Text, fechaHASTA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        ' Cleared here so that pressing accept again does not append to the previous filter.
        SQL_WHERE = ""

        ' Date.Parse reads the date in the current culture's order. The date is then written as
        ' eight digits (year, month, day) inside quotes for the comparison.
        If IsDate(Me.txtFecha_desde.Text) Then
            SQL_WHERE &= " AND VENTAS_PRESUPUESTOS.FECHA >= '" & (Date.Parse(txtFecha_desde.Text)).ToString("yyyyMMdd") & "'"
        End If
        If IsDate(Me.txtFecha_hasta.Text) Then
            SQL_WHERE &= " AND VENTAS_PRESUPUESTOS.FECHA <= '" & (Date.Parse(txtFecha_hasta.Text)).ToString("yyyyMMdd") & "'"
        End If

        ' The number boxes are appended as typed, without quotes; the TryParse checks above have
        ' already confirmed they are integers.
        If Me.txtNumero1.Text <> "" Then
            SQL_WHERE &= " AND VENTAS_PRESUPUESTOS.NUMERO1 = " & txtNumero1.Text
        End If

        If Me.txtNumero2.Text <> "" Then
            SQL_WHERE &= " AND VENTAS_PRESUPUESTOS.NUMERO2 = " & txtNumero2.Text
        End If

        If Me.txtNumero_cliente.Text <> "" Then
            SQL_WHERE &= " AND VENTAS_PRESUPUESTOS.NUMERO_CLIENTE = " & txtNumero_cliente.Text
        End If

        ' A non-blank entry appends its TIPO value unquoted.
        If Me.txtTipo_documento.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE &= " AND VENTAS_PRESUPUESTOS.TIPO_DOCUMENTO = " & txtTipo_documento.SelectedValue.ToString
        End If

        If Me.txtNumero_documento.Text <> "" Then
            ' The document number is the only numeric criterion compared as a quoted string.
            SQL_WHERE &= " AND VENTAS_PRESUPUESTOS.NUMERO_DOCUMENTO = '" & txtNumero_documento.Text & "'"
        End If

        If Me.txtCondicion_iva.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE &= " AND VENTAS_PRESUPUESTOS.CONDICION_IVA = " & txtCondicion_iva.SelectedValue.ToString
        End If

        If Me.txtCondicion_venta.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE &= " AND VENTAS_PRESUPUESTOS.CONDICION_VENTA = " & txtCondicion_venta.SelectedValue.ToString
        End If

        If txtDescripcion.Text <> "" Then
            ' Single quotes are doubled, and each space becomes a % wildcard. For example, "mesa
            ' roja" becomes LIKE '%mesa%roja%', which matches both words in that order with
            ' anything between them.
            SQL_WHERE &= " AND VENTAS_PRESUPUESTOS.DESCRIPCION LIKE '%" & txtDescripcion.Text.Replace("'", "''").Replace(" ", "%") & "%'"
        End If

        ' SQL evaluates AND before OR. With only chkAnulado ticked, the condition is (ANULADO = 1
        ' AND 1 = 1 OR ANULADO = 0 AND 1 = 0), so only cancelled quotes match. With neither box
        ' ticked, both branches are false and no rows match. With both ticked, no condition is
        ' added.
        If Not chkAnulado.Checked Or Not chkNoanulados.Checked Then
            SQL_WHERE &= " AND (VENTAS_PRESUPUESTOS.ANULADO = 1 AND " & IIf(chkAnulado.Checked, "1 = 1", "1 = 0").ToString & " OR " & _
                "VENTAS_PRESUPUESTOS.ANULADO = 0 AND " & IIf(chkNoanulados.Checked, "1 = 1", "1 = 0").ToString & ")"
        End If

        ' This check also tests for Nothing, so the vendor filter is added only when a real number
        ' is selected.
        If Not txtNumero_vendedor.SelectedValue Is Nothing And txtNumero_vendedor.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE &= " AND VENTAS_PRESUPUESTOS.NUMERO_VENDEDOR = " & txtNumero_vendedor.SelectedValue.ToString
        End If

        ' Every condition starts with " AND ", which is five characters. Substring(5) removes the
        ' first one, so " AND X = 1 AND Y = 2" becomes "X = 1 AND Y = 2".
        If SQL_WHERE <> "" Then
            SQL_WHERE = SQL_WHERE.Substring(5)
        Else
            SQL_WHERE = CONST_FILTRO_NULO
        End If

        ' Set only after the filter is complete, so a caller that sees False can rely on
        ' SQL_WHERE.
        cancelado = False

        ' Hide keeps this instance and its public fields alive for the caller.
        Me.Hide()

    End Sub

    ''' <summary>
    ''' A result of 0 is taken as "no client chosen" and leaves both client boxes as they were.
    ''' Otherwise the number is shown and the name is looked up by that number.
    ''' </summary>
    Private Sub cmdBuscarCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarCliente.Click
        Dim NUMERO As Integer = oBuscar_cliente.Buscar()
        If NUMERO <> 0 Then
            txtNumero_cliente.Text = NUMERO.ToString
            txtNombre_cliente.Text = Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO)
        End If
    End Sub

    ''' <summary>
    ''' Leaves SQL_WHERE untouched, so the caller must check cancelado before using it.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub


    ''' <summary>
    ''' These are the handlers actually attached to the two date boxes, and they restrict the boxes
    ''' to numeric input.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.numeros)
    End Sub


    Private Sub txtFecha_hasta_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.numeros)
    End Sub

    Private Sub txtTipo_regimen_facturacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.lista)
    End Sub

    Private Sub txtTipo_tipo_forma_emision_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.lista)
    End Sub

    Private Sub txtFecha_hasta_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.numeros)
    End Sub

    Private Sub txtFecha_hasta_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.numeros)
    End Sub


    ''' <summary>
    ''' F12 on the form runs the same validation and filter building as the accept button.
    ''' </summary>
    Private Sub frmBuscar_ventas_factura1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If

    End Sub

    Private Sub txtLetra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.texto)
    End Sub

    ''' <summary>
    ''' Unlike the other combo boxes, which use the lista mode, the salesperson combo uses the texto
    ''' mode.
    ''' </summary>
    Private Sub txtNumero_vendedor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_vendedor.KeyPress
        KeyPressed(e, KeyPressedENUM.texto)
    End Sub
End Class
