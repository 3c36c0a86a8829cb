' Fills the form from one ASIENTOS_COSTOS_DESTINOS row when editing, or only today's date when
' new, and on Aceptar checks what was entered without writing to the database. Load reads the row
' with a parameterized query keyed on company, local number and record.
' txtCodigo_centro_costos_Validated keeps the centre description in step with the typed code.
' cmdAceptar_Click checks the fields in screen order, stops at the first failure and puts focus on
' that box. The caller then reads the boxes of the hidden form.
Imports Fenix_Datos_GT

''' <summary>
''' Enters or edits one manual destination of a cost concept (ASIENTOS_COSTOS_DESTINOS). The caller
''' sets the PARAMETRO_ fields (registro 0 for a new destination), shows the form and, when
''' CANCELADO is False, saves the values it reads from txtFecha, txtNumero1_comprobante,
''' txtNumero2_comprobante, txtDescripcion_comprobante, txtCodigo_centro_costos and txtCantidad.
''' </summary>
Public Class frmMovimientos_gastos_destino_grabar
    Public PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_DESTINOS As Byte
    Public PARAMETRO_REGISTRO_ASIENTOS_COSTOS_DESTINOS As Integer
    Public PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS As Byte
    Public PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS As Integer
    ''' <summary>
    ''' Stays True unless Aceptar passes its checks, so ESC or closing the window counts as cancel.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmMovimientos_gastos_destino_grabar_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.CANCELADO = True

        ' A new destination only gets today's date; every other box keeps its designer value.
        If PARAMETRO_REGISTRO_ASIENTOS_COSTOS_DESTINOS = 0 Then
            Me.Text = "MOVIMIENTOS > ASIENTOS DE COSTOS > DESTINOS > Nuevo"
            txtFecha.Text = Format(Today, "dd/MM/yyyy")
            Exit Sub
        End If

        Me.Text = "MOVIMIENTOS > ASIENTOS DE COSTOS > DESTINOS > Modificar"

        ' The WHERE clause is appended to oASIENTOS_COSTOS_DESTINOS.SQL, so that text must end
        ' where a WHERE clause can follow.
        Using da As New SqlClient.SqlDataAdapter(oASIENTOS_COSTOS_DESTINOS.SQL & " WHERE ASIENTOS_COSTOS_DESTINOS.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_COSTOS_DESTINOS.NUMERO_LOCAL = @NUMERO_LOCAL AND ASIENTOS_COSTOS_DESTINOS.REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_DESTINOS)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_ASIENTOS_COSTOS_DESTINOS)

            Dim dt As New DataTable
            da.Fill(dt)

            ' If no row matches, the form stays in Modificar mode with empty boxes.
            If dt.Rows.Count = 0 Then Exit Sub

            Dim ROW As DataRow = dt.Rows(0)

            ' FECHA and both numbers are written only when not null. The descriptions go through
            ' ToString, which turns DBNull into "". CANTIDAD is converted with no null check, so
            ' that column must hold a value.
            If Not IsDBNull(ROW("FECHA")) Then txtFecha.Text = Format(CDate(ROW("FECHA")), "dd/MM/yyyy")
            If Not IsDBNull(ROW("NUMERO1_COMPROBANTE")) Then txtNumero1_comprobante.Text = ROW("NUMERO1_COMPROBANTE").ToString
            If Not IsDBNull(ROW("NUMERO2_COMPROBANTE")) Then txtNumero2_comprobante.Text = ROW("NUMERO2_COMPROBANTE").ToString
            txtDescripcion_comprobante.Text = ROW("DESCRIPCION_COMPROBANTE").ToString
            txtCodigo_centro_costos.Text = ROW("CODIGO_CENTRO_COSTO").ToString
            txtDescripcion_centro_costos.Text = ROW("DESCRIPCION_CENTRO_COSTO").ToString
            txtCantidad.Text = CDec(ROW("CANTIDAD")).ToString
        End Using
    End Sub

    Private Sub txtCodigo_centro_costos_Validated(sender As Object, e As System.EventArgs) Handles txtCodigo_centro_costos.Validated
        ' Integer.MinValue is the not-found result of get_SELECT_REGISTRO, which clears the
        ' description.
        Dim REGISTRO As Integer = oTABLA_CENTROS_COSTO.get_SELECT_REGISTRO(txtCodigo_centro_costos.Text)

        If REGISTRO = Integer.MinValue Then
            txtDescripcion_centro_costos.Text = ""
        Else
            txtDescripcion_centro_costos.Text = oTABLA_CENTROS_COSTO.SELECT_DESCRIPCION(REGISTRO)
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        Const FUENTE As String = "MOVIMIENTOS > ASIENTOS DE COSTOS > DESTINOS > Aceptar"
        Dim FECHA As Date
        Dim NUMERO As Integer
        Dim CANTIDAD As Decimal

        ' Date.TryParse uses the current culture, while Load writes dd/MM/yyyy, so the day and
        ' month order depends on the machine.
        If Date.TryParse(txtFecha.Text, FECHA) = False Then
            oMessageBox.MostrarError("Fecha inválida.", FUENTE, "", Nothing)
            txtFecha.Focus()
            Exit Sub
        End If

        ' Both comprobante numbers may be blank. NUMERO is only scratch space for the parse, so
        ' the caller must parse the boxes again.
        If txtNumero1_comprobante.Text.Trim <> "" AndAlso Integer.TryParse(txtNumero1_comprobante.Text, NUMERO) = False Then
            oMessageBox.MostrarError("Punto de venta inválido.", FUENTE, "", Nothing)
            txtNumero1_comprobante.Focus()
            Exit Sub
        End If

        If txtNumero2_comprobante.Text.Trim <> "" AndAlso Integer.TryParse(txtNumero2_comprobante.Text, NUMERO) = False Then
            oMessageBox.MostrarError("Número de comprobante inválido.", FUENTE, "", Nothing)
            txtNumero2_comprobante.Focus()
            Exit Sub
        End If

        ' The code is checked again here because the Validated lookup only fills the description
        ' and does not block Aceptar.
        If oTABLA_CENTROS_COSTO.get_SELECT_REGISTRO(txtCodigo_centro_costos.Text) = Integer.MinValue Then
            oMessageBox.MostrarError("Centro de costos inexistente.", FUENTE, "", Nothing)
            txtCodigo_centro_costos.Focus()
            Exit Sub
        End If

        ' The quantity must be greater than zero; "0" and "-1" are refused.
        If Decimal.TryParse(txtCantidad.Text, CANTIDAD) = False OrElse CANTIDAD <= 0 Then
            oMessageBox.MostrarError("Cantidad inválida.", FUENTE, "", Nothing)
            txtCantidad.Focus()
            Exit Sub
        End If

        Me.CANCELADO = False
        ' Hidden, not closed, so the caller can still read the text boxes.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        Me.CANCELADO = True
        ' Hiding keeps the instance alive, and CANCELADO tells the caller to ignore the boxes.
        Me.Hide()
    End Sub
End Class
