Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports Fenix_Datos_GT.mTiposGeneral

''' <summary>
''' Takes a purchase voucher as payment: series and number are looked up on the central server,
''' where the vouchers are kept. Hidden, not closed, so the caller reads CANCELADO, REGISTRO,
''' txtSerie, txtNumero and txtImporte after it returns.
''' </summary>
Public Class frmPV_Movimientos_punto_de_venta_pago_vales_compra
    ''' <summary>
    ''' True after Escape, False only after Enter in txtImporte passes every check.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>Vouchers already taken in this sale, so one is not taken twice.</summary>
    Public PARAMETRO_dsASIENTOS_TESORERIA As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
    ''' <summary>Balance left to pay; the voucher covers at most this much.</summary>
    Public PARAMETRO_IMPORTE As Decimal
    ''' <summary>REGISTRO of the voucher found in VALES_COMPRA.</summary>
    Public REGISTRO As Integer
    Dim IMPORTE_VALE As Decimal

    Private Sub frmPV_Movimientos_punto_de_venta_pago_vales_compra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

    Private Sub txtSerie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSerie.KeyDown
        If e.KeyCode = Keys.Enter Then txtNumero.Focus()
    End Sub

    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero.KeyPress
        KeyPressed(e, KeyPressedENUM.number)
    End Sub

    Private Sub txtNumero_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero.KeyDown
        If e.KeyCode = Keys.Enter Then
            If BuscarVale() Then txtImporte.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Finds the voucher by series and number. It must exist, not be voided or deleted, not be used
    ''' yet and, for a new entry, not be taken already in this sale (when the caller edits an entry
    ''' it locks series and number). Fills REGISTRO and proposes the amount when none is typed.
    ''' </summary>
    Private Function BuscarVale() As Boolean
        REGISTRO = 0
        Dim NUMERO As Integer
        If Not Integer.TryParse(txtNumero.Text, NUMERO) Then
            MostrarError("Número de vale inválido.", "PUNTO DE VENTA > PAGOS > Vale de compra")
            txtNumero.Focus()
            Return False
        End If
        ' Both texts are rewritten before the lookup: a change of text clears REGISTRO.
        txtSerie.Text = txtSerie.Text.Trim.ToUpper
        txtNumero.Text = Format(NUMERO, "00000000")
        Dim ANULADO As Boolean, IMPORTE_USADO As Decimal
        Using oConn As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
            oConn.Open()
            Using sqlComm As New SqlClient.SqlCommand("SELECT REGISTRO, IMPORTE, IMPORTE_USADO, ANULADO, BORRADO FROM VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND SERIE = @SERIE AND NUMERO = @NUMERO", oConn)
                sqlComm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                sqlComm.Parameters.AddWithValue("@SERIE", txtSerie.Text)
                sqlComm.Parameters.AddWithValue("@NUMERO", NUMERO)
                Using oReader As SqlClient.SqlDataReader = sqlComm.ExecuteReader
                    If Not oReader.Read() OrElse CBool(oReader("BORRADO")) Then
                        MostrarError("Vale de compra inexistente.", "PUNTO DE VENTA > PAGOS > Vale de compra")
                        txtNumero.Focus()
                        Return False
                    End If
                    REGISTRO = CInt(oReader("REGISTRO"))
                    IMPORTE_VALE = CDec(oReader("IMPORTE"))
                    IMPORTE_USADO = CDec(oReader("IMPORTE_USADO"))
                    ANULADO = CBool(oReader("ANULADO"))
                End Using
            End Using
        End Using
        Dim MOTIVO As String = ""
        If ANULADO Then
            MOTIVO = "El vale de compra está anulado."
        ElseIf IMPORTE_USADO <> 0 Then
            MOTIVO = "El vale de compra ya fue utilizado."
        ElseIf txtNumero.Enabled AndAlso PARAMETRO_dsASIENTOS_TESORERIA IsNot Nothing AndAlso PARAMETRO_dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.Select("REGISTRO_VALE_COMPRA = " & REGISTRO).Length > 0 Then
            MOTIVO = "El vale de compra ya fue ingresado en este comprobante."
        End If
        If MOTIVO <> "" Then
            REGISTRO = 0
            MostrarError(MOTIVO, "PUNTO DE VENTA > PAGOS > Vale de compra")
            txtNumero.Focus()
            Return False
        End If
        If txtImporte.Text.Trim = "" Then txtImporte.Text = Format(Math.Min(IMPORTE_VALE, PARAMETRO_IMPORTE), "0.00")
        Return True
    End Function

    Private Sub txtImporte_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtImporte.KeyDown
        If e.KeyCode = Keys.Enter Then
            If REGISTRO = 0 AndAlso Not BuscarVale() Then Exit Sub
            Dim dValue As Decimal
            ' The voucher pays at most its own amount.
            If Not Decimal.TryParse(txtImporte.Text, dValue) OrElse dValue <= 0 OrElse dValue > IMPORTE_VALE Then
                MostrarError("Importe incorrecto.", "PUNTO DE VENTA > PAGOS > Vale de compra", "El importe no puede superar el del vale (" & Format(IMPORTE_VALE, "0.00") & ").")
                txtImporte.Focus()
                Exit Sub
            End If
            txtImporte.Text = Format(dValue, "0.00")
            CANCELADO = False
            Me.Hide()
        End If
    End Sub

    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte.KeyPress
        KeyPressed(e, KeyPressedENUM.decimal)
    End Sub

    Private Sub txtSerie_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSerie.TextChanged, txtNumero.TextChanged
        ' Another series or number must be looked up again.
        REGISTRO = 0
    End Sub
End Class
