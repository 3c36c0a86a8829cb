' Works backwards from a total sale amount that includes perceptions to the fuel quantity to
' invoice for one sale item. The constructor loads the price lists. Leaving the item code reads
' the item's three fixed per-unit taxes into fields and its net price for the chosen list. Leaving
' the total, perception percentage or perception minimum reformats that field and calls
' DespejaCantidad, which recomputes txtCantidad_buscada from the form fields and the stored taxes.
' A price list must be selected before the item lookup does anything.
Imports System.Data.SqlClient
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT
Public Class frmMovimientos_ventas_facturacion_grabar_tool_calculo_cantidad_combustible
    ''' <summary>
    ''' Set to True in the constructor and again by the cancel button, which only hides the form, so
    ''' the instance and its fields survive.
    ''' </summary>
    Public CANCELADO As New Boolean
    ''' <summary>
    ''' Per-unit fixed amounts read from the item row and summed in DespejaCantidad. They keep the
    ''' last loaded item's values until another existing item is read.
    ''' </summary>
    Dim IMPUESTO_INTERNO_FIJO As Decimal
    Dim IMPUESTO_ICLYGN As Decimal
    Dim IMPUESTO_TH As Decimal
    Public Sub New()
        CANCELADO = True
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


        Using dacmd As SqlDataAdapter = New SqlClient.SqlDataAdapter("SELECT CODIGO, DESCRIPCION FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dacmd.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            Dim dtb As New DataTable
            dacmd.Fill(dtb)
            Dim bso As New BindingSource
            bso.DataSource = dtb
            txtCodigo_lista_precios.DataSource = bso
            txtCodigo_lista_precios.ValueMember = "CODIGO"
            txtCodigo_lista_precios.DisplayMember = "DESCRIPCION"
            bso.Sort = "DESCRIPCION"
            txtCodigo_lista_precios.SelectedIndex = -1
        End Using

        ' Default perception values, written in the same format that DespejaCantidad later parses
        ' back.
        txtPorcentaje_precepcion.Text = Format(3.31, "###,###,##0.0000")
        txtImporte_percepcion_minimo.Text = Format(50, "###,###,##0.0000")


    End Sub


    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        ' F3 opens the same item search as the search button.
        If e.KeyCode = Keys.F3 Then
            cmdBuscar_item_venta_Click(sender, e)
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NUMEROS_TELEFONO)
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus

        ' With no list there is no price to look up, so the previous description and price stay on
        ' screen.
        If txtCodigo_lista_precios.SelectedValue Is Nothing Then
            Exit Sub
        End If

        Dim CODIGO_LISTA_PRECIOS As Int16 = txtCodigo_lista_precios.SelectedValue
        ' Cleared first, so an unknown code leaves a blank description and a zero price.
        txtDescripcion.Text = ""
        txtUnidad_medida.Text = ""
        txtPrecio_neto.Text = Format(0, FORMATO_PRECIO())

        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            Using OCN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                OCN.Open()
                Using OCMD As New SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", OCN)
                    OCMD.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    OCMD.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
                    Dim DR As SqlDataReader = OCMD.ExecuteReader
                    If DR.Read Then
                        txtCodigo.Text = DR("CODIGO").ToString
                        txtDescripcion.Text = DR("DESCRIPCION").ToString
                        txtUnidad_medida.Text = DR("unidad_medida").ToString
                        IMPUESTO_INTERNO_FIJO = DR("IMPUESTO_INTERNO_FIJO")
                        IMPUESTO_ICLYGN = DR("IMPUESTO_ICLYGN")
                        IMPUESTO_TH = DR("IMPUESTO_TH")
                        ' The price comes from the selected list and is rounded to
                        ' DECIMALES_PRECIO before the recalculation. If the total is still empty,
                        ' DespejaCantidad shows the invalid-total error and moves focus to that
                        ' field.
                        txtPrecio_neto.Text = Redondeo(oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(txtCodigo.Text, CODIGO_LISTA_PRECIOS), DECIMALES_PRECIO).ToString
                        DespejaCantidad()
                    End If
                End Using
            End Using
        End If

    End Sub


    Private Sub cmdBuscar_item_venta_Click(sender As Object, e As EventArgs) Handles cmdBuscar_item_venta.Click
        ' When the search returns a code, the lookup runs directly. The TAB keystroke then moves
        ' focus past the code field, which fires its LostFocus and runs the lookup again.
        oBuscar_items_venta_sin_precio.Facil(True, False, True, True, True, False, True, True, True, Nothing)
        If oBuscar_items_venta_sin_precio.CODIGO <> "" Then
            Dim CODIGO As String = oBuscar_items_venta_sin_precio.CODIGO
            If CODIGO <> "" Then
                txtCodigo.Text = CODIGO
                txtCodigo_LostFocus(sender, e)
                txtCodigo.Focus()
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub

    Private Sub txtImporte_total_con_percepciones_GotFocus(sender As Object, e As EventArgs) Handles txtImporte_total_con_percepciones.GotFocus
        txtImporte_total_con_percepciones.SelectAll()
    End Sub

    Private Sub txtImporte_total_con_percepciones_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte_total_con_percepciones.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.REALES_NEGATIVOS)
    End Sub

    Private Sub txtImporte_total_con_percepciones_LostFocus(sender As Object, e As EventArgs) Handles txtImporte_total_con_percepciones.LostFocus
        Dim valor As Decimal
        ' Only parseable text is reformatted to two decimals and triggers a recalculation. Invalid
        ' text stays as typed.
        If Decimal.TryParse(txtImporte_total_con_percepciones.Text, valor) Then
            txtImporte_total_con_percepciones.Text = Format(valor, "###,###,##0.00")
            DespejaCantidad()
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtCodigo_lista_precios_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_lista_precios.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.CLAVES)
    End Sub

    Private Sub txtCodigo_lista_precios_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo_lista_precios.LostFocus
        ' Focus returns to the item code after a list is chosen.
        txtCodigo.Focus()
    End Sub

    Private Sub txtPorcentaje_precepcion_GotFocus(sender As Object, e As EventArgs) Handles txtPorcentaje_precepcion.GotFocus
        txtPorcentaje_precepcion.SelectAll()
    End Sub

    Private Sub txtPorcentaje_precepcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPorcentaje_precepcion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.REALES_NEGATIVOS)
    End Sub

    Private Sub txtImporte_percepcion_minimo_GotFocus(sender As Object, e As EventArgs) Handles txtImporte_percepcion_minimo.GotFocus
        txtImporte_percepcion_minimo.SelectAll()
    End Sub

    Private Sub txtImporte_percepcion_minimo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte_percepcion_minimo.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.REALES_NEGATIVOS)
    End Sub
    ''' <summary>
    ''' Parses the net price, minimum, percentage and total in that order. The first failure shows
    ''' an error, moves focus and stops. A bad net price moves focus to the total field, because the
    ''' price box is only filled by the lookup.
    ''' </summary>
    Private Sub DespejaCantidad()
        Dim PRECIO_NETO As Decimal

        If Decimal.TryParse(txtPrecio_neto.Text, PRECIO_NETO) = False Then
            oMessageBox.MostrarError("Precio neto inválido.", "MOVIMIENTOS > FACTURACION > Tool de cálculo de cantidad de combustibles.", "", Nothing)
            txtImporte_total_con_percepciones.Focus()
            Exit Sub
        End If

        Dim IMPORTE_PERCEPCION_MINIMO As Decimal
        If Decimal.TryParse(txtImporte_percepcion_minimo.Text, IMPORTE_PERCEPCION_MINIMO) = False Then
            oMessageBox.MostrarError("Importe percepción mínimo inválido.", "MOVIMIENTOS > FACTURACION > Tool de cálculo de cantidad de combustibles.", "", Nothing)
            txtImporte_percepcion_minimo.Focus()
            Exit Sub
        End If

        Dim PORCENTAJE_PERCEPCION As Decimal
        If Decimal.TryParse(txtPorcentaje_precepcion.Text, PORCENTAJE_PERCEPCION) = False Then
            oMessageBox.MostrarError("Porcentaje percepción inválido.", "MOVIMIENTOS > FACTURACION > Tool de cálculo de cantidad de combustibles.", "", Nothing)
            txtPorcentaje_precepcion.Focus()
            Exit Sub
        End If

        Dim CANTIDAD As Decimal
        Dim IMPORTE_TOTAL As Decimal

        If Decimal.TryParse(txtImporte_total_con_percepciones.Text, IMPORTE_TOTAL) = False Then
            oMessageBox.MostrarError("Importe total con percepcion inválido.", "MOVIMIENTOS > FACTURACION > Tool de cálculo de cantidad de combustibles.", "", Nothing)
            txtImporte_total_con_percepciones.Focus()
            Exit Sub
        End If

        ' The three per-unit fixed taxes are added to the per-unit price whether or not the
        ' perception applies.
        Dim IMPUESTO_INTERNO_FIJO_TODOS As Decimal = Me.IMPUESTO_INTERNO_FIJO + Me.IMPUESTO_ICLYGN + Me.IMPUESTO_TH

        ' Guards the division below. When the per-unit cost is zero, the previous quantity is left
        ' unchanged.
        If (PRECIO_NETO * 1.21) + IMPUESTO_INTERNO_FIJO_TODOS = 0 Then
            Exit Sub
        End If

        ' Two candidate quantities: one with the perception percentage added to the price
        ' multiplier and one without. For example, with net price 100, percentage 3, fixed taxes
        ' 10 and total 1000, the first is 1000/(100*1.24+10) = 7.4627 and the second is
        ' 1000/(100*1.21+10) = 7.6336.
        Dim CANTIDAD_INCLUYE_PERCEPCIONES As Decimal = IMPORTE_TOTAL / ((PRECIO_NETO * (1.21 + (PORCENTAJE_PERCEPCION / 100))) + IMPUESTO_INTERNO_FIJO_TODOS)
        CANTIDAD = IMPORTE_TOTAL / ((PRECIO_NETO * 1.21) + IMPUESTO_INTERNO_FIJO_TODOS)


        Dim IMPORTE_PERCEPCION_CALCULADO As Decimal
        ' The perception is tested on the quantity without perceptions. In the example,
        ' 7.6336*100*3/100 = 22.90.
        IMPORTE_PERCEPCION_CALCULADO = CANTIDAD * PRECIO_NETO * PORCENTAJE_PERCEPCION / 100
        ' At or above the minimum, the perception applies and the smaller quantity is shown. In
        ' the example, 22.90 is below a minimum of 50, so 7.6336 is shown.
        If IMPORTE_PERCEPCION_CALCULADO >= IMPORTE_PERCEPCION_MINIMO Then
            txtCantidad_buscada.Text = Format(CANTIDAD_INCLUYE_PERCEPCIONES, "###,###,##0.0000")
        Else
            txtCantidad_buscada.Text = Format(CANTIDAD, "###,###,##0.0000")
        End If

    End Sub


    Private Sub txtImporte_percepcion_minimo_LostFocus(sender As Object, e As EventArgs) Handles txtImporte_percepcion_minimo.LostFocus
        Dim valor As Decimal
        If Decimal.TryParse(txtImporte_percepcion_minimo.Text, valor) Then
            ' Reformatted to two decimals before the recalculation reads it back.
            txtImporte_percepcion_minimo.Text = Format(valor, "###,###,##0.00")
            DespejaCantidad()
        End If

    End Sub

    Private Sub txtPorcentaje_precepcion_LostFocus(sender As Object, e As EventArgs) Handles txtPorcentaje_precepcion.LostFocus
        Dim valor As Decimal
        If Decimal.TryParse(txtPorcentaje_precepcion.Text, valor) Then
            ' Kept at four decimals, matching the default set in the constructor.
            txtPorcentaje_precepcion.Text = Format(valor, "###,###,##0.0000")
            DespejaCantidad()
        End If
    End Sub
End Class
