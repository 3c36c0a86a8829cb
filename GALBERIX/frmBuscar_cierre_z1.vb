' Collects search criteria for Z closures and turns them into a SQL WHERE fragment over
' PUNTOS_VENTAS_CIERRES_Z. The constructor fills the locale combo from TABLA_LOCALES with an extra
' blank entry. The key handlers pass keystrokes through KeyPressed with the numeric mode.
' cmdAceptar validates the fields, builds SQL_WHERE and clears CANCELADO, while cmdCancelar sets
' it; both hide the form so these public fields stay readable afterwards.
Imports Fenix_Datos_GT.mCONSTANTES

Public Class frmBuscar_cierre_z1
    ''' <summary>
    ''' Starts as True, so the form reports cancellation unless cmdAceptar completes.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public SQL_WHERE As String = ""

    Public Sub New()
        ' Llamada requerida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Using ADAPTADOR As New SqlClient.SqlDataAdapter("SELECT NUMERO, DESCRIPCION FROM TABLA_LOCALES", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DATASET As New DataTable

            ADAPTADOR.Fill(DATASET)

            ' Appends an empty row whose NUMERO is null; the ascending sort on NUMERO places it
            ' first, giving index 0 as the "any locale" choice that cmdAceptar checks.
            DATASET.Rows.Add(DATASET.NewRow)

            Dim BINDINGSOURCE_LOCALES As New BindingSource()

            BINDINGSOURCE_LOCALES.DataSource = DATASET
            BINDINGSOURCE_LOCALES.Sort = "NUMERO"

            txtNumero_local.ValueMember = "NUMERO"
            txtNumero_local.DisplayMember = "DESCRIPCION"
            txtNumero_local.DataSource = BINDINGSOURCE_LOCALES
            ' Starts with the blank entry selected, so no locale filter applies by default.
            txtNumero_local.SelectedIndex = 0
        End Using
    End Sub

    Private Sub txtNumero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NUMERICO)
    End Sub

    Private Sub txtPunto_de_venta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NUMERICO)
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        Dim INTEGER_VALUE As Integer
        Dim DATE_VALUE As Date

        If txtNumero1.Text <> "" Then
            If Not Integer.TryParse(txtNumero1.Text, INTEGER_VALUE) Then
                MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero1.Focus()

                Exit Sub
            End If
        End If

        If txtNumero2.Text <> "" Then
            If Not Integer.TryParse(txtNumero2.Text, INTEGER_VALUE) Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero2.Focus()

                Exit Sub
            End If
        End If

        ' A field containing only the separators "  /  /" counts as empty and is not validated.
        If txtFecha_desde.Text <> "  /  /" Then
            If Not DateTime.TryParse(txtFecha_desde.Text, DATE_VALUE) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()

                Exit Sub
            End If
        End If

        If txtFecha_hasta.Text <> "  /  /" Then
            If Not DateTime.TryParse(txtFecha_hasta.Text, DATE_VALUE) Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()

                Exit Sub
            End If
        End If

        ' Reset here so repeated accepts do not accumulate conditions from earlier calls.
        SQL_WHERE = ""

        ' Dates are written as yyyyMMdd literals, so the comparison does not depend on the culture
        ' used to parse the typed text.
        If IsDate(txtFecha_desde.Text) Then SQL_WHERE += " AND PUNTOS_VENTAS_CIERRES_Z.FECHA >= '" & Date.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        If IsDate(txtFecha_hasta.Text) Then SQL_WHERE += " AND PUNTOS_VENTAS_CIERRES_Z.FECHA <= '" & Date.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"

        If txtNumero1.Text <> "" Then SQL_WHERE += " AND PUNTOS_VENTAS_CIERRES_Z.NUMERO1 = " & txtNumero1.Text
        If txtNumero2.Text <> "" Then SQL_WHERE += " AND PUNTOS_VENTAS_CIERRES_Z.NUMERO2 = " & txtNumero2.Text

        ' Keeps rows with a daily summary date only when chkResumenGenerado is checked, and rows
        ' without one only when chkResumenNoGenerado is checked. For example, checking only the
        ' first gives "... AND 1 = 1 OR ... IS NULL AND 1 = 0", so only rows that have a summary
        ' date pass.
        SQL_WHERE += " AND (NOT PUNTOS_VENTAS_CIERRES_Z.FECHA_RESUMEN_DIARIO IS NULL AND " & IIf(chkResumenGenerado.Checked, "1 = 1", "1 = 0").ToString & " OR PUNTOS_VENTAS_CIERRES_Z.FECHA_RESUMEN_DIARIO IS NULL AND " & IIf(chkResumenNoGenerado.Checked, "1 = 1", "1 = 0").ToString & ")"

        If txtNumero_local.SelectedIndex <> 0 Then SQL_WHERE += " AND PUNTOS_VENTAS_CIERRES_Z.NUMERO_LOCAL = " & txtNumero_local.SelectedValue.ToString

        If SQL_WHERE <> "" Then
            ' Removes the leading " AND " (five characters) from the first condition.
            SQL_WHERE = SQL_WHERE.Substring(5)
        Else
            SQL_WHERE = CONST_FILTRO_NULO
        End If

        CANCELADO = False

        ' Hides instead of closing, so the instance and its public fields remain available.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True

        Me.Hide()
    End Sub

    Private Sub txtFecha_desde_KeyPress1(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NUMERICO)
    End Sub

    Private Sub txtFecha_hasta_KeyPress1(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NUMERICO)
    End Sub

    Private Sub frmBuscar_ventas_factura1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same validation and filter building as the Aceptar button.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub
End Class
