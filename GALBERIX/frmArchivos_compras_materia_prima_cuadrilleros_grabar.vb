' Creates or edits one cost row in TABLA_ITEMS_VENTA_CUADRILLEROS, keyed by company CUIT,
' raw-material code, supplier number and cuadrillero number. The caller sets the public PARAMETRO
' fields before showing the form. A nonzero cuadrillero number means edit mode: Load reads the
' row, fills the boxes and locks the key fields. Saving, by button or F12, validates the inputs,
' picks insert or update by whether the row exists, writes inside a transaction, then sets
' CANCELADO to False and hides the form. Focus and keypress handlers filter typed characters and
' reformat the cost.
Option Strict On

Imports System.Data.SqlClient

Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.oTABLA_CUADRILLEROS

Imports Fenix_Mensajes_Pantalla
Imports Fenix_Mensajes_Pantalla.oMessageBox


Public Class frmArchivos_compras_materia_prima_cuadrilleros_grabar

    ''' <summary>
    ''' Stays True unless a save completes, so closing the form or failing validation reports a
    ''' cancel to the caller.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_CODIGO_MATERIA_PRIMA As String = ""
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer
    ''' <summary>
    ''' Zero selects new-record mode. Any other value is the key of the row to load and edit.
    ''' </summary>
    Public PARAMETRO_NUMERO_CUADRILLERO As Integer = 0

    ''' <summary>
    ''' F12 runs the same save path as the button. The KeyEventArgs is passed on as the EventArgs
    ''' the click handler expects.
    ''' </summary>
    Private Sub frmArchivos_compras_conceptos_gastos2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdGrabar_Click(sender, e)
        End If
    End Sub

    Private Sub frmArchivos_compras_materia_prima_grabar_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' In new-record mode every field starts blank and editable.
        If PARAMETRO_NUMERO_CUADRILLERO = 0 Then Exit Sub

        Using oDB_CONEXION As SqlClient.SqlConnection = New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDB_CONEXION.Open()

            Dim CadenaSQL As String
            CadenaSQL = "SELECT * FROM TABLA_ITEMS_VENTA_CUADRILLEROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO"

            Using oDB_SELECT As SqlClient.SqlCommand = New SqlClient.SqlCommand(CadenaSQL, oDB_CONEXION)
                oDB_SELECT.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                oDB_SELECT.Parameters.AddWithValue("@CODIGO", PARAMETRO_CODIGO_MATERIA_PRIMA)
                oDB_SELECT.Parameters.AddWithValue("@NUMERO_PROVEEDOR", PARAMETRO_NUMERO_PROVEEDOR)
                oDB_SELECT.Parameters.AddWithValue("@NUMERO_CUADRILLERO", PARAMETRO_NUMERO_CUADRILLERO)

                Using oDB_DATAREADER As SqlDataReader = oDB_SELECT.ExecuteReader
                    ' With no matching row, the form reports the error and closes during Load, so
                    ' it never appears for editing.
                    If Not oDB_DATAREADER.Read() Then
                        oMessageBox.MostrarError("Registro inexistente.", "ARCHIVOS > MATERIA PRIMA > COSTO POR CUADRILLERO", "", Nothing)
                        Me.Close()
                        Exit Sub
                    End If

                    ' Locking the cuadrillero keeps the edited key fixed. If it changed, save
                    ' would write a different row.
                    txtNumero_cuadrillero.Enabled = False
                    cmdBuscarCuadrillero.Enabled = False

                    txtNumero_cuadrillero.Text = PARAMETRO_NUMERO_CUADRILLERO.ToString
                    ' The name comes from the cuadrillero number stored in the row, not from the
                    ' typed text.
                    txtNombre.Text = oTABLA_CUADRILLEROS.SELECT_NOMBRE(CInt(oDB_DATAREADER("NUMERO_CUADRILLERO")))

                    ' A NULL cost shows as blank. Otherwise 1234.5 becomes "1,234.5000" under a
                    ' culture that groups with commas.
                    If oDB_DATAREADER("COSTO") IsNot DBNull.Value Then txtCosto.Text = Format(oDB_DATAREADER("COSTO"), "###,###,##0.0000") Else txtCosto.Text = ""
                    ' A NULL date is shown as "  /  /". That text fails DateTime.TryParse on save,
                    ' so the user must enter a date before saving.
                    If oDB_DATAREADER("FECHA_COSTO") IsNot DBNull.Value Then txtFecha_costo.Text = Format(oDB_DATAREADER("FECHA_COSTO"), "dd/MM/yyyy") Else txtFecha_costo.Text = "  /  /"
                    If oDB_DATAREADER("FECHA_VENCE_COSTO") IsNot DBNull.Value Then txtFecha_vence_costo.Text = Format(oDB_DATAREADER("FECHA_VENCE_COSTO"), "dd/MM/yyyy") Else txtFecha_vence_costo.Text = "  /  /"

                    oDB_DATAREADER.Close()
                End Using
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Each check shows a message and returns before any database work. Checks run in screen order:
    ''' number, existence, cost, then both dates.
    ''' </summary>
    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        Dim oNUMERO_CUADRILLERO As Integer
        Dim oNUMERO_PRECIO_CUADRILLERO As Decimal
        Dim oFECHA_COSTO As DateTime
        Dim oFECHA_VENCE_COSTO As DateTime

        If Not Integer.TryParse(txtNumero_cuadrillero.Text, oNUMERO_CUADRILLERO) Then
            oMessageBox.MostrarError("Número de cuadrillero inválido.", "ARCHIVOS > MATERIA PRIMA > Grabar", "", Nothing)
            txtNumero_cuadrillero.Focus()
            Exit Sub
        End If

        ' The number must exist in the cuadrillero master table, not just parse.
        If Not oTABLA_CUADRILLEROS.EXISTE(oNUMERO_CUADRILLERO) Then
            oMessageBox.MostrarError("Número de cuadrillero inexistente.", "ARCHIVOS > MATERIA PRIMA > Grabar", "", Nothing)
            Exit Sub
        End If

        ' Decimal.TryParse uses the current culture, so grouped text such as "1,234.5000" written
        ' by Load or LostFocus parses back.
        If Not Decimal.TryParse(txtCosto.Text, oNUMERO_PRECIO_CUADRILLERO) Then
            oMessageBox.MostrarError("Costo inválido.", "ARCHIVOS > MATERIA PRIMA > Grabar", "", Nothing)
            txtCosto.Focus()
            Exit Sub
        End If

        If Not DateTime.TryParse(txtFecha_costo.Text, oFECHA_COSTO) Then
            oMessageBox.MostrarError("La fecha del precio es inválido.", "ARCHIVOS > MATERIA PRIMA > Grabar", "", Nothing)
            txtFecha_costo.Focus()
            Exit Sub
        End If

        If Not DateTime.TryParse(txtFecha_vence_costo.Text, oFECHA_VENCE_COSTO) Then
            oMessageBox.MostrarError("Fecha de vencimiento del costo inválido.", "ARCHIVOS > MATERIA PRIMA > Grabar", "", Nothing)
            txtFecha_vence_costo.Focus()
            Exit Sub
        End If

        ' Only new-record mode rejects a duplicate key. In edit mode the row is expected to exist.
        ' Integer.Parse cannot fail here because the same text passed TryParse above.
        If PARAMETRO_NUMERO_CUADRILLERO = 0 Then
            If oTABLA_ITEMS_VENTA_CUADRILLEROS.EXISTE(PARAMETRO_CODIGO_MATERIA_PRIMA, PARAMETRO_NUMERO_PROVEEDOR, Integer.Parse(txtNumero_cuadrillero.Text)) Then
                oMessageBox.MostrarError("Registro existente.", "ARCHIVOS > MATERIA PRIMA > COSTO POR CUADRILLERO > Grabar.", "", Nothing)
                Exit Sub
            End If
        End If

        Using oDB_CONEXION As SqlClient.SqlConnection = New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDB_CONEXION.Open()

            ' If an exception occurs before Commit, disposing the connection ends the transaction
            ' without committing, so no partial write remains.
            Dim oDB_TRANSACCION As SqlClient.SqlTransaction = oDB_CONEXION.BeginTransaction

            ' In edit mode the row exists, so it is updated. In new mode the duplicate check above
            ' makes insert the usual branch.
            If Not oTABLA_ITEMS_VENTA_CUADRILLEROS.EXISTE(PARAMETRO_CODIGO_MATERIA_PRIMA, PARAMETRO_NUMERO_PROVEEDOR, oNUMERO_CUADRILLERO) Then
                ' INSERTA EL REGISTRO

                oTABLA_ITEMS_VENTA_CUADRILLEROS.INSERT(oDB_TRANSACCION, PARAMETRO_CODIGO_MATERIA_PRIMA, PARAMETRO_NUMERO_PROVEEDOR, oNUMERO_CUADRILLERO, oNUMERO_PRECIO_CUADRILLERO, oFECHA_COSTO, oFECHA_VENCE_COSTO)
            Else
                ' ACTUALIZA EL REGISTRO

                oTABLA_ITEMS_VENTA_CUADRILLEROS.UPDATE(oDB_TRANSACCION, PARAMETRO_CODIGO_MATERIA_PRIMA, PARAMETRO_NUMERO_PROVEEDOR, oNUMERO_CUADRILLERO, oNUMERO_PRECIO_CUADRILLERO, oFECHA_COSTO, oFECHA_VENCE_COSTO)
            End If

            oDB_TRANSACCION.Commit()
        End Using

        ' Hide keeps the form undisposed, so the caller can still read CANCELADO afterwards.
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub txtCosto_GotFocus(sender As Object, e As EventArgs) Handles txtCosto.GotFocus
        txtCosto.SelectAll()
    End Sub

    Private Sub txtCosto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCosto.KeyPress
        KeyPressed(e, KeyPressedENUM.KeyPress_Decimal)
    End Sub

    Private Sub txtCosto_LostFocus(sender As Object, e As EventArgs) Handles txtCosto.LostFocus
        Dim oNUMERO_PRECIO_CUADRILLERO As Decimal

        ' Text that does not parse is left as typed, and the save validation reports it.
        If Decimal.TryParse(txtCosto.Text, oNUMERO_PRECIO_CUADRILLERO) Then txtCosto.Text = Format(oNUMERO_PRECIO_CUADRILLERO, "###,###,##0.0000")
    End Sub

    Private Sub cmdBuscarCuadrillero_Click(sender As Object, e As EventArgs) Handles cmdBuscarCuadrillero.Click
        txtNumero_cuadrillero.Focus()

        ' A result of 0 is treated as no selection and leaves the fields unchanged.
        Dim oNUMERO_CUADRILLERO As Integer = mBuscarCuadrillero.BuscarCuadrillero()

        If oNUMERO_CUADRILLERO = 0 Then Exit Sub

        txtNumero_cuadrillero.Text = oNUMERO_CUADRILLERO.ToString
        txtNombre.Text = oTABLA_CUADRILLEROS.SELECT_NOMBRE(oNUMERO_CUADRILLERO)

        txtNumero_cuadrillero.Focus()
        ' The TAB moves focus off the number box. Its LostFocus handler then runs and looks up the
        ' name again.
        SendKeys.Send("{TAB}")

    End Sub

    Private Sub txtNumero_cuadrillero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_cuadrillero.KeyPress
        KeyPressed(e, KeyPressedENUM.KeyPress_Numerico)
    End Sub

    Private Sub txtNumero_cuadrillero_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_cuadrillero.LostFocus
        Dim oNUMERO_CUADRILLERO As Integer

        ' The name is cleared first, so an unparseable or unknown number leaves it empty.
        txtNombre.Text = ""

        If Not Integer.TryParse(txtNumero_cuadrillero.Text, oNUMERO_CUADRILLERO) Then Exit Sub

        If Not oTABLA_CUADRILLEROS.EXISTE(oNUMERO_CUADRILLERO) Then Exit Sub

        txtNombre.Text = oTABLA_CUADRILLEROS.SELECT_NOMBRE(oNUMERO_CUADRILLERO)
    End Sub

    Private Sub txtFecha_precio_unico_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_costo.GotFocus
        txtFecha_costo.SelectAll()
    End Sub

    Private Sub txtFecha_precio_unico_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_costo.KeyPress
        ' Both date boxes use the numeric key filter, the same one the cuadrillero number box
        ' uses.
        KeyPressed(e, KeyPressedENUM.KeyPress_Numerico)
    End Sub

    Private Sub txtFecha_vence_costo_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_vence_costo.GotFocus
        txtFecha_vence_costo.SelectAll()
    End Sub

    Private Sub txtFecha_vence_costo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_vence_costo.KeyPress
        KeyPressed(e, KeyPressedENUM.KeyPress_Numerico)
    End Sub

End Class
