' Adds or changes one client's special price for one item in TABLA_CLIENTES_ITEMS_PRECIOS, with a
' price date. The caller sets NUMERO_CLIENTE and PARAMETRO_CODIGO, where an empty code means a new
' price. Saving checks that the item exists, that a new pair is not already priced, and that price
' and date parse, then runs a single INSERT or UPDATE.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_clientes_lista_precios2

    ' Stays True unless the price is saved.
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Written to the NUMERO column of the price row, so it must be set before showing.
    ''' </summary>
    Public NUMERO_CLIENTE As Integer
    ' The item whose price is modified; "" adds a price.
    Public PARAMETRO_CODIGO As String = ""

    Private Sub frmArchivos_clientes_lista_precios2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reset on each load so an earlier save does not read as accepted.
        CANCELADO = True
        If PARAMETRO_CODIGO <> "" Then
            txtCodigo.Text = PARAMETRO_CODIGO
            txtCodigo.Enabled = False
            Label2.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(PARAMETRO_CODIGO, Nothing)
            ' "0.00##" shows two to four decimals: 12.5 becomes 12.50 and 3.14159 becomes 3.1416.
            txtPrecio.Text = Format(oTABLA_CLIENTES_ITEMS_PRECIOS.SELECT_TABLA_CLIENTES_ITEMS_PRECIOS_PRECIO(NUMERO_CLIENTE, PARAMETRO_CODIGO), "0.00##")
        End If
        ' The date always starts as today, even when editing an existing price.
        txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
    End Sub

    Private Sub txtCodigo_Leave(sender As Object, e As EventArgs) Handles txtCodigo.Leave
        ' An empty code clears the label without looking anything up.
        Label2.Text = If(txtCodigo.Text.Trim = "", "", oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo.Text.Trim, Nothing))
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Const TITULO As String = "ARCHIVOS > CLIENTES > PRECIOS ESPECIALES > Grabar"
        ' Trimmed back into the box so the existence checks and the saved CODIGO use the same
        ' text.
        txtCodigo.Text = txtCodigo.Text.Trim
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            oMessageBox.MostrarError("El item no existe.", TITULO, "", Nothing)
            txtCodigo.Focus()
            Exit Sub
        End If
        ' Only when adding; in edit mode the code box is locked to the existing pair.
        If PARAMETRO_CODIGO = "" AndAlso oTABLA_CLIENTES_ITEMS_PRECIOS.EXISTE(NUMERO_CLIENTE, txtCodigo.Text) Then
            oMessageBox.MostrarError("El cliente ya tiene un precio para ese item.", TITULO, "", Nothing)
            txtCodigo.Focus()
            Exit Sub
        End If
        Dim precio As Decimal
        If Not Decimal.TryParse(txtPrecio.Text, precio) OrElse precio < 0 Then
            oMessageBox.MostrarError("Precio incorrecto.", TITULO, "", Nothing)
            txtPrecio.Focus()
            Exit Sub
        End If
        Dim fecha As Date
        ' Parsed with the invariant culture in day/month/year form; the second pattern allows
        ' one-digit day and month.
        If Not Date.TryParseExact(txtFecha.Text.Trim, {"dd/MM/yyyy", "d/M/yyyy"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, fecha) Then
            oMessageBox.MostrarError("Fecha incorrecta.", TITULO, "", Nothing)
            txtFecha.Focus()
            Exit Sub
        End If
        Dim sql As String = If(PARAMETRO_CODIGO = "",
            "INSERT INTO TABLA_CLIENTES_ITEMS_PRECIOS (REGISTRO_CUIT, NUMERO, CODIGO, PRECIO, FECHA) VALUES (@REGISTRO_CUIT, @NUMERO, @CODIGO, @PRECIO, @FECHA)",
            "UPDATE TABLA_CLIENTES_ITEMS_PRECIOS SET PRECIO = @PRECIO, FECHA = @FECHA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND CODIGO = @CODIGO")
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO", NUMERO_CLIENTE)
                cmd.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)
                cmd.Parameters.AddWithValue("@PRECIO", precio)
                cmd.Parameters.AddWithValue("@FECHA", fecha)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
