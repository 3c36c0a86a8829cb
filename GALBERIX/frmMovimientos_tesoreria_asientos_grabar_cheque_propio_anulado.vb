' Loads own cheques into a grid so the user can tick some and hand the choice back to the caller.
' The refresh button fills dtCHEQUES_PROPIOS_EN_TRANSITO from two queries: cheques of active
' entries for REGISTRO_CUIT with no cashed or voided record yet, optionally limited by issue date,
' plus cheques already recorded as cashed or voided under PARAMETRO_REGISTRO. Cheques found in the
' caller's in-memory cashed and voided tables are then dropped. PARAMETRO_REGISTRO and
' PARAMETRO_DATASET_ASIENTOS_TESORERIA must be set before refreshing. Accept and Cancel only set
' CANCELADO and hide the form, so the table and its CHECKED flags stay readable afterwards.
Imports Fenix_Datos_GT

Public Class frmMovimientos_tesoreria_asientos_grabar_cheque_propio_anulado

    ''' <summary>
    ''' Starts True and is set to False only by Accept, so any other way of leaving the form reads
    ''' as a cancellation.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Concatenated into the second query, so cheques recorded as cashed or voided under this
    ''' register are shown even though the first query excludes them.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer
    ''' <summary>
    ''' Its cashed and voided tables are read after loading to hide cheques the caller already
    ''' holds; left as Nothing, the refresh fails at those loops.
    ''' </summary>
    Public PARAMETRO_DATASET_ASIENTOS_TESORERIA As DataSetASIENTOS_TESORERIA

    ''' <summary>
    ''' Typed table that both queries fill; the adapter's default MissingSchemaAction adds query
    ''' columns absent from the schema, such as DEBITADO or FECHA_DEBITO, while CHECKED comes from
    ''' the typed schema.
    ''' </summary>
    Public dtCHEQUES_PROPIOS_EN_TRANSITO As New DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSDataTable
    ''' <summary>
    ''' Sits between the table and the grid so the grid can be sorted without reordering the table's
    ''' rows.
    ''' </summary>
    Private bsREGISTROS As New BindingSource

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the picked date in the same dd/MM/yyyy layout the text box shows, so the refresh can
    ''' parse it back.
    ''' </summary>
    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha_emision_desde.CloseUp
        txtFecha_emision_desde.Text = Format(dtpFecha_emision_desde.Value, "dd/MM/yyyy")
        txtFecha_emision_desde.Focus()
    End Sub

    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha_emision_hasta.CloseUp
        txtFecha_emision_hasta.Text = Format(dtpFecha_emision_hasta.Value, "dd/MM/yyyy")
        txtFecha_emision_hasta.Focus()
    End Sub

    ''' <summary>
    ''' Both date boxes pass their keystrokes to the shared KeyPressed helper in date mode.
    ''' </summary>
    Private Sub txtFecha_emision_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_emision_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Fecha)
    End Sub

    Private Sub txtFecha_emision_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_emision_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Fecha)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A checkbox just ticked stays in the editing cell until EndEdit commits it, so without this
    ''' the last change could be missing from the table. Hide rather than Close keeps the form and
    ''' its table alive for the caller.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If dg.IsCurrentRowDirty Then
            dg.EndEdit()
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub ActualizarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizarToolStripButton1.Click

        Dim fFecha_desde As Date
        Dim fFecha_hasta As Date

        ' "  /  /" is the text of an empty date box; it counts as no limit, and fFecha_desde is
        ' then never read because the filter below checks the same condition.
        If txtFecha_emision_desde.Text <> "  /  /" AndAlso Date.TryParse(txtFecha_emision_desde.Text, fFecha_desde) = False Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Fecha de emisión desde inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla", "", Nothing)
            txtFecha_emision_desde.Focus()
            Exit Sub
        End If

        If txtFecha_emision_hasta.Text <> "  /  /" AndAlso Date.TryParse(txtFecha_emision_hasta.Text, fFecha_hasta) = False Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Fecha de emisión hasta inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla", "", Nothing)
            txtFecha_emision_hasta.Focus()
            Exit Sub
        End If

        ' Cleared first so a repeated refresh replaces the rows instead of piling both queries'
        ' results on top of the old ones.
        dtCHEQUES_PROPIOS_EN_TRANSITO.Rows.Clear()

        ' Each date condition is added with a leading " AND " so any combination can be joined
        ' without tracking which came first.
        Dim sFiltro As String = ""

        If txtFecha_emision_desde.Text <> "  /  /" Then
            ' The date goes into the SQL as a yyyyMMdd text literal compared with FECHA_EMISION.
            sFiltro = sFiltro & " AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_EMISION >= '" & Format(fFecha_desde, "yyyyMMdd") & "'"
        End If

        If txtFecha_emision_hasta.Text <> "  /  /" Then
            sFiltro = sFiltro & " AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_EMISION <= '" & Format(fFecha_hasta, "yyyyMMdd") & "'"
        End If

        If sFiltro <> "" Then
            ' Substring(5) strips the leading " AND " (five characters); with only the upper date
            ' set, " AND ...FECHA_EMISION <= 'yyyyMMdd'" becomes
            ' "ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_EMISION <= 'yyyyMMdd'".
            sFiltro = sFiltro.Substring(5)
        Else
            ' With no dates given, the constant is appended instead, so the query's trailing "AND
            ' " is still followed by a condition.
            sFiltro = CONST_FILTRO_NULO
        End If


        ' First query: cheques with IMPORTE > 0 on non-voided entries of this REGISTRO_CUIT that
        ' have no cashed or voided record for the same CUIT, bank and number. Because of those
        ' filters, MONTO always equals IMPORTE, DEBITADO and CHEQUE_ANULADO are 0, and
        ' FECHA_DEBITO is null.
        Using ocn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ocn.Open()
            ' The account and imputation joins are INNER, so a cheque whose imputation line or
            ' account is missing is left out; the movement type is a LEFT join and may come back
            ' null.
            Dim sSql As String = "
      SELECT  
      ASIENTOS_TESORERIA_CHEQUES_PROPIOS.*,  
      ASIENTOS_TESORERIA.FECHA AS FECHA_COMPROBANTE,  
      ASIENTOS_TESORERIA.NOMBRE AS NOMBRE_COMPROBANTE,  
      ASIENTOS_TESORERIA.DESCRIPCION AS DESCRIPCION_COMPROBANTE,  
      ASIENTOS_TESORERIA.ANULADO,  
      CASE WHEN ASIENTOS_TESORERIA.ANULADO = 0 THEN ASIENTOS_TESORERIA_CHEQUES_PROPIOS.IMPORTE ELSE 0 END AS MONTO,  
      ASIENTOS_TESORERIA.TIPO_MOVIMIENTO,  
      TIPOS_MOVIMIENTO_TESORERIA.DESCRIPCION AS DESCRIPCION_TIPO_MOVIMIENTO,  
      ASIENTOS_TESORERIA.COMPROBANTE_TIPO,  
      ASIENTOS_TESORERIA.COMPROBANTE_LETRA,  
      ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1,  
      ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2,  
      ASIENTOS_TESORERIA.NOMBRE,  
      ASIENTOS_TESORERIA.NUMERO_DOCUMENTO,  
      ASIENTOS_TESORERIA.DESCRIPCION,  
      TABLA_CUENTAS_TESORERIA.CODIGO AS CODIGO_CUENTA,  
      TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION_CUENTA,  
      ASIENTOS_TESORERIA_IMPUTACIONES.ESTADO_CONCILIACION,  
      CASE WHEN EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE) THEN 1 ELSE 0 END AS DEBITADO,  
      CASE WHEN EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE) THEN 1 ELSE 0 END AS CHEQUE_ANULADO,  
      DEBITOS_ASIENTOS_TESORERIA.FECHA AS FECHA_DEBITO  
      FROM  ASIENTOS_TESORERIA_CHEQUES_PROPIOS  
      INNER JOIN ASIENTOS_TESORERIA ON 
      ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND 
      ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_LOCAL AND 
      ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO  
      INNER JOIN 
      ASIENTOS_TESORERIA_IMPUTACIONES ON 
      ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND 
      ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_LOCAL AND 
      ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO AND 
      ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.RENGLON_IMPUTACION  
      INNER JOIN 
      TABLA_CUENTAS_TESORERIA ON 
      TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND 
      TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA  
      LEFT JOIN 
      TIPOS_MOVIMIENTO_TESORERIA ON 
      TIPOS_MOVIMIENTO_TESORERIA.TIPO = ASIENTOS_TESORERIA.TIPO_MOVIMIENTO  
      LEFT JOIN 
      ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS AS DEBITOS_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ON 
      DEBITOS_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND 
      DEBITOS_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND 
      DEBITOS_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE  
      LEFT JOIN 
      ASIENTOS_TESORERIA AS DEBITOS_ASIENTOS_TESORERIA ON 
      DEBITOS_ASIENTOS_TESORERIA.REGISTRO_CUIT = DEBITOS_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.REGISTRO_CUIT AND 
      DEBITOS_ASIENTOS_TESORERIA.NUMERO_LOCAL = DEBITOS_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.NUMERO_LOCAL AND 
      DEBITOS_ASIENTOS_TESORERIA.REGISTRO = DEBITOS_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.REGISTRO
       WHERE ASIENTOS_TESORERIA.ANULADO = 0 AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.IMPORTE > 0 AND NOT EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE) AND NOT EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE) AND " & sFiltro
            ' The adapter opens nothing itself here; it uses the connection already opened above,
            ' which the Using blocks dispose of afterwards.
            Using ada As New SqlClient.SqlDataAdapter(sSql, ocn)
                ada.Fill(dtCHEQUES_PROPIOS_EN_TRANSITO)
            End Using
        End Using

        ' Second query: same columns and joins, but no date filter and no IMPORTE check; it picks
        ' cheques of non-voided entries that have a cashed or voided record for this CUIT under
        ' PARAMETRO_REGISTRO, so a register being reopened shows its own cheques beside the
        ' pending ones.
        Using ocn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ocn.Open()
            Dim sSql As String = "
      SELECT  
      ASIENTOS_TESORERIA_CHEQUES_PROPIOS.*,  
      ASIENTOS_TESORERIA.FECHA AS FECHA_COMPROBANTE,  
      ASIENTOS_TESORERIA.NOMBRE AS NOMBRE_COMPROBANTE,  
      ASIENTOS_TESORERIA.DESCRIPCION AS DESCRIPCION_COMPROBANTE,  
      ASIENTOS_TESORERIA.ANULADO,  
      CASE WHEN ASIENTOS_TESORERIA.ANULADO = 0 THEN ASIENTOS_TESORERIA_CHEQUES_PROPIOS.IMPORTE ELSE 0 END AS MONTO,  
      ASIENTOS_TESORERIA.TIPO_MOVIMIENTO,  
      TIPOS_MOVIMIENTO_TESORERIA.DESCRIPCION AS DESCRIPCION_TIPO_MOVIMIENTO,  
      ASIENTOS_TESORERIA.COMPROBANTE_TIPO,  
      ASIENTOS_TESORERIA.COMPROBANTE_LETRA,  
      ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1,  
      ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2,  
      ASIENTOS_TESORERIA.NOMBRE,  
      ASIENTOS_TESORERIA.NUMERO_DOCUMENTO,  
      ASIENTOS_TESORERIA.DESCRIPCION,  
      TABLA_CUENTAS_TESORERIA.CODIGO AS CODIGO_CUENTA,  
      TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION_CUENTA,  
      ASIENTOS_TESORERIA_IMPUTACIONES.ESTADO_CONCILIACION,  
      CASE WHEN EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE) THEN 1 ELSE 0 END AS DEBITADO,  
      CASE WHEN EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE) THEN 1 ELSE 0 END AS CHEQUE_ANULADO,  
      DEBITOS_ASIENTOS_TESORERIA.FECHA AS FECHA_DEBITO  
      FROM  ASIENTOS_TESORERIA_CHEQUES_PROPIOS  
      INNER JOIN ASIENTOS_TESORERIA ON 
      ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND 
      ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_LOCAL AND 
      ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO  
      INNER JOIN 
      ASIENTOS_TESORERIA_IMPUTACIONES ON 
      ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND 
      ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_LOCAL AND 
      ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO AND 
      ASIENTOS_TESORERIA_IMPUTACIONES.RENGLON = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.RENGLON_IMPUTACION  
      INNER JOIN 
      TABLA_CUENTAS_TESORERIA ON 
      TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND 
      TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA  
      LEFT JOIN 
      TIPOS_MOVIMIENTO_TESORERIA ON 
      TIPOS_MOVIMIENTO_TESORERIA.TIPO = ASIENTOS_TESORERIA.TIPO_MOVIMIENTO  
      LEFT JOIN 
      ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS AS DEBITOS_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ON 
      DEBITOS_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND 
      DEBITOS_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND 
      DEBITOS_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE  
      LEFT JOIN 
      ASIENTOS_TESORERIA AS DEBITOS_ASIENTOS_TESORERIA ON 
      DEBITOS_ASIENTOS_TESORERIA.REGISTRO_CUIT = DEBITOS_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.REGISTRO_CUIT AND 
      DEBITOS_ASIENTOS_TESORERIA.NUMERO_LOCAL = DEBITOS_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.NUMERO_LOCAL AND 
      DEBITOS_ASIENTOS_TESORERIA.REGISTRO = DEBITOS_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.REGISTRO
       WHERE ASIENTOS_TESORERIA.ANULADO = 0 AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND (EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND REGISTRO = " & PARAMETRO_REGISTRO & " AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE) OR EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND REGISTRO = " & PARAMETRO_REGISTRO & " AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE))"
            ' Fill adds these rows to the table already holding the first query's results.
            Using ada As New SqlClient.SqlDataAdapter(sSql, ocn)
                ada.Fill(dtCHEQUES_PROPIOS_EN_TRANSITO)
            End Using
        End Using

        ' Delete only marks a row, and reading a deleted row's fields throws, so the loops read
        ' bank and number from this untouched copy.
        Dim dtNUEVA_TABLA As DataTable = dtCHEQUES_PROPIOS_EN_TRANSITO.Copy

        ' Any cheque present in the caller's in-memory cashed table is hidden; the match is on
        ' BANCO and NUMERO_CHEQUE compared as text, without CUIT or register.
        For Each drCHEQUE_COBRADO As DataRow In PARAMETRO_DATASET_ASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.Rows
            For Each drNUEVA_TABLA As DataRow In dtNUEVA_TABLA.Rows
                If drNUEVA_TABLA("BANCO").ToString = drCHEQUE_COBRADO("BANCO").ToString And drNUEVA_TABLA("NUMERO_CHEQUE").ToString = drCHEQUE_COBRADO("NUMERO_CHEQUE").ToString Then
                    ' Select skips rows already marked deleted, so index 0 is a still-current row
                    ' with that bank and number, and that row is the one removed.
                    dtCHEQUES_PROPIOS_EN_TRANSITO.Select("BANCO = '" & drNUEVA_TABLA("BANCO").ToString & "' AND NUMERO_CHEQUE = '" & drNUEVA_TABLA("NUMERO_CHEQUE").ToString & "'")(0).Delete()
                End If
            Next
        Next

        ' Same removal for cheques in the caller's in-memory voided table.
        For Each drCHEQUE_ANULADO As DataRow In PARAMETRO_DATASET_ASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.Rows
            For Each drNUEVA_TABLA As DataRow In dtNUEVA_TABLA.Rows
                If drNUEVA_TABLA("BANCO").ToString = drCHEQUE_ANULADO("BANCO").ToString And drNUEVA_TABLA("NUMERO_CHEQUE").ToString = drCHEQUE_ANULADO("NUMERO_CHEQUE").ToString Then
                    dtCHEQUES_PROPIOS_EN_TRANSITO.Select("BANCO = '" & drNUEVA_TABLA("BANCO").ToString & "' AND NUMERO_CHEQUE = '" & drNUEVA_TABLA("NUMERO_CHEQUE").ToString & "'")(0).Delete()
                End If
            Next
        Next

        ' Physically drops the rows marked deleted and marks the rest Unchanged, so the binding,
        ' the row count and the check loops see only the remaining cheques.
        dtCHEQUES_PROPIOS_EN_TRANSITO.AcceptChanges()

        bsREGISTROS.DataSource = dtCHEQUES_PROPIOS_EN_TRANSITO
        ' Sorting is applied on the binding source, so only the grid's order changes.
        bsREGISTROS.Sort = "FECHA_EMISION, BANCO, NUMERO_CHEQUE"

        ' The grid keeps its designer columns; extra query columns appear only where a column is
        ' bound to them.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsREGISTROS

        Dim nTotal As Decimal = 0

        For Each drRENGLON As DataRow In dtCHEQUES_PROPIOS_EN_TRANSITO.Rows
            nTotal += CDec(drRENGLON("IMPORTE"))
        Next

        ' Counted from the grid's rows after binding.
        RegistrosToolStripStatusLabel.Text = "REGISTROS:  " & dg.Rows.Count

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Hidden rather than closed, like Accept, so whoever holds the form can still read
        ' CANCELADO.
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub MarcarTodosToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarcarTodosToolStripButton.Click
        ' Writes the flag straight to the table rows, and the grid shows it through the binding
        ' source; before the first refresh the table is empty and nothing changes.
        For Each dr As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSRow In dtCHEQUES_PROPIOS_EN_TRANSITO.Rows
            dr.CHECKED = True
        Next
    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarNingunoToolStripButton.Click
        ' Clears CHECKED on every loaded row, the reverse of the mark-all button.
        For Each dr As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSRow In dtCHEQUES_PROPIOS_EN_TRANSITO.Rows
            dr.CHECKED = False
        Next
    End Sub


End Class
