' A dialog that collects one received purchase line: an item code, its description and units, a
' unit-conversion coefficient, and accepted and rejected quantities. The constructor binds the
' purchase-unit combo to TIPOS_UNIDAD_MEDIDA and zeroes both quantities. Leaving the code field
' looks the item up in TABLA_ITEMS_VENTA for the current REGISTRO_CUIT and fills the related
' fields; the search button and the Load handler both route into that same lookup. The form only
' hides, so the caller reads CANCELADO and the field values afterwards; CANCELADO becomes False
' only when every check in cmdGrabar_Click passes.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_compras_recepcion_grabar_item
    ''' <summary>
    ''' Starts True, so the form counts as cancelled unless cmdGrabar_Click reaches its end;
    ''' cmdCancelar_Click sets it back to True, so a reused instance still reports a later cancel
    ''' correctly.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Sub New()

        ' Requerido por el Diseñador de Windows Forms
        InitializeComponent()

        ' The connection is opened only to load the unit list and is disposed before the
        ' quantities are initialised.
        Using cn_SQLSERVER As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn_SQLSERVER.Open()

            'DATA BINDING PARA txtUnidad_medida_compra
            Dim sQuery As String

            sQuery = "SELECT DESCRIPCION FROM TIPOS_UNIDAD_MEDIDA"
            Using cmd As New SqlDataAdapter(sQuery, cn_SQLSERVER)
                Dim dt As New DataTable
                Dim bs As New BindingSource

                cmd.Fill(dt)
                bs.DataSource = dt
                ' Sorting on the BindingSource orders the list alphabetically even though the
                ' query has no ORDER BY.
                bs.Sort = "DESCRIPCION"
                txtUnidad_medida_compra.DataSource = bs
                txtUnidad_medida_compra.DisplayMember = "DESCRIPCION"
                ' Display and value are the same column, so the selected value is the unit
                ' description text itself.
                txtUnidad_medida_compra.ValueMember = "DESCRIPCION"
                ' Leaves the combo blank until the item lookup sets its text or the user picks a
                ' unit.
                txtUnidad_medida_compra.SelectedIndex = -1
            End Using
        End Using
        ' Both quantities start at a formatted zero, so they parse as valid in cmdGrabar_Click
        ' even if the user never edits them.
        txtCantidad_aceptado.Text = Format(0, FORMATO_CANTIDAD)
        txtCantidad_rechazado.Text = Format(0, FORMATO_CANTIDAD)
    End Sub
    Private Sub frmMovimientos_compras_recepcion_grabar_item_venta_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' When the caller fills the code before showing the form, the TAB moves focus off
        ' txtCodigo and fires its LostFocus lookup, so the item fields load without user input.
        If txtCodigo.Text <> "" Then SendKeys.Send("{TAB}")
    End Sub
    Private Sub frmMovimientos_compras_recepcion_editar_items_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same validation and close path as the Aceptar button.
        If e.KeyCode = Keys.F12 Then
            'BOTON ACEPTAR
            cmdGrabar_Click(sender, e)
        End If
    End Sub
    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub
    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.F3 Then
            'BOTON "BUSCAR"
            cmdBuscarItem_Click(sender, e)
        End If
    End Sub
    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, KeyPressedENUM.Alfanumerico)
    End Sub
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        ' Description and sales unit are cleared first so an unknown code leaves them blank; the
        ' purchase unit and coefficient keep their previous values in that case.
        txtDescripcion.Text = ""
        txtUnidad_medida.Text = ""
        Using cn_sqlserver As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn_sqlserver.Open()
            ' CARGA LA DESCRIPCION CUANDO TIPEAN EL CODIGO Y LUEGO TAB
            Using cmd As New SqlClient.SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cn_sqlserver)
                ' Items are filtered by the global REGISTRO_CUIT and matched on the exact code
                ' text; only the first matching row is read.
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
                Dim registro As SqlDataReader = cmd.ExecuteReader
                If registro.Read Then
                    txtDescripcion.Text = registro!descripcion.ToString
                    txtUnidad_medida.Text = registro!unidad_medida.ToString
                    txtUnidad_medida_compra.Text = registro!unidad_medida_compra.ToString
                    txtCoeficiente_unidad_medida.Text = registro!COEFICIENTE_UNIDAD_MEDIDA.ToString
                    ' Called directly because setting the coefficient text from code does not fire
                    ' its LostFocus handler.
                    txtCoeficiente_unidad_medida_LostFocus(sender, e)
                End If
            End Using
        End Using
    End Sub
    Private Sub txtCantidad_GotFocus(sender As Object, e As EventArgs) Handles txtCantidad_aceptado.GotFocus
        txtCantidad_aceptado.SelectAll()
    End Sub
    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad_aceptado.KeyPress
        KeyPressed(e, KeyPressedENUM.Cantidad)
    End Sub
    Private Sub txtCantidad_LostFocus(sender As Object, e As EventArgs) Handles txtCantidad_aceptado.LostFocus
        Dim dNumero As Decimal
        ' Text is reformatted only when it parses, e.g. "5" becomes Format(5, FORMATO_CANTIDAD);
        ' unparseable text stays as typed so cmdGrabar_Click can reject it.
        Dim valido As Boolean = Decimal.TryParse(txtCantidad_aceptado.Text, dNumero)
        If valido Then
            txtCantidad_aceptado.Text = Format(dNumero, FORMATO_CANTIDAD)
        End If
    End Sub
    Private Sub cmdBuscarItem_Click(sender As Object, e As EventArgs) Handles cmdBuscarItem.Click
        ' An empty string means the search was closed without choosing an item, and nothing
        ' changes.
        Dim codigo As String = oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, False, Nothing)
        If codigo <> "" Then
            txtCodigo.Text = codigo
            ' Setting Text does not fire LostFocus, so the lookup is run explicitly; focusing the
            ' code and sending TAB then moves the cursor on to the next field.
            txtCodigo_LostFocus(sender, e)
            txtCodigo.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        ' Hiding keeps the instance and its field values available to the caller.
        Me.Hide()
    End Sub
    Private Sub txtDescripcion_GotFocus(sender As Object, e As EventArgs) Handles txtDescripcion.GotFocus
        ' Places the caret at the end instead of selecting everything, so typing appends to the
        ' loaded description.
        txtDescripcion.SelectionStart = txtDescripcion.Text.Length
    End Sub
    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marks Enter as handled so the description box does not act on it.
            e.Handled = True
        End If
    End Sub
    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.Alfabetico)
    End Sub
    Private Sub txtDescripcion_LostFocus(sender As Object, e As EventArgs) Handles txtDescripcion.LostFocus
        txtDescripcion.Text = txtDescripcion.Text.Trim
    End Sub
    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' Checks run in order: item exists, coefficient, accepted quantity, rejected quantity; the
        ' first failure shows a message, focuses the offending field and returns with CANCELADO
        ' unchanged.
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            MessageBox.Show("Concepto inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If

        Dim decimal_buffer As Decimal
        ' The coefficient converts purchase units into sales units; per the message, buying in Kg
        ' and selling in grams means a coefficient of 1.000.
        Dim bValido As Boolean = Decimal.TryParse(txtCoeficiente_unidad_medida.Text, decimal_buffer)
        If Not bValido Then
            oMessageBox.MostrarError("Coeficiente inválido.", _
                                  "Botón aceptar Item de venta en factura de compra tipo A", _
                                  "Indique la cantidad equivalente en unidades de venta. Por ejemplo si compra en Kg y vende en gramos indique 1.000", _
                                  Nothing)
            txtCoeficiente_unidad_medida.Focus()
            Exit Sub
        End If

        Dim dNumero As Decimal
        If Decimal.TryParse(txtCantidad_aceptado.Text, dNumero) = False Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad_aceptado.Focus()
            Exit Sub
        End If
        Dim dRta As Decimal
        If Decimal.TryParse(txtCantidad_rechazado.Text, dRta) = False Then
            MessageBox.Show("Cantidad rechazada inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad_rechazado.Focus()
            Exit Sub
        End If
        ' The only place CANCELADO becomes False, reached only after every check above succeeds.
        CANCELADO = False
        Me.Hide()
    End Sub
    Private Sub txtUnidad_medida_compra_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUnidad_medida_compra.KeyDown
    End Sub
    Private Sub txtUnidad_medida_compra_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUnidad_medida_compra.KeyPress
        KeyPressed(e, KeyPressedENUM.Alfabetico)
    End Sub
    Private Sub txtCoeficiente_unidad_medida_GotFocus(sender As Object, e As EventArgs) Handles txtCoeficiente_unidad_medida.GotFocus
        txtCoeficiente_unidad_medida.SelectAll()
    End Sub
    Private Sub txtCoeficiente_unidad_medida_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCoeficiente_unidad_medida.KeyPress
        ' The coefficient uses the same Cantidad key filter as the quantity fields, since it is
        ' also a decimal.
        KeyPressed(e, KeyPressedENUM.Cantidad)
    End Sub
    Private Sub txtCantidad_rechazada_GotFocus(sender As Object, e As EventArgs) Handles txtCantidad_rechazado.GotFocus
        txtCantidad_rechazado.SelectAll()
    End Sub
    Private Sub txtCantidad_rechazada_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad_rechazado.KeyPress
        KeyPressed(e, KeyPressedENUM.Cantidad)
    End Sub
    Private Sub txtCantidad_rechazada_LostFocus(sender As Object, e As EventArgs) Handles txtCantidad_rechazado.LostFocus
        Dim dNumero As Decimal
        ' Same reformat-if-valid rule as the accepted quantity: invalid text is left for
        ' cmdGrabar_Click to report.
        Dim valido As Boolean = Decimal.TryParse(txtCantidad_rechazado.Text, dNumero)
        If valido Then
            txtCantidad_rechazado.Text = Format(dNumero, FORMATO_CANTIDAD)
        End If
    End Sub
    Private Sub txtCoeficiente_unidad_medida_LostFocus(sender As Object, e As EventArgs) Handles txtCoeficiente_unidad_medida.LostFocus
        Dim dNumero As Decimal
        Dim valido As Boolean = Decimal.TryParse(txtCoeficiente_unidad_medida.Text, dNumero)
        If valido Then
            Dim dRta As Decimal
            Dim valido1 As Boolean = Decimal.TryParse(txtCantidad_aceptado.Text, dRta)
        End If
    End Sub
    Private Sub txtUnidad_medida_compra_TextChanged(sender As Object, e As EventArgs) Handles txtUnidad_medida_compra.TextChanged
        ' Keeps three other controls showing the same purchase-unit text as the combo, whether it
        ' was set by the user or by the item lookup.
        txtUnidad_medida_compra1.Text = txtUnidad_medida_compra.Text
        txtUnidad_medida_compra2.Text = txtUnidad_medida_compra.Text
        txtUnidad_medida_compra3.Text = txtUnidad_medida_compra.Text
    End Sub
End Class
