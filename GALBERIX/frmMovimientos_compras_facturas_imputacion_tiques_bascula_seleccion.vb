' Lists one supplier's scale tickets for one raw material that still have unbilled weight,
' optionally within a date range, so the user can pick tickets to impute to a purchase invoice.
' The caller fills the PARAMETRO_ fields before the form loads. Load runs the refresh, which
' queries SQL Server, copies each reader row into the typed dataset and binds it to the grid
' through a BindingSource. The user checks rows or edits the imputable weight. Aceptar and
' Cancelar set CANCELADO and only hide the form, so the caller can still read the dataset and the
' flag.
Imports GALBERIX.DataSetMovimientos_compras_tiques_bascula
Imports System.Globalization

Public Class frmMovimientos_compras_facturas_imputacion_tiques_bascula_seleccion

    ''' <summary>
    ''' Starts True and only cmdAceptar sets it False, so every other way out reads as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Registro of the invoice being imputed; tickets already linked to it are left out by the NOT
    ''' EXISTS clause in the refresh query.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer
    Public PARAMETRO_CODIGO_MATERIA_PRIMA As String
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer

    ''' <summary>
    ''' Public so the caller can read CHECKED and PESO_IMPUTABLE from each row after the form is
    ''' hidden.
    ''' </summary>
    Public dsMovimientos_compras_tiques_bascula As New DataSetMovimientos_compras_tiques_bascula

    Dim bsTIQUES_BASCULA As New BindingSource

    Private Sub frmMovimientos_compras_liquidacion_imputar_tiques2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ActualizarToolStripButton1_Click(sender, e)
    End Sub

    Private Sub ActualizarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ActualizarToolStripButton1.Click
        Dim sTextoWhere As String
        Dim dateFechaDesde As Date
        Dim dateFechaHasta As Date

        ' A box showing only the mask literals "  /  /" counts as blank and leaves that bound
        ' unset.
        If txtFecha_desde.Text <> "  /  /" Then
            If Date.TryParse(txtFecha_desde.Text, dateFechaDesde) = False Then
                oMessageBox.MostrarError("Fecha inválida.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > LIQUIDACION DE COMPRA > Actualizar", "", Nothing)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        Else
            ' Nothing for a Date is Date.MinValue, so the `<> Nothing` tests below skip this
            ' bound.
            dateFechaDesde = Nothing
        End If

        If txtFecha_hasta.Text <> "  /  /" Then
            If Date.TryParse(txtFecha_hasta.Text, dateFechaHasta) = False Then
                oMessageBox.MostrarError("Fecha inválida.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > LIQUIDACION DE COMPRA > Actualizar", "", Nothing)
                txtFecha_hasta.Focus()
                Exit Sub
            End If
        Else
            dateFechaHasta = Nothing
        End If

        ' Each clause is built with a leading " AND ". Substring(5) removes the first one, so "
        ' AND CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA" becomes "CODIGO_MATERIA_PRIMA =
        ' @CODIGO_MATERIA_PRIMA" before it is appended after the fixed conditions.
        sTextoWhere = ""
        sTextoWhere = sTextoWhere & " AND CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA"
        If dateFechaDesde <> Nothing Then
            ' The unseparated yyyyMMdd literal is read the same way by SQL Server under any
            ' language setting.
            sTextoWhere = sTextoWhere & " AND TIQUES_BASCULA.FECHA >= '" & Format(dateFechaDesde, "yyyyMMdd") & "'"
        End If
        If dateFechaHasta <> Nothing Then
            sTextoWhere = sTextoWhere & " AND TIQUES_BASCULA.FECHA <= '" & Format(dateFechaHasta, "yyyyMMdd") & "'"
        End If

        If sTextoWhere <> "" Then
            sTextoWhere = sTextoWhere.Substring(5)
        Else
            sTextoWhere = CONST_FILTRO_NULO
        End If

        ' Clears the table first so that repeated refreshes replace the rows instead of appending
        ' duplicates.
        dsMovimientos_compras_tiques_bascula.TIQUES_BASCULA.Clear()

        Using CONEXION As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CONEXION.Open()

            Dim SQL As String
            SQL = oTIQUES_BASCULA.SQL

            SQL = SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT
            SQL = SQL & " AND TIQUES_BASCULA.ANULADO = 0"
            SQL = SQL & " AND NOT TIQUES_BASCULA.IMPORTE_TOTAL IS NULL"
            SQL = SQL & " AND TIQUES_BASCULA.TIPO_PRODUCTOR = " & TipoProductor.PRODUCTOR
            SQL = SQL & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = " & PARAMETRO_NUMERO_PROVEEDOR
            ' Keeps only tickets whose net weight is not fully billed, meaning PESO_NETO2 minus
            ' PESO_FACTURADO is nonzero.
            SQL = SQL & " AND TIQUES_BASCULA.PESO_NETO2 - TIQUES_BASCULA.PESO_FACTURADO <> 0"
            SQL = SQL & " AND NOT EXISTS (SELECT * FROM COMPRAS_FACTURAS_TIQUES_BASCULA WHERE COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT AND COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_TIQUE_BASCULA = TIQUES_BASCULA.REGISTRO AND COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO = " & PARAMETRO_REGISTRO & ")"
            SQL = SQL & " AND " & sTextoWhere
            SQL = SQL & " ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.REGISTRO"

            Using COMANDO = New SqlClient.SqlCommand(SQL, CONEXION)
                ' A Nothing material code is sent as an empty string, so the filter then matches
                ' only rows with an empty code.
                COMANDO.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", If(PARAMETRO_CODIGO_MATERIA_PRIMA, ""))
                Dim DR As SqlClient.SqlDataReader = COMANDO.ExecuteReader
                Do While DR.Read()
                    Dim dRowTIQUES_BASCULA As DataSetMovimientos_compras_tiques_bascula.TIQUES_BASCULARow = dsMovimientos_compras_tiques_bascula.TIQUES_BASCULA.NewTIQUES_BASCULARow
                    dRowTIQUES_BASCULA.CHECKED = False
                    dRowTIQUES_BASCULA.REGISTRO = DR("REGISTRO")
                    dRowTIQUES_BASCULA.FECHA = DR("FECHA")
                    dRowTIQUES_BASCULA.NUMERO_BASCULA = DR("NUMERO_BASCULA")
                    dRowTIQUES_BASCULA.NUMERO_TIQUE = DR("NUMERO_TIQUE")
                    dRowTIQUES_BASCULA.CODIGO_MATERIA_PRIMA = DR("CODIGO_MATERIA_PRIMA").ToString
                    dRowTIQUES_BASCULA.DESCRIPCION_MATERIA_PRIMA = DR("DESCRIPCION_MATERIA_PRIMA").ToString
                    dRowTIQUES_BASCULA.UNIDAD_MEDIDA_MATERIA_PRIMA = DR("UNIDAD_MEDIDA_MATERIA_PRIMA").ToString
                    dRowTIQUES_BASCULA.PESO_NETO2 = DR("PESO_NETO2")
                    dRowTIQUES_BASCULA("OBSERVACIONES") = DR("OBSERVACIONES").ToString
                    ' Stored as text in the current culture. For example, 12500.5 net minus 2000
                    ' billed gives "10,500.50" under en-US, with two to six decimals kept.
                    ' TOTALIZA parses it back with the same culture.
                    dRowTIQUES_BASCULA.PESO_IMPUTABLE = Format(CDec(DR("PESO_NETO2")) - CDec(DR("PESO_FACTURADO")), "#,###,##0.00####")
                    dsMovimientos_compras_tiques_bascula.TIQUES_BASCULA.AddTIQUES_BASCULARow(dRowTIQUES_BASCULA)
                Loop
            End Using
        End Using

        ' Turning this off shows only the columns defined on the grid, not one per dataset column.
        dg.AutoGenerateColumns = False
        bsTIQUES_BASCULA.DataSource = dsMovimientos_compras_tiques_bascula.TIQUES_BASCULA
        ' Display order is date, then scale number, then ticket number; this overrides the query's
        ' date-then-registro order.
        bsTIQUES_BASCULA.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"
        dg.DataSource = bsTIQUES_BASCULA


    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SeleccionarNingunoToolStripButton.Click
        For Each LFILA As TIQUES_BASCULARow In dsMovimientos_compras_tiques_bascula.TIQUES_BASCULA
            LFILA.CHECKED = False
        Next
    End Sub

    ''' <summary>
    ''' Adds PESO_IMPUTABLE over every row, checked or not, and shows the sum with two decimals.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim lTotalPeso As Decimal = 0
        For Each LFILA As TIQUES_BASCULARow In dsMovimientos_compras_tiques_bascula.TIQUES_BASCULA
            lTotalPeso = lTotalPeso + Decimal.Parse(LFILA.PESO_IMPUTABLE)
        Next
        TotalPesoToolStripStatusLabel.Text = Format(lTotalPeso, "###,###,##0.00")
    End Sub

    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
        ' Writes the picked date as dd/MM/yyyy into the text box, which the refresh later reads
        ' with Date.TryParse.
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Fecha)
    End Sub

    Private Sub MarcarTodosToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles MarcarTodosToolStripButton.Click
        For Each LFILA As TIQUES_BASCULARow In dsMovimientos_compras_tiques_bascula.TIQUES_BASCULA
            LFILA.CHECKED = True
        Next
    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click
        ' Commits an edit still open in the grid so the last changed cell reaches its data row
        ' before the caller reads it.
        If dg.IsCurrentRowDirty Then
            dg.EndEdit()
        End If

        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub dg_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellValueChanged
        Dim sColumnValue As String
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = dgcPesoImputable.Index Then
                sColumnValue = dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString

                ' If the typed weight lacks the culture's decimal separator, each "." is swapped
                ' for it: "1250.5" becomes "1250,5" under a comma culture. Setting Value raises
                ' this event again, but the new text now contains the separator, so it stops after
                ' one pass.
                If Not sColumnValue.Contains(CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) Then
                    dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Replace(sColumnValue, ".", CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
                End If
            End If
        End If
    End Sub
End Class
