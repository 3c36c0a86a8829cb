' Creates or edits one activity record. If the caller sets PARAMETRO_CODIGO before the form loads,
' Load reads that row, filtered by REGISTRO_CUIT and the code, into the text boxes and locks the
' code box; otherwise the fields start empty. cmdGrabar validates the entries, inserts or updates
' inside one transaction (chosen by whether the code box is still enabled), then hides the form
' with cancelado cleared. The other handlers limit typed characters through KeyPressed, select all
' text on focus, trim on leaving a box, and fill the sales account from a lookup.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Mensajes_Pantalla.oMessageBox

Public Class frmArchivos_actividades_grabar
    ''' <summary>
    ''' Starts True and is set False only after a committed save in cmdGrabar, so any other way of
    ''' leaving the form reports cancellation to the caller.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Empty means a new record; a non-empty value is the code to edit and has to be assigned
    ''' before Load runs.
    ''' </summary>
    Public PARAMETRO_CODIGO As String = ""

    Dim bsTABLA_ACTIVIDADES As BindingSource

    Private Sub frmArchivos_actividades_editar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Using CONECTOR_LOCAL As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CONECTOR_LOCAL.Open()
            ' The connection is opened in both modes, but the database is read only when editing.
            If PARAMETRO_CODIGO <> "" Then
                Using COMANDO As New SqlCommand("SELECT * FROM TABLA_ACTIVIDADES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                                           "CODIGO = @CODIGO", CONECTOR_LOCAL)
                    COMANDO.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    COMANDO.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO)
                    Using LECTOR As SqlDataReader = COMANDO.ExecuteReader
                        LECTOR.Read()
                        ' Disabling the code box marks edit mode; cmdGrabar relies on this flag to
                        ' pick UPDATE instead of INSERT.
                        txtCodigo.Enabled = False
                        txtCodigo.Text = LECTOR.Item("codigo").ToString
                        txtDescripcion.Text = LECTOR.Item("descripcion").ToString
                        ' The pattern adds group separators and two decimals. For example, 3.5
                        ' shows as "3.50" and 1234.5 as "1,234.50", using the current culture's
                        ' separators.
                        txtPorcentaje_inscripto.Text = Format(LECTOR.Item("PORCENTAJE_IIBB_INSCRIPTO"), "###,###,##0.00")
                        txtPorcentaje_cf.Text = Format(LECTOR.Item("PORCENTAJE_IIBB_CF"), "###,###,##0.00")

                        txtCodigo_afip.Text = LECTOR.Item("CODIGO_AFIP").ToString
                        txtCodigo_dgr.Text = LECTOR.Item("CODIGO_DGR").ToString

                        ' The account description is looked up only when an imputation code is
                        ' stored, so an empty code never reaches SELECT_DESCRIPCION.
                        If (LECTOR.Item("CODIGO_IMPUTACION_VENTAS").ToString <> "") Then
                            txtCodigo_imputacion_ventas.Text = LECTOR.Item("CODIGO_IMPUTACION_VENTAS").ToString
                            txtDescripcion_imputacion_contable.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(LECTOR.Item("CODIGO_IMPUTACION_VENTAS").ToString)
                        End If


                        LECTOR.Close()
                        txtCodigo.Enabled = False
                    End Using
                End Using
            End If
        End Using
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' Key events go to KeyPressed in its Numeros mode, in line with the numeric check applied
        ' on save.
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros)
    End Sub

    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        txtCodigo.Text = txtCodigo.Text.Trim
    End Sub

    Private Sub txtDescripcion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescripcion.KeyDown
        ' Enter is marked handled in KeyDown so the description box does not process it further.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Letras_y_Numeros)
    End Sub

    Private Sub txtDescripcion_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescripcion.LostFocus
        txtDescripcion.Text = txtDescripcion.Text.Trim
    End Sub


    Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click
        Dim CODIGO As Long
        ' The parsed value only proves the text is numeric; the text itself is what gets saved.
        ' "12" passes, while "12a" and an empty box fail.
        If Not Long.TryParse(txtCodigo.Text, CODIGO) Then
            MostrarError("Código inválido.", "ARCHIVOS > ACTIVIDADES", "Debe ser numérico.", Nothing)
            txtCodigo.Focus()
            Exit Sub
        End If

        ' LostFocus trims this box, so whitespace-only text normally arrives here as empty.
        If txtDescripcion.Text = "" Then
            MessageBox.Show("Falta la descripción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDescripcion.Focus()
            Exit Sub
        End If

        Dim PORCENTAJE_IIBB_INSCRIPTO As Decimal
        ' Decimal.TryParse accepts group separators under the current culture, so a value shown by
        ' Load such as "1,234.50" parses back to 1234.50. No range is enforced here.
        If Not Decimal.TryParse(txtPorcentaje_inscripto.Text, PORCENTAJE_IIBB_INSCRIPTO) Then
            MostrarError("Porcentaje inválido.", "Actividades.", "", Nothing)
            txtPorcentaje_inscripto.Focus()
            Exit Sub
        End If

        Dim PORCENTAJE_IIBB_CF As Decimal
        If Not Decimal.TryParse(txtPorcentaje_cf.Text, PORCENTAJE_IIBB_CF) Then
            MostrarError("Porcentaje inválido.", "Actividades.", "", Nothing)
            txtPorcentaje_cf.Focus()
            Exit Sub
        End If

        ' The duplicate check runs only for new records; when editing, the code box is locked, so
        ' the key cannot change.
        If PARAMETRO_CODIGO = "" Then
            If oTABLA_ACTIVIDADES.EXISTE(txtCodigo.Text) Then
                MessageBox.Show("Registro duplicado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCodigo.Focus()
                Exit Sub
            End If
        End If

        ' The sales imputation account is optional. An empty box skips the check and is passed to
        ' INSERT or UPDATE as empty text.
        If txtCodigo_imputacion_ventas.Text <> "" Then
            If Not oTABLA_CUENTAS_CONTABLES.EXISTE(txtCodigo_imputacion_ventas.Text) Then
                MostrarError("Cuenta contable inexistente.", "ARCHIVOS > ACTIVIDADES > GRABAR", "", Nothing)
                txtCodigo_imputacion_ventas.Focus()
                Exit Sub
            End If
        End If

        Using CONEXION As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CONEXION.Open()
            ' If INSERT or UPDATE throws, Commit is never reached, and disposing the connection
            ' discards the uncommitted transaction.
            Dim TRANSACCION As SqlTransaction = CONEXION.BeginTransaction
            ' This mirrors the PARAMETRO_CODIGO test above, because Load disables the code box
            ' only when that parameter is set.
            If txtCodigo.Enabled = True Then
                oTABLA_ACTIVIDADES.INSERT(TRANSACCION, txtCodigo.Text, txtDescripcion.Text, PORCENTAJE_IIBB_INSCRIPTO, PORCENTAJE_IIBB_CF, txtCodigo_afip.Text, txtCodigo_dgr.Text, txtCodigo_imputacion_ventas.Text)
            Else
                oTABLA_ACTIVIDADES.UPDATE(TRANSACCION, txtCodigo.Text, txtDescripcion.Text, PORCENTAJE_IIBB_INSCRIPTO, PORCENTAJE_IIBB_CF, txtCodigo_afip.Text, txtCodigo_dgr.Text, txtCodigo_imputacion_ventas.Text)
            End If
            TRANSACCION.Commit()
        End Using

        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Only this path clears cancelado. Hide keeps the instance alive, so the caller can still
        ' read the flag after the dialog returns.
        cancelado = False
        Hide()
    End Sub

    ''' <summary>
    ''' Selecting all on focus lets typing replace a formatted value such as "3.50" in one step.
    ''' </summary>
    Private Sub txtPorcentaje_cf_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcentaje_cf.GotFocus
        txtPorcentaje_cf.SelectAll()
    End Sub

    Private Sub txtPorcentaje_inscripto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPorcentaje_inscripto.GotFocus
        txtPorcentaje_inscripto.SelectAll()
    End Sub


    Private Sub txtPorcentaje_cf_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje_cf.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Porcentaje)
    End Sub

    Private Sub txtPorcentaje_exento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Porcentaje)
    End Sub

    Private Sub txtPorcentaje_inscripto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPorcentaje_inscripto.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Porcentaje)
    End Sub


    Private Sub txtCodigo_afip_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_afip.GotFocus
        txtCodigo_afip.SelectAll()
    End Sub

    Private Sub txtCodigo_dgr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo_dgr.GotFocus
        txtCodigo_dgr.SelectAll()
    End Sub

    Private Sub txtCodigo_dgr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_dgr.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Letras_y_Numeros)
    End Sub

    Private Sub txtCodigo_afip_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_afip.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Letras_y_Numeros)
    End Sub

    Private Sub cmdBuscar_codigo_cuenta_ventas_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscar_codigo_cuenta_ventas.Click
        ' Buscar returns "" when nothing is chosen. In that case only the description is cleared
        ' and any code already typed is kept.
        Dim RESULTADO As String = oBuscar_cuenta_contable.Buscar()
        If RESULTADO = "" Then
            txtDescripcion_imputacion_contable.Text = ""
        Else
            txtCodigo_imputacion_ventas.Text = RESULTADO
            txtDescripcion_imputacion_contable.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(RESULTADO)
        End If
    End Sub

    ''' <summary>
    ''' A code typed by hand does not refresh the description; only the lookup button does that, and
    ''' existence is checked on save.
    ''' </summary>
    Private Sub txtCodigo_imputacion_ventas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_imputacion_ventas.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Letras_y_Numeros)
    End Sub

    Private Sub txtCodigo_imputacion_ventas_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_imputacion_ventas.GotFocus
        txtCodigo_imputacion_ventas.SelectAll()
    End Sub
End Class
