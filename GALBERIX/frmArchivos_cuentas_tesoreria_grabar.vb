' Adds or edits one treasury account of the current company in TABLA_CUENTAS_TESORERIA. Load first
' binds the account-type and currency combos from their lookup tables. It then either fills the
' boxes from the stored row or proposes the next free code with local currency. Grabar validates
' and checks the optional accounting code against the accounting accounts. It then writes inside
' one transaction, inserting through oTABLA_CUENTAS_TESORERIA.INSERT or updating directly. The
' caller passes codigo in and reads CANCELADO and codigo back.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_cuentas_tesoreria_grabar

    ''' <summary>
    ''' Stays True unless Grabar saves.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ' The account being edited; 0 for a new one. After a save it holds the saved code.
    Public codigo As Short = 0

    Private Sub frmArchivos_cuentas_tesoreria_grabar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' One connection serves both lookups and the record read.
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using da As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CUENTA_TESORERIA ORDER BY TIPO", cn)
                Dim dt As New DataTable
                da.Fill(dt)
                ' ValueMember is the stored TIPO and DisplayMember the text shown, so
                ' SelectedValue reads and writes the code.
                txtTipo.DataSource = dt
                txtTipo.ValueMember = "TIPO"
                txtTipo.DisplayMember = "DESCRIPCION"
            End Using
            Using da As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_MONEDA ORDER BY TIPO", cn)
                Dim dt As New DataTable
                da.Fill(dt)
                txtTipo_moneda.DataSource = dt
                txtTipo_moneda.ValueMember = "TIPO"
                txtTipo_moneda.DisplayMember = "DESCRIPCION"
            End Using
            ' The combos must already be bound at this point, so the stored TIPO and TIPO_MONEDA
            ' can be matched against their items.
            If codigo <> 0 Then
                txtCodigo.Text = codigo.ToString
                txtCodigo.Enabled = False
                Using cmd As New SqlCommand("SELECT * FROM TABLA_CUENTAS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cn)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@CODIGO", codigo)
                    Using dr As SqlDataReader = cmd.ExecuteReader
                        If dr.Read Then
                            txtDescripcion.Text = dr("DESCRIPCION").ToString
                            txtCodigo_imputacion.Text = dr("CODIGO_IMPUTACION").ToString
                            ' A NULL type or currency leaves the combo on the item it already
                            ' shows.
                            If Not IsDBNull(dr("TIPO")) Then txtTipo.SelectedValue = dr("TIPO")
                            If Not IsDBNull(dr("TIPO_MONEDA")) Then txtTipo_moneda.SelectedValue = dr("TIPO_MONEDA")
                            chkArquea_saldo.Checked = CBool(dr("ARQUEA_SALDO"))
                        End If
                    End Using
                End Using
            Else
                ' A new account is offered the next free code, in local currency.
                Using cmd As New SqlCommand("SELECT ISNULL(MAX(CODIGO), 0) + 1 FROM TABLA_CUENTAS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT", cn)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    txtCodigo.Text = cmd.ExecuteScalar().ToString
                End Using
                txtTipo_moneda.SelectedValue = CShort(TiposMonedaENUM.MONEDA_LOCAL)
            End If
        End Using
    End Sub

    Private Sub frmArchivos_cuentas_tesoreria_grabar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then cmdGrabar_Click(sender, e)
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        Dim clave As Short
        ' Codes are Short values from 1 to 32767.
        If Not Short.TryParse(txtCodigo.Text, clave) OrElse clave <= 0 Then
            MessageBox.Show("Código incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If
        If txtDescripcion.Text.Trim = "" Then
            MessageBox.Show("Falta la descripción.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDescripcion.Focus()
            Exit Sub
        End If
        ' SelectedValue is Nothing when the combo has no item selected, for example when its
        ' lookup table is empty.
        If txtTipo.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el tipo de cuenta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo.Focus()
            Exit Sub
        End If
        If txtTipo_moneda.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione la moneda.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_moneda.Focus()
            Exit Sub
        End If
        ' The accounting code is optional. Only a non-empty value must exist among the accounting
        ' accounts.
        If txtCodigo_imputacion.Text.Trim <> "" AndAlso Not oTABLA_CUENTAS_CONTABLES.EXISTE(txtCodigo_imputacion.Text.Trim) Then
            oMessageBox.MostrarError("La cuenta contable no existe.", "ARCHIVOS > CUENTAS DE TESORERIA > Grabar")
            txtCodigo_imputacion.Focus()
            Exit Sub
        End If
        Dim nuevo As Boolean = (codigo = 0)
        ' The duplicate check runs only for new accounts. On edit the code box is locked and
        ' equals codigo.
        If nuevo AndAlso oTABLA_CUENTAS_TESORERIA.EXISTE(clave) Then
            oMessageBox.MostrarError("El código ya existe.", "ARCHIVOS > CUENTAS DE TESORERIA > Grabar")
            txtCodigo.Focus()
            Exit Sub
        End If
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Both branches run inside trs. Commit is reached only if the write did not throw;
            ' otherwise nothing from this save is committed.
            Dim trs As SqlTransaction = cn.BeginTransaction
            If nuevo Then
                oTABLA_CUENTAS_TESORERIA.INSERT(trs, clave, txtDescripcion.Text.Trim, CType(txtTipo.SelectedValue, TiposCuentaTesoreriaENUM), txtCodigo_imputacion.Text.Trim,
                                                chkArquea_saldo.Checked, CType(txtTipo_moneda.SelectedValue, TiposMonedaENUM))
            Else
                Using cmd As New SqlCommand("UPDATE TABLA_CUENTAS_TESORERIA SET DESCRIPCION = @DESCRIPCION, TIPO = @TIPO, CODIGO_IMPUTACION = @CODIGO_IMPUTACION, ARQUEA_SALDO = @ARQUEA_SALDO, TIPO_MONEDA = @TIPO_MONEDA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cn, trs)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@CODIGO", clave)
                    cmd.Parameters.AddWithValue("@DESCRIPCION", txtDescripcion.Text.Trim)
                    ' The combo values are passed as they are, without the enum casts the insert
                    ' path applies.
                    cmd.Parameters.AddWithValue("@TIPO", txtTipo.SelectedValue)
                    cmd.Parameters.AddWithValue("@CODIGO_IMPUTACION", txtCodigo_imputacion.Text.Trim)
                    cmd.Parameters.AddWithValue("@ARQUEA_SALDO", chkArquea_saldo.Checked)
                    cmd.Parameters.AddWithValue("@TIPO_MONEDA", txtTipo_moneda.SelectedValue)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            trs.Commit()
        End Using
        ' After the commit, codigo holds the saved code, which is how a caller that opened the
        ' form for a new account learns its number.
        codigo = clave
        CANCELADO = False
        Me.Hide()
    End Sub

End Class
