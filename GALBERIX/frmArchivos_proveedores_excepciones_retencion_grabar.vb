' Collects and checks one retention exception for the supplier in PARAMETRO_NUMERO but writes
' nothing itself. The constructor loads the retention types into the combo. Aceptar validates the
' type, the two MM/YYYY periods and their order. For a new entry it also confirms that the
' supplier, type and regime key is unused. It then clears CANCELADO and hides, leaving the checked
' values in the controls for the caller to read.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_proveedores_excepciones_retencion_grabar

    ' The caller saves the exception (periods as MM/YYYY) when CANCELADO is False.
    Public CANCELADO As Boolean = True
    ' The supplier whose exception is entered.
    Public PARAMETRO_NUMERO As Integer

    Public Sub New()
        InitializeComponent()
        ' Filled here, so the caller can select the type of an existing exception before showing.
        Using ad As New SqlClient.SqlDataAdapter("SELECT CAST(TIPO AS INT) AS TIPO, DESCRIPCION FROM TIPOS_RETENCION_ORDENES_PAGO ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            ad.Fill(dt)
            ' TIPO is cast to INT in the query so SelectedValue holds an Integer; Aceptar narrows
            ' it back with CByte for the duplicate check.
            txtTipo_retencion.ValueMember = "TIPO"
            txtTipo_retencion.DisplayMember = "DESCRIPCION"
            txtTipo_retencion.DataSource = dt
        End Using
    End Sub

    ' A period is MM/YYYY with a month from 01 to 12.
    Private Shared Function PeriodoValido(ByVal periodo As String) As Boolean
        Dim fecha As Date
        ' Prefixing day 01 turns 03/2024 into 01/03/2024, which parses under the invariant
        ' culture. 13/2024 fails because there is no month 13, and any text not exactly seven
        ' characters long is rejected before parsing.
        Return periodo.Length = 7 AndAlso Date.TryParseExact("01/" & periodo, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, fecha)
    End Function

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Const TITULO As String = "ARCHIVOS > PROVEEDORES > EXCEPCIONES DE RETENCION > Grabar"
        ' SelectedValue is Nothing when no type is selected, for instance when the type table
        ' returned no rows.
        If txtTipo_retencion.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Seleccione el tipo de retención.", TITULO, "", Nothing)
            txtTipo_retencion.Focus()
            Exit Sub
        End If
        ' Trimming writes back into the boxes, so the caller reads the same values that were
        ' validated.
        txtCodigo_regimen.Text = txtCodigo_regimen.Text.Trim
        txtDesde.Text = txtDesde.Text.Trim
        txtHasta.Text = txtHasta.Text.Trim
        If Not PeriodoValido(txtDesde.Text) Then
            oMessageBox.MostrarError("Período desde incorrecto (MM/AAAA).", TITULO, "", Nothing)
            txtDesde.Focus()
            Exit Sub
        End If
        If Not PeriodoValido(txtHasta.Text) Then
            oMessageBox.MostrarError("Período hasta incorrecto (MM/AAAA).", TITULO, "", Nothing)
            txtHasta.Focus()
            Exit Sub
        End If
        ' Equal periods pass; only a desde that sorts after hasta is rejected.
        If String.CompareOrdinal(GetPeriodoYYYYMM(txtDesde.Text), GetPeriodoYYYYMM(txtHasta.Text)) > 0 Then
            oMessageBox.MostrarError("El período desde es posterior al período hasta.", TITULO, "", Nothing)
            txtHasta.Focus()
            Exit Sub
        End If
        ' A new exception may not repeat the supplier, type and regime of an existing one (the
        ' caller inserts it under that key); a modification keeps its key.
        If txtTipo_retencion.Enabled Then
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Using cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM TABLA_PROVEEDORES_EXCEPCIONES_RETENCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO AND TIPO_RETENCION = @TIPO_RETENCION AND CODIGO_REGIMEN = @CODIGO_REGIMEN", cn)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO)
                    cmd.Parameters.AddWithValue("@TIPO_RETENCION", CByte(txtTipo_retencion.SelectedValue))
                    cmd.Parameters.AddWithValue("@CODIGO_REGIMEN", txtCodigo_regimen.Text)
                    ' A count above zero means the key is taken; the dialog stays open with focus
                    ' on the regime code.
                    If CInt(cmd.ExecuteScalar) > 0 Then
                        oMessageBox.MostrarError("Ya existe una excepción para ese tipo de retención y régimen.", TITULO, "", Nothing)
                        txtCodigo_regimen.Focus()
                        Exit Sub
                    End If
                End Using
            End Using
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
