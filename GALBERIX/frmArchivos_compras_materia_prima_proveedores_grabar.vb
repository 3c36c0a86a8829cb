' Lets the user add or edit one supplier's price and price date for a single raw-material item.
' The caller sets the item code and supplier number before the form loads. A supplier number of
' zero opens a blank form for a new entry; any other number loads the stored row and locks the
' supplier fields. Saving, by button or F12, checks the supplier, price and date, then inserts or
' updates the row in a transaction. On success CANCELADO becomes False and the form is hidden, not
' closed.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient
Public Class frmArchivos_compras_materia_prima_proveedores_grabar
    ''' <summary>
    ''' Becomes False only after a save commits. Every early exit and every close leaves it True.
    ''' </summary>
    Public CANCELADO As Boolean = True

    ''' <summary>
    ''' Load and the save both read this code, so it must be set before the form is shown.
    ''' </summary>
    Public PARAMETRO_CODIGO_MATERIA_PRIMA As String = ""
    ''' <summary>
    ''' Zero means a new entry. Any other value must match a stored row, or Load reports an error
    ''' and closes the form.
    ''' </summary>
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer
    Private Sub frmArchivos_compras_conceptos_gastos2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F12 Then
            cmdGrabar_Click(sender, e)
        End If
    End Sub

    Private Sub frmArchivos_compras_materia_prima_grabar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title is filled before the zero check, so new entries get it too.
        txtTitulo.Text = PARAMETRO_CODIGO_MATERIA_PRIMA & " - " & oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(PARAMETRO_CODIGO_MATERIA_PRIMA, Nothing)

        ' For a new entry the fields stay blank and the supplier box stays editable.
        If PARAMETRO_NUMERO_PROVEEDOR = 0 Then
            Exit Sub
        End If

        Using CONN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CONN.Open()


            ' The query is scoped to the current company register as well as the item and
            ' supplier. Only the first row read is used.
            Using CMD As New SqlClient.SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR", CONN)
                CMD.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                CMD.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO_MATERIA_PRIMA)
                CMD.Parameters.AddWithValue("@NUMERO_PROVEEDOR", PARAMETRO_NUMERO_PROVEEDOR)

                Using DR As SqlClient.SqlDataReader = CMD.ExecuteReader
                    If Not DR.Read() Then
                        oMessageBox.MostrarError("Registro inexistente.", "ARCHIVOS > MATERIA PRIMA > PRECIO POR PRODUCTOR", "", Nothing)
                        ' Close does not stop this method, so the Exit Sub is needed to skip
                        ' filling the fields.
                        Me.Close()
                        Exit Sub
                    End If

                    ' The supplier number is part of the record key, and the save reads it from this box.
                    ' If it stayed editable, the edit would be saved under a different key.
                    txtNumero_proveedor.Enabled = False
                    cmdBuscarProveedor.Enabled = False

                    txtNumero_proveedor.Text = DR("NUMERO_PROVEEDOR").ToString
                    txtNombre.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(CInt(DR("NUMERO_PROVEEDOR")))

                    ' A null price shows as blank. The save then rejects it until a price is
                    ' typed.
                    If Not DR("PRECIO") Is DBNull.Value Then
                        ' Four decimals with grouping, for example 1234.5 shows as "1,234.5000"
                        ' under a culture that uses comma grouping.
                        txtPrecio.Text = Format(DR("PRECIO"), "###,###,##0.0000")
                    Else
                        txtPrecio.Text = ""
                    End If

                    If Not DR("FECHA_PRECIO") Is DBNull.Value Then
                        txtFecha_precio.Text = Format(DR("FECHA_PRECIO"), "dd/MM/yyyy")
                    Else
                        ' An empty date gets a placeholder that DateTime.TryParse rejects, so the
                        ' save requires a real date.
                        txtFecha_precio.Text = "  /  /"
                    End If
                    DR.Close()

                End Using
            End Using

        End Using

    End Sub

    ''' <summary>
    ''' The checks run in this order: supplier number, supplier exists, price, date. The first
    ''' failure shows its message and stops before any database work.
    ''' </summary>
    Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click

        Dim w_NUMERO_PROVEEDOR As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, w_NUMERO_PROVEEDOR) Then
            Call oMessageBox.MostrarError("Número de proveedor inválido.", "ARCHIVOS > MATERIA PRIMA > PRECIO POR PRODUCTOR > Grabar", "", Nothing)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If

        If Not oTABLA_PROVEEDORES.EXISTE(w_NUMERO_PROVEEDOR) Then
            oMessageBox.MostrarError("Número de proveedor inexistente.", "ARCHIVOS > MATERIA PRIMA > PRECIO POR PRODUCTOR > Grabar", "", Nothing)
            Exit Sub
        End If


        Dim w_PRECIO As Decimal
        ' Decimal.TryParse accepts the grouping that LostFocus adds, so "1,234.5000" reads back as
        ' 1234.5.
        If Not Decimal.TryParse(txtPrecio.Text, w_PRECIO) Then
            Call oMessageBox.MostrarError("El precio es inválido.", "ARCHIVOS > MATERIA PRIMA > PRECIO POR PRODUCTOR > Grabar", "", Nothing)
            txtPrecio.Focus()
            Exit Sub
        End If

        Dim w_FECHA_PRECIO As DateTime
        ' The text is parsed with the current culture's date rules.
        If Not DateTime.TryParse(txtFecha_precio.Text, w_FECHA_PRECIO) Then
            Call oMessageBox.MostrarError("La fecha del precio es inválido.", "ARCHIVOS > MATERIA PRIMA > PRECIO POR PRODUCTOR > Grabar", "", Nothing)
            txtFecha_precio.Focus()
            Exit Sub
        End If


        Using CONN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CONN.Open()
            ' If INSERT or UPDATE throws, the Using block disposes the connection before Commit,
            ' and the pending work is rolled back.
            Dim TRAN As SqlTransaction = CONN.BeginTransaction

            ' This existence check takes no transaction argument. It decides the path: a missing
            ' pair is inserted, and an existing one is overwritten.
            If Not oTABLA_ITEMS_VENTA_PROVEEDORES.EXISTE(PARAMETRO_CODIGO_MATERIA_PRIMA, w_NUMERO_PROVEEDOR) Then
                Call oTABLA_ITEMS_VENTA_PROVEEDORES.INSERT(TRAN, PARAMETRO_CODIGO_MATERIA_PRIMA, w_NUMERO_PROVEEDOR, w_PRECIO, w_FECHA_PRECIO)
            Else
                Call oTABLA_ITEMS_VENTA_PROVEEDORES.UPDATE(TRAN, PARAMETRO_CODIGO_MATERIA_PRIMA, w_NUMERO_PROVEEDOR, w_PRECIO, w_FECHA_PRECIO)
            End If

            TRAN.Commit()
        End Using

        CANCELADO = False
        ' Hidden rather than closed, so the form instance and CANCELADO are still there after the
        ' dialog ends.
        Me.Hide()

    End Sub

    Private Sub txtPrecio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio.GotFocus
        txtPrecio.SelectAll()
    End Sub
    Private Sub txtPrecio_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPrecio.KeyPress
        Call Module1.KeyPressed(e, KeyPressedENUM.Currency)
    End Sub

    Private Sub txtPrecio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrecio.LostFocus
        Dim w_numero As Decimal

        If Decimal.TryParse(txtPrecio.Text, w_numero) Then
            ' Reformats only valid numbers and leaves bad text as typed for the save to reject.
            ' For example, 12.5 becomes "12.5000".
            txtPrecio.Text = Format(w_numero, "###,###,##0.0000")
        End If

    End Sub

    Private Sub cmdBuscarProveedor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarProveedor.Click
        txtNumero_proveedor.Focus()

        ' A return of zero is treated as no supplier chosen, and nothing changes.
        Dim w_PP As Integer = oBuscar_proveedor.Buscar()
        If w_PP <> 0 Then
            txtNumero_proveedor.Text = w_PP.ToString
            txtNombre.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(w_PP)
            txtNumero_proveedor.Focus()
            ' Tabbing out of the supplier box fires its LostFocus, which checks the number again
            ' and refills the name.
            SendKeys.Send("{TAB}")

        End If

    End Sub
    Private Sub txtNumero_proveedor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.GotFocus
    End Sub
    Private Sub txtNumero_proveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        Call Module1.KeyPressed(e, KeyPressedENUM.Number)
    End Sub

    Private Sub txtNumero_proveedor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.LostFocus
        Dim w_numero As Integer

        ' The name is cleared first, so an unparsable or unknown number leaves it blank.
        txtNombre.Text = ""

        If Int32.TryParse(txtNumero_proveedor.Text, w_numero) Then

            ' Here the message only warns. The save runs its own existence check before writing.
            If Not oTABLA_PROVEEDORES.EXISTE(w_numero) Then
                oMessageBox.MostrarError("Número de proveedor inexistente.", "ARCHIVOS > MATERIA PRIMA", "", Nothing)
                Exit Sub
            End If

            txtNombre.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(w_numero)

        End If
    End Sub

    Private Sub txtFecha_precio_unico_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_precio.GotFocus
        txtFecha_precio.SelectAll()
    End Sub

    Private Sub txtFecha_precio_unico_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_precio.KeyPress
        ' The date box uses the Number key filter, not a date-specific one.
        Call Module1.KeyPressed(e, KeyPressedENUM.Number)
    End Sub

    Private Sub txtTipo_lugar_entrega_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call Module1.KeyPressed(e, KeyPressedENUM.Integer)
    End Sub
End Class
