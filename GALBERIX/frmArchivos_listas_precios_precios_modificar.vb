' Edits the sale price of one item in one price list. The caller sets codigo and
' codigo_lista_precio before the form loads. Load reads the item's row, fills read-only fields and
' shows the stored net price, or zero if there is none. Leaving the net price box recomputes the
' final price from the item's taxes. Saving, by button or F12, inserts or updates the price inside
' a transaction, then sets cancelado to False and hides the form so the caller can read the
' outcome.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mDB

Public Class frmArchivos_listas_precios_precios_modificar

    ''' <summary>
    ''' Price list being edited; Load and the save routine both read it, so it must be set before
    ''' the form is shown.
    ''' </summary>
    Public codigo_lista_precio As Integer
    ''' <summary>
    ''' Stays True unless a save completes, so closing the form any other way counts as cancelled.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Item code that Load looks up; set by the caller before showing the form.
    ''' </summary>
    Public codigo As String = ""

    Private Sub frmArchivos_listas_precios_precios_modificar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same path as the save button, including price validation.
        If e.KeyCode = Keys.F12 Then
            cmdGrabar_Click(sender, e)
        End If
    End Sub

    Private Sub frmArchivos_listas_precios_precios2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Using oConn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())

            oConn.Open()

            Using oCmd As New SqlClient.SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", oConn)

                oCmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                oCmd.Parameters.AddWithValue("@CODIGO", codigo.ToString)

                ' Only the first row returned is read to fill the form.
                Using oReader As SqlClient.SqlDataReader = oCmd.ExecuteReader

                    oReader.Read()

                    txtCodigo.Enabled = False
                    txtCodigo.Text = oReader("codigo").ToString
                    txtDescripcion.Text = oReader("descripcion").ToString
                    txtTipo_um.Text = oReader("tipo_unidad_medida").ToString

                    ' The family is optional; when present it is shown as the code, " - ", then
                    ' the description, for example "12 - " followed by that family's description.
                    If oReader("codigo_familia") IsNot DBNull.Value Then
                        txtFamilia.Text = oReader("codigo_familia").ToString & " - " & oTABLA_FAMILIAS_ITEMS.SELECT_DESCRIPCION(CInt(oReader("codigo_familia")))
                    Else
                        txtFamilia.Text = ""
                    End If


                    txtTipo_porcentaje_iva.Text = oReader("TIPO_PORCENTAJE_IVA").ToString
                    txtDescripcion_tipo_porcentaje_iva.Text = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(CByte(oReader("TIPO_PORCENTAJE_IVA")))

                    ' With an existing price, the LostFocus handler is reused to format it and
                    ' fill the final price. Without one, both boxes show zero.
                    If oTABLA_ITEMS_VENTA_PRECIOS.EXISTE(txtCodigo.Text, codigo_lista_precio) Then
                        txtPrecio_neto.Text = Format(oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(txtCodigo.Text, codigo_lista_precio), FORMATO_PRECIO)
                        txtPrecio_neto_LostFocus(sender, e)
                    Else
                        txtPrecio_neto.Text = Format(0, FORMATO_PRECIO)
                        txtPrecio_final.Text = Format(0, FORMATO_PRECIO)
                    End If

                    oReader.Close()

                    txtCodigo.Enabled = False

                End Using

            End Using


        End Using

    End Sub


    Private Sub txtPrecio_neto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio_neto.KeyPress
        KeyPressed(e, KeyPressedENUM.Decimales)
    End Sub

    Private Sub txtPrecio_neto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio_neto.LostFocus

        Dim precio_neto As Decimal

        ' Text that does not parse leaves both boxes as they were.
        If Decimal.TryParse(txtPrecio_neto.Text, precio_neto) Then

            txtPrecio_neto.Text = Format(precio_neto, FORMATO_PRECIO)

            Dim porcentaje_iva As Decimal = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(CByte(txtTipo_porcentaje_iva.Text))
            Dim porcentaje_impuesto_interno As Decimal = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(txtCodigo.Text)
            Dim impuesto_ICL_YGN As Decimal = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(txtCodigo.Text)
            Dim impuesto_th As Decimal = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(txtCodigo.Text)
            ' Percentages apply to the net price and fixed amounts are added afterwards. With net
            ' 100, IVA 21, internal 8, ICL_YGN 5 and TH 2: 100 × 1.29 = 129, plus 5 and 2 gives
            ' 136, then rounded to DECIMALES_PRECIO.
            Dim precio_final As Decimal = Redondeo((precio_neto * (1 + (porcentaje_iva / 100) + (porcentaje_impuesto_interno / 100))) + impuesto_ICL_YGN + impuesto_th, DECIMALES_PRECIO)
            txtPrecio_final.Text = Format(precio_final, FORMATO_PRECIO)

        End If


    End Sub

    Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click

        Dim precio_decimal As Decimal


        ' Validation runs before any connection is opened, so a bad price leaves the database
        ' untouched.
        If Decimal.TryParse(txtPrecio_neto.Text, precio_decimal) = False Then
            MessageBox.Show("Precio incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPrecio_neto.Focus()
            Return
        End If

        Using oConn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)

            oConn.Open()

            Dim n As SqlClient.SqlTransaction = oConn.BeginTransaction

            ' With no price row for this item and list, one is inserted with the manual update
            ' type; otherwise only the price and its date are updated.
            If oTABLA_ITEMS_VENTA_PRECIOS.EXISTE(txtCodigo.Text, codigo_lista_precio) = False Then
                oTABLA_ITEMS_VENTA_PRECIOS.INSERT(n, txtCodigo.Text, codigo_lista_precio, precio_decimal, Date.Now, TiposActualizacionPrecioVentaENUM.Manual, Single.MinValue, Single.MinValue, 0D)
            Else
                oTABLA_ITEMS_VENTA_PRECIOS.UPDATE_PRECIO_VENTA(n, txtCodigo.Text, codigo_lista_precio, precio_decimal, Date.Now)
            End If

            n.Commit()

        End Using


        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Set before hiding so the caller sees the save succeeded.
        Me.cancelado = False
        Me.Hide()

    End Sub


End Class
