''' <summary>
''' Lets the user choose filters for sales invoices and turns them into a SQL condition in
''' SQL_WHERE. The constructor fills the two lookup combos, each with an extra blank row meaning
''' "any". cmdAceptar_Click checks the number and date fields, builds SQL_WHERE, sets CANCELADO to
''' False and hides the form so the caller can still read both public fields. The GotFocus handlers
''' select the existing text, and the KeyPress handlers pass typed keys to the shared KeyPressed
''' helper.
''' </summary>
Public Class frmMovimientos_ventas_facturas_calcular_diferencia_precios_seleccionar_facturas_buscar

    ''' <summary>
    ''' The caller reads this after the dialog is hidden. Only cmdAceptar_Click changes it, and
    ''' nothing sets it back to True, so a reused instance stays False after one accept.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Holds only the condition, without the WHERE keyword.
    ''' </summary>
    Public SQL_WHERE As String = ""

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Using sqlAdapter As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim sqlTable As New DataTable

            sqlAdapter.Fill(sqlTable)

            ' The blank row has DBNull in TIPO, which cmdAceptar_Click treats as "no filter";
            ' because it sorts first, SelectedIndex 0 selects it.
            Dim sqlRowMaestro As DataRow = sqlTable.NewRow
            sqlTable.Rows.Add(sqlRowMaestro)

            Dim sqlBS As New BindingSource
            sqlBS.DataSource = sqlTable
            sqlBS.Sort = "DESCRIPCION"

            txtTipo_comprobante.DataSource = sqlBS
            txtTipo_comprobante.ValueMember = "TIPO"
            txtTipo_comprobante.DisplayMember = "DESCRIPCION"
            txtTipo_comprobante.SelectedIndex = 0
        End Using

        Using sqlAdapter As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONDICION_VENTA", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim sqlTable As New DataTable

            sqlAdapter.Fill(sqlTable)

            Dim sqlRowMaestro As DataRow = sqlTable.NewRow
            sqlTable.Rows.Add(sqlRowMaestro)

            Dim sqlBS As New BindingSource
            sqlBS.DataSource = sqlTable
            ' This list is sorted by TIPO instead of DESCRIPCION, and the blank row with its null
            ' TIPO still comes first.
            sqlBS.Sort = "TIPO"

            txtCondicion_venta.DataSource = sqlBS
            txtCondicion_venta.ValueMember = "TIPO"
            txtCondicion_venta.DisplayMember = "DESCRIPCION"
            txtCondicion_venta.SelectedIndex = 0
        End Using
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        Dim fecha As Date
        Dim fecha2 As Date
        Dim _numero As Integer

        ' The parsed value is thrown away; the text itself is added to the clause later, so this
        ' check is what keeps non-integers out of it.
        If txtNumero1.Text <> "" Then
            If Int32.TryParse(txtNumero1.Text, _numero) = False Then
                MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero1.Focus()
                Return
            End If
        End If

        If txtNumero2.Text <> "" Then
            If Int32.TryParse(txtNumero2.Text, _numero) = False Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero2.Focus()
                Return
            End If
        End If

        ' "  /  /" is the text of the empty date mask, so an untouched field skips the check.
        If txtFecha_desde.Text <> "  /  /" Then
            If Date.TryParse(txtFecha_desde.Text, fecha) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Return
            End If
        End If

        If txtFecha_hasta.Text <> "  /  /" Then
            If Date.TryParse(txtFecha_hasta.Text, fecha2) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Return
            End If
        End If

        ' Starting with "1 = 1 " lets every later filter be appended as " AND ..." without
        ' tracking whether it is the first one.
        SQL_WHERE = "1 = 1 "

        ' A DBNull value means the blank "any" row is selected.
        If txtTipo_comprobante.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE &= " AND VENTAS_FACTURAS.TIPO_COMPROBANTE = " & txtTipo_comprobante.SelectedValue.ToString()
        End If

        ' IsDate is false for the empty mask, so no bound is added. The date is written as
        ' yyyyMMdd, and the CAST drops FECHA's time part so the whole end day is included.
        If IsDate(txtFecha_desde.Text) Then
            SQL_WHERE &= " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Date.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        End If
        If IsDate(txtFecha_hasta.Text) Then
            SQL_WHERE &= " AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Date.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
        End If

        If txtLetra.Text <> "" Then
            ' Single quotes are doubled so the letter stays inside the string literal.
            SQL_WHERE &= " AND VENTAS_FACTURAS.LETRA = '" & txtLetra.Text.Replace("'", "''") & "'"
        End If

        If txtNumero1.Text <> "" Then
            SQL_WHERE &= " AND VENTAS_FACTURAS.NUMERO1 = " & txtNumero1.Text
        End If
        If txtNumero2.Text <> "" Then
            SQL_WHERE &= " AND VENTAS_FACTURAS.NUMERO2 = " & txtNumero2.Text
        End If

        If txtCondicion_venta.SelectedValue IsNot DBNull.Value Then
            SQL_WHERE &= " AND VENTAS_FACTURAS.CONDICION_VENTA = " & txtCondicion_venta.SelectedValue.ToString()
        End If

        ' AND binds tighter than OR, so each checkbox switches one payment state on or off. With
        ' both checked, every invoice matches. With only chkCobrado checked, only rows where
        ' IMPORTE_PAGADO equals IMPORTE_TOTAL match. With neither checked, the clause is false and
        ' no rows match.
        SQL_WHERE &= " AND (VENTAS_FACTURAS.IMPORTE_PAGADO = VENTAS_FACTURAS.IMPORTE_TOTAL AND " & IIf(chkCobrado.Checked, "1 = 1", "1 = 0").ToString & " OR " & _
                     "VENTAS_FACTURAS.IMPORTE_PAGADO <> VENTAS_FACTURAS.IMPORTE_TOTAL AND " & IIf(chkFalta_cobrar.Checked, "1 = 1", "1 = 0").ToString & ")"

        ' Hide rather than Close keeps the instance alive, so the caller can read CANCELADO and
        ' SQL_WHERE.
        CANCELADO = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets the next typed value replace the old one.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtFecha_desde.GotFocus
        txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtFecha_hasta.GotFocus
        txtFecha_hasta.SelectAll()
    End Sub

    Private Sub txtNumero1_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero1.GotFocus
        txtNumero1.SelectAll()
    End Sub

    Private Sub txtNumero2_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero2.GotFocus
        txtNumero2.SelectAll()
    End Sub

    Private Sub txtLetra_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtLetra.GotFocus
        txtLetra.SelectAll()
    End Sub

    ''' <summary>
    ''' The date, number and combo fields all filter keys through KeyPressed in Numeros_Enteros
    ''' mode.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros_Enteros)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros_Enteros)
    End Sub

    Private Sub txtNumero1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros_Enteros)
    End Sub

    Private Sub txtNumero2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros_Enteros)
    End Sub

    Private Sub txtTipo_comprobante_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_comprobante.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros_Enteros)
    End Sub

    Private Sub txtLetra_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLetra.KeyPress
        ' Letters skip the helper and are always accepted; any other key gets the same filtering
        ' as the numeric fields.
        If Not Char.IsLetter(e.KeyChar) Then
            KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros_Enteros)
        End If
    End Sub

    Private Sub txtCondicion_venta_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros_Enteros)
    End Sub


End Class
