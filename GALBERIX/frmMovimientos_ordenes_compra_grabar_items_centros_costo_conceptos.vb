' Captures one expense-concept line for a purchase order: a concept code, a quantity and a cost
' center, each checked against lookup tables and against the rows already in the caller's
' ITEMS_DESTINOS table. The caller sets the PARAMETRO_ fields before showing the form, and a
' nonzero PARAMETRO_RENGLON preloads that existing row for editing. Leaving the code or
' cost-center box fills in its descriptions, and the search buttons fill in the codes. Accepting
' stores the parsed quantity in CANTIDAD, clears CANCELADO and hides the form, so the caller reads
' the results from the same instance.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla
Public Class frmMovimientos_ordenes_compra_grabar_items_centros_costo_conceptos
    ''' <summary>
    ''' Starts True, so the result counts as cancelled unless cmdAceptar_Click gets through every
    ''' check.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer = 0
    Public PARAMETRO_DATASET_REGISTROS As DataSetMovimientos_compras_ordenes_compra
    ''' <summary>
    ''' Zero means a new entry. Any other value is the RENGLON key of the ITEMS_DESTINOS row being
    ''' edited.
    ''' </summary>
    Public PARAMETRO_RENGLON As Int16
    ''' <summary>
    ''' Set only by the successful parse in cmdAceptar_Click; the caller reads it after accepting.
    ''' </summary>
    Public CANTIDAD As Decimal
    Public Sub New()
        InitializeComponent()
        ' New entries default to a quantity of 1. Load overwrites this when an existing row is
        ' being edited.
        txtCantidad.Text = Format(1, mVariablesGlobales.FORMATO_CANTIDAD)
    End Sub

    Private Sub frmMovimientos_ordenes_compra_grabar_centros_costo_conceptos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load runs on first show, after the caller has set the parameters, so the row lookup sees
        ' the final PARAMETRO_RENGLON.
        If PARAMETRO_RENGLON <> 0 Then
            Dim C As DataSetMovimientos_compras_ordenes_compra.ITEMS_DESTINOSRow
            C = PARAMETRO_DATASET_REGISTROS.ITEMS_DESTINOS.FindByRENGLON(PARAMETRO_RENGLON)
            txtCodigo.Text = C.CODIGO
            txtDescripcion.Text = C.DESCRIPCION
            txtUnidad_medida.Text = C.UNIDAD_MEDIDA
            txtCantidad.Text = C.CANTIDAD.ToString
            txtCodigo_centro_costo.Text = C.CODIGO_CENTRO_COSTO.ToString
            txtDescripcion_centro_costo.Text = C.DESCRIPCION_CENTRO_COSTO
        End If
    End Sub

    Private Sub frmMovimientos_ordenes_compra_grabar_centros_costo_conceptos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same validation path as the accept button.
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdBuscarItem_Click(sender, e)
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, KeyPressedENUM.eSoloLetrasNumeros)
    End Sub

    ''' <summary>
    ''' Both descriptions are cleared first, so an unknown code leaves them blank instead of showing
    ''' the previous concept's values. The lookup is limited to the current REGISTRO_CUIT.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        Dim SQL As String

        txtDescripcion.Text = ""
        txtUnidad_medida.Text = ""

        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            CN.Open()
            SQL = "SELECT * FROM TABLA_CONCEPTOS_GASTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO"

            Using CMD As SqlCommand = New SqlCommand(SQL, CN)
                CMD.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                CMD.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
                ' Only the first matching record is read, and the reader is released when the
                ' enclosing Using blocks end.
                Dim DR As SqlDataReader = CMD.ExecuteReader

                If DR.Read Then
                    txtDescripcion.Text = DR("descripcion").ToString
                    txtUnidad_medida.Text = DR("unidad_medida").ToString
                End If

            End Using
        End Using
    End Sub

    Private Sub txtCantidad_GotFocus(sender As Object, e As EventArgs) Handles txtCantidad.GotFocus
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, KeyPressedENUM.eSoloNumeros)
    End Sub

    Private Sub txtCantidad_LostFocus(sender As Object, e As EventArgs) Handles txtCantidad.LostFocus
        Dim _CANTIDAD As Decimal

        ' Text that does not parse is left unchanged so that cmdAceptar_Click can reject it with a
        ' message.
        If Decimal.TryParse(txtCantidad.Text, _CANTIDAD) Then
            txtCantidad.Text = Format(_CANTIDAD, mVariablesGlobales.FORMATO_CANTIDAD)
        End If
    End Sub

    Private Sub cmdBuscarItem_Click(sender As Object, e As EventArgs) Handles cmdBuscarConceptoGasto.Click
        Dim DEVOLUCION As String = mBuscar_items_gastos.BuscarConceptoGasto

        If DEVOLUCION <> "" Then
            txtCodigo.Text = DEVOLUCION
            ' The lost-focus handler is called directly so the descriptions fill in at once.
            ' Focusing the box and sending TAB then moves the cursor on to the next control.
            txtCodigo_LostFocus(sender, e)
            txtCodigo.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' Checks run in order: concept exists, quantity parses, quantity is nonzero, cost center
        ' exists, no duplicate. The first failure focuses the offending box and keeps the form
        ' open.
        If Not oTABLA_CONCEPTOS_GASTOS.EXISTE(txtCodigo.Text) Then
            MessageBox.Show("Concepto inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If

        If Not Decimal.TryParse(txtCantidad.Text, CANTIDAD) Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If

        If CANTIDAD = 0 Then
            oMessageBox.MostrarError("La cantidad no puede ser cero.",
                                     "MOVIMIENTOS > COMPRAS > ORDENES DE COMPRA > NUEVO CONCEPTO > Aceptar")
            txtCantidad.Focus()
            Exit Sub
        End If

        If Not oTABLA_CENTROS_COSTO.EXISTE(txtCodigo_centro_costo.Text) Then
            oMessageBox.MostrarError("Código de centro de costo inexistente.",
                                     "MOVIMIENTOS > COMPRAS > ORDENES DE COMPRA > NUEVO CONCEPTO > Aceptar")
            txtCodigo_centro_costo.Focus()
            Exit Sub
        End If

        ' Only one row is allowed per concept code and cost center pair. A new entry is rejected
        ' on any match. An edit is rejected only if the match is a different row: editing RENGLON
        ' 3 and matching RENGLON 3 passes, but matching RENGLON 5 fails.
        If PARAMETRO_RENGLON = 0 Then
            If PARAMETRO_DATASET_REGISTROS.ITEMS_DESTINOS.Select("CODIGO = '" + txtCodigo.Text.Trim + "' AND CODIGO_CENTRO_COSTO = '" + txtCodigo_centro_costo.Text.Trim + "'").Count > 0 Then
                oMessageBox.MostrarError("El registro ya fue incluido.",
                                         "MOVIMIENTOS > ORDENES DE COMPRA > Aceptar", "No repita un centro de costo para un código de ítem.")
                Exit Sub
            End If
        Else
            If PARAMETRO_DATASET_REGISTROS.ITEMS_DESTINOS.Select("CODIGO = '" + txtCodigo.Text.Trim + "' AND CODIGO_CENTRO_COSTO = '" + txtCodigo_centro_costo.Text.Trim + "'").Count > 0 Then
                ' Only the first matching row's RENGLON is compared with PARAMETRO_RENGLON.
                If CShort(PARAMETRO_DATASET_REGISTROS.ITEMS_DESTINOS.Select("CODIGO = '" + txtCodigo.Text.Trim + "' AND CODIGO_CENTRO_COSTO = '" + txtCodigo_centro_costo.Text.Trim + "'")(0)("RENGLON")) <> PARAMETRO_RENGLON Then
                    oMessageBox.MostrarError("El registro ya fue incluido.",
                                             "MOVIMIENTOS > ORDENES DE COMPRA > Aceptar", "No repita un centro de costo para un código de ítem.")
                    Exit Sub
                End If
            End If
        End If

        ' The form is hidden rather than closed, so the caller can still read CANCELADO and
        ' CANTIDAD from the instance.
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Setting CANCELADO again covers a form that is shown a second time after an earlier
        ' accept.
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Return Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.eMayusculas)
    End Sub

    Private Sub cmdBuscarCentroCosto_Click(sender As Object, e As EventArgs) Handles cmdBuscarCentroCosto.Click
        ' An empty return means nothing was picked, and the box is left as it was.
        Dim DEVOLUCION As String = oBuscar_centro_costo.Buscar()

        If DEVOLUCION <> "" Then
            txtCodigo_centro_costo.Text = DEVOLUCION
            txtCodigo_centro_costo.Focus()
            ' TAB moves focus out of the box, which fires its LostFocus handler and fills in the
            ' cost-center description.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCodigo_centro_costo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_centro_costo.GotFocus
        txtCodigo_centro_costo.SelectAll()
    End Sub

    Private Sub txtCodigo_centro_costo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_centro_costo.KeyPress
        KeyPressed(e, KeyPressedENUM.eMayusculas)
    End Sub

    Private Sub txtCodigo_centro_costo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo_centro_costo.LostFocus
        ' The description stays blank for a code that does not exist. For a valid code, the record
        ' is fetched and its description is read from it.
        txtDescripcion_centro_costo.Text = ""

        If Not oTABLA_CENTROS_COSTO.EXISTE(txtCodigo_centro_costo.Text) Then
            Exit Sub
        End If

        txtDescripcion_centro_costo.Text = oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(oTABLA_CENTROS_COSTO.SELECT_REGISTRO(txtCodigo_centro_costo.Text))
    End Sub
End Class
