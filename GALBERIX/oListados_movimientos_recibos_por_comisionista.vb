' Produces a commission statement for one salesperson, identified by a supplier number, over an
' inclusive date range, either as a Crystal report or as an Excel workbook. Reporte only wires an
' existing report to the database and to a caller-filled dataset, then sets its parameters. Excel
' runs four queries over the receipts SQL from oRECIBOS.get_SQL in pesos, all filtered the same
' way, and collects rows from three sources into one COMISIONES table: invoice payments,
' current-account advances and advance imputations. It then writes one worksheet per client found
' by the first query, each holding that client's rows.
Imports GALBERIX.DataSetListados_movimientos_recibos_por_comisionista_xlsx

''' <summary>
''' Holds only Shared members and keeps no state between calls, so each call builds its own report,
''' dataset and Excel instance.
''' </summary>
Public Class oListados_movimientos_recibos_por_comisionista

   ''' <summary>
   ''' Returns a configured report without displaying it; the caller must have already filled
   ''' ds.RECIBOS, because that table is the main report's only bound data source.
   ''' </summary>
   Public Shared Function Reporte(ByVal numero_proveedor As Integer,
                                 ByVal fecha_desde As Date,
                                 ByVal fecha_hasta As Date,
                                 ByVal ds As DataSetListados_movimientos_recibos_por_comisionista_imprimir) As crListados_movimientos_recibos_por_comisionista

      Dim myrep As New crListados_movimientos_recibos_por_comisionista
      ' The main report uses connection index 1 while both subreports use index 0; all three get
      ' the same server, database, security mode and credentials from mDB.
      myrep.DataSourceConnections(1).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
      myrep.DataSourceConnections(1).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

      ' Only the main RECIBOS table is bound to in-memory data; the two subreports below get a
      ' connection and logon but no data source here.
      myrep.Database.Tables("RECIBOS").SetDataSource(ds.RECIBOS)

      myrep.Subreports("RECIBOS_FACTURAS").DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
      myrep.Subreports("RECIBOS_FACTURAS").DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

      myrep.Subreports("RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA").DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
      myrep.Subreports("RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA").DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

      ' Runs after every connection and logon has been set, so the check is made against those
      ' settings, and before the parameters are assigned.
      myrep.VerifyDatabase()

      myrep.SetParameterValue("NUMERO_PROVEEDOR", numero_proveedor)
      myrep.SetParameterValue("FECHA_DESDE", fecha_desde)
      myrep.SetParameterValue("FECHA_HASTA", fecha_hasta)

      ' Company name and address are looked up by the current mDB.REGISTRO_CUIT, the same value
      ' the Excel queries filter on.
      myrep.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
      myrep.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))

      Return myrep

   End Function

   ''' <summary>
   ''' Builds the workbook, saves it to NombreXLSX and opens it; a failed save shows the error and
   ''' returns without opening anything.
   ''' </summary>
   Public Shared Sub Excel(ByVal numero_proveedor As Integer,
                           ByVal fecha_desde As Date,
                           ByVal fecha_hasta As Date,
                           ByVal NombreXLSX As String)

      ' Its COMISIONES table gathers the rows from all three sections before any sheet is written,
      ' so the per-client filtering later sees every row.
      Dim ds As New DataSetListados_movimientos_recibos_por_comisionista_xlsx

      '====================================
      'CONSULTO LOS CLIENTES VENDIDOS POR EL VENDEDOR
      '====================================
      Dim SQL As String =
         " SELECT NUMERO_CLIENTE " &
         " FROM (" & oRECIBOS.get_SQL(mTiposGeneral.TiposConversionMonetariaENUM.Pesos) & ") AS RECIBOS " &
         " WHERE " &
         " RECIBOS.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
         " RECIBOS.ANULADO = 0 AND " &
         " RECIBOS.VENDEDOR_NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND " &
         " RECIBOS.FECHA >= @FECHA_DESDE AND " &
         " RECIBOS.FECHA <= @FECHA_HASTA " &
         " GROUP BY NUMERO_CLIENTE" &
         " "
      ' One row per distinct NUMERO_CLIENTE (GROUP BY) having a non-annulled receipt by this
      ' salesperson in range; this list alone decides which clients get a sheet, and in what
      ' order.
      Dim dtCLIENTES As New DataTable
      Using adapterCLIENTES As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
         adapterCLIENTES.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
         adapterCLIENTES.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", numero_proveedor)
         adapterCLIENTES.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE ", fecha_desde)
         adapterCLIENTES.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
         adapterCLIENTES.Fill(dtCLIENTES)
      End Using

      '====================================
      'COMISIONES
      '====================================
      SQL =
         " SELECT RECIBOS_FACTURAS.*," &
         " RECIBOS.NUMERO_CLIENTE," &
         " RECIBOS.FECHA," &
         " RECIBOS.NUMERO_RECIBO" &
         " FROM RECIBOS_FACTURAS" &
         " INNER JOIN (" & oRECIBOS.get_SQL(mTiposGeneral.TiposConversionMonetariaENUM.Pesos) & ") AS RECIBOS ON " &
         " RECIBOS.REGISTRO_CUIT = RECIBOS_FACTURAS.REGISTRO_CUIT AND " &
         " RECIBOS.REGISTRO = RECIBOS_FACTURAS.REGISTRO" &
         " WHERE " &
         " RECIBOS.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
         " RECIBOS.ANULADO = 0 AND " &
         " RECIBOS.VENDEDOR_NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND " &
         " RECIBOS.FECHA >= @FECHA_DESDE AND " &
         " RECIBOS.FECHA <= @FECHA_HASTA" &
         " "
      ' One row per RECIBOS_FACTURAS line, joined to its receipt on REGISTRO_CUIT and REGISTRO,
      ' which brings in the client, date and receipt number that the line itself lacks.
      Dim dtRECIBOS As New DataTable
      Using adapterRECIBOS As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
         adapterRECIBOS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
         adapterRECIBOS.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", numero_proveedor)
         adapterRECIBOS.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE ", fecha_desde)
         adapterRECIBOS.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
         adapterRECIBOS.Fill(dtRECIBOS)
      End Using

      ' Each invoice line paid by a receipt becomes one COMISIONES row; every lookup below is a
      ' separate call per row.
      For x = 0 To dtRECIBOS.Rows.Count - 1 Step 1

         Dim V As DataRow = dtRECIBOS.AsEnumerable(x)
         Dim dr = ds.COMISIONES.NewCOMISIONESRow

         ' Type, NUMERO1 and NUMERO2 of the paid invoice are fetched by its local number and
         ' registro, and are used only to build the printed invoice number.
         Dim numero_comprobante_1 As Int16 = oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(
            V.Item("NUMERO_LOCAL_FACTURA"),
            V.Item("REGISTRO_FACTURA"))
         Dim numero_comprobante_2 As Int16 = oVENTAS_FACTURAS.SELECT_NUMERO1(
            V.Item("NUMERO_LOCAL_FACTURA"),
            V.Item("REGISTRO_FACTURA"))
         Dim numero_comprobante_3 As Integer = oVENTAS_FACTURAS.SELECT_NUMERO2(
            V.Item("NUMERO_LOCAL_FACTURA"),
            V.Item("REGISTRO_FACTURA"))

         Dim VENDEDOR_IMPORTE_TOTAL As Decimal = oVENTAS_FACTURAS.SELECT_VENDEDOR_IMPORTE_TOTAL(
            V.Item("NUMERO_LOCAL_FACTURA"),
            V.Item("REGISTRO_FACTURA"))
         Dim IMPORTE_TOTAL As Decimal = oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(
            V.Item("NUMERO_LOCAL_FACTURA"),
            V.Item("REGISTRO_FACTURA"))

         ' The invoice's full salesperson amount is scaled by the share of the invoice this
         ' receipt paid, multiplying before dividing, then rounded to 2 decimals; e.g. salesperson
         ' total 50, paid 400 of a 1000 invoice gives 50 * 400 / 1000 = 20.00.
         Dim VENDEDOR_COMISION_FACTURAS As Decimal = Redondeo((VENDEDOR_IMPORTE_TOTAL * CDec(V.Item("IMPORTE"))) / IMPORTE_TOTAL, 2)

         dr.NUMERO_CLIENTE = V.Item("NUMERO_CLIENTE")
         dr.FECHA_RECIBO = V.Item("FECHA")
         dr.NUMERO_RECIBO = V.Item("NUMERO_RECIBO").ToString
         dr.NOMBRE = oTABLA_CLIENTES.SELECT_NOMBRE(V.Item("NUMERO_CLIENTE"))
         dr.TIPO_COMPROBANTE = "FACTURA"
         ' Short type text, a space, then the two numbers zero-padded to 5 and 8 digits; e.g.
         ' NUMERO1 3 and NUMERO2 1234 give "<short text> 00003-00001234".
         dr.NUMERO_COMPROBANTE =
            oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(numero_comprobante_1) & " " &
            Format(numero_comprobante_2, "00000") & "-" &
            Format(numero_comprobante_3, "00000000")
         dr.IMPORTE_FACTURAS = V.Item("IMPORTE")
         ' The other amount columns are zeroed so each row feeds exactly one section's columns,
         ' and the row total equals the invoice commission alone.
         dr.IMPORTE_ADELANTO_CTACTE = 0
         dr.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = 0
         dr.VENDEDOR_COMISION_FACTURAS = VENDEDOR_COMISION_FACTURAS
         dr.VENDEDOR_COMISION_ADELANTO = 0
         dr.VENDEDOR_COMISION_IMPUTACION_ADELANTOS = 0
         dr.VENDEDOR_COMISION_TOTAL = VENDEDOR_COMISION_FACTURAS

         ds.COMISIONES.AddCOMISIONESRow(dr)

      Next

      '================================
      'AGREGO LOS ADELANTOS EN CTA CTE
      '================================
      SQL =
         " SELECT *" &
         " FROM (" & oRECIBOS.get_SQL(mTiposGeneral.TiposConversionMonetariaENUM.Pesos) & ") AS RECIBOS " &
         " WHERE " &
         " RECIBOS.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
         " RECIBOS.ANULADO = 0 AND " &
         " RECIBOS.VENDEDOR_NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND " &
         " RECIBOS.FECHA >= @FECHA_DESDE AND " &
         " RECIBOS.FECHA <= @FECHA_HASTA AND" &
         " RECIBOS.IMPORTE_ADELANTO_CTACTE <> 0" &
         " "
      ' Only receipts whose IMPORTE_ADELANTO_CTACTE is not zero, one row per receipt, with every
      ' column of the receipts SQL.
      Dim dtRECIBOS_X_ADELANTOS_EN_CTA_CTE As New DataTable
      Using adapterRECIBOS As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
         adapterRECIBOS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
         adapterRECIBOS.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", numero_proveedor)
         adapterRECIBOS.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE ", fecha_desde)
         adapterRECIBOS.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
         adapterRECIBOS.Fill(dtRECIBOS_X_ADELANTOS_EN_CTA_CTE)
      End Using

      For x = 0 To dtRECIBOS_X_ADELANTOS_EN_CTA_CTE.Rows.Count - 1 Step 1

         Dim COMPROBANTE_LLAMADO_RECIBO_COLUMNA As DataRow = dtRECIBOS_X_ADELANTOS_EN_CTA_CTE.AsEnumerable(x)
         Dim dr = ds.COMISIONES.NewCOMISIONESRow

         ' These numbers belong to the receipt itself, looked up by its own REGISTRO, since an
         ' advance has no invoice.
         Dim numero_comprobante_2 As Int16 = oRECIBOS.SELECT_NUMERO1(COMPROBANTE_LLAMADO_RECIBO_COLUMNA.Item("REGISTRO"))
         Dim numero_comprobante_3 As Integer = oRECIBOS.SELECT_NUMERO2(COMPROBANTE_LLAMADO_RECIBO_COLUMNA.Item("REGISTRO"))

         ' The advance commission is read as a stored value of the receipt, not computed from
         ' amounts here.
         Dim VENDEDOR_COMISION_ADELANTO As Decimal = oRECIBOS.SELECT_VENDEDOR_COMISION_ADELANTO(
               COMPROBANTE_LLAMADO_RECIBO_COLUMNA.Item("REGISTRO"))

         dr.NUMERO_CLIENTE = COMPROBANTE_LLAMADO_RECIBO_COLUMNA.Item("NUMERO_CLIENTE")
         dr.FECHA_RECIBO = COMPROBANTE_LLAMADO_RECIBO_COLUMNA.Item("FECHA")
         dr.NUMERO_RECIBO = COMPROBANTE_LLAMADO_RECIBO_COLUMNA.Item("NUMERO_RECIBO").ToString
         dr.NOMBRE = oTABLA_CLIENTES.SELECT_NOMBRE(COMPROBANTE_LLAMADO_RECIBO_COLUMNA.Item("NUMERO_CLIENTE"))
         dr.TIPO_COMPROBANTE = "FACTURA"
         ' Same 5-digit and 8-digit padding as the invoice rows, with a fixed "REC X " prefix.
         dr.NUMERO_COMPROBANTE = "REC X " &
               Format(numero_comprobante_2, "00000") & "-" &
               Format(numero_comprobante_3, "00000000")
         dr.IMPORTE_FACTURAS = 0
         ' Fills only the advance amount and advance commission columns, so the row total equals
         ' the advance commission.
         dr.IMPORTE_ADELANTO_CTACTE = COMPROBANTE_LLAMADO_RECIBO_COLUMNA.Item("IMPORTE_ADELANTO_CTACTE")
         dr.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = 0
         dr.VENDEDOR_COMISION_FACTURAS = 0
         dr.VENDEDOR_COMISION_ADELANTO = VENDEDOR_COMISION_ADELANTO
         dr.VENDEDOR_COMISION_IMPUTACION_ADELANTOS = 0
         dr.VENDEDOR_COMISION_TOTAL = VENDEDOR_COMISION_ADELANTO

         ds.COMISIONES.AddCOMISIONESRow(dr)

      Next

      '================================
      'AGREGO LAS IMPUTACIONES DE ADELANTO
      '================================
      SQL =
         " SELECT " &
         " RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.*," &
         " RECIBOS.NUMERO_CLIENTE," &
         " RECIBOS.FECHA," &
         " RECIBOS.NUMERO_RECIBO" &
         " FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA" &
         " INNER JOIN (" & oRECIBOS.get_SQL(mTiposGeneral.TiposConversionMonetariaENUM.Pesos) & ") AS RECIBOS ON " &
         " RECIBOS.REGISTRO_CUIT = RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT AND " &
         " RECIBOS.REGISTRO = RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO" &
         " WHERE " &
         " RECIBOS.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
         " RECIBOS.ANULADO = 0 AND " &
         " RECIBOS.VENDEDOR_NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR AND " &
         " RECIBOS.FECHA >= @FECHA_DESDE AND " &
         " RECIBOS.FECHA <= @FECHA_HASTA" &
         " "
      ' The join on REGISTRO gives the receipt on which the imputation is recorded (client, date,
      ' receipt number), while REGISTRO_RECIBO in each row names the advance receipt whose figures
      ' are looked up below.
      Dim dtRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA As New DataTable
      Using adapterRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
         adapterRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
         adapterRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", numero_proveedor)
         adapterRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE ", fecha_desde)
         adapterRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", fecha_hasta)
         adapterRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Fill(dtRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA)
      End Using

      For x = 0 To dtRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Rows.Count - 1 Step 1

         Dim RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA As DataRow = dtRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.AsEnumerable(x)
         Dim dr = ds.COMISIONES.NewCOMISIONESRow

         ' The printed number is that of the advance receipt named by REGISTRO_RECIBO, not of the
         ' receipt the row is listed under.
         Dim numero_recibo_imputacion_2 As Int16 = oRECIBOS.SELECT_NUMERO1(RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Item("REGISTRO_RECIBO"))
         Dim numero_recibo_imputacion_3 As Integer = oRECIBOS.SELECT_NUMERO2(RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Item("REGISTRO_RECIBO"))

         Dim VENDEDOR_COMISION_ADELANTO As Decimal =
            oRECIBOS.SELECT_VENDEDOR_COMISION_ADELANTO(
               RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Item("REGISTRO_RECIBO"))
         Dim IMPORTE_ADELANTO_CTACTE As Decimal = oRECIBOS.SELECT_IMPORTE_ADELANTO_CTACTE(RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Item("REGISTRO_RECIBO"))
         ' The advance's commission is scaled by the share of the advance applied here and rounded
         ' to 2 decimals; e.g. advance 1000 with commission 30, imputed 250, gives 30 * 250 / 1000
         ' = 7.50.
         Dim VENDEDOR_COMISION_IMPUTACION_ADELANTOS As Decimal =
            Redondeo((VENDEDOR_COMISION_ADELANTO * CDec(RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Item("IMPORTE"))) / IMPORTE_ADELANTO_CTACTE, 2)

         dr.NUMERO_CLIENTE = RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Item("NUMERO_CLIENTE")
         dr.FECHA_RECIBO = RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Item("FECHA")
         dr.NUMERO_RECIBO = RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Item("NUMERO_RECIBO").ToString
         dr.NOMBRE = oTABLA_CLIENTES.SELECT_NOMBRE(RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Item("NUMERO_CLIENTE"))
         dr.TIPO_COMPROBANTE = "FACTURA"
         dr.NUMERO_COMPROBANTE = "REC X " & Format(numero_recibo_imputacion_2, "00000") & "-" & Format(numero_recibo_imputacion_3, "00000000")
         dr.IMPORTE_FACTURAS = 0
         dr.IMPORTE_ADELANTO_CTACTE = 0
         dr.IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA = RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Item("IMPORTE")
         dr.VENDEDOR_COMISION_FACTURAS = 0
         dr.VENDEDOR_COMISION_ADELANTO = 0
         dr.VENDEDOR_COMISION_IMPUTACION_ADELANTOS = VENDEDOR_COMISION_IMPUTACION_ADELANTOS
         ' The total is the negated share, so an advance row of +30 and its imputation rows of
         ' -7.50 each net against each other when the total column is summed.
         dr.VENDEDOR_COMISION_TOTAL = -VENDEDOR_COMISION_IMPUTACION_ADELANTOS

         ds.COMISIONES.AddCOMISIONESRow(dr)

      Next
      '================================

      '================================
      'CARGO LA PLANILLA
      '================================
      Dim objExcel As New ClassExportarHojaExcel

      ' Columns are registered in this order with field name, header, alignment, a flag and an
      ' empty string; the flag is True only for the seven amount columns and False for the four
      ' text columns.
      objExcel.AgregarCampo("FECHA_RECIBO", "FECHA RECIBO", "IZQUIERDA", False, "")
      objExcel.AgregarCampo("NUMERO_RECIBO", "NUMERO RECIBO", "IZQUIERDA", False, "")
      objExcel.AgregarCampo("TIPO_COMPROBANTE", "TIPO COMPROBANTE", "IZQUIERDA", False, "")
      objExcel.AgregarCampo("NUMERO_COMPROBANTE", "NUMERO COMPROBANTE", "IZQUIERDA", False, "")
      objExcel.AgregarCampo("IMPORTE_FACTURAS", "IMPORTE_FACTURAS", "DERECHA", True, "")
      objExcel.AgregarCampo("IMPORTE_ADELANTO_CTACTE", "IMPORTE ADELANTO CTACTE", "DERECHA", True, "")
      objExcel.AgregarCampo("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA", "IMPORTE IMPUTACIONES ADELANTOS", "DERECHA", True, "")
      objExcel.AgregarCampo("VENDEDOR_COMISION_FACTURAS", "COMISION FACTURAS", "DERECHA", True, "")
      objExcel.AgregarCampo("VENDEDOR_COMISION_ADELANTO", "COMISION ADELANTO", "DERECHA", True, "")
      objExcel.AgregarCampo("VENDEDOR_COMISION_IMPUTACION_ADELANTOS", "CREDITOS POR IMPUTACION ADELANTOS", "DERECHA", True, "")
      objExcel.AgregarCampo("VENDEDOR_COMISION_TOTAL", "COMISION TOTAL", "DERECHA", True, "")

      '===============================================
      'ACA COMIENZA TODO
      '===============================================

      '==========================================
      'ACA SE INICIALIZA EXCEL QUE HAY QUE TENER INSTALADO
      'CON EL SERVICE PACK 2 DESPUES DESCARGARLO Y AGREGARLO EN COMPLEMENTOS
      Dim appExcel As New Microsoft.Office.Interop.Excel.Application
      ' A new workbook starts with however many sheets the Excel installation creates by default,
      ' which is why the loop reuses existing sheets before adding new ones.
      Dim libro As Microsoft.Office.Interop.Excel.Workbook = appExcel.Workbooks.Add
      Dim hoja As Microsoft.Office.Interop.Excel.Worksheet

      For x = 0 To dtCLIENTES.Rows.Count - 1 Step 1

         Dim row As DataRow = dtCLIENTES.AsEnumerable(x)

         'OBTENGO LA HOJA
         If libro.Worksheets.Count >= x + 1 Then
            ' Excel sheet indexes start at 1, so client x goes to sheet x + 1 while that sheet
            ' already exists.
            hoja = libro.Worksheets(x + 1)
         Else
            ' Before is left out and After is sheet x, the sheet just used for the previous
            ' client, so new sheets are appended in client order.
            hoja = libro.Worksheets.Add(, libro.Worksheets(x))
         End If

         '========================================
         'PONGO NOMBRE DE LA HOJA
         hoja.Name = "HOJA " & Format(x, "00")

         '========================================
         '"DESCRIPCION_1","DESCRIPCION_2","SUBTITULO" son para poder cambiar texto arriba de fecha, hora, usuario
         Dim filas() As DataRow = ds.COMISIONES.Select("NUMERO_CLIENTE = " & row.Item("NUMERO_CLIENTE").ToString, "FECHA_RECIBO, NUMERO_RECIBO")
         ' Copies only this client's rows, sorted by receipt date then receipt number, into a
         ' table with the COMISIONES schema, so each sheet gets a table holding just its own
         ' client.
         Dim dtd As New COMISIONESDataTable
         For Each dr As DataRow In filas
            dtd.ImportRow(dr)
         Next

         ' Writes the title, a subtitle with the client's number and name, an empty string, the
         ' client's rows and False onto this sheet, using the columns registered above.
         objExcel.Exportar(hoja,
                           "PLANILLA DE LIQUIDACION DE COMISIONES",
                           "NUMERO_CLIENTE " & row.Item("NUMERO_CLIENTE").ToString & " " & oTABLA_CLIENTES.SELECT_NOMBRE(row.Item("NUMERO_CLIENTE")),
                           "",
                           dtd,
                           False)

      Next
      '==========================================

      Try
         ' A save error is shown in a message box, then the unsaved workbook is closed and Excel quit.
         libro.SaveAs(NombreXLSX)
      Catch ex As Exception
         MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
         libro.Close(False)
         appExcel.Quit()
         ' Leaves before the normal close so the file is not opened after a failed save.
         Exit Sub
      End Try

      ' Reached only after a successful save; closing and quitting release the workbook and the
      ' Excel instance this method created.
      libro.Close()
      appExcel.Quit()
      appExcel = Nothing
      ' Opens the saved file through the shell with whatever program is associated with its
      ' extension.
      System.Diagnostics.Process.Start(NombreXLSX)

   End Sub

End Class
