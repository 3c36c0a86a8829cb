' Lets the user pick the point of sale, the emission method and the sheet size used for X delivery
' notes, reading and writing them on the shared oConfiguracionLocalEmpresa object. The constructor
' fills both combos, the Load handler preselects the stored values, and Aplicar validates the
' choices, copies them back into the configuration and calls Grabar. The form is hidden rather
' than closed, and the public cancelado flag records whether a save went through.
Imports System.Data.SqlClient
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports ZenlaNix
Imports Fenix_Datos_GT

Public Class frmArchivos_parametros_local_punto_venta_remitosX
    ''' <summary>
    ''' Starts True and is set False only after Grabar succeeds, so a cancel or a failed save leaves
    ''' it True.
    ''' </summary>
    Public cancelado As Boolean = True

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        Using oCON As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oCON.Open()

            'Cargo el combo de puntos de venta
            Using adapter As New SqlDataAdapter("SELECT NUMERO, RIGHT('00000' + LTRIM(STR(NUMERO)), 5) + ' ' + OBSERVACIONES AS DESCRIPCION FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL ORDER BY NUMERO", oCON)
                ' Only points of sale of the current register and local are listed, shown as the
                ' number padded to five digits plus the notes, e.g. 7 becomes "00007 " followed by
                ' OBSERVACIONES.
                adapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                adapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
                Dim dt As New DataTable
                adapter.Fill(dt)

                ' An empty row is added so the combo offers a blank choice; its NUMERO is DBNull,
                ' which a DataView sorts ahead of numbers, so index 0 below selects it.
                Dim oRow As DataRow = dt.NewRow()
                dt.Rows.Add(oRow)

                Dim oBindingSource As New BindingSource
                oBindingSource.DataSource = dt
                oBindingSource.Sort = "NUMERO"
                txtPunto_venta.DataSource = oBindingSource
                txtPunto_venta.DisplayMember = "DESCRIPCION"
                txtPunto_venta.ValueMember = "NUMERO"
                txtPunto_venta.SelectedIndex = 0
            End Using
            ' Item positions double as the stored size code: 0 blank, 1 full A4, 2 half A4.
            txtTipo_tamano_remito_x_hoja_lisa.Items.Add("")
            txtTipo_tamano_remito_x_hoja_lisa.Items.Add("1 - Hoja A4 completa")
            txtTipo_tamano_remito_x_hoja_lisa.Items.Add("2 - Hoja A4 media hoja ecológico")

            txtTipo_tamano_remito_x_hoja_lisa.SelectedIndex = 1

            ' Replaces the default of 1 with the stored code, which must be a valid index (0 to 2)
            ' for this assignment.
            txtTipo_tamano_remito_x_hoja_lisa.SelectedIndex = oConfiguracionLocalEmpresa.TIPO_TAMANO_REMITO_X_HOJA_LISA

        End Using
    End Sub

    Private Sub frmArchivos_parametros_local_impresora_fiscal1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim PUNTO_VENTA_REMITOS_X As Integer = oConfiguracionLocalEmpresa.PUNTO_VENTA_REMITOS_X
        ' Integer.MinValue marks a point of sale that is not set, which leaves the blank row
        ' selected.
        If PUNTO_VENTA_REMITOS_X <> Integer.MinValue Then
            txtPunto_venta.SelectedValue = Format(PUNTO_VENTA_REMITOS_X, "00000")
        End If

        ' Stored codes map to options as 1 manual book, 2 fiscal printer, 3 Windows preprinted
        ' sheet, 4 Windows plain sheet; Short.MinValue or any other code selects "not defined".
        If oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X <> Short.MinValue Then
            If oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X = 3 Then
                RadioButtonImpresoraWindowsHojaPreimpresa.Checked = True
            ElseIf oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X = 4 Then
                RadioButtonImpresoraWindowsHojaLisa.Checked = True
            ElseIf oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X = 2 Then
                RadioButtonImpresoraFiscal.Checked = True
            ElseIf oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X = 1 Then
                RadioButtonTalonarioManual.Checked = True
            Else
                RadioButtonNoDefinido.Checked = True
            End If
        Else
            RadioButtonNoDefinido.Checked = True
        End If

        txtTipo_tamano_remito_x_hoja_lisa.SelectedValue = oConfiguracionLocalEmpresa.TIPO_TAMANO_REMITO_X_HOJA_LISA
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        If txtPunto_venta.SelectedValue Is Nothing Then
            MessageBox.Show("Falta el punto de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Rejects the state where none of the five options is checked, since the mapping below
        ' needs one.
        If Not RadioButtonImpresoraFiscal.Checked And Not RadioButtonImpresoraWindowsHojaPreimpresa.Checked And Not RadioButtonImpresoraWindowsHojaLisa.Checked And Not RadioButtonNoDefinido.Checked And Not RadioButtonTalonarioManual.Checked Then
            MessageBox.Show("Seleccione una opción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Index 0 is the blank entry, so only the two real sheet sizes are accepted.
        If txtTipo_tamano_remito_x_hoja_lisa.SelectedIndex < 1 Then
            MostrarError("Tipo de hoja inválido.", "ARCHIVOS > PARAMETROS > PUNTO DE VENTA DE REMITO X > Aplicar.", "", Nothing)
            txtTipo_tamano_remito_x_hoja_lisa.Focus()
            Exit Sub
        End If

        If RadioButtonImpresoraFiscal.Checked Then
            oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X = 2
        ElseIf RadioButtonImpresoraWindowsHojaLisa.Checked Then
            oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X = 4
        ElseIf RadioButtonImpresoraWindowsHojaPreimpresa.Checked Then
            oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X = 3
        ElseIf RadioButtonTalonarioManual.Checked Then
            oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X = 1
        Else
            ' "Not defined" is saved as Short.MinValue, the same value the Load handler treats as
            ' unset.
            oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X = Short.MinValue
        End If

        ' The blank row yields DBNull rather than a number; it is saved as Integer.MinValue, the
        ' unset value Load checks for.
        If txtPunto_venta.SelectedValue IsNot DBNull.Value Then
            oConfiguracionLocalEmpresa.PUNTO_VENTA_REMITOS_X = CInt(txtPunto_venta.SelectedValue)
        Else
            oConfiguracionLocalEmpresa.PUNTO_VENTA_REMITOS_X = Integer.MinValue
        End If

        ' Saves the index directly, relying on the item order set up in the constructor.
        oConfiguracionLocalEmpresa.TIPO_TAMANO_REMITO_X_HOJA_LISA = txtTipo_tamano_remito_x_hoja_lisa.SelectedIndex

        ' The fields above are already changed in memory, so a failed Grabar keeps the form open
        ' with cancelado still True.
        Try
            oConfiguracionLocalEmpresa.Grabar()
        Catch ex As Exception
            MostrarError(ex.Message, "ARCHIVOS > PARAMETROS > PUNTO DE VENTA > RECIBOS > Aplicar", "", Nothing)
            Exit Sub
        End Try
        cancelado = False

        MessageBox.Show("Los cambios han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Hide keeps the instance alive so cancelado can still be read afterwards.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Hides without writing anything to the configuration.
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub txtPunto_venta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPunto_venta.KeyPress
        KeyPressed(e, 0)
    End Sub

    Private Sub RadioButtonImpresoraFiscal_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e, 0)
    End Sub

    Private Sub RadioButtonImpresoraWindows_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e, 0)
    End Sub

    Private Sub RadioButtonNoDefinido_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e, 0)
    End Sub

End Class
