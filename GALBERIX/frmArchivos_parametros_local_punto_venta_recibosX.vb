' Dialog for choosing the point of sale and the issuing method for X receipts of the current
' local, kept in the shared oConfiguracionLocalEmpresa object. The constructor fills the
' point-of-sale combo from TABLA_PUNTOS_VENTA, filtered by REGISTRO_CUIT and P_NUMERO_LOCAL. Load
' then selects the stored values. Aplicar writes the choices back and calls Grabar. The form hides
' instead of closing, so the caller can read cancelado afterwards.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix

Public Class frmArchivos_parametros_local_punto_venta_recibosX
    ''' <summary>
    ''' Starts True and is set False only after Grabar succeeds, so any other exit from the dialog
    ''' reads as cancelled.
    ''' </summary>
    Public cancelado As Boolean = True


    Public Sub New()
        InitializeComponent()
        Using oConn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConn.Open()
            ' DESCRIPCION pads NUMERO to five digits and appends the observations. For example, 7
            ' with "Caja" shows as "00007 Caja".
            Dim SQLqueryPuntosVenta As String = "SELECT NUMERO, RIGHT('00000' + LTRIM(STR(NUMERO)), 5) + ' ' + OBSERVACIONES AS DESCRIPCION FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL ORDER BY NUMERO"
            Using cmdPuntosVenta As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(SQLqueryPuntosVenta, oConn)
                cmdPuntosVenta.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmdPuntosVenta.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                Dim tablePuntosVenta As New Data.DataTable()
                cmdPuntosVenta.Fill(tablePuntosVenta)
                ' The added blank row lets the user choose no point of sale. Its NUMERO is DBNull,
                ' which Aplicar stores as Integer.MinValue.
                Dim oFilaVacia As DataRow = tablePuntosVenta.NewRow()
                tablePuntosVenta.Rows.Add(oFilaVacia)
                Dim bs As BindingSource = New BindingSource()
                bs.DataSource = tablePuntosVenta
                bs.Sort = "NUMERO"
                txtPunto_venta.DataSource = bs
                txtPunto_venta.DisplayMember = "DESCRIPCION"
                txtPunto_venta.ValueMember = "NUMERO"
                ' Index 0 is the first row of the NUMERO-sorted view.
                txtPunto_venta.SelectedIndex = 0
            End Using
        End Using
    End Sub

    Private Sub frmArchivos_parametros_local_impresora_fiscal1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim puntoVentaRX As Integer = oConfiguracionLocalEmpresa.PUNTO_VENTA_RECIBOS_X
        ' Integer.MinValue marks that no point of sale is stored, so the constructor's initial
        ' selection is kept.
        If puntoVentaRX <> Integer.MinValue Then
            txtPunto_venta.SelectedValue = Format(puntoVentaRX, "00000")
        End If

        ' Short.MinValue marks an undefined method. Code 2 maps to the Windows printer on plain
        ' paper and code 1 to the manual booklet. Any other code falls back to No definido.
        If oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_RECIBOS_X <> Short.MinValue Then
            Select Case oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_RECIBOS_X
                Case 2
                    'Impresora windows.
                    RadioButtonImpresoraWindowsHojaLisa.Checked = True
                Case 1
                    'Talonario manual.
                    RadioButtonTalonarioManual.Checked = True
                Case Else
                    RadioButtonNoDefinido.Checked = True
            End Select
        Else
            RadioButtonNoDefinido.Checked = True

        End If

    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        ' Rejects saving while no option button is checked.
        If (RadioButtonImpresoraWindowsHojaLisa.Checked = False) And (RadioButtonNoDefinido.Checked = False) And (RadioButtonTalonarioManual.Checked = False) Then
            MessageBox.Show("Seleccione una opción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        If RadioButtonImpresoraWindowsHojaLisa.Checked = True Then
            oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_RECIBOS_X = 2
        ElseIf RadioButtonTalonarioManual.Checked Then
            oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_RECIBOS_X = 1
        Else
            ' No definido is stored as Short.MinValue, the same value Load treats as undefined.
            oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_RECIBOS_X = Short.MinValue
        End If

        ' The blank row yields DBNull, which is saved as Integer.MinValue so Load can recognise it
        ' on the next opening.
        If txtPunto_venta.SelectedValue IsNot DBNull.Value Then
            oConfiguracionLocalEmpresa.PUNTO_VENTA_RECIBOS_X = CInt(txtPunto_venta.SelectedValue)
        Else
            oConfiguracionLocalEmpresa.PUNTO_VENTA_RECIBOS_X = Integer.MinValue
        End If

        ' The in-memory configuration is already modified at this point. If Grabar throws, the
        ' error is shown, cancelado is not changed and the form stays visible.
        Try
            ' grabo la configuracion modificada en el archivo
            oConfiguracionLocalEmpresa.Grabar()
        Catch ex As Exception
            oMessageBox.MostrarError(ex.Message, "ARCHIVOS > PARAMETROS > PUNTO DE VENTA > RECIBOS > Aplicar", "", Nothing)
            Exit Sub
        End Try

        cancelado = False

        MessageBox.Show("Los cambios han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Hide keeps the instance alive, so the caller can still read cancelado.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Each key-press handler passes the event to KeyPressed in NORMAL mode.
    ''' </summary>
    Private Sub txtPunto_venta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPunto_venta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NORMAL)
    End Sub

    Private Sub RadioButtonImpresoraFiscal_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NORMAL)
    End Sub

    Private Sub RadioButtonImpresoraWindows_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RadioButtonImpresoraWindowsHojaLisa.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NORMAL)
    End Sub

    Private Sub RadioButtonNoDefinido_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RadioButtonNoDefinido.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NORMAL)
    End Sub
End Class
