' Collects optional search filters for stock transactions and turns them into a SQL condition
' string that the caller reads after the form hides. The constructor fills the voucher-name combo
' from the database. Accept checks the dates and numbers, rebuilds `where` from scratch, clears
' `cancelado` and hides the form. Cancel sets `cancelado` and hides without touching `where`, so a
' caller must check `cancelado` before using `where`.
Imports Fenix_Datos_GT.mTiposGeneral
Imports System.Data.SqlClient

Public Class frmBuscar_transacciones_stock
    ''' <summary>
    ''' Starts True so that closing the form any way other than Accept reads as a cancel.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Holds only the conditions, joined by AND, without the WHERE keyword, or CONST_FILTRO_NULO
    ''' when no filter was entered.
    ''' </summary>
    Public where As String = ""

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        Using SQLCONN As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            SQLCONN.Open()

            ' GROUP BY gives one row per distinct voucher name, so the combo lists no duplicates.
            Using da As New SqlDataAdapter("SELECT NOMBRE_COMPROBANTE FROM TRANSACCIONES_STOCK GROUP BY NOMBRE_COMPROBANTE", SQLCONN)
                Dim dt As New DataTable
                da.Fill(dt)

                Dim bs As New BindingSource
                bs.DataSource = dt
                bs.Sort = "NOMBRE_COMPROBANTE"

                txtNombre_comprobante.DataSource = bs
                txtNombre_comprobante.ValueMember = "NOMBRE_COMPROBANTE"
                txtNombre_comprobante.DisplayMember = "NOMBRE_COMPROBANTE"
                ' Clears the automatic first-item selection, so the combo starts empty and adds no
                ' voucher filter unless the user picks one.
                txtNombre_comprobante.SelectedIndex = -1
            End Using
        End Using
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.AlfaNumerico)
    End Sub

    Private Sub txtPunto_de_venta_KeyPress(sender As Object, e As KeyPressEventArgs)
        Module1.KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        'validaciones de fechas y numeros
        Dim fecha As Date
        Dim num As Integer

        ' This is the text of the masked date box when nothing has been typed, so an empty field
        ' skips the check instead of failing TryParse.
        If txtFecha_desde.Text <> "  /  /" Then
            If Date.TryParse(txtFecha_desde.Text, fecha) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        End If

        If txtFecha_hasta.Text <> "  /  /" Then
            If Date.TryParse(txtFecha_hasta.Text, fecha) = False Then
                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        End If

        ' Both number checks only confirm that the text parses as Integer; the parsed value in
        ' `num` is discarded and the raw text is used below.
        If txtNumero1.Text <> "" Then
            If Integer.TryParse(txtNumero1.Text, num) = False Then
                MessageBox.Show("Número de punto de venta incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero1.Focus()
                Exit Sub
            End If
        End If

        If txtNumero2.Text <> "" Then
            If Integer.TryParse(txtNumero2.Text, num) = False Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero2.Focus()
                Exit Sub
            End If
        End If

        ' Reset on each accept so conditions from an earlier search do not pile up.
        where = ""

        ' Dates are written as yyyyMMdd, an eight-digit literal that SQL Server reads the same
        ' regardless of its language setting.
        If IsDate(txtFecha_desde.Text) Then where += " AND TRANSACCIONES_STOCK.FECHA >= '" & Date.Parse(txtFecha_desde.Text).ToString("yyyyMMdd") & "'"
        If IsDate(txtFecha_hasta.Text) Then where += " AND TRANSACCIONES_STOCK.FECHA <= '" & Date.Parse(txtFecha_hasta.Text).ToString("yyyyMMdd") & "'"
        ' Doubling single quotes keeps a quote typed by the user inside the SQL string literal.
        If txtLetra.Text <> "" Then where += " AND TRANSACCIONES_STOCK.LETRA = '" & txtLetra.Text.Replace("'", "''") & "'"
        If txtNumero1.Text <> "" Then where += " AND TRANSACCIONES_STOCK.COMPROBANTE_NUMERO1 = " & txtNumero1.Text
        If txtNumero2.Text <> "" Then where += " AND TRANSACCIONES_STOCK.COMPROBANTE_NUMERO2 = " & txtNumero2.Text
        If txtNombre_comprobante.Text <> "" Then where += " AND TRANSACCIONES_STOCK.NOMBRE_COMPROBANTE LIKE '%" & txtNombre_comprobante.Text.Replace("'", "''") & "%'"
        If txtNombre.Text <> "" Then where += " AND TRANSACCIONES_STOCK.NOMBRE LIKE '%" & txtNombre.Text.Replace("'", "''") & "%'"
        ' Spaces become wildcards, so "caja roja" becomes LIKE '%caja%roja%' and matches both
        ' words in that order with anything between them.
        If txtDescripcion.Text <> "" Then where += " AND TRANSACCIONES_STOCK.DESCRIPCION LIKE '%" & txtDescripcion.Text.Replace("'", "''").Replace(" ", "%") & "%'"

        If where <> "" Then
            ' Every condition starts with " AND " (5 characters), so this drops the leading one: "
            ' AND X = 1 AND Y = 2" becomes "X = 1 AND Y = 2".
            where = where.Substring(5)
        Else
            where = Fenix_Datos_GT.mCONSTANTES.CONST_FILTRO_NULO
        End If

        cancelado = False

        ' The form is hidden, not closed, so the caller can still read `cancelado` and `where`.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub txtFecha_desde_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    Private Sub txtFecha_hasta_KeyPress1(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, KeyPressedENUM.AlfaNumerico)
    End Sub

    Private Sub txtNumero_punto_de_venta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    Private Sub txtNumero_recibo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, KeyPressedENUM.Numericos)
    End Sub

    Private Sub frmBuscar_asientos_tesoreria2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 acts as a keyboard shortcut for Accept and runs the same validation and filter
        ' build.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

    Private Sub txtLetra_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLetra.KeyPress
        KeyPressed(e, KeyPressedENUM.AlfaNumerico)
    End Sub

    Private Sub txtNombre_comprobante_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre_comprobante.KeyPress
        KeyPressed(e, KeyPressedENUM.AlfaNumerico)
    End Sub
End Class
