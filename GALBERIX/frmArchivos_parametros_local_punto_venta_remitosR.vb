' Lets the user choose the point of sale and the issuing mode for R-type delivery notes for the
' current local, and saves both into oConfiguracionLocalEmpresa. The constructor fills the combo
' from TABLA_PUNTOS_VENTA, and Load then reflects the stored settings in the controls. Apply
' validates the choices, maps them back to stored codes, calls Grabar, and hides the form. The
' caller reads cancelado afterwards to learn whether the settings were saved.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Imports GALBERIX.Module1
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix

Public Class frmArchivos_parametros_local_punto_venta_remitosR
    ''' <summary>
    ''' Starts True, and only a successful save sets it False, so any other way of leaving reports a
    ''' cancel.
    ''' </summary>
    Public cancelado As Boolean = True
    Public Sub New()

        ' Llamada necesaria para inicializar el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Using oConn As SqlConnection = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConn.Open()
            ' Pads the number to five digits before the notes, so NUMERO 12 gives STR "
            ' 12", LTRIM "12", then "0000012", and RIGHT 5 gives "00012 " followed by
            ' OBSERVACIONES.
            Dim str = "SELECT NUMERO, RIGHT('00000' + LTRIM(STR(NUMERO)), 5) + ' ' + OBSERVACIONES AS DESCRIPCION FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL ORDER BY NUMERO"
            Using da = New SqlDataAdapter(str, oConn)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                Dim dt As DataTable = New DataTable()
                da.Fill(dt)
                ' Adds an empty row so the user can pick no point of sale; Apply stores that
                ' choice as Integer.MinValue.
                Dim newRow As DataRow = dt.NewRow() : dt.Rows.Add(newRow)
                Dim dt2 As BindingSource = New BindingSource
                dt2.DataSource = dt : dt2.Sort = "NUMERO"
                Me.txtPunto_venta.DataSource = dt2
                Me.txtPunto_venta.DisplayMember = "DESCRIPCION"
                Me.txtPunto_venta.ValueMember = "NUMERO"
                ' Selects the first row of the sorted view before Load applies any stored value.
                Me.txtPunto_venta.SelectedIndex = 0
            End Using
        End Using
    End Sub
    Private Sub frmArchivos_parametros_local_impresora_fiscal1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim Punto_venta_remito As Integer = oConfiguracionLocalEmpresa.PUNTO_VENTA_REMITOS_R
        ' Integer.MinValue marks a point of sale that was never set, so the default selection is
        ' kept.
        If Punto_venta_remito <> Integer.MinValue Then
            Me.txtPunto_venta.SelectedValue = Format(Punto_venta_remito, "00000")
        End If
        If oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_R <> Short.MinValue Then
            ' Stored codes map as 3 to preprinted sheet, 4 to plain sheet and 1 to manual book;
            ' any other code shows as undefined.
            If oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_R = 3 Then
                Me.RadioButtonImpresoraWindowsHojaPreimpresa.Checked = True
            ElseIf oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_R = 4 Then
                Me.RadioButtonImpresoraWindowsHojaLisa.Checked = True
            ElseIf oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_R = 1 Then
                Me.RadioButtonTalonarioManual.Checked = True
            Else
                Me.RadioButtonNoDefinido.Checked = True
            End If
        Else
            Me.RadioButtonNoDefinido.Checked = True
        End If
    End Sub

    Private Sub cmdAplicar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAplicar.Click
        If Me.txtPunto_venta.SelectedValue Is Nothing Then
            MessageBox.Show("Falta el punto de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub 'al no cancelar, se vuelve
        End If
        If Me.RadioButtonImpresoraWindowsHojaPreimpresa.Checked = False And Me.RadioButtonImpresoraWindowsHojaLisa.Checked = False And Me.RadioButtonNoDefinido.Checked = False And Me.RadioButtonTalonarioManual.Checked = False Then
            MessageBox.Show("Seleccione una opción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        ' Reverses the Load mapping, and undefined is stored as Short.MinValue so it reads back as
        ' unset.
        If Me.RadioButtonImpresoraWindowsHojaPreimpresa.Checked = True Then
            oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_R = 3
        ElseIf Me.RadioButtonImpresoraWindowsHojaLisa.Checked = True Then
            oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_R = 4
        Else
            If Me.RadioButtonTalonarioManual.Checked = True Then
                oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_R = 1
            Else
                oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_R = Short.MinValue
            End If
        End If

        ' The empty row added in the constructor has a DBNull NUMERO.
        If Me.txtPunto_venta.SelectedValue IsNot System.DBNull.Value Then
            oConfiguracionLocalEmpresa.PUNTO_VENTA_REMITOS_R = CInt(Me.txtPunto_venta.SelectedValue)
        Else
            oConfiguracionLocalEmpresa.PUNTO_VENTA_REMITOS_R = Integer.MinValue
        End If

        Try
            oConfiguracionLocalEmpresa.Grabar()
        Catch ex As Exception
            oMessageBox.MostrarError(ex.Message, "ARCHIVOS > PARAMETROS > PUNTO DE VENTA > RECIBOS > Aplicar", "", Nothing)
            Exit Sub
        End Try
        cancelado = False
        MessageBox.Show("Los cambios han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Hides instead of closing so the caller can still read cancelado.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Passes key presses from the combo to the shared KeyPressed routine with the Ninguno mode;
    ''' two of the radio buttons below use the same call.
    ''' </summary>
    Private Sub txtPunto_venta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPunto_venta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Ninguno)
    End Sub

    Private Sub RadioButtonImpresoraWindows_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RadioButtonImpresoraWindowsHojaPreimpresa.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Ninguno)
    End Sub

    Private Sub RadioButtonNoDefinido_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RadioButtonNoDefinido.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Ninguno)
    End Sub
End Class
