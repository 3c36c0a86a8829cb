' Shows a dialog that collects an IVA withholding applied on a treasury payment. It records a
' treasury account, a certificate number and one grid row per IVA rate with its withholding
' amount. The caller fills the PARAMETRO_ amounts, percentages and certificate before the form is
' first shown. Load turns each nonzero amount into a row of ds, and TOTALIZA writes the sums into
' the footer text boxes. Grid edits recompute the row's withholding in dg_CellValidated and the
' totals in dg_RowValidated. Accept hides the form only after its checks pass and clears
' CANCELADO, so the caller reads CANCELADO, ds and the controls from the still-live instance.
Option Explicit On

Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_tesoreria_pagos_retencion_practicada_IVA

    ' dialogo de ingreso de datos

    ' salida
    Public signo As Integer
    ''' <summary>
    ''' Starts True so that Cancel, or any exit other than a successful Accept, reports the dialog
    ''' as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Input IVA amounts per rate; a zero amount means Load creates no grid row for that rate.
    ''' </summary>
    Public PARAMETRO_IMPORTE_IVA21 As Decimal
    Public PARAMETRO_IMPORTE_IVA105 As Decimal
    Public PARAMETRO_IMPORTE_IVA27 As Decimal
    Public PARAMETRO_IMPORTE_IVA05 As Decimal
    Public PARAMETRO_IMPORTE_IVA025 As Decimal
    ''' <summary>
    ''' Input withholding percentages applied to the matching amount above, as a plain number, so 3
    ''' means 3 percent.
    ''' </summary>
    Public PARAMETRO_PORCENTAJE_IVA21 As Decimal
    Public PARAMETRO_PORCENTAJE_IVA105 As Decimal
    Public PARAMETRO_PORCENTAJE_IVA27 As Decimal
    Public PARAMETRO_PORCENTAJE_IVA05 As Decimal
    Public PARAMETRO_PORCENTAJE_IVA025 As Decimal
    Public PARAMETRO_NUMERO_CERTIFICADO As String
    ''' <summary>
    ''' Public so the caller can read the withholding rows, including the user's edits, after the
    ''' dialog is hidden.
    ''' </summary>
    Public ds As New DataSetMovimientos_tesoreria_pagos
    Dim bs As New BindingSource

    ''' <summary>
    ''' Builds the account list and the grid binding only; the rows themselves are added in Load,
    ''' after the caller has set the parameters.
    ''' </summary>
    Sub New()

        InitializeComponent()

        '   rellenamos la lista de cunetas de tesoreria
        Using mConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            mConexion.Open()

            ' Only accounts of the current REGISTRO_CUIT are listed. The display text joins code
            ' and description, so code 12 shows as "12 - " followed by the description. The value
            ' stays the numeric code that cmdAceptar_Click casts to Short.
            Using mDataAdapter As New SqlClient.SqlDataAdapter("SELECT TABLA_CUENTAS_TESORERIA.CODIGO, LTRIM(STR(TABLA_CUENTAS_TESORERIA.CODIGO)) + ' - ' + TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION FROM TABLA_CUENTAS_TESORERIA WHERE TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY TABLA_CUENTAS_TESORERIA.CODIGO", mConexion)
                mDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                Dim mTable As New DataTable
                mDataAdapter.Fill(mTable)
                Me.txtCodigo_cuenta.DataSource = mTable
                Me.txtCodigo_cuenta.DisplayMember = "DESCRIPCION"
                Me.txtCodigo_cuenta.ValueMember = "CODIGO"
                ' With exactly one account it is preselected. Otherwise nothing is selected,
                ' SelectedValue stays Nothing, and Accept makes the user pick one.
                If mTable.Rows.Count = 1 Then
                    txtCodigo_cuenta.SelectedIndex = 0
                Else
                    txtCodigo_cuenta.SelectedIndex = -1
                End If
            End Using

        End Using

        bs.DataSource = ds.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA

        ' Only the columns designed on the grid are shown, not every field of the table.
        dg.AutoGenerateColumns = False
        dg.DataSource = bs

        ' queremos los cursores arriba abajo y tabulador para moverse por las celdas
        Me.KeyPreview = False

    End Sub

    ''' <summary>
    ''' Runs on first show, so the PARAMETRO_ fields must already be set. Each rate block works the
    ''' same way: a Decimal amount used as a condition is True for any nonzero value, including
    ''' negatives. The withholding is the amount times the percentage over 100, so 1000 at 3 gives
    ''' 30.
    ''' </summary>
    Private Sub frmMovimientos_valores_retencion_practicada_IVA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If PARAMETRO_IMPORTE_IVA21 Then
            Dim row As DataSetMovimientos_tesoreria_pagos.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow = ds.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.NewASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow
            row.TIPO_PORCENTAJE_IVA = mTiposGeneral.TiposPorcentajeIvaENUM.GENERAL
            row.DESCRIPCION_TIPO_PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(mTiposGeneral.TiposPorcentajeIvaENUM.GENERAL)
            row.IMPORTE_IVA = PARAMETRO_IMPORTE_IVA21
            ' Str always writes "." as the decimal separator and a leading space for non-negative
            ' numbers, which is why the grid code swaps separators and reads the value back with
            ' Val.
            row.PORCENTAJE_RETENCION = Str(PARAMETRO_PORCENTAJE_IVA21)
            row.IMPORTE_RETENCION = PARAMETRO_IMPORTE_IVA21 * PARAMETRO_PORCENTAJE_IVA21 / 100
            ds.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.AddASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow(row)
        End If

        If PARAMETRO_IMPORTE_IVA105 Then
            Dim row As DataSetMovimientos_tesoreria_pagos.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow = ds.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.NewASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow
            row.TIPO_PORCENTAJE_IVA = mTiposGeneral.TiposPorcentajeIvaENUM.REDUCIDO
            row.DESCRIPCION_TIPO_PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(mTiposGeneral.TiposPorcentajeIvaENUM.REDUCIDO)
            row.IMPORTE_IVA = PARAMETRO_IMPORTE_IVA105
            row.PORCENTAJE_RETENCION = Str(PARAMETRO_PORCENTAJE_IVA105)
            row.IMPORTE_RETENCION = PARAMETRO_IMPORTE_IVA105 * PARAMETRO_PORCENTAJE_IVA105 / 100
            ds.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.AddASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow(row)
        End If

        If PARAMETRO_IMPORTE_IVA27 Then
            Dim row As DataSetMovimientos_tesoreria_pagos.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow = ds.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.NewASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow
            row.TIPO_PORCENTAJE_IVA = mTiposGeneral.TiposPorcentajeIvaENUM.SUPERREDUCIDO
            row.DESCRIPCION_TIPO_PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(mTiposGeneral.TiposPorcentajeIvaENUM.SUPERREDUCIDO)
            row.IMPORTE_IVA = PARAMETRO_IMPORTE_IVA27
            row.PORCENTAJE_RETENCION = Str(PARAMETRO_PORCENTAJE_IVA27)
            row.IMPORTE_RETENCION = PARAMETRO_IMPORTE_IVA27 * PARAMETRO_PORCENTAJE_IVA27 / 100
            ds.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.AddASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow(row)
        End If

        If PARAMETRO_IMPORTE_IVA05 Then
            Dim row As DataSetMovimientos_tesoreria_pagos.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow = ds.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.NewASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow
            row.TIPO_PORCENTAJE_IVA = mTiposGeneral.TiposPorcentajeIvaENUM.SUPERREDUCIDO_ESPECIAL_5
            row.DESCRIPCION_TIPO_PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(mTiposGeneral.TiposPorcentajeIvaENUM.SUPERREDUCIDO_ESPECIAL_5)
            row.IMPORTE_IVA = PARAMETRO_IMPORTE_IVA05
            row.PORCENTAJE_RETENCION = Str(PARAMETRO_PORCENTAJE_IVA05)
            row.IMPORTE_RETENCION = PARAMETRO_IMPORTE_IVA05 * PARAMETRO_PORCENTAJE_IVA05 / 100
            ds.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.AddASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow(row)
        End If

        If PARAMETRO_IMPORTE_IVA025 Then
            Dim row As DataSetMovimientos_tesoreria_pagos.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow = ds.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.NewASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow
            row.TIPO_PORCENTAJE_IVA = mTiposGeneral.TiposPorcentajeIvaENUM.SUPERREDUCIDO_ESPECIAL_05
            row.DESCRIPCION_TIPO_PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(mTiposGeneral.TiposPorcentajeIvaENUM.SUPERREDUCIDO_ESPECIAL_05)
            row.IMPORTE_IVA = PARAMETRO_IMPORTE_IVA025
            row.PORCENTAJE_RETENCION = Str(PARAMETRO_PORCENTAJE_IVA025)
            row.IMPORTE_RETENCION = PARAMETRO_IMPORTE_IVA025 * PARAMETRO_PORCENTAJE_IVA025 / 100
            ds.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA.AddASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow(row)
        End If

        Me.txtNumero_certificado.Text = PARAMETRO_NUMERO_CERTIFICADO

        ' Fills the footer totals from the rows just added; without this the text boxes would stay
        ' empty until a row is validated.
        TOTALIZA()

    End Sub

    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_retencion.KeyPress
        ' The shared KeyPressed filter in numeric mode screens the keys typed into the total.
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    ''' <summary>
    ''' Checks run in order, and each failure focuses the offending control and leaves the dialog
    ''' open. The total must parse as a decimal, an account must be chosen, and that account's type
    ''' must be the IVA withholding type. An empty certificate must be confirmed by the user.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim iReadOnly As Boolean = Me.dg.IsCurrentRowDirty

        Dim importe As Decimal
        If Decimal.TryParse(txtImporte_retencion.Text, importe) = False Then
            MessageBox.Show("Importe incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_retencion.Focus()
            Exit Sub
        End If

        If txtCodigo_cuenta.SelectedValue Is Nothing Then
            MessageBox.Show("Debe indicar la cuenta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_cuenta.Focus()
            Exit Sub
        End If

        '   chequemos el tipo de la cuenta 
        Dim Tipo_cuenta As mTiposGeneral.TiposCuentaTesoreriaENUM = oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(CType(txtCodigo_cuenta.SelectedValue, Short))
        If Tipo_cuenta <> mTiposGeneral.TiposCuentaTesoreriaENUM.RETENCIONES_PRACTICADAS_IVA Then
            oMessageBox.MostrarError("El tipo de la cuenta incompatible con la operación.", "MOVIMIENTOS > PAGO > RETENCION PRACTICADA > Aceptar.", "", Nothing)
            txtCodigo_cuenta.Focus()
            Exit Sub
        End If

        ' Only an explicit No answer stops here; any other answer goes on to accept with an empty
        ' certificate.
        If txtNumero_certificado.Text.Trim = "" AndAlso oMessageBox.MostrarPregunta("El número de certificado está vacío, ignorar y continuar?", "MOVIMIENTOS > PAGOS", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        CANCELADO = False
        ' Hide rather than Close keeps the instance and its data alive for the caller to read.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Reformats a parseable total with group separators and two decimals, so 1234.5 becomes
    ''' 1,234.50 in a culture using those symbols. Text that does not parse is left as typed for
    ''' Accept to reject.
    ''' </summary>
    Private Sub txtImporte_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_retencion.LostFocus
        Dim importe As Decimal
        If Decimal.TryParse(txtImporte_retencion.Text, importe) = True Then
            txtImporte_retencion.Text = Format(importe, "#,###,###,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' Selecting all the text on entry lets a new value replace the old one by typing.
    ''' </summary>
    Private Sub txtImporte_retencion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtImporte_retencion.GotFocus
        txtImporte_retencion.SelectAll()
    End Sub

    ' EVENTOS del dataGrid
    Private Sub dg_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.RowValidated
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' Rejects a percentage that is not a number; setting Cancel keeps the cell in edit, so the bad
    ''' value is not committed.
    ''' </summary>
    Private Sub dg_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dg.CellValidating

        '   si estamos en lectura no validamos nada
        If Not dg.Rows(e.RowIndex).Cells(e.ColumnIndex).IsInEditMode Then Exit Sub

        If e.ColumnIndex = Me.dgcPorcentaje_retencion.Index Then
            Dim retencion As Decimal
            ' A "." is accepted as the decimal point in any culture by swapping it for the current
            ' culture's separator before parsing, so "2.5" becomes "2,5" under a comma culture.
            If Decimal.TryParse(Replace(e.FormattedValue.ToString, ".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), retencion) = False Then
                e.Cancel = True
                oMessageBox.MostrarError("Error en el porcentaje.", "MOVIMIENTOS > PAGOS > RETENCION PRACTICADA IVA", "", Nothing)
            End If
        End If

    End Sub

    ' TOTALIZAMOS EL PIE DE FACTURA
    Private Sub TOTALIZA()

        ' Sums all rows of the table and overwrites both footer boxes, so a manual edit of the
        ' withholding total is replaced whenever a row is validated.
        Dim TOTAL_RETENCION As Decimal = 0
        Dim TOTAL_IVA As Decimal = 0
        For Each d As DataSetMovimientos_tesoreria_pagos.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow In ds.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA
            TOTAL_RETENCION += d.IMPORTE_RETENCION
            TOTAL_IVA += d.IMPORTE_IVA
        Next
        ' An empty table yields 0.00 in both boxes, because the format forces the digits on both
        ' sides of the point.
        txtImporte_retencion.Text = Format(TOTAL_RETENCION, "###,###,##0.00")
        txtImporte_iva.Text = Format(TOTAL_IVA, "###,###,##0.00")

    End Sub

    Private Sub dg_CancelRowEdit(sender As Object, e As QuestionEventArgs) Handles dg.CancelRowEdit
        '   evita que salga el mensaje de cuentas duplicadas
        e.Response = True
    End Sub


    Private Sub dg_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dg.DataError
        '   evita errores al salir de la aplicacion 
        e.Cancel = True
    End Sub


    ''' <summary>
    ''' Runs after any cell of the row is validated, not only the percentage, so the withholding
    ''' always follows the current IVA amount and percentage.
    ''' </summary>
    Private Sub dg_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellValidated

        ' The stored percentage is turned back to "." form because Val reads only "." as the
        ' decimal point and skips the leading space left by Str. For example, "2,5" becomes 2.5,
        ' and an IVA of 200 gives a withholding of 5.
        Me.dg.Rows(e.RowIndex).Cells("dgcImporte_retencion").Value = CDec(Me.dg.Rows(e.RowIndex).Cells(Me.dgcImporte_iva.Index).Value) * Val(Replace(Convert.ToString(Me.dg.Rows(e.RowIndex).Cells(Me.dgcPorcentaje_retencion.Index).Value), Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, ".")) / 100

    End Sub

    Private Sub txtNumero_certificado_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_certificado.GotFocus
        Me.txtNumero_certificado.SelectAll()
    End Sub

    Private Sub txtNumero_certificado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_certificado.KeyPress
        ' The same shared filter, in alphanumeric mode, screens the certificate number.
        KeyPressed(e, KeyPressedENUM.Alfanumerico)
    End Sub

End Class
