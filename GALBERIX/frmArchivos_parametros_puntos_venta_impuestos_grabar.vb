' Dialog that picks a sales tax code and an optional validity period for one point of sale, either
' as a new entry or as an edit of an existing one. The caller sets PARAMETRO_NUMERO and
' PARAMETRO_CODIGO_IMPUESTO before showing it. A nonzero code makes Load fill the fields from the
' stored row and lock the code. Accept only validates the input and hides the form, and the form
' writes nothing itself. Afterwards the caller reads CANCELADO and the text boxes.
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class frmArchivos_parametros_puntos_venta_impuestos_grabar

    Public PARAMETRO_NUMERO As Integer ' Punto de venta
    ''' <summary>
    ''' Zero means a new entry. Any other value selects the row to edit and also switches off the
    ''' duplicate check in Accept.
    ''' </summary>
    Public PARAMETRO_CODIGO_IMPUESTO As Int16 ' Para editarlo (codigo_impuesto) puede ser cero
    ''' <summary>
    ''' Starts as True, so closing the window without pressing Accept leaves the result as
    ''' cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub cmdBuscarImpuesto_Click(sender As Object, e As EventArgs) Handles cmdBuscarImpuesto.Click
        oBuscar_tabla_impuestos_ventas.Buscar()
        ' A zero CODIGO is taken to mean that nothing was picked, so the fields keep their
        ' previous contents.
        If oBuscar_tabla_impuestos_ventas.CODIGO <> 0 Then
            txtCodigo_impuesto.Text = oBuscar_tabla_impuestos_ventas.CODIGO.ToString
            txtDescripcion.Text = oTABLA_IMPUESTOS_VENTAS.SELECT_DESCRIPCION(oBuscar_tabla_impuestos_ventas.CODIGO)
            txtCodigo_impuesto.Focus()
            ' Focus goes to the code box first, so the simulated TAB moves it on to the next
            ' control in tab order.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub frmArchivos_parametros_puntos_venta_grabar_impuestos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only edit mode loads data, and a new entry opens with empty fields.
        If PARAMETRO_CODIGO_IMPUESTO <> 0 Then
            Using cnx As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cnx.Open()
                Using cmd As New SqlCommand("SELECT * FROM TABLA_PUNTOS_VENTA_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND CODIGO_IMPUESTO = @CODIGO_IMPUESTO", cnx)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO)
                    cmd.Parameters.AddWithValue("@CODIGO_IMPUESTO", PARAMETRO_CODIGO_IMPUESTO)
                    Dim reader As SqlDataReader = cmd.ExecuteReader
                    reader.Read()
                    txtCodigo_impuesto.Text = reader("CODIGO_IMPUESTO").ToString
                    ' The description is looked up in the tax table by code, because this row only
                    ' holds the code.
                    txtDescripcion.Text = oTABLA_IMPUESTOS_VENTAS.SELECT_DESCRIPCION(CShort(reader("CODIGO_IMPUESTO")))
                    txtPeriodo_desde.Text = reader("PERIODO_DESDE").ToString
                    txtPeriodo_hasta.Text = reader("PERIODO_HASTA").ToString
                    ' The code is part of the row's key, so it is locked in edit mode along with
                    ' the search button.
                    txtCodigo_impuesto.Enabled = False
                    cmdBuscarImpuesto.Enabled = False
                    reader.Close()
                End Using
            End Using
        End If

    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_impuesto.GotFocus
        txtCodigo_impuesto.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_impuesto.KeyPress
        KeyPressed(e, KeyPressedENUM.NoAlfanumerico) ' Obligatorio
    End Sub

    Private Sub txtPeriodo_desde_GotFocus(sender As Object, e As EventArgs) Handles txtPeriodo_desde.GotFocus
        txtPeriodo_desde.SelectAll()
    End Sub

    Private Sub txtPeriodo_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtPeriodo_hasta.GotFocus
        txtPeriodo_hasta.SelectAll()
    End Sub

    Private Sub txtPeriodo_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPeriodo_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.NoAlfanumerico) ' no obligatorio
    End Sub


    Private Sub txtPeriodo_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPeriodo_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.NoAlfanumerico) ' no obligatorio
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim CODIGO_IMPUESTO As Int16
        ' The text must parse as an Int16, which is the same type used for the lookup and for
        ' PARAMETRO_CODIGO_IMPUESTO.
        If Int16.TryParse(txtCodigo_impuesto.Text, CODIGO_IMPUESTO) = False Then
            oMessageBox.MostrarError("El código es inválido.", "ARCHIVOS > PARAMETROS > IMPUESTOS DE VENTA", "", Nothing)
            txtCodigo_impuesto.Focus()
        Else
            If Not oTABLA_IMPUESTOS_VENTAS.EXISTE(CODIGO_IMPUESTO) Then
                oMessageBox.MostrarError("Código de impuesto inexistente.", "ARCHIVOS > PARAMETROS > IMPUESTOS DE VENTA", "", Nothing)
                txtCodigo_impuesto.Focus()
            Else
                ' Both period boxes go through PeriodoOk. Each failure returns early and puts
                ' focus on the box that failed.
                If Not PeriodoOk(txtPeriodo_desde.Text) Then
                    oMessageBox.MostrarError("Período inválido.", "ARCHIVOS > PARAMETROS > IMPUESTOS DE VENTA", "", Nothing)
                    txtPeriodo_desde.Focus()
                    Return
                End If
                If Not PeriodoOk(txtPeriodo_hasta.Text) Then
                    oMessageBox.MostrarError("Período inválido.", "ARCHIVOS > PARAMETROS > IMPUESTOS DE VENTA", "", Nothing)
                    txtPeriodo_hasta.Focus()
                    Return
                End If
                ' In edit mode the code cannot change, so checking for a duplicate would only find
                ' the row being edited.
                If PARAMETRO_CODIGO_IMPUESTO = 0 Then
                    If oTABLA_PUNTOS_VENTA_IMPUESTOS.EXISTE(PARAMETRO_NUMERO, CODIGO_IMPUESTO) Then
                        oMessageBox.MostrarError("El código de impuesto ya está incluido en el punto de venta.", "ARCHIVOS > PARAMETROS > IMPUESTOS DE VENTA", "", Nothing)
                        txtCodigo_impuesto.Focus()
                        Return
                    End If
                End If

                ' OK
                CANCELADO = False
                ' Hide instead of Close keeps the instance alive, so the caller can still read
                ' CANCELADO and the entered values.
                Me.Hide()

            End If

        End If

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub
End Class
