' Dialog for choosing a raw-material item for the sales item in PARAMETRO_CODIGO and entering its
' quantity. If PARAMETRO_CODIGO_MATERIA_PRIMA is set before the form loads, it opens in edit mode:
' Load fills the fields from TABLA_ITEMS_VENTA and the stored quantity, and disables the search
' button. Otherwise the user picks the item through oBuscar_items_venta_sin_precio. Accept checks
' the entry, sets CANCELADO and hides the form, so the caller can read CANCELADO and the text
' boxes afterwards.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class frmArchivos_items_venta_estructura_grabar
    ''' <summary>
    ''' Cancel sets this to True, and Accept sets it to False only after every check passes.
    ''' </summary>
    Public CANCELADO As Boolean
    Public PARAMETRO_CODIGO As String
    ''' <summary>
    ''' An empty value means a new entry. Any other value makes Load switch the form to edit mode
    ''' for that code.
    ''' </summary>
    Public PARAMETRO_CODIGO_MATERIA_PRIMA As String = ""
    Private REGISTRO As Integer

    Private Sub frmArchivos_items_stock_estructura_grabar_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' This reads as (value = "") = False, so the block runs only when a code was passed. The
        ' disabled button also tells cmdAceptar_Click that the form is in edit mode.
        If PARAMETRO_CODIGO_MATERIA_PRIMA = "" = False Then
            cmdBuscarCodigoMateriaPrima.Enabled = False
            Using CONEXCION_SQLSERVER As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                CONEXCION_SQLSERVER.Open()
                Using SQLCOMMAND = New SqlClient.SqlCommand(
                                        "SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", CONEXCION_SQLSERVER)
                    SQLCOMMAND.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    SQLCOMMAND.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO_MATERIA_PRIMA)
                    Dim SQLDATAREADER As SqlClient.SqlDataReader = SQLCOMMAND.ExecuteReader
                    ' Read's result is not checked, so the code must exist for the current
                    ' REGISTRO_CUIT before the fields are read.
                    SQLDATAREADER.Read()
                    txtCodigo_materia_prima.Text = SQLDATAREADER("CODIGO").ToString
                    txtDescripcion.Text = SQLDATAREADER("DESCRIPCION").ToString
                    ' The quantity comes from the structure table, looked up by both the parent
                    ' code and the material code. The unit of measure is filled only by the search
                    ' path.
                    txtCantidad.Text = oTABLA_ITEMS_VENTA_ESTRUCTURA.SELECT_CANTIDAD(PARAMETRO_CODIGO, PARAMETRO_CODIGO_MATERIA_PRIMA).ToString
                    SQLDATAREADER.Close()
                End Using
            End Using
        End If
    End Sub

    Private Sub cmdBuscarCodigoMateriaPrima_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarCodigoMateriaPrima.Click
        oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, False, True, True, True, Nothing)
        ' An empty CODIGO after Facil means nothing was chosen, and then the fields stay as they
        ' were.
        If oBuscar_items_venta_sin_precio.CODIGO = "" = False Then
            Using CONEXCION_SQLSERVER As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                CONEXCION_SQLSERVER.Open()
                Using SQLCOMMAND = New SqlClient.SqlCommand(
                                        "SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", CONEXCION_SQLSERVER)
                    SQLCOMMAND.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    SQLCOMMAND.Parameters.AddWithValue("@CODIGO", oBuscar_items_venta_sin_precio.CODIGO)
                    Dim SQLDATAREADER As SqlClient.SqlDataReader = SQLCOMMAND.ExecuteReader
                    SQLDATAREADER.Read()
                    txtCodigo_materia_prima.Text = SQLDATAREADER("CODIGO").ToString
                    txtDescripcion.Text = SQLDATAREADER("DESCRIPCION").ToString
                    txtUnidad_medida.Text = SQLDATAREADER("UNIDAD_MEDIDA").ToString
                    txtCodigo_materia_prima.Focus()
                    ' After focusing the code box, sending TAB moves focus to the next control in
                    ' tab order.
                    SendKeys.Send("{TAB}")
                    SQLDATAREADER.Close()
                End Using
            End Using
        End If
    End Sub

    Private Sub txtCantidad_GotFocus(sender As Object, e As System.EventArgs) Handles txtCantidad.GotFocus
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.DECIMALES)
    End Sub

    Private Sub txtCantidad_LostFocus(sender As Object, e As System.EventArgs) Handles txtCantidad.LostFocus
        Dim NUMERO As Decimal
        If Decimal.TryParse(txtCantidad.Text, NUMERO) Then
            ' Keeps at least two and at most eight decimals, so 2.5 becomes "2.50" and 1.123456789
            ' becomes "1.12345679".
            txtCantidad.Text = Format(NUMERO, "0.00######")
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        If oTABLA_ITEMS_VENTA.EXISTE(txtCodigo_materia_prima.Text) = False Then
            MessageBox.Show("Código inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_materia_prima.Focus()
            Return
        End If
        ' The duplicate check runs only for new entries; in edit mode the row is expected to
        ' already exist.
        If cmdBuscarCodigoMateriaPrima.Enabled AndAlso oTABLA_ITEMS_VENTA_ESTRUCTURA.EXISTE(PARAMETRO_CODIGO, txtCodigo_materia_prima.Text) Then
            MessageBox.Show("Registro duplicado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Dim VALORES_OK_ As Decimal
        If Decimal.TryParse(txtCantidad.Text, VALORES_OK_) = False Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Return
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
