' Edits one production order's header in a dialog form. When PARAMETRO_REGISTRO is nonzero, Load
' reads that order and fills the text boxes; otherwise they start empty. The event handlers keep
' the item code, description and unit of measure in step, and the number boxes zero-padded.
' Aceptar checks the item code, the three dates and the quantity, then clears CANCELADO and hides
' the form. Nothing here writes to the database, so the checked values stay in the controls.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Math
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oTABLA_COMPROBANTES
Imports Fenix_Datos_GT.oTABLA_ITEMS_VENTA
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Mensajes_Pantalla.oMessageBox

Public Class frmMovimientos_ordenes_produccion_grabar

    ''' <summary>
    ''' Starts True, so any way of leaving the form other than a successful Aceptar reports
    ''' cancellation; only cmdAceptar_Click sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True

    ''' <summary>
    ''' Zero leaves the fields empty. Any other value is the REGISTRO key that Load reads once, so
    ''' it must be set before the form is first shown.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer = 0


    Private Sub frmMovimientos_asientos_costos_grabar_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Carga de datos para actualización
        If Not Me.PARAMETRO_REGISTRO = 0 Then

            ' The filter is added to the shared base query, and both keys are passed as parameters
            ' rather than joined into the text.
            Dim mSQL As String = oORDENES_PRODUCCION.SQL & " WHERE 
                             ORDENES_PRODUCCION.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                             ORDENES_PRODUCCION.REGISTRO = @REGISTRO"

            Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using cm As New SqlCommand(mSQL, cn)
                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cm.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    Dim dr As SqlDataReader = cm.ExecuteReader()
                    ' When no row matches, the reader is closed and the form keeps its empty
                    ' controls without any message.
                    If Not dr.Read() Then
                        dr.Close()
                        Exit Sub
                    End If
                    'CABECERA
                    txtFecha.Text = Format(dr.Item("FECHA"), "dd/MM/yyyy")
                    ' Null numbers leave their box blank; otherwise they are zero-padded, e.g.
                    ' NUMERO1 12 shows "00012" and NUMERO2 345 shows "00000345".
                    If dr.Item("NUMERO1") IsNot DBNull.Value Then txtNumero1.Text = Format(dr.Item("NUMERO1"), "00000")
                    If dr.Item("NUMERO2") IsNot DBNull.Value Then txtNumero2.Text = Format(dr.Item("NUMERO2"), "00000000")
                    txtCodigo.Text = dr.Item("CODIGO").ToString
                    ' The description is not a column of the order row; it is looked up again from
                    ' the item code.
                    txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(dr.Item("CODIGO").ToString, Nothing)
                    txtUnidad_medida.Text = dr.Item("UNIDAD_MEDIDA").ToString
                    ' Shows two to four decimals with group separators, e.g. 1234.5 shows
                    ' "1,234.50" and 0.125 shows "0.125" under a culture using comma grouping.
                    txtCantidad.Text = Format(dr.Item("CANTIDAD"), "###,###,##0.00##")
                    txtFecha_inicio.Text = Format(dr.Item("FECHA_INICIO"), "dd/MM/yyyy")
                    txtFecha_terminacion.Text = Format(dr.Item("FECHA_TERMINACION"), "dd/MM/yyyy")
                    txtObservaciones.Text = dr.Item("OBSERVACIONES").ToString

                    dr.Close()
                End Using
            End Using

        End If

    End Sub

    Private Sub frmMovimientos_asientos_costos_grabar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape takes the same path as the Cancelar button.
            cmdCancelar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdBuscarItemStock_Click(sender As Object, e As EventArgs) Handles cmdBuscarItem.Click

        oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, True, Nothing)

        ' An empty CODIGO means the search closed without a choice; the description is cleared but
        ' the typed code stays.
        If oBuscar_items_venta_sin_precio.CODIGO = "" Then
            txtDescripcion.Text = ""
            Exit Sub
        End If

        txtCodigo.Text = oBuscar_items_venta_sin_precio.CODIGO
        txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(oBuscar_items_venta_sin_precio.CODIGO, Nothing)

        txtCodigo.Focus()
        ' Tabbing out of txtCodigo fires txtCodigo_LostFocus, which fills the unit of measure that
        ' this handler does not set.
        SendKeys.Send("{TAB}")

    End Sub

    Private Sub txtCantidad_GotFocus(sender As Object, e As EventArgs) Handles txtCantidad.GotFocus
        Me.txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Importe)
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        Me.txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_cuenta_costos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Importe)
    End Sub

    ''' <summary>
    ''' Checks run in order. The first failure shows its message, focuses the offending box and
    ''' returns, leaving the form open and CANCELADO unchanged.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        '***************************************************************************
        'VALIDACIONES
        If txtCodigo.Text = "" Then
            oMessageBox.MostrarError("Falta el código del Item de stock.", "MOVIMIENTOS > PRODUCCIÓN > ORDENES DE PRODUCCION > Grabar", "", Nothing)
            Me.txtCodigo.Focus()
            Exit Sub
        End If

        ' The code is checked again here because txtCodigo_LostFocus only blanks the description
        ' for an unknown code and lets the user go on.
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            oMessageBox.MostrarError("El código del Item no existe.", "MOVIMIENTOS > PRODUCCIÓN > ORDENES DE PRODUCCION > Grabar", "", Nothing)
            Me.txtCodigo.Focus()
            Exit Sub
        End If

        Dim xFecha As Date
        ' Parsing follows the current culture, the same one whose date separator Format used when
        ' writing dd/MM/yyyy into these boxes.
        If Not Date.TryParse(txtFecha.Text, xFecha) Then
            oMessageBox.MostrarError("La fecha en incorrecta.", "MOVIMIENTOS > PRODUCCIÓN > ORDENES DE PRODUCCION > Grabar", "", Nothing)
            Me.txtFecha.Focus()
            Exit Sub
        End If

        Dim xFechaInicio As Date
        If Not Date.TryParse(txtFecha_inicio.Text, xFechaInicio) Then
            oMessageBox.MostrarError("La fecha en incorrecta.", "MOVIMIENTOS > PRODUCCIÓN > ORDENES DE PRODUCCION > Grabar", "", Nothing)
            Me.txtFecha_inicio.Focus()
            Exit Sub
        End If

        Dim xFechaFin As Date
        If Not Date.TryParse(txtFecha_terminacion.Text, xFechaFin) Then
            oMessageBox.MostrarError("La fecha en incorrecta.", "MOVIMIENTOS > PRODUCCIÓN > ORDENES DE PRODUCCION > Grabar", "", Nothing)
            Me.txtFecha_terminacion.Focus()
            Exit Sub
        End If

        Dim xCantidad As Decimal
        ' Decimal.TryParse accepts group separators by default, so text such as "1,234.50", as
        ' written by Load, reads back as 1234.50.
        If Not Decimal.TryParse(txtCantidad.Text, xCantidad) Then
            oMessageBox.MostrarError("Cantidad inválida.", "MOVIMIENTOS > PRODUCCIÓN > ORDENES DE PRODUCCION > Grabar", "", Nothing)
            Me.txtCantidad.Focus()
            Exit Sub
        End If

        '***************************************************************************

        CANCELADO = False
        ' Hide rather than Close keeps the form object and its control values alive after it
        ' disappears.
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus

        ' The code is trimmed before the lookup, so surrounding spaces do not make a valid code
        ' look unknown.
        txtCodigo.Text = txtCodigo.Text.Trim
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            txtDescripcion.Text = ""
            txtUnidad_medida.Text = ""
        Else

            'Siempre se va a solicitar el item de stock
            txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo.Text, Nothing)
            ' The unit of measure comes from the item, not from the user, and is cleared together
            ' with the description when the code is unknown.
            txtUnidad_medida.Text = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text, Nothing)

        End If

    End Sub

    Private Sub txtFecha_GotFocus(sender As Object, e As EventArgs) Handles txtFecha.GotFocus
        Me.txtFecha.SelectAll()
    End Sub

    Private Sub txtFecha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Importe)
    End Sub

    Private Sub dtpFecha_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha.CloseUp
        ' Copies the picked date, then focuses the text box and tabs, moving the cursor on as if
        ' it had been typed.
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtNumero1_GotFocus(sender As Object, e As EventArgs) Handles txtNumero1.GotFocus

        txtNumero1.SelectAll()
    End Sub

    Private Sub txtNumero1_comprobante_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero1.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Importe)
    End Sub

    Private Sub txtNumero2_GotFocus(sender As Object, e As EventArgs) Handles txtNumero2.GotFocus

        txtNumero2.SelectAll()
    End Sub

    Private Sub txtNumero2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero2.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Importe)
    End Sub

    Private Sub txtNumero1_LostFocus(sender As Object, e As EventArgs) Handles txtNumero1.LostFocus

        Dim xNumero1 As Integer
        ' Text that is not an integer, or is too large for Integer, is left as typed; "7" becomes
        ' "00007".
        If Integer.TryParse(txtNumero1.Text, xNumero1) Then txtNumero1.Text = Format(xNumero1, "00000")


    End Sub

    Private Sub txtNumero2_LostFocus(sender As Object, e As EventArgs) Handles txtNumero2.LostFocus

        Dim xNumero2 As Integer
        ' Same padding to eight digits, e.g. "345" becomes "00000345".
        If Integer.TryParse(txtNumero2.Text, xNumero2) Then txtNumero2.Text = Format(xNumero2, "00000000")

    End Sub

    Private Sub txtObservaciones_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtObservaciones.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Mayusculas)
    End Sub

    Private Sub dpFecha_fin_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_fin.CloseUp
        ' Works like dtpFecha_CloseUp for the end date.
        txtFecha_terminacion.Text = Format(dtpFecha_fin.Value, "dd/MM/yyyy")
        txtFecha_terminacion.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub dpFecha_inicio_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_inicio.CloseUp
        ' Works like dtpFecha_CloseUp for the start date.
        txtFecha_inicio.Text = Format(dtpFecha_inicio.Value, "dd/MM/yyyy")
        txtFecha_inicio.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtFecha_inicio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_inicio.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Importe)
    End Sub

    Private Sub txtFecha_terminacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_terminacion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Importe)
    End Sub
End Class
