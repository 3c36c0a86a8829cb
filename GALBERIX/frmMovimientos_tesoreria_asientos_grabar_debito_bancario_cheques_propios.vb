' Lets the user pick a treasury account and tick, in a grid, the company's own cheques to record
' as debited by the bank or voided. The constructor fills the account list. The refresh button
' clears one typed table and runs two queries into it: the first brings pending cheques in an
' optional issue-date range, and the second brings cheques already tied to PARAMETRO_REGISTRO. It
' then removes any cheque already present in the caller's dataset, so
' PARAMETRO_DATASET_ASIENTOS_TESORERIA must be set before refreshing. Accept and Cancel hide the
' form rather than close it, leaving CANCELADO, the chosen account and the table readable
' afterwards.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_tesoreria_asientos_grabar_debito_bancario_cheques_propios
  ''' <summary>
  ''' Starts True so the form counts as cancelled unless cmdAceptar gets past its account check;
  ''' cmdCancelar sets it back to True.
  ''' </summary>
  Public CANCELADO As Boolean = True
  ''' <summary>
  ''' Registro used by the second refresh query to bring back cheques already debited or voided
  ''' under it, so they appear in the grid again; left at 0 it matches only rows whose REGISTRO is
  ''' 0.
  ''' </summary>
  Public PARAMETRO_REGISTRO As Integer
  ''' <summary>
  ''' Dataset whose cheques-cobrados and cheques-anulados tables list cheques already taken; the
  ''' refresh reads both tables with no Nothing check, so it must be assigned first.
  ''' </summary>
  Public PARAMETRO_DATASET_ASIENTOS_TESORERIA As DataSetASIENTOS_TESORERIA
  ''' <summary>
  ''' Grid source filled by both queries; typed as the cheques-cobrados table so its rows carry the
  ''' CHECKED column set by the grid and by the mark-all and mark-none buttons.
  ''' </summary>
  Public dtCHEQUES_PROPIOS_EN_TRANSITO As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSDataTable = New DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSDataTable

  ''' <summary>
  ''' Sits between the table and the grid so the refresh can sort the view without reordering the
  ''' table itself.
  ''' </summary>
  Private bsREGISTROS As New BindingSource

  Public Sub New()
    ' Llamada necesaria para el diseñador.
    InitializeComponent()
    ' Loads this company's treasury accounts into the combo, shown as code plus description and
    ' valued by CODIGO; STR pads the code with leading spaces and LTRIM removes them, so code 12
    ' with description Banco reads '12 - Banco'.
    Dim sSQL As String = ""
    sSQL = "SELECT TABLA_CUENTAS_TESORERIA.CODIGO, LTRIM(STR(TABLA_CUENTAS_TESORERIA.CODIGO)) + ' - ' + TABLA_CUENTAS_TESORERIA.DESCRIPCION AS DESCRIPCION " &
           "FROM TABLA_CUENTAS_TESORERIA " &
           "WHERE TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT" &
           " ORDER BY TABLA_CUENTAS_TESORERIA.CODIGO"
    ' The adapter opens and closes the connection itself during Fill.
    Using cmd As New SqlClient.SqlDataAdapter(sSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
      cmd.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
      Dim dtTMP As New DataTable
      cmd.Fill(dtTMP)
      txtCodigo_cuenta_debitada.DataSource = dtTMP
      txtCodigo_cuenta_debitada.DisplayMember = "DESCRIPCION"
      txtCodigo_cuenta_debitada.ValueMember = "CODIGO"
      ' No account is preselected, so SelectedValue stays Nothing until the user picks one, which
      ' is exactly what cmdAceptar checks.
      txtCodigo_cuenta_debitada.SelectedIndex = -1
    End Using
  End Sub

  Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.Close()
  End Sub

  Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha_emision_desde.CloseUp
    ' Copies the picked date into the text field as day/month/year and moves focus there so the
    ' user can keep typing.
    Me.txtFecha_emision_desde.Text = Format(Me.dtpFecha_emision_desde.Value, "dd/MM/yyyy")
    Me.txtFecha_emision_desde.Focus()
  End Sub

  Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha_emision_hasta.CloseUp
    Me.txtFecha_emision_hasta.Text = Format(Me.dtpFecha_emision_hasta.Value, "dd/MM/yyyy")
    Me.txtFecha_emision_hasta.Focus()
  End Sub

  Private Sub txtFecha_emision_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_emision_desde.KeyPress
    ' Shared helper that lets through only keystrokes allowed in a date.
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloFechas)
  End Sub

  Private Sub txtFecha_emision_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_emision_hasta.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloFechas)
  End Sub
  Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
    Me.Close()
  End Sub
  Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdAceptar.Click
    ' Commits a pending checkbox edit in the current grid row so its CHECKED value reaches the
    ' table before the form hides.
    If Me.dg.IsCurrentRowDirty = True Then
      Me.dg.EndEdit()
    End If
    ' An account is required; without one the form stays open, focus returns to the combo and
    ' CANCELADO keeps its value.
    If Me.txtCodigo_cuenta_debitada.SelectedValue Is Nothing Then
      oMessageBox.MostrarError("No ha indicado la cuenta de tesorería que desea acreditar.", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Cheques propios en transito > Aceptar", "Cuando registra el cobro/anulación de cheques propios debe indciar un código de cuenta de tesorería representativa de la cuenta banciaria contra la cual libra los cheques.", Nothing)
      Me.txtCodigo_cuenta_debitada.Focus()
      Exit Sub
    End If
    ' Hide, not Close, keeps the form and its data alive for whoever showed it.
    CANCELADO = False
    Me.Hide()
  End Sub
  Private Sub ActualizarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizarToolStripButton1.Click
    '-------------VALIDACIONES
    '----FECHA DE EMISION DESDE
    Dim dtFECHA_EMISION_DESDE As DateTime
    ' '  /  /' is the text of an empty date field; only a filled field is parsed, and an
    ' unparseable one stops the refresh before the table is cleared.
    If Me.txtFecha_emision_desde.Text <> "  /  /" Then
      If DateTime.TryParse(Me.txtFecha_emision_desde.Text, dtFECHA_EMISION_DESDE) = False Then
        oMessageBox.MostrarError("Fecha de emisión desde inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla", "", Nothing)
        Me.txtFecha_emision_desde.Focus()
        Exit Sub
      End If
    End If
    '----FECHA DE EMISION HASTA
    Dim dtFECHA_EMISION_HASTA As DateTime
    ' Same rule as the lower bound; the two bounds are not checked against each other.
    If Me.txtFecha_emision_hasta.Text <> "  /  /" Then
      If DateTime.TryParse(Me.txtFecha_emision_hasta.Text, dtFECHA_EMISION_HASTA) = False Then
        oMessageBox.MostrarError("Fecha de emisión hasta inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla", "", Nothing)
        Me.txtFecha_emision_hasta.Focus()
        Exit Sub
      End If
    End If
    '============================
    Me.dtCHEQUES_PROPIOS_EN_TRANSITO.Rows.Clear()
    '-------------FILTROS
    Dim sFILTROS As String = ""
    ' Each filled bound adds one clause starting with ' AND '; Substring(5) drops those five
    ' characters, so with only the lower bound the filter becomes
    ' 'ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_EMISION >= @FECHA_EMISION_DESDE'. With no bound,
    ' CONST_FILTRO_NULO fills the slot after the query's trailing AND.
    If Me.txtFecha_emision_desde.Text <> "  /  /" Then sFILTROS = sFILTROS & " AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_EMISION >= @FECHA_EMISION_DESDE"
    If Me.txtFecha_emision_hasta.Text <> "  /  /" Then sFILTROS = sFILTROS & " AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_EMISION <= @FECHA_EMISION_HASTA"
    If sFILTROS <> "" Then
      sFILTROS = sFILTROS.Substring(5)
    Else
      sFILTROS = mCONSTANTES.CONST_FILTRO_NULO
    End If
    Dim dtDATA_SET_TMP As DataTable
    'primer tabla
    Using cnnCUENTAS As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
      cnnCUENTAS.Open()
      ' First query: cheques of non-voided entries for this company with IMPORTE above zero that
      ' appear in neither the cheques-cobrados nor the cheques-anulados table, narrowed by the
      ' date filter. Since both NOT EXISTS tests hold, DEBITADO and CHEQUE_ANULADO come out 0 and
      ' the left joins leave FECHA_DEBITO null for these rows.
      Dim sSQL As String =
       "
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
       WHERE ASIENTOS_TESORERIA.ANULADO = 0 AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.IMPORTE > 0 AND NOT EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE) AND NOT EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE) AND " & sFILTROS
      Using cmd As New SqlClient.SqlDataAdapter(sSQL, cnnCUENTAS)
        cmd.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        ' Both date parameters are always added even when their clause is absent; an unused one
        ' just carries DateTime's default value. The yyyyMMdd text is a form SQL Server reads as a
        ' date whatever its language setting.
        cmd.SelectCommand.Parameters.AddWithValue("@FECHA_EMISION_DESDE", Format(dtFECHA_EMISION_DESDE, "yyyyMMdd"))
        cmd.SelectCommand.Parameters.AddWithValue("@FECHA_EMISION_HASTA", Format(dtFECHA_EMISION_HASTA, "yyyyMMdd"))
        ' Fill matches result columns to the typed table's columns by name.
        cmd.Fill(Me.dtCHEQUES_PROPIOS_EN_TRANSITO)
      End Using
    End Using
    'segunda tabla
    Using cnnCUENTAS As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
      cnnCUENTAS.Open()
      ' Second query: cheques of non-voided entries already recorded as debited or voided under
      ' PARAMETRO_REGISTRO, with no date filter and no IMPORTE check. Its EXISTS tests are
      ' narrower versions of the first query's NOT EXISTS tests, so no cheque row can come back
      ' from both queries.
      Dim sSQL As String =
       "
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
       WHERE ASIENTOS_TESORERIA.ANULADO = 0 AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT = @REGISTRO_CUIT AND (EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @PARAMETRO_REGISTRO AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE) OR EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @PARAMETRO_REGISTRO AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE))"
      Using cmd As New SqlClient.SqlDataAdapter(sSQL, cnnCUENTAS)
        cmd.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        cmd.SelectCommand.Parameters.AddWithValue("@PARAMETRO_REGISTRO", PARAMETRO_REGISTRO)
        ' Appends to the same table after the first query's rows.
        cmd.Fill(Me.dtCHEQUES_PROPIOS_EN_TRANSITO)
      End Using
    End Using
    'traer el detalle de cheques cobrados
    dtDATA_SET_TMP = Me.dtCHEQUES_PROPIOS_EN_TRANSITO.Copy
    ' Each cheque already in the caller's cheques-cobrados table is matched by BANCO and
    ' NUMERO_CHEQUE, compared as text, against the copy taken above, and the first current match
    ' in the live table is marked deleted. Looping over the copy keeps the deletions from
    ' disturbing the loop, while Select searches the live table and skips rows already marked
    ' deleted.
    For Each ROW As DataRow In Me.PARAMETRO_DATASET_ASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.Rows
      For Each ROW2 As DataRow In dtDATA_SET_TMP.Rows
        If ROW2("BANCO").ToString = ROW("BANCO").ToString And ROW2("NUMERO_CHEQUE").ToString = ROW("NUMERO_CHEQUE").ToString Then
          CType(Me.dtCHEQUES_PROPIOS_EN_TRANSITO, DataTable).Select("BANCO = '" & ROW2("BANCO").ToString & "' AND NUMERO_CHEQUE = '" & ROW2("NUMERO_CHEQUE").ToString & "'")(0).Delete()
        End If
      Next
    Next
    'traer el detalle de cheques anulados
    For Each ROW As DataRow In Me.PARAMETRO_DATASET_ASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.Rows
      For Each ROW2 As DataRow In dtDATA_SET_TMP.Rows
        If ROW2("BANCO").ToString = ROW("BANCO").ToString And ROW2("NUMERO_CHEQUE").ToString = ROW("NUMERO_CHEQUE").ToString Then
          CType(Me.dtCHEQUES_PROPIOS_EN_TRANSITO, DataTable).Select("BANCO = '" & ROW2("BANCO").ToString & "' AND NUMERO_CHEQUE = '" & ROW2("NUMERO_CHEQUE").ToString & "'")(0).Delete()
        End If
      Next
    Next
    ' AcceptChanges drops the rows marked deleted, so the binding and the loops below see only the
    ' remaining cheques.
    Me.dtCHEQUES_PROPIOS_EN_TRANSITO.AcceptChanges()
    Me.bsREGISTROS.DataSource = Me.dtCHEQUES_PROPIOS_EN_TRANSITO
    ' Orders the view by issue date, then bank, then cheque number.
    Me.bsREGISTROS.Sort = "FECHA_EMISION, BANCO, NUMERO_CHEQUE"
    ' Only the grid's predefined columns are shown; none are generated from the table's columns.
    Me.dg.AutoGenerateColumns = False
    Me.dg.DataSource = Me.bsREGISTROS
    Dim TOTAL_DEBITAR As Decimal = 0
    For Each ROW As DataRow In Me.dtCHEQUES_PROPIOS_EN_TRANSITO.Rows
      TOTAL_DEBITAR = TOTAL_DEBITAR + CDec(ROW("IMPORTE"))
    Next
    ' The count is read from the grid after binding.
    RegistrosToolStripStatusLabel.Text = "REGISTROS:  " & dg.Rows.Count
    Me.Cursor = Cursors.Default
  End Sub
  Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdCancelar.Click
    ' Hides the form just as Accept does, but leaves the flag marking the dialog as cancelled.
    CANCELADO = True
    Me.Hide()
  End Sub
  Private Sub MarcarTodosToolStripButton_Click(sender As Object, e As EventArgs) Handles MarcarTodosToolStripButton.Click
    ' The cast to the typed row class holds because the table is the typed cheques-cobrados table;
    ' the grid shows the change through the binding source.
    For Each row As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSRow In Me.dtCHEQUES_PROPIOS_EN_TRANSITO.Rows
      row.CHECKED = True
    Next
  End Sub
  Private Sub SeleccionarNingunoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarNingunoToolStripButton.Click
    ' Clears CHECKED on every loaded row, the reverse of the mark-all button.
    For Each row As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOSRow In Me.dtCHEQUES_PROPIOS_EN_TRANSITO.Rows
      row.CHECKED = False
    Next
  End Sub
End Class
