' Edits one item-family record of the current REGISTRO_CUIT. The caller sets codigo (0 for a new
' record, otherwise the code to edit), shows the form, and after it hides reads cancelado and
' codigo. On load, an existing row is copied into the text boxes, and activity and cost-account
' descriptions are looked up through the table helpers. Field handlers filter keystrokes, trim
' text and refresh descriptions when focus leaves, and search buttons fill codes from lookup
' dialogs. Saving validates the fields in a fixed order, then inserts or updates inside one
' transaction and hides the form instead of closing it.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_familias_grabar

    ''' <summary>
    ''' Stays True unless cmdGrabar_Click reaches the end of a successful save, so any other way of
    ''' leaving the form reads as cancelled to the caller.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' 0 selects the new-record path in both Load and cmdGrabar_Click; any other value is the
    ''' existing code to read and update. After a save it holds the code actually written.
    ''' </summary>
    Public codigo As Integer = 0

    Private Sub frmArchivos_familias2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' 123 is the Keys value for F12, which runs the same save path as the button.
        If e.KeyCode = 123 Then cmdGrabar_Click(sender, e)
    End Sub

    Private Sub frmArchivos_familias_grabar_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Detaching the tab page from its parent hides the cost account fields. They then stay
        ' blank, so cmdGrabar_Click skips the cost checks and saves with no cost account.
        If oGT_MODULOS_HABILITADOS.COSTOS = False Then
            Me.TabPageCostos.Parent = Nothing
        End If

        If codigo = 0 Then

        Else

            ' The code is the row's key, so it is locked while editing and UPDATE receives the
            ' value read back from the row.
            txtCodigo.Enabled = False

            Using cnn = New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                cnn.Open()

                Using oComm As SqlCommand = New SqlCommand("SELECT * FROM TABLA_FAMILIAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cnn)
                    oComm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    oComm.Parameters.AddWithValue("@CODIGO", codigo)

                    Using oReader = oComm.ExecuteReader


                        ' Fills the fields from the first row matched by REGISTRO_CUIT and the
                        ' code.
                        oReader.Read()
                        txtCodigo.Text = oReader.Item("codigo").ToString
                        txtDescripcion.Text = oReader.Item("descripcion").ToString
                        txtCodigo_imputacion_ventas.Text = oReader.Item("CODIGO_IMPUTACION_VENTAS").ToString
                        txtCodigo_imputacion_compras.Text = oReader.Item("CODIGO_IMPUTACION_COMPRAS").ToString
                        txtCodigo_actividad_tipo1.Text = oReader.Item("CODIGO_ACTIVIDAD1").ToString
                        txtCodigo_actividad_tipo2.Text = oReader.Item("CODIGO_ACTIVIDAD2").ToString
                        ' Activity descriptions are not read from this row; each is fetched from
                        ' the activity table by the code just loaded.
                        txtDescripcion_actividad_tipo1.Text = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(oReader("CODIGO_ACTIVIDAD1").ToString)
                        txtDescripcion_actividad_tipo2.Text = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(oReader("CODIGO_ACTIVIDAD2").ToString)
                        ' The row stores the cost account as a record number, while the form shows
                        ' the account's own code, so both code and description are resolved from
                        ' that number. A null column leaves the code box empty.
                        If Not oReader("REGISTRO_CUENTA_COSTO") Is DBNull.Value Then
                            txtCodigo_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_CODIGO(CInt(oReader("REGISTRO_CUENTA_COSTO")))
                            txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(CInt(oReader("REGISTRO_CUENTA_COSTO")))
                        Else
                            txtCodigo_cuenta_costos.Text = ""
                        End If
                        If Not oReader("REGISTRO_CUENTA_COSTO") Is DBNull.Value Then
                            txtCodigo_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_CODIGO(CInt(oReader("REGISTRO_CUENTA_COSTO")))
                            txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(CInt(oReader("REGISTRO_CUENTA_COSTO")))
                        End If

                        oReader.Close()

                    End Using

                End Using

            End Using
        End If
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloNumeros)
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.Text = txtCodigo.Text.Trim
    End Sub

    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown
        ' 13 is the Keys value for Enter, marked handled in the description box.
        If e.KeyCode = 13 Then e.Handled = True
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.LetrasNumerosSinEspeciales)
    End Sub

    Private Sub txtDescripcion_LostFocus(sender As Object, e As EventArgs) Handles txtDescripcion.LostFocus
        txtDescripcion.Text = txtDescripcion.Text.Trim
    End Sub

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        Dim codigoABM As Int32

        ' TryParse fails on empty text, non-numeric text and values beyond Int32, e.g.
        ' "3000000000", so codigoABM is only used once it holds a valid integer.
        If Int32.TryParse(txtCodigo.Text, codigoABM) = False Then
            MessageBox.Show("Código incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If
        If txtDescripcion.Text = "" Then
            MessageBox.Show("Falta la descripción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDescripcion.Focus()
            Exit Sub
        End If

        ' Both activity codes are required and must exist. Each failure switches to the first tab
        ' so the field receiving focus is visible.
        If txtCodigo_actividad_tipo1.Text = "" Then
            oMessageBox.MostrarError("Indique el código de actividad del tipo 1.", "ARCHIVOS > ACTIVIDADES", "", Nothing)
            Me.TabControl1.SelectedIndex = 0
            txtCodigo_actividad_tipo1.Focus()
            Exit Sub
        End If
        If Not oTABLA_ACTIVIDADES.EXISTE(txtCodigo_actividad_tipo1.Text) Then
            oMessageBox.MostrarError("Código de actividad inexistente.", "ARCHIVOS > ACTIVIDADES", "", Nothing)
            Me.TabControl1.SelectedIndex = 0
            txtCodigo_actividad_tipo1.Focus()
            Exit Sub
        End If

        If txtCodigo_actividad_tipo2.Text = "" Then
            oMessageBox.MostrarError("Indique el código de actividad del tipo 2.", "ARCHIVOS > ACTIVIDADES", "", Nothing)
            Me.TabControl1.SelectedIndex = 0
            txtCodigo_actividad_tipo2.Focus()
            Exit Sub
        End If
        If Not oTABLA_ACTIVIDADES.EXISTE(txtCodigo_actividad_tipo2.Text) Then
            oMessageBox.MostrarError("Código de actividad inexistente.", "ARCHIVOS > ACTIVIDADES", "", Nothing)
            Me.TabControl1.SelectedIndex = 0
            txtCodigo_actividad_tipo2.Focus()
            Exit Sub
        End If


        ' Only new records are checked for duplicates, because an edited record keeps the code it
        ' was loaded with.
        If Me.codigo = 0 Then
            If oTABLA_FAMILIAS_ITEMS.EXISTE(codigoABM) = True Then
                MessageBox.Show("Registro duplicado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCodigo.Focus()
                Exit Sub
            End If
        End If

        ' The cost account is optional. When given, it must exist and be imputable. REGISTRO turns
        ' the typed code into the record number that SELECT_IMPUTABLE takes, and any failure
        ' switches to the second tab.
        If txtCodigo_cuenta_costos.Text <> "" Then
            If Not oTABLA_CUENTAS_COSTOS.EXISTE(txtCodigo_cuenta_costos.Text) Then
                TabControl1.SelectedIndex = 1
                oMessageBox.MostrarError("Cuenta de costos inexistente.", "ATENCION", "", Nothing)
                txtCodigo_cuenta_costos.Focus()
                Exit Sub
            Else
                If Not oTABLA_CUENTAS_COSTOS.SELECT_IMPUTABLE(oTABLA_CUENTAS_COSTOS.REGISTRO(Me.txtCodigo_cuenta_costos.Text)) Then
                    TabControl1.SelectedIndex = 1
                    oMessageBox.MostrarError("La cuenta de costos no es imputable.", "ATENCION", "", Nothing)
                    txtCodigo_cuenta_costos.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' INSERT and UPDATE take the record number rather than the typed code. A blank field
        ' passes Integer.MinValue in its place, and how that is stored is up to those methods.
        Dim regCuentaCosto As Integer
        If Me.txtCodigo_cuenta_costos.Text <> "" Then
            regCuentaCosto = oTABLA_CUENTAS_COSTOS.REGISTRO(Me.txtCodigo_cuenta_costos.Text)
        Else
            regCuentaCosto = Integer.MinValue
        End If

        Using cnn As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cnn.Open()

            ' INSERT and UPDATE both receive this transaction, and their change becomes permanent
            ' only at Commit.
            Dim trx = cnn.BeginTransaction

            If codigo = 0 Then
                oTABLA_FAMILIAS_ITEMS.INSERT(trx, codigoABM, txtDescripcion.Text, txtCodigo_actividad_tipo1.Text, txtCodigo_actividad_tipo2.Text, txtCodigo_imputacion_ventas.Text, txtCodigo_imputacion_compras.Text, regCuentaCosto)
            Else
                oTABLA_FAMILIAS_ITEMS.UPDATE(trx, codigoABM, txtDescripcion.Text, txtCodigo_actividad_tipo1.Text, txtCodigo_actividad_tipo2.Text, txtCodigo_imputacion_ventas.Text, txtCodigo_imputacion_compras.Text, regCuentaCosto)
            End If

            trx.Commit()
        End Using

        ' Hands the saved code back to the caller. For a new record this is the code typed in.
        codigo = codigoABM

        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        cancelado = False
        ' Hide rather than Close keeps the instance alive, so the caller can still read cancelado
        ' and codigo.
        Me.Hide()
    End Sub

    Private Sub txtCodigo_imputacion_ventas_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_imputacion_ventas.GotFocus
        txtCodigo_imputacion_ventas.SelectAll()
    End Sub

    Private Sub txtCodigo_imputacion_ventas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_imputacion_ventas.KeyPress
        ' Sales and purchase account codes use the NumerosConPuntos filter, unlike the digits-only
        ' family code.
        KeyPressed(e, KeyPressedENUM.NumerosConPuntos)
    End Sub

    Private Sub txtCodigo_imputacion_compras_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_imputacion_compras.GotFocus
        txtCodigo_imputacion_compras.SelectAll()
    End Sub

    Private Sub txtCodigo_imputacion_compras_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_imputacion_compras.KeyPress
        KeyPressed(e, KeyPressedENUM.NumerosConPuntos)
    End Sub

    Private Sub cmdBuscar_actividad_tipo1_Click(sender As Object, e As EventArgs) Handles cmdBuscar_actividad_tipo1.Click
        ' This local codigo shadows the form's codigo field, so the search result never changes
        ' the new/edit mode. An empty result is treated as nothing chosen and leaves both boxes
        ' unchanged.
        Dim codigo As String = oBuscar_tabla_actividades.Buscar(txtCodigo_actividad_tipo1.Text)
        If codigo <> "" Then
            Me.txtCodigo_actividad_tipo1.Text = codigo
            txtDescripcion_actividad_tipo1.Text = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(txtCodigo_actividad_tipo1.Text)
        End If
    End Sub

    Private Sub cmdBuscar_actividad_tipo2_Click(sender As Object, e As EventArgs) Handles cmdBuscar_actividad_tipo2.Click
        Dim codigo As String = oBuscar_tabla_actividades.Buscar(txtCodigo_actividad_tipo2.Text)
        If codigo <> "" Then
            Me.txtCodigo_actividad_tipo2.Text = codigo
            txtDescripcion_actividad_tipo2.Text = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(txtCodigo_actividad_tipo2.Text)
        End If
    End Sub

    Private Sub txtCodigo_tipo1_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_actividad_tipo1.GotFocus
        txtCodigo_actividad_tipo1.SelectAll()
    End Sub

    Private Sub txtCodigo_tipo2_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_actividad_tipo2.GotFocus
        txtCodigo_actividad_tipo2.SelectAll()
    End Sub


    Private Sub txtCodigo_actividad_tipo1_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo_actividad_tipo1.LostFocus
        ' Clearing first means an unknown code leaves no stale description. When type 2 is still
        ' blank, it copies type 1. For example, entering an existing code in type 1 with type 2
        ' empty fills both pairs with the same code and description.
        txtDescripcion_actividad_tipo1.Text = ""
        If oTABLA_ACTIVIDADES.EXISTE(txtCodigo_actividad_tipo1.Text) Then
            txtDescripcion_actividad_tipo1.Text = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(txtCodigo_actividad_tipo1.Text)
            If txtCodigo_actividad_tipo2.Text = "" Then
                txtCodigo_actividad_tipo2.Text = txtCodigo_actividad_tipo1.Text
                txtDescripcion_actividad_tipo2.Text = txtDescripcion_actividad_tipo1.Text
            End If
        End If
    End Sub

    Private Sub txtCodigo_actividad_tipo2_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo_actividad_tipo2.LostFocus
        ' Same refresh as type 1, without copying to the other field.
        txtDescripcion_actividad_tipo2.Text = ""
        If oTABLA_ACTIVIDADES.EXISTE(txtCodigo_actividad_tipo2.Text) Then
            txtDescripcion_actividad_tipo2.Text = oTABLA_ACTIVIDADES.SELECT_DESCRIPCION(txtCodigo_actividad_tipo2.Text)
        End If
    End Sub

    Private Sub cmdBuscar_codigo_cuenta_ventas_Click(sender As Object, e As EventArgs) Handles cmdBuscar_codigo_cuenta_ventas.Click
        ' These searches start with no text and write only the chosen code. Existence is not
        ' checked here or in cmdGrabar_Click.
        Dim codigo As String = oBuscar_cuenta_contable.Buscar()
        If codigo <> "" Then
            Me.txtCodigo_imputacion_ventas.Text = codigo
        End If
    End Sub

    Private Sub cmdBuscar_codigo_cuenta_compras_Click(sender As Object, e As EventArgs) Handles cmdBuscar_codigo_cuenta_compras.Click
        Dim codigo As String = oBuscar_cuenta_contable.Buscar()
        If codigo <> "" Then
            Me.txtCodigo_imputacion_compras.Text = codigo
        End If
    End Sub

    Private Sub txtCodigo_cuenta_costos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_cuenta_costos.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloNumeros)
    End Sub

    Private Sub txtCodigo_cuenta_costos_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo_cuenta_costos.LostFocus
        ' Trimming before the lookup keeps surrounding spaces from making an existing code look
        ' missing. An unknown code clears the description but keeps the typed text, which
        ' cmdGrabar_Click then rejects.
        Me.txtCodigo_cuenta_costos.Text = Me.txtCodigo_cuenta_costos.Text.Trim
        'buscar en tabla y listar descripcion
        If Not oTABLA_CUENTAS_COSTOS.EXISTE(txtCodigo_cuenta_costos.Text) Then
            Me.txtDescripcion_cuenta_costos.Text = ""
        Else
            Dim regCuentaCosto As Integer = oTABLA_CUENTAS_COSTOS.REGISTRO(txtCodigo_cuenta_costos.Text)
            Me.txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(regCuentaCosto)
        End If
    End Sub

    Private Sub txtCodigo_cuenta_costos_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_cuenta_costos.GotFocus
        Me.txtCodigo_cuenta_costos.SelectAll()
    End Sub

    Private Sub cmdBuscarCuentaCostos_Click(sender As Object, e As EventArgs) Handles cmdBuscarCuentaCostos.Click
        ' An empty or unknown result clears the description but leaves whatever code is already in
        ' the box.
        Dim cod As String = oBuscar_cuenta_costo.Buscar()
        If cod = "" Then
            Me.txtDescripcion_cuenta_costos.Text = ""
        Else
            If Not oTABLA_CUENTAS_COSTOS.EXISTE(cod) Then
                Me.txtDescripcion_cuenta_costos.Text = ""
            Else
                Me.txtCodigo_cuenta_costos.Text = cod
                Dim regCuentaCosto As Integer = oTABLA_CUENTAS_COSTOS.REGISTRO(Me.txtCodigo_cuenta_costos.Text)
                Me.txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(regCuentaCosto)
                Me.txtCodigo_cuenta_costos.Focus()
                ' After the code is placed, focusing the box and sending Tab moves focus on, which
                ' fires the LostFocus handler above and refreshes the description again.
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub

    Private Sub txtCodigo_cuenta_costos_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo_cuenta_costos.KeyDown
        ' 114 is the Keys value for F3, which opens the cost account search from the code box.
        If e.KeyCode = 114 Then cmdBuscarCuentaCostos_Click(sender, e)
    End Sub
End Class
