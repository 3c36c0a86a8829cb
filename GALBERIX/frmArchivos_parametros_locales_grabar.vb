' Dialog for adding or editing one row of TABLA_LOCALES. The caller picks the mode through
' txtNumero.Enabled. When it is disabled, the form is in edit mode and Load fills the fields from
' the row whose NUMERO equals PARAMETRO_NUMERO. Saving checks the input and writes inside a
' transaction. It then hides the form instead of closing it, so the caller can still read
' CANCELADO and PARAMETRO_NUMERO.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient

Public Class frmArchivos_parametros_locales_grabar

    ''' <summary>
    ''' Starts True, so the form reads as cancelled unless cmdGrabar_Click finishes its write.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' A Byte, so codes run from 0 to 255, the same range Byte.TryParse accepts when saving.
    ''' </summary>
    Public PARAMETRO_NUMERO As Byte = 0

    Private Sub frmArchivos_locales_grabar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only edit mode loads data. In new-entry mode the fields keep whatever the designer or
        ' caller set.
        If Not txtNumero.Enabled Then
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using cm As New SqlCommand("SELECT * FROM TABLA_LOCALES WHERE NUMERO = @NUMERO", cn)
                    cm.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO)
                    Dim reader As SqlDataReader = cm.ExecuteReader
                    reader.Read()
                    txtNumero.Text = reader.Item("numero").ToString
                    txtDescripcion.Text = reader.Item("descripcion").ToString
                    chkActivo.Checked = CBool(reader.Item("ACTIVO"))
                    reader.Close()
                    Return
                End Using
            End Using
        End If
    End Sub

    Private Sub txtNumero_GotFocus(sender As Object, e As EventArgs) Handles txtNumero.GotFocus
        txtNumero.SelectAll()
    End Sub

    Private Sub txtNumero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SOLO_NUMEROS)
    End Sub

    Private Sub txtDescripcion_GotFocus(sender As Object, e As EventArgs) Handles txtDescripcion.GotFocus
        txtDescripcion.SelectAll()
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        ' The description is free text, so every key is accepted.
        e.Handled = False
    End Sub

    Private Sub frmArchivosCuentas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdGrabar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        Dim Codigo As Byte

        ' Input such as "300" or "-1" fails here because it falls outside the Byte range.
        If Not Byte.TryParse(txtNumero.Text, Codigo) Then
            oMessageBox.MostrarError("Número inválido.", "PARAMETROS > LOCALES > Grabar", "", Nothing)
            txtNumero.Focus()
            Return
        End If

        If txtDescripcion.Text = "" Then
            oMessageBox.MostrarError("Falta descripción.", "PARAMETROS > LOCALES > Grabar", "", Nothing)
            txtDescripcion.Focus()
            Return
        End If

        ' The duplicate check runs only when inserting, since in edit mode the number cannot
        ' change.
        If txtNumero.Enabled = True And oTABLA_LOCALES.EXISTE(Codigo) Then
            oMessageBox.MostrarError("Número existente.", "PARAMETROS > LOCALES > Grabar", "", Nothing)
            txtNumero.Focus()
            Return
        End If

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim TR As SqlClient.SqlTransaction = cn.BeginTransaction

            If txtNumero.Enabled = True Then
                'INSERT: Clave,Descripcion
                oTABLA_LOCALES.INSERT(TR, Codigo, txtDescripcion.Text)
                ' Hands the new code back so the caller can locate the inserted row.
                PARAMETRO_NUMERO = Codigo
            Else
                'UPDATE descripcion
                oTABLA_LOCALES.UPDATE(TR, PARAMETRO_NUMERO, txtDescripcion.Text, chkActivo.Checked)
            End If
            TR.Commit()
        End Using
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtDescripcion_LostFocus(sender As Object, e As EventArgs) Handles txtDescripcion.LostFocus
        ' A description of only spaces becomes empty when focus leaves, so the save check then
        ' rejects it.
        txtDescripcion.Text = txtDescripcion.Text.Trim
    End Sub

End Class
