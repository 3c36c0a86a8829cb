''' <summary>
''' Lists own cheques recorded in treasury entries for the current REGISTRO_CUIT, filtered by
''' emission, collection and debit date ranges and by two checkboxes that choose pending or already
''' debited cheques. The results go to a Crystal report, to on-screen forms or to an Excel workbook.
''' SQL_WHERE turns the current filter controls into the condition every query shares, so each
''' output sees the same cheques. CargarListView fills the account list with one checked row per
''' account that has matching cheques, and it reruns whenever a date box loses focus or a checkbox
''' changes, which resets every account to checked. Non-blank date boxes are validated before
''' SQL_WHERE runs, because it parses them with Date.Parse and has no fallback.
''' </summary>
Public Class frmListados_movimientos_tesoreria_cheques_propios

  ''' <summary>
  ''' Kept as a field so one dialog serves every Excel export; the export handler sets its filter,
  ''' default extension, file name and starting folder each time before showing it.
  ''' </summary>
  Dim SaveDlg As SaveFileDialog = New SaveFileDialog

  ''' <summary>
  ''' Positions the form according to the local configuration. In MDI mode it goes to the top-left
  ''' corner (0, 0) and is maximized if FORMS_MAXIMIZED is set. Otherwise it takes the fixed window
  ''' size and opens 110 pixels below the top of frmMenu, aligned with its left edge.
  ''' </summary>
  Private Sub frmListados_movimientos_tesoreria_cheques_propios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI Then
      Me.Top = 0
      Me.Left = 0
      If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED Then
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
      End If
    Else
      Me.Height = _HEIGHT_VENTANA
      Me.Width = _WIDTH_VENTANA
      Me.Top = frmMenu.Top + 110
      Me.Left = frmMenu.Left
    End If

  End Sub

  Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Copies the chosen calendar date into the text box in the dd/MM/yyyy form the other handlers
  ''' parse. It then moves focus there, so that leaving the box later fires its LostFocus handler
  ''' and reloads the account list.
  ''' </summary>
  Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha_emision_desde.CloseUp
    txtFecha_emision_desde.Text = Format(dtpFecha_emision_desde.Value, "dd/MM/yyyy")
    txtFecha_emision_desde.Focus()
  End Sub

  ''' <summary>
  ''' Same copy-and-focus step as the emission-from picker, for the emission-to box.
  ''' </summary>
  Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha_emision_hasta.CloseUp
    txtFecha_emision_hasta.Text = Format(dtpFecha_emision_hasta.Value, "dd/MM/yyyy")
    txtFecha_emision_hasta.Focus()
  End Sub

  Private Sub txtFecha_emision_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_emision_desde.KeyPress
    ' All six date boxes send their keystrokes through KeyPressed in DATE_FORMAT mode, so they
    ' accept input in the same way.
    KeyPressed(e, KeyPressedENUM.DATE_FORMAT)
  End Sub

  Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
    ' Validation pass before the Crystal report is built. The literal "  /  /" is treated as an
    ' empty box and skipped; any other text must parse with DateTime.TryParse under the current
    ' culture. The first box that fails gets an error message and the focus, and the handler
    ' stops. This has to come first because SQL_WHERE converts the same texts with Date.Parse,
    ' which throws on bad input.
    If txtFecha_emision_desde.Text <> "  /  /" Then
      Dim fe As DateTime
      If Not DateTime.TryParse(txtFecha_emision_desde.Text, fe) Then
        oMessageBox.MostrarError("Fecha de emisión desde inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
        txtFecha_emision_desde.Focus()
        Exit Sub
      End If
    End If

    If txtFecha_emision_hasta.Text <> "  /  /" Then
      Dim fe As DateTime
      If Not DateTime.TryParse(txtFecha_emision_hasta.Text, fe) Then
        oMessageBox.MostrarError("Fecha de emisión hasta inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
        txtFecha_emision_hasta.Focus()
        Exit Sub
      End If
    End If

    ' Both collection boxes show the same message text, so the box that receives the focus is what
    ' tells the user which one failed.
    If txtFecha_cobro_desde.Text <> "  /  /" Then
      Dim f1 As DateTime
      If Not DateTime.TryParse(txtFecha_cobro_desde.Text, f1) Then
        oMessageBox.MostrarError("Fecha de cobro inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
        txtFecha_cobro_desde.Focus()
        Exit Sub
      End If
    End If

    If txtFecha_cobro_hasta.Text <> "  /  /" Then
      Dim f2 As DateTime
      If Not DateTime.TryParse(txtFecha_cobro_hasta.Text, f2) Then
        oMessageBox.MostrarError("Fecha de cobro inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
        txtFecha_cobro_hasta.Focus()
        Exit Sub
      End If
    End If

    ' The pago boxes hold the debit range; their messages and the report parameters call it
    ' débito.
    If txtFecha_pago_desde.Text <> "  /  /" Then
      Dim f2 As DateTime
      If Not DateTime.TryParse(txtFecha_pago_desde.Text, f2) Then
        oMessageBox.MostrarError("Fecha de débito desde inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
        txtFecha_pago_desde.Focus()
        Exit Sub
      End If
    End If

    If txtFecha_pago_hasta.Text <> "  /  /" Then
      Dim f2 As DateTime
      If Not DateTime.TryParse(txtFecha_pago_hasta.Text, f2) Then
        oMessageBox.MostrarError("Fecha de débito hasta inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
        txtFecha_pago_hasta.Focus()
        Exit Sub
      End If
    End If

    ' dsreporte supplies the typed account table the per-account layout needs; registros receives
    ' the untyped result of the cheque query and feeds both layouts.
    Dim dsreporte As New DataSetListados_movimientos_tesoreria_cheques_propios
    Dim registros As New DataTable

    ' Returns one row per own cheque, joined to its treasury entry, to the imputation line named
    ' by RENGLON_IMPUTACION and to that line's account. Movement type and the debit entry are left
    ' joins, so cheques without them keep NULLs. The debit date comes from the entry that the
    ' COBRADOS table links to the cheque by CUIT, bank and number. SQL_WHERE filters on the alias
    ' DEBITOS_ASIENTOS_TESORERIA, so that alias must keep its name. A cheque with more than one
    ' COBRADOS row appears once per such row.
    Dim strSelect As String = "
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
       WHERE " & _
       SQL_WHERE()

    ' The adapter opens and closes its own connection from the connection string. Fill creates one
    ' DataTable column per selected column, including every column of
    ' ASIENTOS_TESORERIA_CHEQUES_PROPIOS.
    Using da As New SqlClient.SqlDataAdapter(strSelect, CADENA_CONEXION_SQLSERVER)
      da.Fill(registros)
    End Using

    Dim crReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument = Nothing

    ' The layout is chosen by the selected tab's name, given here as string literals; a tab with
    ' any other name matches no case, and nothing is printed.
    Select Case tc.SelectedTab.Name
      Case "TabPagePorCuenta"
        'Usamos la función para obtener los datos del LISTVIEW
        'CargarListView cuenta que inicia los checked items y cancelado en true
        For Each item As ListViewItem In lv.CheckedItems
          Dim row As DataSetListados_movimientos_tesoreria_cheques_propios.TABLA_CUENTAS_TESORERIARow = dsreporte.TABLA_CUENTAS_TESORERIA.NewTABLA_CUENTAS_TESORERIARow
          row.CODIGO = Short.Parse(item.SubItems(1).Text)
          row.DESCRIPCION = item.SubItems(2).Text
          dsreporte.TABLA_CUENTAS_TESORERIA.AddTABLA_CUENTAS_TESORERIARow(row)
        Next
        'Pasamos a la pantalla, esta ver obtiene los datos de ahí
        crReportDocument = New crListados_movimientos_tesoreria_cheques_propios_por_cuenta
        ' The report is first pointed at the configured server and database. Then its account and
        ' REGISTROS tables are replaced by the in-memory tables built above. VerifyDatabase runs
        ' only after both data sources are set.
        crReportDocument.DataSourceConnections(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        crReportDocument.DataSourceConnections(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        crReportDocument.Database.Tables.Item("TABLA_CUENTAS_TESORERIA").SetDataSource(dsreporte.TABLA_CUENTAS_TESORERIA)
        crReportDocument.Database.Tables.Item("REGISTROS").SetDataSource(registros)
        crReportDocument.VerifyDatabase()
        ' Each date parameter receives the box text in its typed dd/MM/yyyy form, or an empty
        ' string when the box is blank, so the report gets a value for all six parameters.
        If txtFecha_emision_desde.Text <> "  /  /" Then
          crReportDocument.SetParameterValue("FECHA_EMISION_DESDE", txtFecha_emision_desde.Text)
        Else
          crReportDocument.SetParameterValue("FECHA_EMISION_DESDE", "")
        End If
        If txtFecha_emision_hasta.Text <> "  /  /" Then
          crReportDocument.SetParameterValue("FECHA_EMISION_HASTA", txtFecha_emision_hasta.Text)
        Else
          crReportDocument.SetParameterValue("FECHA_EMISION_HASTA", "")
        End If
        If txtFecha_cobro_desde.Text <> "  /  /" Then
          crReportDocument.SetParameterValue("FECHA_COBRO_DESDE", txtFecha_cobro_desde.Text)
        Else
          crReportDocument.SetParameterValue("FECHA_COBRO_DESDE", "")
        End If
        If txtFecha_cobro_hasta.Text <> "  /  /" Then
          crReportDocument.SetParameterValue("FECHA_COBRO_HASTA", txtFecha_cobro_hasta.Text)
        Else
          crReportDocument.SetParameterValue("FECHA_COBRO_HASTA", "")
        End If
        If txtFecha_pago_desde.Text <> "  /  /" Then
          crReportDocument.SetParameterValue("FECHA_DEBITO_DESDE", txtFecha_pago_desde.Text)
        Else
          crReportDocument.SetParameterValue("FECHA_DEBITO_DESDE", "")
        End If
        If txtFecha_pago_hasta.Text <> "  /  /" Then
          crReportDocument.SetParameterValue("FECHA_DEBITO_HASTA", txtFecha_pago_hasta.Text)
        Else
          crReportDocument.SetParameterValue("FECHA_DEBITO_HASTA", "")
        End If

        ' NOMBRE_SOFTWARE takes the product name from the application's assembly metadata.
        crReportDocument.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        ' The viewer's default instance is shown modally and disposed afterwards. Visual Basic
        ' recreates a disposed default form instance on its next access, so the next print gets a
        ' fresh viewer.
        frmReportesViewer.crv.ReportSource = crReportDocument
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
      ' The flat layout needs only the REGISTROS table, and the account list plays no part here.
      ' It sets the same six date parameters and product name as the per-account case.
      Case "TabPageNoAgrupado"
        crReportDocument = New crListados_movimientos_tesoreria_cheques_propios_no_agrupado
        crReportDocument.DataSourceConnections(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        crReportDocument.DataSourceConnections(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        crReportDocument.Database.Tables.Item("REGISTROS").SetDataSource(registros)
        crReportDocument.VerifyDatabase()
        If txtFecha_emision_desde.Text <> "  /  /" Then
          crReportDocument.SetParameterValue("FECHA_EMISION_DESDE", txtFecha_emision_desde.Text)
        Else
          crReportDocument.SetParameterValue("FECHA_EMISION_DESDE", "")
        End If
        If txtFecha_emision_hasta.Text <> "  /  /" Then
          crReportDocument.SetParameterValue("FECHA_EMISION_HASTA", txtFecha_emision_hasta.Text)
        Else
          crReportDocument.SetParameterValue("FECHA_EMISION_HASTA", "")
        End If
        If txtFecha_cobro_desde.Text <> "  /  /" Then
          crReportDocument.SetParameterValue("FECHA_COBRO_DESDE", txtFecha_cobro_desde.Text)
        Else
          crReportDocument.SetParameterValue("FECHA_COBRO_DESDE", "")
        End If
        If txtFecha_cobro_hasta.Text <> "  /  /" Then
          crReportDocument.SetParameterValue("FECHA_COBRO_HASTA", txtFecha_cobro_hasta.Text)
        Else
          crReportDocument.SetParameterValue("FECHA_COBRO_HASTA", "")
        End If
        If txtFecha_pago_desde.Text <> "  /  /" Then
          crReportDocument.SetParameterValue("FECHA_DEBITO_DESDE", txtFecha_pago_desde.Text)
        Else
          crReportDocument.SetParameterValue("FECHA_DEBITO_DESDE", "")
        End If
        If txtFecha_pago_hasta.Text <> "  /  /" Then
          crReportDocument.SetParameterValue("FECHA_DEBITO_HASTA", txtFecha_pago_hasta.Text)
        Else
          crReportDocument.SetParameterValue("FECHA_DEBITO_HASTA", "")
        End If
        crReportDocument.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        frmReportesViewer.crv.ReportSource = crReportDocument
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
    End Select

  End Sub

  Private Sub txtFecha_emision_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_emision_hasta.KeyPress
    KeyPressed(e, KeyPressedENUM.DATE_FORMAT)
  End Sub

  Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Selecting all the text on focus lets a typed date replace the old one in a single pass.
  ''' </summary>
  Private Sub txtFecha_cobro_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_cobro_desde.GotFocus
    txtFecha_cobro_desde.SelectAll()
  End Sub

  Private Sub txtFecha_cobro_desde_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_cobro_desde.KeyPress
    KeyPressed(e, KeyPressedENUM.DATE_FORMAT)
  End Sub

  Private Sub txtFecha_cobro_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_cobro_hasta.GotFocus
    txtFecha_cobro_hasta.SelectAll()
  End Sub

  Private Sub txtFecha_cobro_hasta_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_cobro_hasta.KeyPress
    KeyPressed(e, KeyPressedENUM.DATE_FORMAT)
  End Sub

  Private Sub dtpFecha_cobro_desde_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFecha_cobro_desde.CloseUp
    txtFecha_cobro_desde.Text = Format(dtpFecha_cobro_desde.Value, "dd/MM/yyyy")
    txtFecha_cobro_desde.Focus()
  End Sub

  Private Sub dtpFecha_cobro_hasta_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFecha_cobro_hasta.CloseUp
    txtFecha_cobro_hasta.Text = Format(dtpFecha_cobro_hasta.Value, "dd/MM/yyyy")
    txtFecha_cobro_hasta.Focus()
  End Sub

  ''' <summary>
  ''' Rebuilds the account list from the current filters. It clears the list first and queries only
  ''' when every date box is blank or parses, so any box that does not parse leaves the list empty,
  ''' with no message. Each account returned by the grouped query becomes one checked item, which
  ''' discards any unchecking the user had done. PantallaToolStripButton_Click saves those choices
  ''' and reapplies them around its own reload.
  ''' </summary>
  Private Sub CargarListView()

    lv.Items.Clear()

    ' Passing Nothing as the result argument discards the parsed value. Only the success flag
    ' matters here, and it guards the Date.Parse calls inside SQL_WHERE.
    If txtFecha_emision_desde.Text = "  /  /" OrElse DateTime.TryParse(txtFecha_emision_desde.Text, Nothing) Then
      If txtFecha_emision_hasta.Text = "  /  /" OrElse DateTime.TryParse(txtFecha_emision_hasta.Text, Nothing) Then
        If txtFecha_cobro_desde.Text = "  /  /" OrElse DateTime.TryParse(txtFecha_cobro_desde.Text, Nothing) Then
          If txtFecha_cobro_hasta.Text = "  /  /" OrElse DateTime.TryParse(txtFecha_cobro_hasta.Text, Nothing) Then
            If txtFecha_pago_desde.Text = "  /  /" OrElse DateTime.TryParse(txtFecha_pago_desde.Text, Nothing) Then
              If txtFecha_pago_hasta.Text = "  /  /" OrElse DateTime.TryParse(txtFecha_pago_hasta.Text, Nothing) Then

                Dim strSelect As String
                Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
                  cn.Open()
                  ' Wraps the same cheque query and SQL_WHERE used by the outputs in a derived
                  ' table and groups it by account code and description. The list therefore holds
                  ' exactly the accounts that have at least one cheque the outputs would show,
                  ' ordered by code.
                  strSelect = "SELECT CODIGO_CUENTA, DESCRIPCION_CUENTA FROM (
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
       WHERE " & SQL_WHERE() & ") AS TABLA_CUENTAS_TESORERIA  GROUP BY CODIGO_CUENTA, DESCRIPCION_CUENTA ORDER BY CODIGO_CUENTA"

                  ' Each result row becomes an item with empty text and two subitems, code then
                  ' description. The report and screen paths read that layout by index.
                  Using da As New SqlClient.SqlDataAdapter(strSelect, CADENA_CONEXION_SQLSERVER)
                    Dim dtCuenta As New DataTable
                    da.Fill(dtCuenta)
                    For Each dr As DataRow In dtCuenta.Rows
                      ' Items start checked, so by default every account with cheques is included
                      ' in the per-account outputs.
                      With lv.Items.Add("")
                        .SubItems.Add(dr("CODIGO_CUENTA").ToString)
                        .SubItems.Add(dr("DESCRIPCION_CUENTA").ToString)
                        .Checked = True
                      End With
                    Next
                  End Using
                End Using
              End If
            End If
          End If
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Same validation as the printer path, for the same reason: the query below passes the non-blank
  ''' boxes through Date.Parse inside SQL_WHERE.
  ''' </summary>
  Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click
    If txtFecha_emision_desde.Text <> "  /  /" Then
      Dim fe As DateTime
      If Not DateTime.TryParse(txtFecha_emision_desde.Text, fe) Then
        oMessageBox.MostrarError("Fecha de emisión desde inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
        txtFecha_emision_desde.Focus()
        Exit Sub
      End If
    End If

    If txtFecha_emision_hasta.Text <> "  /  /" Then
      Dim fe As DateTime
      If Not DateTime.TryParse(txtFecha_emision_hasta.Text, fe) Then
        oMessageBox.MostrarError("Fecha de emisión hasta inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
        txtFecha_emision_hasta.Focus()
        Exit Sub
      End If
    End If

    If txtFecha_cobro_desde.Text <> "  /  /" Then
      Dim f1 As DateTime
      If Not DateTime.TryParse(txtFecha_cobro_desde.Text, f1) Then
        oMessageBox.MostrarError("Fecha de cobro inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
        txtFecha_cobro_desde.Focus()
        Exit Sub
      End If
    End If

    If txtFecha_cobro_hasta.Text <> "  /  /" Then
      Dim f2 As DateTime
      If Not DateTime.TryParse(txtFecha_cobro_hasta.Text, f2) Then
        oMessageBox.MostrarError("Fecha de cobro inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
        txtFecha_cobro_hasta.Focus()
        Exit Sub
      End If
    End If

    If txtFecha_pago_desde.Text <> "  /  /" Then
      Dim f2 As DateTime
      If Not DateTime.TryParse(txtFecha_pago_desde.Text, f2) Then
        oMessageBox.MostrarError("Fecha de débito desde inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
        txtFecha_pago_desde.Focus()
        Exit Sub
      End If
    End If

    If txtFecha_pago_hasta.Text <> "  /  /" Then
      Dim f2 As DateTime
      If Not DateTime.TryParse(txtFecha_pago_hasta.Text, f2) Then
        oMessageBox.MostrarError("Fecha de débito hasta inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
        txtFecha_pago_hasta.Focus()
        Exit Sub
      End If
    End If

    ' Reloading resets the list from the current filters before the checked rows are read below.
    ' Accounts the user had unchecked stay unchecked after the reload.
    Dim cuentas_sin_marcar As New System.Collections.Generic.List(Of String)
    ' Unchecked accounts are remembered by the code text in SubItems(1), and after the reload
    ' those strings are compared. An account that no longer has cheques drops out, and a newly
    ' appearing one starts checked.
    For Each item As ListViewItem In lv.Items
      If Not item.Checked Then cuentas_sin_marcar.Add(item.SubItems(1).Text)
    Next
    CargarListView()
    For Each item As ListViewItem In lv.Items
      If cuentas_sin_marcar.Contains(item.SubItems(1).Text) Then item.Checked = False
    Next

    ' Built fresh on each click; the typed account table is filled only in the per-account case.
    Dim dsreporte As New DataSetListados_movimientos_tesoreria_cheques_propios
    Dim registros As New DataTable

    ' Same cheque query and filter as the printer path. It runs after the reload, so the screen
    ' forms get rows that match the refreshed account list.
    Dim strSelect As String = "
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
       WHERE " & _
       SQL_WHERE()

    Using da As New SqlClient.SqlDataAdapter(strSelect, CADENA_CONEXION_SQLSERVER)
      da.Fill(registros)
    End Using

    ' The cases compare against the tab controls' own Name properties, so a rename in the designer
    ' is followed here automatically.
    Select Case tc.SelectedTab.Name
      Case TabPagePorCuenta.Name
        'Usamos la función para obtener los datos del LISTVIEW
        Dim f As frmListados_movimientos_cheques_pantalla_por_cuenta = frmListados_movimientos_cheques_pantalla_por_cuenta
        'CargarListView cuenta que inicia los checked items y cancelado en true
        For Each item As ListViewItem In lv.CheckedItems
          Dim row As DataSetListados_movimientos_tesoreria_cheques_propios.TABLA_CUENTAS_TESORERIARow = dsreporte.TABLA_CUENTAS_TESORERIA.NewTABLA_CUENTAS_TESORERIARow
          row.CODIGO = Short.Parse(item.SubItems(1).Text)
          row.DESCRIPCION = item.SubItems(2).Text
          dsreporte.TABLA_CUENTAS_TESORERIA.AddTABLA_CUENTAS_TESORERIARow(row)
        Next
        'Pasamos a la pantalla, esta ver obtiene los datos de ahí
        f.PARAMETRO_CUENTAS = dsreporte.TABLA_CUENTAS_TESORERIA
        ' The form receives the checked-account table and the full cheque result; registros is not
        ' narrowed to the checked accounts before it is handed over.
        f.PARAMETRO_REGISTROS = registros
        ' Shown modally, so this handler waits until the user closes the form, and then disposes
        ' it.
        f.ShowDialog()
        f.Dispose()
        f = Nothing
      Case TabPageNoAgrupado.Name
        ' Pantalla el detalle de los registros
        'Pasamos a la pantalla, esta ver obtiene los datos de ahí
        Dim f As frmListados_movimientos_cheques_propios_pantalla_no_agrupado = frmListados_movimientos_cheques_propios_pantalla_no_agrupado
        ' The flat screen form receives only the cheque rows.
        f.PARAMETRO_REGISTROS = registros
        f.ShowDialog()
        f.Dispose()
    End Select

  End Sub

  ''' <summary>
  ''' Builds the WHERE condition shared by the list, printer, screen and Excel queries. It always
  ''' restricts to the current REGISTRO_CUIT, to non-annulled entries and to positive amounts, then
  ''' adds one bound per filled date box. It ends with the cheque-status clause, so every optional
  ''' fragment can end in AND without leaving an operator dangling. Non-blank boxes are read with
  ''' Date.Parse, so callers must first check that they parse.
  ''' </summary>
  Private Function SQL_WHERE() As String
    Dim strWhere As String
    strWhere = "ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND ASIENTOS_TESORERIA.ANULADO = 0 AND ASIENTOS_TESORERIA_CHEQUES_PROPIOS.IMPORTE > 0 AND "
    If txtFecha_emision_desde.Text <> "  /  /" Then
      ' Each bound turns the box text into yyyyMMdd inside quotes, an unseparated literal that SQL
      ' Server reads as a date whatever the server's language and date-format settings are.
      strWhere = strWhere & "ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_EMISION >= '" & Format(Date.Parse(txtFecha_emision_desde.Text), "yyyyMMdd") & "' AND "
    End If
    If txtFecha_emision_hasta.Text <> "  /  /" Then
      strWhere = strWhere & "ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_EMISION <= '" & Format(Date.Parse(txtFecha_emision_hasta.Text), "yyyyMMdd") & "' AND "
    End If
    If txtFecha_cobro_desde.Text <> "  /  /" Then
      strWhere = strWhere & "ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_COBRO >= '" & Format(Date.Parse(txtFecha_cobro_desde.Text), "yyyyMMdd") & "' AND "
    End If
    If txtFecha_cobro_hasta.Text <> "  /  /" Then
      strWhere = strWhere & "ASIENTOS_TESORERIA_CHEQUES_PROPIOS.FECHA_COBRO <= '" & Format(Date.Parse(txtFecha_cobro_hasta.Text), "yyyyMMdd") & "' AND "
    End If
    If txtFecha_pago_desde.Text <> "  /  /" Then
      ' The debit bounds test the date of the debit entry reached through the left joins. A cheque
      ' with no debit entry has NULL there, and the comparison is not true, so any debit bound
      ' drops every pending cheque whatever the checkboxes say.
      strWhere = strWhere & "DEBITOS_ASIENTOS_TESORERIA.FECHA >= '" & Format(Date.Parse(txtFecha_pago_desde.Text), "yyyyMMdd") & "' AND "
    End If
    If txtFecha_pago_hasta.Text <> "  /  /" Then
      strWhere = strWhere & "DEBITOS_ASIENTOS_TESORERIA.FECHA <= '" & Format(Date.Parse(txtFecha_pago_hasta.Text), "yyyyMMdd") & "' AND "
    End If

    ' Excludes cheques listed as annulled. It then keeps pending cheques (no COBRADOS row) only
    ' when chkPagoBancarioPendiente is checked, and debited ones only when
    ' chkPagoBancarioRealizado is checked. Each checkbox becomes 1 = 1 or 1 = 0, and AND binds
    ' tighter than OR. Example: pending checked and realizado unchecked gives (1 = 1 AND NOT
    ' EXISTS … OR 1 = 0 AND EXISTS …), which keeps only undebited cheques. Both checked keeps all
    ' of them; both unchecked returns no rows.
    strWhere = strWhere & "NOT EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE) AND (" & IIf(Me.chkPagoBancarioPendiente.Checked, "1 = 1", "1 = 0").ToString & " AND NOT EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE)  OR " & IIf(Me.chkPagoBancarioRealizado.Checked, "1 = 1", "1 = 0").ToString & " AND EXISTS (SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT AND BANCO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.BANCO AND NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NUMERO_CHEQUE))"

    ' This condition demands ASIENTOS_TESORERIA.ANULADO = 0 and no annulment row, so every row
    ' returned by the queries has CHEQUE_ANULADO = 0 and MONTO equal to IMPORTE.
    Return strWhere

  End Function

  ''' <summary>
  ''' Leaving any of the six date boxes reloads the account list so that it follows the filters; a
  ''' box holding text that does not parse empties the list.
  ''' </summary>
  Private Sub txtFecha_cobro_desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_cobro_desde.LostFocus
    CargarListView()
  End Sub

  Private Sub txtFecha_cobro_hasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_cobro_hasta.LostFocus
    CargarListView()
  End Sub

  Private Sub txtFecha_emision_desde_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha_emision_desde.LostFocus
    CargarListView()
  End Sub

  Private Sub txtFecha_emision_hasta_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha_emision_hasta.LostFocus
    CargarListView()
  End Sub

  ''' <summary>
  ''' Toggling either status checkbox reloads the list, because which accounts have matching cheques
  ''' depends on the status clause in SQL_WHERE.
  ''' </summary>
  Private Sub chkCobroPendiente_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPagoBancarioPendiente.CheckedChanged
    CargarListView()
  End Sub

  Private Sub chkCobroCobrado_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPagoBancarioRealizado.CheckedChanged
    CargarListView()
  End Sub

  ''' <summary>
  ''' Exports the filtered cheques to a new Excel workbook, saves it where the user chooses and
  ''' opens it. Both emission boxes and both collection boxes go through DateTime.TryParse with no
  ''' blank check. The empty mask "  /  /" therefore fails, and the export stops with an error until
  ''' all four boxes hold dates.
  ''' </summary>
  Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click

    Dim fe As DateTime
    If Not DateTime.TryParse(txtFecha_emision_desde.Text, fe) Then
      oMessageBox.MostrarError("Fecha de emisión desde inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
      txtFecha_emision_desde.Focus()
      Exit Sub
    End If

    Dim fe1 As DateTime
    If Not DateTime.TryParse(txtFecha_emision_hasta.Text, fe1) Then
      oMessageBox.MostrarError("Fecha de emisión hasta inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
      txtFecha_emision_hasta.Focus()
      Exit Sub
    End If

    Dim f1 As DateTime
    If Not DateTime.TryParse(txtFecha_cobro_desde.Text, f1) Then
      oMessageBox.MostrarError("Fecha de cobro inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
      txtFecha_cobro_desde.Focus()
      Exit Sub
    End If

    Dim f2 As DateTime
    If Not DateTime.TryParse(txtFecha_cobro_hasta.Text, f2) Then
      oMessageBox.MostrarError("Fecha de cobro inválido.", "LISTADOS > CHEQUES PROPIOS > Pantalla")
      txtFecha_cobro_hasta.Focus()
      Exit Sub
    End If

    ' ok decides at the end whether the saved file is opened; it turns false only when SaveAs
    ' fails.
    Dim ok As Boolean = True
    Dim nombre_archivo As String = ""
    nombre_archivo = "CHEQUES PROPIOS"

    ' The filter and default extension make the dialog add .XLSX when the user types a bare name.
    ' The suggested name and the user's Documents folder are set again on every export.
    SaveDlg.Filter = "Archivo de Microsoft Excel (*.XLSX)|*.XLSX"
    SaveDlg.DefaultExt = "XLSX"
    SaveDlg.FileName = nombre_archivo
    SaveDlg.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)

    ' Cancelling returns before Excel is started, so there is nothing to clean up.
    If SaveDlg.ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
      Exit Sub
    End If

    nombre_archivo = SaveDlg.FileName
    ' The wait cursor is reset after the sheet is filled and again in the Finally block, so it is
    ' restored even when an exception escapes.
    Me.Cursor = Cursors.WaitCursor

    Dim oXL As Microsoft.Office.Interop.Excel.Application
    Dim oWB As Microsoft.Office.Interop.Excel.Workbook
    Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet

    ' Excel is started before the Try, so the Finally block can always call Quit on it. Any
    ' exception inside the Try still passes through Finally, which quits Excel, and then
    ' propagates, which skips opening the file at the end.
    oXL = New Microsoft.Office.Interop.Excel.Application
    Try
    oWB = oXL.Workbooks.Add
    ' With alerts off, SaveAs replaces an existing file without Excel asking; the save dialog has
    ' already asked the user about overwriting.
    oXL.DisplayAlerts = False
    oSheet = oWB.Sheets(1)

    ' Rows 1 to 3 hold the company heading looked up by REGISTRO_CUIT: the name, then street,
    ' locality and province name joined by " - ", then the CUIT.
    oSheet.Cells(1, 1) = oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT)
    oSheet.Cells(2, 1) = oTABLA_CUITS.SELECT_CALLE(REGISTRO_CUIT) & " - " & oTABLA_CUITS.SELECT_LOCALIDAD(REGISTRO_CUIT) & " - " & oTIPOS_PROVINCIA.SELECT_NOMBRE(oTABLA_CUITS.SELECT_CODIGO_PROVINCIA(REGISTRO_CUIT))
    ' The leading apostrophe makes Excel store the CUIT as text instead of converting it to a
    ' number.
    oSheet.Cells(3, 1) = "'CUIT: " & _
              oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT)

    oSheet.Cells(5, 1) = "LISTADO DE CHEQUES PROPIOS"
    oSheet.Range(oSheet.Cells(5, 1), oSheet.Cells(5, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
    ' The heading shows only the emission range, although the collection and debit filters also
    ' apply to the rows.
    oSheet.Cells(6, 1) = "DESDE: " & txtFecha_emision_desde.Text & " - HASTA: " & txtFecha_emision_hasta.Text
    oSheet.Range(oSheet.Cells(6, 1), oSheet.Cells(6, 1)).Font.Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleSingle
    ' Row 9 holds the column headers and data starts at row 10. The total goes one row below the
    ' last data row, and rows 7 and 8 stay empty.
    Dim fila_inicio As Integer = 9

    Dim dtReporte As New DataTable

    Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER)
      Dim strSQL As String
      ' Same cheque query as the other outputs, further narrowed to entries whose
      ' ASIENTOS_TESORERIA.FECHA lies between the two emission boxes. A row therefore needs both
      ' its entry date and, through SQL_WHERE, the cheque's emission date inside that range. Rows
      ' are ordered by entry date, then by REGISTRO.
      strSQL = "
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
       WHERE ASIENTOS_TESORERIA_CHEQUES_PROPIOS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND ASIENTOS_TESORERIA.FECHA >= '" & Format(Date.Parse(txtFecha_emision_desde.Text), "yyyyMMdd") & "' AND ASIENTOS_TESORERIA.FECHA <= '" & Format(Date.Parse(txtFecha_emision_hasta.Text), "yyyyMMdd") & "' AND " & SQL_WHERE() & " ORDER BY ASIENTOS_TESORERIA.FECHA, ASIENTOS_TESORERIA.REGISTRO"

      ' The connection is not open yet, so Fill opens and closes it itself.
      Using da As New SqlClient.SqlDataAdapter(strSQL, cn)
        da.Fill(dtReporte)

      End Using


    End Using

    ' The header row spans as many columns as the query returned and gets a top and a bottom
    ' border.
    Dim rg As Microsoft.Office.Interop.Excel.Range = oSheet.Range(oSheet.Cells(fila_inicio, 1), oSheet.Cells(fila_inicio, dtReporte.Columns.Count))
    rg.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignTop
    With rg.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
      .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
      .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
    End With
    With rg.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
      .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
      .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
    End With


    ' The headers are the raw DataTable column names, so every column of the cheque table plus the
    ' computed ones appears, in query order.
    For i As Integer = 0 To dtReporte.Columns.Count - 1
      oSheet.Cells(fila_inicio, i + 1) = dtReporte.Columns.Item(i).ColumnName

    Next
    ' Values are written one cell at a time through COM, so the number of calls is rows times
    ' columns: 200 cheques with 30 columns means 6,000 cell writes.
    For i = 0 To dtReporte.Rows.Count - 1
      For j As Integer = 0 To dtReporte.Columns.Count - 1
        oSheet.Cells(fila_inicio + 1 + i, j + 1) = dtReporte.Rows(i).Item(j)
      Next
    Next
    ' Writes a total under the IMPORTE column with a relative R1C1 formula. Example with 3 data
    ' rows: the total cell is in row 13, and =SUM(R[-3]C:R[-1]C) covers rows 10 to 12. Ordinal is
    ' zero-based, hence the + 1 for Excel's one-based columns. The lookup needs IMPORTE among the
    ' selected columns.
    oSheet.Range(oSheet.Cells(fila_inicio + dtReporte.Rows.Count + 1, dtReporte.Columns("IMPORTE").Ordinal + 1), _
                    oSheet.Cells(fila_inicio + dtReporte.Rows.Count + 1, dtReporte.Columns("IMPORTE").Ordinal + 1)).FormulaR1C1 = "=SUM(R[-" & dtReporte.Rows.Count & "]C:R[-1]C)"
    ' Only the total cell gets the two-decimal format with thousands separators; the data cells
    ' keep Excel's default format.
    oSheet.Range(oSheet.Cells(fila_inicio + dtReporte.Rows.Count + 1, dtReporte.Columns("IMPORTE").Ordinal + 1), _
                    oSheet.Cells(fila_inicio + dtReporte.Rows.Count + 1, dtReporte.Columns("IMPORTE").Ordinal + 1)).NumberFormat = "###,###,##0.00"
    ' Draws a line under the last data row (row fila_inicio plus the row count) to separate it
    ' from the total.
    With oSheet.Range(oSheet.Cells(fila_inicio + dtReporte.Rows.Count, 1), _
                    oSheet.Cells(fila_inicio + dtReporte.Rows.Count, dtReporte.Columns.Count)).Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
      .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
      .ColorIndex = Microsoft.Office.Interop.Excel.XlColorIndex.xlColorIndexAutomatic
    End With
    ' AutoFit spans every worksheet column from the header row to the total row, so all written
    ' columns are sized to their content.
    oSheet.Range(oSheet.Cells(fila_inicio, 1), _
                    oSheet.Cells(fila_inicio + dtReporte.Rows.Count + 1, oSheet.Columns.Count)).Columns.AutoFit()
    Me.Cursor = Cursors.Default

    ' A failed save is reported to the user and clears ok, but the workbook is still closed and
    ' Excel is still quit below.
    Try
      oWB.SaveAs(nombre_archivo)
      ok = True
    Catch ex As Exception
      ok = False
      MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

    ' Alerts are off, so closing discards an unsaved workbook after a failed save without
    ' prompting.
    oWB.Close()
    Finally
    Me.Cursor = Cursors.Default
    ' Quit ends the Excel instance started above, and clearing oXL drops this method's reference
    ' to it.
    oXL.Quit()

    oXL = Nothing
    End Try

    ' Opens the saved workbook with whatever program the system associates with its extension.
    If ok Then Call Diagnostics.Process.Start(nombre_archivo)

  End Sub

  ''' <summary>
  ''' Like the collection boxes, the debit boxes select all their text on focus, so a typed date
  ''' replaces the previous one.
  ''' </summary>
  Private Sub txtFecha_debito_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_pago_desde.GotFocus
    txtFecha_pago_desde.SelectAll()
  End Sub

  Private Sub txtFecha_debito_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_pago_hasta.GotFocus
    txtFecha_pago_hasta.SelectAll()
  End Sub

  ''' <summary>
  ''' Debit boxes filter keystrokes in the same date mode as the other four boxes.
  ''' </summary>
  Private Sub txtFecha_debito_hasta_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_pago_hasta.KeyPress
    KeyPressed(e, KeyPressedENUM.DATE_FORMAT)
  End Sub

  Private Sub txtFecha_debito_desde_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_pago_desde.KeyPress
    KeyPressed(e, KeyPressedENUM.DATE_FORMAT)
  End Sub

  ''' <summary>
  ''' Debit-range picker, using the same copy-and-focus step as the other pickers, so leaving the
  ''' box afterwards reloads the account list.
  ''' </summary>
  Private Sub dtFecha_debito_desde_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtFecha_pago_desde.CloseUp
    txtFecha_pago_desde.Text = Format(dtFecha_pago_desde.Value, "dd/MM/yyyy")
    txtFecha_pago_desde.Focus()
  End Sub

  Private Sub dtFecha_debito_hasta_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtFecha_pago_hasta.CloseUp
    txtFecha_pago_hasta.Text = Format(dtFecha_pago_hasta.Value, "dd/MM/yyyy")
    txtFecha_pago_hasta.Focus()
  End Sub

  ''' <summary>
  ''' Leaving a debit box reloads the list as the other date boxes do, since the debit bounds in
  ''' SQL_WHERE change which accounts have cheques.
  ''' </summary>
  Private Sub txtFecha_debito_desde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_pago_desde.LostFocus
    CargarListView()
  End Sub

  Private Sub txtFecha_debito_hasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha_pago_hasta.LostFocus
    CargarListView()
  End Sub
End Class
