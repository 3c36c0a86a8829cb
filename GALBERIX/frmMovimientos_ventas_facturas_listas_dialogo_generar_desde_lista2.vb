' A dialog that gathers the settings for generating draft electronic invoices from one stored
' billing list. The constructor fills four lookup combos. Load then reads the list selected by
' registro_lista, so that field must be set before the form loads, and shows the list's receipts
' in the grid. The generate button validates every input, clears cancelado and hides the form. The
' cancel paths set cancelado and hide it. Hiding rather than closing keeps the instance and its
' control values available to the code that showed it.
Imports Fenix_Datos_GT.mTiposGeneral
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_ventas_facturas_listas_dialogo_generar_desde_lista2
    ''' <summary>
    ''' Starts as True, so any exit other than a successful generate reports cancellation. Only
    ''' GenerarBorradoresToolStripButton_Click sets it to False.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Key of the TABLA_LISTAS_FACTURACION row for the current CUIT. Load reads dt0.Rows(0), so a
    ''' value that matches no row throws there.
    ''' </summary>
    Public registro_lista As Integer

    ''' <summary>
    ''' Opens one connection and runs all four lookup queries on it before the form loads, so the
    ''' combos already have items when Load preselects the concept.
    ''' </summary>
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)

            cn.Open()
            ' STR pads the number and LTRIM strips the padding, so TIPO 2 with a description of X
            ' displays as "2 - X".
            Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, LTRIM(STR(TIPO)) + ' - ' + DESCRIPCION AS DESCRIPCION FROM TIPOS_CONCEPTO_FE", cn)

                Dim dt As New DataTable
                da.Fill(dt)
                Dim bs As New BindingSource
                bs.DataSource = dt
                ' Sorting on the BindingSource orders the items by TIPO, because the query has no
                ' ORDER BY.
                bs.Sort = "TIPO"
                txtConcepto.ValueMember = "TIPO"
                txtConcepto.DisplayMember = "DESCRIPCION"
                txtConcepto.DataSource = bs
                ' Leaves no concept selected until Load copies the list's tipo_concepto_fe.
                txtConcepto.SelectedIndex = -1

            End Using

            ' Lists only active sellers of the current CUIT. Unlike the other combos,
            ' SelectedIndex is not reset to -1, so the first seller in NUMERO order stays
            ' selected.
            Using da As New SqlClient.SqlDataAdapter("SELECT NUMERO, LTRIM(STR(NUMERO)) + ' - ' + NOMBRE AS NOMBRE FROM TABLA_VENDEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND ACTIVO = 1", cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                Dim dt As New DataTable
                da.Fill(dt)
                Dim bs As New BindingSource
                bs.DataSource = dt
                bs.Sort = "NUMERO"
                txtNumero_vendedor.DataSource = bs
                txtNumero_vendedor.ValueMember = "NUMERO"
                txtNumero_vendedor.DisplayMember = "NOMBRE"

            End Using

            ' The CByte(0) is concatenated as the text 0, so the query excludes the row whose TIPO
            ' is 0.
            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_CONTROL_ENTREGA_FACTURA WHERE TIPO <> " & CByte(0), cn)

                Dim dt As New DataTable
                da.Fill(dt)
                Dim bs As New BindingSource
                bs.DataSource = dt
                bs.Sort = "TIPO"
                txtTipo_control_entrega.DataSource = bs
                txtTipo_control_entrega.ValueMember = "TIPO"
                txtTipo_control_entrega.DisplayMember = "DESCRIPCION"
                txtTipo_control_entrega.SelectedIndex = -1

            End Using

            ' Filters the same way as the delivery-control query, leaving out TIPO 0.
            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_ACTUALIZACION_STOCK WHERE TIPO <> " & CByte(0), cn)

                Dim dt As New DataTable
                da.Fill(dt)
                Dim bs As New BindingSource
                bs.DataSource = dt
                bs.Sort = "TIPO"
                txtTipo_actualizacion_stock.DataSource = bs
                txtTipo_actualizacion_stock.ValueMember = "TIPO"
                txtTipo_actualizacion_stock.DisplayMember = "DESCRIPCION"
                txtTipo_actualizacion_stock.SelectedIndex = -1

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' F12 behaves exactly like the cancel button.
    ''' </summary>
    Private Sub frmMovimientos_ventas_facturas_listas_dialogo_generar_desde_lista2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F12 Then cmdCancelar_Click(sender, e) 'VOLVER

    End Sub

    Private Sub frmMovimientosVentasFacturasListas_generar_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim dt0 As New DataTable

        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Using da0 As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_LISTAS_FACTURACION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cn)
                da0.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da0.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro_lista)
                da0.Fill(dt0)
            End Using
            ' The same list description fills the read-only template name and the editable
            ' description, which the user may change.
            txtPlantilla.Text = dt0.Rows(0).Item("descripcion").ToString
            txtDescripcion.Text = dt0.Rows(0).Item("descripcion").ToString
            ' Setting SelectedValue fires txtConcepto_SelectedIndexChanged, which enables or
            ' disables the three period dates to match the list's concept.
            txtConcepto.SelectedValue = dt0.Rows(0).Item("tipo_concepto_fe")
            ' The LEFT JOIN keeps receipts whose client is not found. Their NOMBRE is null, and
            ' SQL Server sorts nulls before named clients.
            Using da As New SqlClient.SqlDataAdapter("SELECT TABLA_LISTAS_FACTURACION_COMPROBANTES.*, TABLA_CLIENTES.NOMBRE FROM TABLA_LISTAS_FACTURACION_COMPROBANTES LEFT JOIN TABLA_CLIENTES ON TABLA_CLIENTES.REGISTRO_CUIT = TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_CUIT AND TABLA_CLIENTES.NUMERO = TABLA_LISTAS_FACTURACION_COMPROBANTES.NUMERO_CLIENTE WHERE TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_LISTAS_FACTURACION_COMPROBANTES.REGISTRO_LISTA = @REGISTRO_LISTA ORDER BY TABLA_CLIENTES.NOMBRE", cn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_LISTA", registro_lista)
                Dim dt1 As New DataTable
                da.Fill(dt1)
                ' Turning off AutoGenerateColumns means only the columns defined on the grid are
                ' shown, not every column of the table.
                dg.AutoGenerateColumns = False
                dg.DataSource = dt1
            End Using
        End Using

        ' Uses the CUIT's stored receipt date when one exists and today otherwise, always shown as
        ' dd/MM/yyyy.
        If oTABLA_CUITS.SELECT_FE_FECHA_COMPROBANTES(REGISTRO_CUIT) <> Nothing Then
            txtFecha.Text = Format(oTABLA_CUITS.SELECT_FE_FECHA_COMPROBANTES(REGISTRO_CUIT), "dd/MM/yyyy")
        Else
            txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
        End If

    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click

        ' Resets to True even if an earlier generate attempt had cleared it.
        cancelado = True
        ' Hide keeps the form instance alive.
        Me.Hide()

    End Sub

    Private Sub ToolStripLabel1_Click(sender As System.Object, e As EventArgs) Handles ToolStripLabel1.Click

        ' The toolbar label is a second cancel control.
        cmdCancelar_Click(sender, e)

    End Sub

    Private Sub GenerarBorradoresToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles GenerarBorradoresToolStripButton.Click

        Dim fecha As DateTime

        ' TryParse uses the current culture's date format. The issue date is always required,
        ' whatever the concept.
        If DateTime.TryParse(txtFecha.Text, fecha) = False Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Exit Sub
        End If

        If txtConcepto.SelectedValue Is Nothing Then
            MessageBox.Show("Indique un concepto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtConcepto.Focus()
            Exit Sub
        End If
        ' Concept 1 is the only one that needs no period. For any other concept, IsDate fails on
        ' the blank mask, so a missing start date is caught here.
        If CByte(txtConcepto.SelectedValue) <> 1 And IsDate(txtFecha_desde.Text) = False Then
            MessageBox.Show("El tipo de concepto exige una fecha.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If
        If CByte(txtConcepto.SelectedValue) <> 1 Then
            ' The literal "  /  /" is the text of an empty date mask. With a concept other than 1,
            ' the start, end and payment due dates must all be filled.
            If txtFecha_desde.Text = "  /  /" Then
                MessageBox.Show("El tipo de concepto exige una fecha.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Exit Sub
            End If
            If txtFecha_hasta.Text = "  /  /" Then
                MessageBox.Show("El tipo de concepto exige una fecha.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
            If txtFecha_vencimiento_pago.Text = "  /  /" Then
                MessageBox.Show("El tipo de concepto exige una fecha.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_vencimiento_pago.Focus()
                Exit Sub
            End If
        End If
        ' Any period date that was typed must be a valid date, whatever the concept.
        If txtFecha_desde.Text <> "  /  /" Then
            If IsDate(txtFecha_desde.Text) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        End If
        If txtFecha_hasta.Text <> "  /  /" Then
            If IsDate(txtFecha_hasta.Text) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        End If
        If txtFecha_vencimiento_pago.Text <> "  /  /" Then
            If IsDate(txtFecha_vencimiento_pago.Text) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_vencimiento_pago.Focus()
                Exit Sub
            End If
        End If

        ' An empty description is only a warning. No is the default button, so pressing Enter
        ' returns to the field.
        If txtDescripcion.Text = "" Then
            Select Case MessageBox.Show("No estableció una descripción." & vbNewLine & "Ignora esta advertencia y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                Case DialogResult.No
                    txtDescripcion.Focus()
                    Exit Sub
            End Select
        End If

        ' A bound combo can return DBNull as well as Nothing, so both count as no choice.
        If txtTipo_control_entrega.SelectedValue Is Nothing OrElse txtTipo_control_entrega.SelectedValue Is DBNull.Value Then
            oMessageBox.MostrarError("Seleccione la forma de entrega de los productos.", "Generar borradores de Factura Electrónica.", "Conforme la forma de entrega el Sistema hará un registro de control de despacho si es con Remito.", Nothing)
            txtTipo_control_entrega.Focus()
            Exit Sub
        End If

        If txtTipo_actualizacion_stock.SelectedValue Is Nothing OrElse txtTipo_actualizacion_stock.SelectedValue Is DBNull.Value Then
            oMessageBox.MostrarError("Seleccione el tipo de actualización de Stock.", "Generar borradores de Factura Electrónica.", "El Sistema hará la actualización de Stock o no dependiendo de su elección. Si está facturando Items que no tienen control de stock dicho valor será ignorado.", Nothing)
            txtTipo_actualizacion_stock.Focus()
            Exit Sub
        End If

        ' The seller combo keeps its first item selected, so this check only fails when no active
        ' sellers exist.
        If txtNumero_vendedor.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Seleccione el número de vendedor.", "Generar borradores de Factura Electrónica.", "", Nothing)
            txtNumero_vendedor.Focus()
            Exit Sub
        End If

        ' This is the only place cancelado becomes False, and it is reached only after every check
        ' above has passed.
        cancelado = False

        Me.Hide()

    End Sub

    ''' <summary>
    ''' Selecting the whole text on focus lets typing replace the date instead of being inserted
    ''' into it.
    ''' </summary>
    Private Sub txtFecha_GotFocus(sender As Object, e As EventArgs) Handles txtFecha.GotFocus

        txtFecha.SelectAll()

    End Sub

    Private Sub txtFecha_keyPress(Sender As Object, e As KeyPressEventArgs) Handles txtFecha.KeyPress

        ' KeyPressed filters the keystroke according to the fecha rule. The other KeyPress
        ' handlers below apply their own modes the same way.
        KeyPressed(e, KeyPressedENUM.fecha)

    End Sub

    Private Sub txtConcepto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtConcepto.KeyPress

        KeyPressed(e, KeyPressedENUM.cmbSoloTextosSinEspacios)

    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress

        KeyPressed(e, KeyPressedENUM.fecha)

    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress

        KeyPressed(e, KeyPressedENUM.fecha)

    End Sub

    Private Sub txtFecha_vencimiento_pago_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_vencimiento_pago.KeyPress

        KeyPressed(e, KeyPressedENUM.fecha)

    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress

        KeyPressed(e, KeyPressedENUM.MultilineTextBoxLetras)

    End Sub

    ''' <summary>
    ''' Concept 1 disables the three period date fields, and every other concept enables them.
    ''' Disabling leaves their text unchanged, and that text is still validated on generate.
    ''' </summary>
    Private Sub txtConcepto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtConcepto.SelectedIndexChanged

        If txtConcepto.SelectedValue Is Nothing Then Exit Sub

        If CByte(txtConcepto.SelectedValue) = 1 Then
            txtFecha_desde.Enabled = False
            txtFecha_hasta.Enabled = False
            txtFecha_vencimiento_pago.Enabled = False
        Else
            txtFecha_desde.Enabled = True
            txtFecha_hasta.Enabled = True
            txtFecha_vencimiento_pago.Enabled = True
        End If

    End Sub

End Class
