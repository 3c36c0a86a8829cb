' Collects optional search filters for treasury transactions and turns them into a SQL condition
' over TRANSACCIONES_TESORERIA. The caller shows the form and, once it hides, reads the public
' cancelado and where fields. Accept checks the date and number boxes, then joins one condition
' per filled field with AND. Cancel sets cancelado and hides. F12 runs the same path as Accept.
Option Strict On

Imports Fenix_Datos_GT

Public Class frmBuscar_asientos_tesoreria2

    ''' <summary>
    ''' Starts True, so the form reads as cancelled until Accept succeeds.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Holds the condition without a leading AND, or CONST_FILTRO_NULO when no field was filled.
    ''' </summary>
    Public where As String = ""

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.MAYUS)
    End Sub

    Private Sub txtPunto_de_venta_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAceptar.Click

        Dim FechaLocal As DateTime

        ' "  /  /" is the text of an empty date box. Any other text must parse as a date, so a
        ' half-typed date is rejected.
        If txtFecha_desde.Text <> "  /  /" And Not Date.TryParse(txtFecha_desde.Text, FechaLocal) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If txtFecha_hasta.Text <> "  /  /" And Not Date.TryParse(txtFecha_hasta.Text, FechaLocal) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        Dim numero As Int32

        ' The number boxes go into the SQL unquoted, so they must parse as integers first.
        If txtNumero1.Text <> "" And Not Int32.TryParse(txtNumero1.Text, numero) Then
            MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero1.Focus()
            Exit Sub
        End If

        If txtNumero2.Text <> "" And Not Int32.TryParse(txtNumero2.Text, numero) Then
            MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero2.Focus()
            Exit Sub
        End If

        where = ""

        ' The yyyyMMdd form puts the year, month and day digits in order, so the compared strings
        ' sort in date order.
        If IsDate(txtFecha_desde.Text) Then
            where &= " AND TRANSACCIONES_TESORERIA.FECHA >= '" & Date.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        End If

        If IsDate(txtFecha_hasta.Text) Then
            where &= " AND TRANSACCIONES_TESORERIA.FECHA <= '" & Date.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
        End If

        If txtNumero1.Text <> "" Then
            where &= " AND TRANSACCIONES_TESORERIA.COMPROBANTE_NUMERO1 = " & txtNumero1.Text
        End If

        If txtNumero2.Text <> "" Then
            where &= " AND TRANSACCIONES_TESORERIA.COMPROBANTE_NUMERO2 = " & txtNumero2.Text
        End If

        ' Single quotes are doubled to keep them inside the SQL literal.
        If txtNombre.Text <> "" Then
            where &= " AND TRANSACCIONES_TESORERIA.NOMBRE LIKE '%" & txtNombre.Text.Replace("'", "''") & "%'"
        End If

        ' Spaces become %, so "PAGO LUZ" matches '%PAGO%LUZ%': both words, in that order, with
        ' anything between them.
        If txtDescripcion.Text <> "" Then
            where &= " AND TRANSACCIONES_TESORERIA.DESCRIPCION LIKE '%" & txtDescripcion.Text.Replace("'", "''").Replace(" ", "%") & "%'"
        End If

        If where <> "" Then
            ' Drops the five characters of the first " AND ".
            where = where.Substring(5)
        Else
            where = CONST_FILTRO_NULO
        End If

        cancelado = False

        ' Hide keeps the instance alive, so the caller can still read the where and cancelado
        ' fields.
        Hide()

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Hide()
    End Sub

    Private Sub txtFecha_desde_KeyPress1(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtFecha_hasta_KeyPress1(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, KeyPressedENUM.MAYUS)
    End Sub

    Private Sub txtNumero_punto_de_venta_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub txtNumero_recibo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    ''' <summary>
    ''' F12 runs the same checks and build as the Accept button.
    ''' </summary>
    Private Sub frmBuscar_asientos_tesoreria2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

End Class
