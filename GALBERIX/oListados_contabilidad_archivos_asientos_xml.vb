' Turns one month of sales, purchases, stock adjustments, cash sales, payment orders, receipts,
' treasury transactions and issued vouchers into journal entries in a shared typed dataset, then
' renders them as a report or writes one entry type to XML. A caller sets the period with
' Inicializa and then runs the Calcular functions it needs. Each of those reads period aggregates
' from SQL Server, resolves every amount to a ledger code through the configuration tables, and
' accumulates debit and credit lines per account. Each one ends with the same netting and balance
' test on its own entry number. CREATE_REPORT and serialize only read what those calls left
' behind.
Imports System.Xml.Serialization
Imports System.IO
Imports Fenix_Datos_GT

''' <summary>
''' Builds the month's journal entries in one shared in-memory dataset. ASIENTOS1 holds one header
''' per entry and ASIENTOS2 holds that entry's lines. All state is Shared, so Inicializa must run
''' before any Calcular function, and only one period can be built at a time. Each Calcular function
''' stops with False and sets LAST_ERROR as soon as an imputation code is missing or an entry does
''' not balance. Rows already added for the failing entry stay in the dataset.
''' </summary>
Public Class oListados_contabilidad_archivos_asientos_xml

#Region "Variables"

  ''' <summary>
  ''' Period being built. Every query range and header date takes its year and month from it through
  ''' GetAnioPeriodo and GetMesPeriodo.
  ''' </summary>
  Private Shared PERIODO As String
  ''' <summary>
  ''' Collects the rows of every Calcular call made since Inicializa. CREATE_REPORT and serialize
  ''' both read from here.
  ''' </summary>
  Private Shared dsASIENTOSO As DataSetListados_contabilidad_imputaciones
  ''' <summary>
  ''' Last entry number handed out. Each Calcular function increments it once per entry it starts,
  ''' so entry numbers follow the order in which the functions are called.
  ''' </summary>
  Private Shared NUMERO_ASIENTO As Integer
  ''' <summary>
  ''' Message of the latest failure. Nothing here clears it on success, so it is only meaningful
  ''' right after a False return.
  ''' </summary>
  Public Shared LAST_ERROR As String

#End Region

#Region "Inicializa"
  ''' <summary>
  ''' Starts a new period. The previous dataset and numbering are discarded, so entries from an
  ''' earlier run never mix into this one.
  ''' </summary>
  Public Shared Sub Inicializa(pPeriodo As String)
    ' PERIODO is stored exactly as passed. GetAnioPeriodo and GetMesPeriodo parse it again at
    ' every use, so the only contract on its format is whatever those helpers accept. Nothing here
    ' checks it before the Calcular functions build their date ranges and descriptions from it.
    PERIODO = pPeriodo
    ' A new dataset instance, rather than clearing the old one, means FindByNUMEROCODIGO starts
    ' with no keys. Entry 1 of this period therefore cannot merge into a line left behind by an
    ' earlier run that also used number 1.
    dsASIENTOSO = New DataSetListados_contabilidad_imputaciones
    ' Starting at zero works because every Calcular function increments the counter before using
    ' it, so the first entry built after this call is numbered 1.
    NUMERO_ASIENTO = 0
  End Sub
#End Region

#Region "Metodos para calcular los asientos contables VENTAS"
  ''' <summary>
  ''' Builds one sales entry for the month. Customers are debited with the invoice total and each
  ''' sales account is credited with its items. VAT and each perception or tax are credited on their
  ''' own accounts. A residual difference of up to 0.1 percent of the debits is sent to the A/B/C
  ''' account. Price-difference credit notes B and voided invoices are left out of both queries.
  ''' </summary>
  Public Shared Function CalcularImputacionesVentas() As Boolean
    ' Filled once by the item adapter and then walked twice, first to total the discounts and then
    ' to post each item group. Both passes therefore see exactly the same rows.
    Dim dtVENTAS_FACTURAS_ITEMS As New DataTable

    'IMPUTACIONES DE VENTAS *****************************************************************************************************************************************************
    If oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.CLIENTES) = "" Then
      ' The message is built from the configured description of the imputation type whose code is
      ' empty, so the user can see which setting to fill in. Only customers and VAT are required
      ' before any query runs.
      LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.CLIENTES)
      Return False
    End If
    ' VAT is tested before anything is read because its cached code is posted later without a
    ' second test. The perception and tax codes, by contrast, are tested only where their amounts
    ' turn out nonzero.
    If oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.IVA) = "" Then
      LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.IVA)
      Return False
    End If
    '*****************************************************************************************************************************************************************************
    Dim CODIGO_IMPUTACION_VENTAS As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.VENTAS)
    ' Each code is read once here and reused below. An empty value does no harm until an amount
    ' needs it: discounts, perceptions, taxes, VENTAS and the A/B/C code are each tested only at
    ' the point of posting. A gap in configuration therefore shows up only in a month that
    ' actually uses that code.
    Dim CODIGO_IMPUTACION_DESCUENTOS As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.DESCUENTOS)
    Dim CODIGO_IMPUTACION_IVA As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.IVA)
    Dim CODIGO_IMPUTACION_PERCEPCION_IVA_NO_CATEGORIZADO As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.PERCEPCION_IVA_NO_CATEGORIZADO)
    Dim CODIGO_IMPUTACION_PERCEPCION_IVA_RG2853 As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.PER_RET_IVA_CATEGORIZADO)
    Dim CODIGO_IMPUTACION_PERCEPCION_IIBB As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.PERCEPCION_INGRESOS_BRUTOS)
    Dim CODIGO_IMPUTACION_PERCEPCION_MUNICIPAL As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.PERCEPCION_MUNICIPAL)
    Dim CODIGO_IMPUTACION_IMPUESTOS_INTERNOS As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.IMPUESTOS_INTERNOS)
    Dim CODIGO_IMPUTACION_IMPUESTO_ICLYGN As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.IMPUESTO_ICLYGN)
    Dim CODIGO_IMPUTACION_IMPUESTO_TH As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.TH)
    Dim CODIGO_IMPUTACION_TASA_FORESTAL As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.TASA_FORESTAL)
    Dim CODIGO_IMPUTACION_TIPOS_COMPROBANTES_A_B_C As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.TIPOS_COMPROBANTES_VENTAS_A_B_C)


    ' The item adapter further down runs on this connection, so oDR_VF is closed once read.
    Using oSqlC As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
      ' The Using blocks dispose the command and connection on every exit, including each early
      ' Return False, so no failing path leaves the connection open.
      oSqlC.Open()
      ' The WHERE conditions here and in the item query below must select the same invoices. If
      ' they drift apart, the customer total and the item lines stop matching and the balance
      ' check fails.
      Dim SQL As String = "SELECT SUM(IMPORTE_TOTAL) AS IMPORTE_TOTAL, SUM(IMPORTE_IVA) AS IMPORTE_IVA, SUM(IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO) AS IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO, SUM(IMPORTE_PERCEPCION_IVA) AS IMPORTE_PERCEPCION_IVA, SUM(IMPORTE_PERCEPCION_IIBB) AS IMPORTE_PERCEPCION_IIBB, SUM(IMPORTE_PERCEPCION_MUNICIPAL) AS IMPORTE_PERCEPCION_MUNICIPAL, SUM(IMPORTE_IMPUESTOS_INTERNOS) AS IMPORTE_IMPUESTOS_INTERNOS, SUM(IMPORTE_IMPUESTO_ICLYGN) AS IMPORTE_IMPUESTO_ICLYGN, SUM(IMPORTE_IMPUESTO_TH) AS IMPORTE_IMPUESTO_TH, SUM(IMPORTE_TASA_FORESTAL) AS IMPORTE_TASA_FORESTAL FROM (" + oVENTAS_FACTURAS.SQL(mTiposGeneral.TiposConversionMonetariaENUM.PORCION_CONVERTIDA_Y_NO_CONVERTIDA) + ") AS VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_COMPROBANTE <> " + CStr(mTiposGeneral.TiposComprobantesVentasENUM.NOTAS_CREDITO_POR_DIFERENCIA_DE_PRECIOS_B) + " AND ANULADO = 0 AND FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA"
      ' The header totals come from the subquery that oVENTAS_FACTURAS.SQL builds for
      ' PORCION_CONVERTIDA_Y_NO_CONVERTIDA, aliased VENTAS_FACTURAS. The item query below reads
      ' the VENTAS_FACTURAS table itself, so the two sources must agree on amounts for the balance
      ' test to pass.
      Using oSqlCmV As New SqlClient.SqlCommand(SQL, oSqlC)
        ' Every query in this file is restricted to mDB.REGISTRO_CUIT. Entries therefore belong to
        ' whatever company is current at the moment each function runs.
        oSqlCmV.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        ' DateSerial with day 0 of the following month gives the last day of the period month. For
        ' month 12, month 13 rolls into the next year and day 0 steps back to the 31st of
        ' December. The range therefore always covers the whole calendar month, with both ends
        ' inclusive.
        oSqlCmV.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
        oSqlCmV.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
        ' When Read returns False, the function skips to the second Close and returns True without
        ' adding a header or any line.
        Dim oDR_VF As SqlClient.SqlDataReader = oSqlCmV.ExecuteReader
        If oDR_VF.Read Then
          ' Each column is a SUM over the filtered invoices, and these totals are posted exactly
          ' as summed, without rounding.
          Dim IMPORTE_TOTAL As Decimal = CDec(oDR_VF("IMPORTE_TOTAL"))
          Dim IMPORTE_IVA As Decimal = CDec(oDR_VF("IMPORTE_IVA"))
          Dim IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO As Decimal = CDec(oDR_VF("IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO"))
          Dim IMPORTE_PERCEPCION_IVA As Decimal = CDec(oDR_VF("IMPORTE_PERCEPCION_IVA"))
          Dim IMPORTE_PERCEPCION_IIBB As Decimal = CDec(oDR_VF("IMPORTE_PERCEPCION_IIBB"))
          Dim IMPORTE_PERCEPCION_MUNICIPAL As Decimal = CDec(oDR_VF("IMPORTE_PERCEPCION_MUNICIPAL"))
          Dim IMPORTE_IMPUESTOS_INTERNOS As Decimal = CDec(oDR_VF("IMPORTE_IMPUESTOS_INTERNOS"))
          Dim IMPORTE_IMPUESTO_ICLYGN As Decimal = CDec(oDR_VF("IMPORTE_IMPUESTO_ICLYGN"))
          Dim IMPORTE_TASA_FORESTAL As Decimal = CDec(oDR_VF("IMPORTE_TASA_FORESTAL"))
          Dim IMPORTE_IMPUESTO_TH As Decimal = CDec(oDR_VF("IMPORTE_IMPUESTO_TH"))
          oDR_VF.Close()
          ' Built up from the item rows below, not from the invoice header totals.
          Dim IMPORTE_DESCUENTO As Decimal
          IMPORTE_DESCUENTO = 0

          Dim RENGLON As Integer
          ' ASIENTO2 is reassigned for every account touched. Each block below first looks the row
          ' up, so the variable always refers to the line of the code being posted at that moment.
          Dim ASIENTO2 As DataSetListados_contabilidad_imputaciones.ASIENTOS2Row
          Dim ASIENTOS1 As DataSetListados_contabilidad_imputaciones.ASIENTOS1Row

          'Tabla de imputaciones contables por rubro, particularizacion, zona, actividad y familia
          ''*******************************************************************************************************************************************************
          Using oSqlDaV As New SqlClient.SqlDataAdapter("SELECT 
                                         VENTAS_FACTURAS_ITEMS.CODIGO,
                                         VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD,
                                         TABLA_FAMILIAS_ITEMS.CODIGO_IMPUTACION_VENTAS AS CODIGO_IMPUTACION_VENTAS_FAMILIA, 
                                         TABLA_ACTIVIDADES.CODIGO_IMPUTACION_VENTAS AS CODIGO_IMPUTACION_VENTAS_ACTIVIDAD,   
                                         SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS IMPORTE_GRAVADO,
                                         SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_EXENTO) AS IMPORTE_EXENTO,
                                         SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO) AS IMPORTE_NO_GRAVADO,
                                         SUM(VENTAS_FACTURAS_ITEMS.IMPORTE_DESCUENTO) AS IMPORTE_DESCUENTO
                                         FROM VENTAS_FACTURAS_ITEMS 
                                         INNER JOIN VENTAS_FACTURAS ON
                                         VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND
                                         VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL AND
                                         VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_ITEMS.REGISTRO 
                                         INNER JOIN TABLA_ITEMS_VENTA ON
                                         TABLA_ITEMS_VENTA.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND
                                         TABLA_ITEMS_VENTA.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO
                                         LEFT JOIN TABLA_FAMILIAS_ITEMS ON 
                                         TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND 
                                         TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA
                                         LEFT JOIN TABLA_ACTIVIDADES ON 
                                         TABLA_ACTIVIDADES.REGISTRO_CUIT = VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT AND 
                                         TABLA_ACTIVIDADES.CODIGO = VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD
                                         WHERE 
                                         VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                         VENTAS_FACTURAS.TIPO_COMPROBANTE <> " + CStr(mTiposGeneral.TiposComprobantesVentasENUM.NOTAS_CREDITO_POR_DIFERENCIA_DE_PRECIOS_B) + " AND 
                                         VENTAS_FACTURAS.ANULADO = 0 AND 
                                         VENTAS_FACTURAS.FECHA >= @FECHA_DESDE AND 
                                         VENTAS_FACTURAS.FECHA <= @FECHA_HASTA 
                                         GROUP BY 
                                         VENTAS_FACTURAS_ITEMS.CODIGO,
                                         VENTAS_FACTURAS_ITEMS.CODIGO_ACTIVIDAD,
                                         TABLA_FAMILIAS_ITEMS.CODIGO_IMPUTACION_VENTAS,
                                         TABLA_ACTIVIDADES.CODIGO_IMPUTACION_VENTAS", oSqlC)
            ' The item query groups by item, activity and both candidate codes, so every row
            ' resolves to exactly one account below. Family and activity come through LEFT JOINs,
            ' so an item without a family or activity yields a null code instead of being dropped.
            oSqlDaV.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            ' The adapter's SelectCommand is a separate SqlCommand, so the same three parameter
            ' values are added again. They must equal the header query's values, or the two
            ' queries would cover different invoices.
            oSqlDaV.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
            oSqlDaV.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
            ' oSqlC is already open and its header reader is closed, so Fill runs on that
            ' connection and leaves it open for the rest of the function.
            oSqlDaV.Fill(dtVENTAS_FACTURAS_ITEMS)
          End Using
          ' The number is taken only after the header row was read. Each entry restarts its line
          ' counter at zero.
          NUMERO_ASIENTO += 1
          RENGLON = 0
          '***************************************************************************************************************************************************************
          'FACTURAS
          ASIENTOS1 = dsASIENTOSO.ASIENTOS1.NewASIENTOS1Row
          ' The header takes the number just issued. Every line of this entry is stamped with the
          ' same NUMERO, which is how the balance step, the report and FindByNUMEROCODIGO tie the
          ' lines to it.
          ASIENTOS1.NUMERO = NUMERO_ASIENTO
          ' FACTURAS_VENTAS is the value serialize filters on when this entry is exported, for the
          ' header and for every line below.
          ASIENTOS1.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_VENTAS
          ' Every entry is dated on the last day of the period month, whatever the dates of the
          ' underlying records.
          ASIENTOS1.FECHA = DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0)
          ' Month and year are zero-padded; month 3 gives "03".
          ASIENTOS1.DESCRIPCION = "VENTAS MES DE " + GetMesPeriodo(PERIODO).ToString("00") + "/" + GetAnioPeriodo(PERIODO).ToString("0000")
          ' Rows.Add and the typed Add methods both append the row to the table. The file uses
          ' both forms interchangeably with the same result.
          dsASIENTOSO.ASIENTOS1.Rows.Add(ASIENTOS1)

          '***************************************************************************************************************************************************************
          If IMPORTE_TOTAL <> 0 Then
            ' The customer code is read from the configuration table again instead of being cached
            ' like the other codes. It was confirmed non-empty at the top, so no test is needed
            ' here.
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.CLIENTES)
            ' ASIENTOS2 is keyed by entry number and account code. An account that comes up twice
            ' in one entry therefore adds into the same line instead of creating a second one.
            ' RENGLON advances only when a line is new, which keeps line numbers consecutive.
            ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            ' A miss means this account has no line in the current entry yet. A hit returns the
            ' existing row, and the amount below is added to what it already holds.
            If ASIENTO2 Is Nothing Then
              RENGLON += 1
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTO2.NUMERO = NUMERO_ASIENTO
              ASIENTO2.RENGLON = RENGLON
              ' The TIPO on each line must equal the header's TIPO, because serialize picks lines
              ' by TIPO alone.
              ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_VENTAS
              ASIENTO2.CODIGO = CODIGO
              ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ' Both columns start at zero. This lets the += postings below, from this block or
              ' any later block that reaches the same code, accumulate on one line.
              ASIENTO2.DEBE = 0
              ASIENTO2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTO2)
            End If
            ' A positive amount goes to one column and a negative amount goes to the other as its
            ' absolute value, so both columns stay nonnegative. The same rule repeats for every
            ' amount in this file.
            If IMPORTE_TOTAL > 0 Then
              ' Example: invoices totalling 12100 debit customers 12100. A month whose credit
              ' notes outweigh its invoices, giving a total of -500, credits customers 500
              ' instead.
              ASIENTO2.DEBE += IMPORTE_TOTAL
            Else
              ASIENTO2.HABER += -1 * IMPORTE_TOTAL
            End If
          End If

          'DESCUENTOS
          For Each oRowVenta As DataRow In dtVENTAS_FACTURAS_ITEMS.Rows
            ' Sums the item discounts across all groups. Its sign decides the column, as for the
            ' other amounts.
            IMPORTE_DESCUENTO += CDec(oRowVenta("IMPORTE_DESCUENTO"))
          Next
          ' The test is on the summed discount. Item groups whose discounts cancel each other add
          ' no discount line and do not need a discount code.
          If IMPORTE_DESCUENTO <> 0 Then
            Dim CODIGO As String = CODIGO_IMPUTACION_DESCUENTOS ' 3
            ' Checked only here, so months without discounts need no discount code.
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.DESCUENTOS)
              Return False
            End If
            ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTO2 Is Nothing Then
              RENGLON += 1
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTO2.NUMERO = NUMERO_ASIENTO
              ASIENTO2.RENGLON = RENGLON
              ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_VENTAS
              ASIENTO2.CODIGO = CODIGO
              ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTO2.DEBE = 0
              ASIENTO2.HABER = 0
              dsASIENTOSO.ASIENTOS2.Rows.Add(ASIENTO2)
            End If
            If IMPORTE_DESCUENTO > 0 Then
              ASIENTO2.DEBE += IMPORTE_DESCUENTO
            Else
              ASIENTO2.HABER += -1 * IMPORTE_DESCUENTO
            End If
          End If

          'IMPORTES DE LA TABLA DE TRIBUTOS
          Dim IMPORTE_GRAVADO As Decimal
          Dim IMPORTE_EXENTO As Decimal
          Dim IMPORTE_NO_GRAVADO As Decimal
          Dim IMPORTE_DESCUENTO_ITEM As Decimal
          'DETALLE POR ITEMS
          For Each oRowVenta As DataRow In dtVENTAS_FACTURAS_ITEMS.Rows
            ' Each value is a SUM over one group of item, activity and candidate codes, not a
            ' single invoice line. A group may therefore mix invoices and credit notes.
            IMPORTE_GRAVADO = CDec(oRowVenta("IMPORTE_GRAVADO"))
            IMPORTE_EXENTO = CDec(oRowVenta("IMPORTE_EXENTO"))
            IMPORTE_NO_GRAVADO = CDec(oRowVenta("IMPORTE_NO_GRAVADO"))
            IMPORTE_DESCUENTO_ITEM = CDec(oRowVenta("IMPORTE_DESCUENTO"))

            ' The item discount is added back into the item amount, while the discount total is
            ' debited on its own line above, so the two offset. Example with a discount stored as
            ' 50 on 1000 gravado: sales is credited 1050, discounts is debited 50, and the net
            ' credit is 1000.
            Dim IMPORTE As Decimal = IMPORTE_GRAVADO + IMPORTE_EXENTO + IMPORTE_NO_GRAVADO + IMPORTE_DESCUENTO_ITEM

            ' Groups that sum to zero are skipped before any code is resolved. Such an item needs
            ' no family, activity or default code at all.
            If IMPORTE <> 0 Then

              ' Account resolution order is the item family's code, then the activity's code, then
              ' the general sales code; the first non-empty one wins. ToString on a null column
              ' gives an empty string, so a missing LEFT JOIN match falls through to the next
              ' choice.
              Dim CODIGO As String = oRowVenta("CODIGO_IMPUTACION_VENTAS_FAMILIA").ToString

              ' Example: an item whose family has no sales code but whose activity has one posts
              ' to the activity's account. With neither, it falls through to
              ' CODIGO_IMPUTACION_VENTAS.
              If CODIGO = "" Then
                'CONTROL 19 2013 - IMPUTACIONES POR ACTIVIDADES DEL CLIENTE
                CODIGO = oRowVenta("CODIGO_IMPUTACION_VENTAS_ACTIVIDAD").ToString
                'FIN CONTROL 19 2013
                If CODIGO = "" Then
                  ' Reached only when neither the family nor the activity supplied a code.
                  CODIGO = CODIGO_IMPUTACION_VENTAS ' 2
                  ' The general VENTAS code is validated only at this point. A setup where every
                  ' item reaches a family or activity code never needs it.
                  If CODIGO = "" Then
                    LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.VENTAS)
                    Return False
                  End If
                End If
              End If

              ' Item groups from different families or activities that resolve to the same account
              ' merge into one line here. The entry ends up with one line per account rather than
              ' one per item group.
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
              If ASIENTO2 Is Nothing Then
                RENGLON += 1
                ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
                ASIENTO2.NUMERO = NUMERO_ASIENTO
                ASIENTO2.RENGLON = RENGLON
                ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_VENTAS
                ASIENTO2.CODIGO = CODIGO
                ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
                ASIENTO2.DEBE = 0
                ASIENTO2.HABER = 0
                dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTO2)
              End If
              ' Positive item amounts are credited, opposite to the customer debit. A group made
              ' up mostly of credit notes has a negative amount and debits its sales account
              ' instead.
              If IMPORTE > 0 Then
                ' Only the item lines are rounded to two decimals, while the header totals such as
                ' VAT are posted unrounded. Any difference this leaves is handled by the tolerance
                ' check below.
                ASIENTO2.HABER += Redondeo(IMPORTE, 2)
              Else
                ' The amount is negated before rounding, so the value passed to Redondeo is
                ' positive in both branches.
                ASIENTO2.DEBE += Redondeo(-1 * IMPORTE, 2)
              End If
            End If
          Next

          'IVA
          If IMPORTE_IVA <> 0 Then
            ' Uses the VAT code confirmed at the top, which is why this block has no empty test of
            ' its own.
            Dim CODIGO As String = CODIGO_IMPUTACION_IVA ' 4
            ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTO2 Is Nothing Then
              RENGLON += 1
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTO2.NUMERO = NUMERO_ASIENTO
              ASIENTO2.RENGLON = RENGLON
              ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_VENTAS
              ASIENTO2.CODIGO = CODIGO
              ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTO2.DEBE = 0
              ASIENTO2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTO2)
            End If
            ' VAT and the perceptions and taxes that follow are credited when positive, opposite
            ' to the customer debit.
            If IMPORTE_IVA > 0 Then
              ' Example: VAT of 2100 on 10000 of sales credits 2100 here. Together with the 10000
              ' of item credits, this matches the 12100 customer debit.
              ASIENTO2.HABER += IMPORTE_IVA
            Else
              ASIENTO2.DEBE += -1 * IMPORTE_IVA
            End If
          End If


          'PPERCEPCION IVA NO CATEGORIZADO
          If IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO <> 0 Then
            ' Each block from here on reports an empty code only when its own amount is nonzero. A
            ' month with gross-income perceptions but no municipal ones never asks for the
            ' municipal code.
            Dim CODIGO As String = CODIGO_IMPUTACION_PERCEPCION_IVA_NO_CATEGORIZADO ' 13
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.PERCEPCION_IVA_NO_CATEGORIZADO)
              Return False
            End If
            ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTO2 Is Nothing Then
              RENGLON += 1
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTO2.NUMERO = NUMERO_ASIENTO
              ASIENTO2.RENGLON = RENGLON
              ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_VENTAS
              ASIENTO2.CODIGO = CODIGO
              ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTO2.DEBE = 0
              ASIENTO2.HABER = 0
              dsASIENTOSO.ASIENTOS2.Rows.Add(ASIENTO2)
            End If
            If IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO > 0 Then
              ASIENTO2.HABER += IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO
            Else
              ASIENTO2.DEBE += -1 * IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO
            End If
          End If

          'PERCEPCION IVA
          If IMPORTE_PERCEPCION_IVA <> 0 Then
            ' The amount summed from IMPORTE_PERCEPCION_IVA is posted to the
            ' PER_RET_IVA_CATEGORIZADO code. When that code is empty, the error names that type's
            ' description.
            Dim CODIGO As String = CODIGO_IMPUTACION_PERCEPCION_IVA_RG2853 ' 5
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.PER_RET_IVA_CATEGORIZADO)
              Return False
            End If
            ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTO2 Is Nothing Then
              RENGLON += 1
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTO2.NUMERO = NUMERO_ASIENTO
              ASIENTO2.RENGLON = RENGLON
              ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_VENTAS
              ASIENTO2.CODIGO = CODIGO
              ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTO2.DEBE = 0
              ASIENTO2.HABER = 0
              dsASIENTOSO.ASIENTOS2.Rows.Add(ASIENTO2)
            End If
            If IMPORTE_PERCEPCION_IVA > 0 Then
              ASIENTO2.HABER += IMPORTE_PERCEPCION_IVA
            Else
              ASIENTO2.DEBE += -1 * IMPORTE_PERCEPCION_IVA
            End If
          End If

          'PERCEPCION IIBB
          If IMPORTE_PERCEPCION_IIBB <> 0 Then
            Dim CODIGO As String = CODIGO_IMPUTACION_PERCEPCION_IIBB ' 6
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.PERCEPCION_INGRESOS_BRUTOS)
              Return False
            End If
            ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTO2 Is Nothing Then
              RENGLON += 1
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTO2.NUMERO = NUMERO_ASIENTO
              ASIENTO2.RENGLON = RENGLON
              ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_VENTAS
              ASIENTO2.CODIGO = CODIGO
              ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTO2.DEBE = 0
              ASIENTO2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTO2)
            End If
            If IMPORTE_PERCEPCION_IIBB > 0 Then
              ASIENTO2.HABER += IMPORTE_PERCEPCION_IIBB
            Else
              ASIENTO2.DEBE += -1 * IMPORTE_PERCEPCION_IIBB
            End If
          End If

          'PERCEPCION MUNICIPAL
          If IMPORTE_PERCEPCION_MUNICIPAL <> 0 Then
            Dim CODIGO As String = CODIGO_IMPUTACION_PERCEPCION_MUNICIPAL ' 7
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.PERCEPCION_MUNICIPAL)
              Return False
            End If
            ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTO2 Is Nothing Then
              RENGLON += 1
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTO2.NUMERO = NUMERO_ASIENTO
              ASIENTO2.RENGLON = RENGLON
              ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_VENTAS
              ASIENTO2.CODIGO = CODIGO
              ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTO2.DEBE = 0
              ASIENTO2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTO2)
            End If
            If IMPORTE_PERCEPCION_MUNICIPAL > 0 Then
              ASIENTO2.HABER += IMPORTE_PERCEPCION_MUNICIPAL
            Else
              ASIENTO2.DEBE += -1 * IMPORTE_PERCEPCION_MUNICIPAL
            End If
          End If

          'IMPUESTOS INTERNOS
          If IMPORTE_IMPUESTOS_INTERNOS <> 0 Then
            Dim CODIGO As String = CODIGO_IMPUTACION_IMPUESTOS_INTERNOS ' 9
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.IMPUESTOS_INTERNOS)
              Return False
            End If
            ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTO2 Is Nothing Then
              RENGLON += 1
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTO2.NUMERO = NUMERO_ASIENTO
              ASIENTO2.RENGLON = RENGLON
              ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_VENTAS
              ASIENTO2.CODIGO = CODIGO
              ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTO2.DEBE = 0
              ASIENTO2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTO2)
            End If
            If IMPORTE_IMPUESTOS_INTERNOS > 0 Then
              ASIENTO2.HABER += IMPORTE_IMPUESTOS_INTERNOS
            Else
              ASIENTO2.DEBE += -1 * IMPORTE_IMPUESTOS_INTERNOS
            End If
          End If

          'IMPUESTOS ICLYGN
          If IMPORTE_IMPUESTO_ICLYGN <> 0 Then
            ' ICLYGN, TH and the forestry fee follow the same rule as VAT: credited when positive
            ' and debited as their absolute value when negative.
            Dim CODIGO As String = CODIGO_IMPUTACION_IMPUESTO_ICLYGN ' 10
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.IMPUESTO_ICLYGN)
              Return False
            End If
            ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTO2 Is Nothing Then
              RENGLON += 1
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTO2.NUMERO = NUMERO_ASIENTO
              ASIENTO2.RENGLON = RENGLON
              ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_VENTAS
              ASIENTO2.CODIGO = CODIGO
              ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTO2.DEBE = 0
              ASIENTO2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTO2)
            End If
            If IMPORTE_IMPUESTO_ICLYGN > 0 Then
              ASIENTO2.HABER += IMPORTE_IMPUESTO_ICLYGN
            Else
              ASIENTO2.DEBE += -1 * IMPORTE_IMPUESTO_ICLYGN
            End If
          End If

          'IMPUESTOS TH
          If IMPORTE_IMPUESTO_TH <> 0 Then
            Dim CODIGO As String = CODIGO_IMPUTACION_IMPUESTO_TH ' 11
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.TH)
              Return False
            End If
            ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTO2 Is Nothing Then
              RENGLON += 1
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTO2.NUMERO = NUMERO_ASIENTO
              ASIENTO2.RENGLON = RENGLON
              ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_VENTAS
              ASIENTO2.CODIGO = CODIGO
              ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTO2.DEBE = 0
              ASIENTO2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTO2)
            End If
            If IMPORTE_IMPUESTO_TH > 0 Then
              ASIENTO2.HABER += IMPORTE_IMPUESTO_TH
            Else
              ASIENTO2.DEBE += -1 * IMPORTE_IMPUESTO_TH
            End If
          End If

          ' This is the last amount posted before the balance step. If its code matches one used
          ' earlier in the entry, it adds into that earlier line.
          If IMPORTE_TASA_FORESTAL <> 0 Then
            Dim CODIGO As String = CODIGO_IMPUTACION_TASA_FORESTAL ' 12
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.TASA_FORESTAL)
              Return False
            End If
            ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTO2 Is Nothing Then
              RENGLON += 1
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTO2.NUMERO = NUMERO_ASIENTO
              ASIENTO2.RENGLON = RENGLON
              ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_VENTAS
              ASIENTO2.CODIGO = CODIGO
              ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTO2.DEBE = 0
              ASIENTO2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTO2)
            End If
            If IMPORTE_TASA_FORESTAL > 0 Then
              ASIENTO2.HABER += IMPORTE_TASA_FORESTAL
            Else
              ASIENTO2.DEBE += -1 * IMPORTE_TASA_FORESTAL
            End If
          End If

          'BALANCEO
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            ' Nets each line of this entry into a single column. Example: DEBE 150 with HABER 40
            ' becomes DEBE 110 with HABER 0. Netting leaves DEBE minus HABER for the entry
            ' unchanged, so the sum below sees the same difference it would have seen before
            ' netting.
            If CDec(oRow2("DEBE")) > CDec(oRow2("HABER")) Then
              oRow2("DEBE") = CDec(oRow2("DEBE")) - CDec(oRow2("HABER"))
              oRow2("HABER") = 0
            Else
              ' Lines with equal columns fall into this branch and end with zero on both sides.
              ' Such a line stays in the dataset and still appears in the report and the export.
              oRow2("HABER") = CDec(oRow2("HABER")) - CDec(oRow2("DEBE"))
              oRow2("DEBE") = 0
            End If
          Next
          Dim DEBE As Decimal = 0
          Dim HABER As Decimal = 0
          ' Only lines of the current entry are summed; earlier entries in the dataset are
          ' filtered out by NUMERO.
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            ' CDec reads the netted values just written back to the rows, so each line contributes
            ' to one side of the sum only.
            DEBE += CDec(oRow2("DEBE"))
            HABER += CDec(oRow2("HABER"))
          Next
          ' Stays zero when the entry already balances, and in that case no residual line is
          ' added.
          Dim DIFERENCIA_BALANCEO As Decimal = 0
          If DEBE <> HABER Then
            ' The difference is positive when debits exceed credits and negative in the reverse
            ' case. Its sign decides which side of the A/B/C line receives the residual below.
            DIFERENCIA_BALANCEO = DEBE - HABER
          End If

          ' The entry fails when the difference exceeds 0.1 percent of total debits. A smaller
          ' nonzero difference is posted to the A/B/C comprobantes account to close the entry.
          ' Example: DEBE 10000 and HABER 9995 give a difference of 5, which is 0.05 percent, so 5
          ' is credited to that account.
          If (Math.Abs(DIFERENCIA_BALANCEO) / DEBE) * 100 > 0.1 Then
            ' Example: DEBE 10000 and HABER 9980 give a difference of 20, which is 0.2 percent.
            ' The entry fails, and its header and lines stay in the dataset.
            LAST_ERROR = "Error de balanceo"
            Return False
          ElseIf DIFERENCIA_BALANCEO <> 0 Then
            ' The A/B/C code is checked only when a residual actually has to be posted.
            Dim CODIGO As String = CODIGO_IMPUTACION_TIPOS_COMPROBANTES_A_B_C ' 14
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.TIPOS_COMPROBANTES_VENTAS_A_B_C)
              Return False
            End If
            ' The residual account may already have a line in this entry if an item family or a
            ' tax uses the same code. In that case the residual adds into that line.
            ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTO2 Is Nothing Then
              RENGLON += 1
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTO2.NUMERO = NUMERO_ASIENTO
              ASIENTO2.RENGLON = RENGLON
              ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_VENTAS
              ASIENTO2.CODIGO = CODIGO
              ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTO2.DEBE = 0
              ASIENTO2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTO2)
            End If
            ' A debit surplus is credited here and a credit surplus is debited, so afterwards the
            ' entry's debits equal its credits. The lines are not netted again after this step.
            If DIFERENCIA_BALANCEO > 0 Then
              ASIENTO2.HABER += DIFERENCIA_BALANCEO
            Else
              ' Example: HABER above DEBE by 3 gives a difference of -3, which is debited here as
              ' 3.
              ASIENTO2.DEBE += -1 * DIFERENCIA_BALANCEO
            End If
          End If

        End If
        ' On the path where Read returned False, this is the reader's only Close. On the normal
        ' path it was already closed before the item query ran.
        oDR_VF.Close()
      End Using
    End Using
    ' True means every code used was configured and the entry balanced within tolerance.
    ' LAST_ERROR is not touched on this path.
    Return True

  End Function

  ''' <summary>
  ''' Builds one purchase entry for the month from invoices selected by accounting date. The
  ''' provider is credited with the totals. Purchase or expense accounts, computable and
  ''' non-computable VAT, taxes and perceptions are debited. Stock adjustments and COMNTAB credit
  ''' notes are left out; stock adjustments are posted by CalcularImputacionesImpuestos instead.
  ''' Unlike sales, this entry must balance exactly.
  ''' </summary>
  Public Shared Function CalcularImputacionesCompra() As Boolean
    'IMPUTACIONES DE COMPRAS *****************************************************************************************************************************************************

    If oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.IVA) = "" Then
      ' Only VAT is tested before querying. The provider, purchase, expense and tax codes are
      ' looked up where their amounts are posted, and most of them carry their own empty test
      ' there.
      LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.IVA)
      Return False
    End If
    '*****************************************************************************************************************************************************************************
    Using oSqlC As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
      ' One connection serves the header reader and, once that reader is closed, the item adapter.
      oSqlC.Open()
      ' Filters on FECHA_CONTABLE, not FECHA, so an invoice counts in the month of its accounting
      ' date. The conditions must stay identical to the item query below, or the provider total
      ' and the item lines will differ.
      Dim SQL As String = "
                           SELECT 
                           SUM(IMPORTE_TOTAL) AS IMPORTE_TOTAL, 
                           SUM(IMPORTE_IVA) AS IMPORTE_IVA,
                           SUM(IMPORTE_IVA_COMPUTABLE) AS IMPORTE_IVA_COMPUTABLE,
                           SUM(IMPORTE_IMPUESTOS_INTERNOS) AS IMPORTE_IMPUESTOS_INTERNOS,
                           SUM(IMPORTE_IMPUESTO_ICLYGN) AS IMPORTE_IMPUESTO_ICLYGN,
                           SUM(IMPORTE_IMPUESTO_TH) AS IMPORTE_IMPUESTO_TH,
                           SUM(IMPORTE_PERCEPCION_IVA) AS IMPORTE_PERCEPCION_IVA,
                           SUM(IMPORTE_PERCEPCION_NACIONAL) AS IMPORTE_PERCEPCION_NACIONAL,
                           SUM(IMPORTE_PERCEPCION_IIBB) AS IMPORTE_PERCEPCION_IIBB,
                           SUM(IMPORTE_PERCEPCION_MUNICIPAL) AS IMPORTE_PERCEPCION_MUNICIPAL,
                           SUM(IMPORTE_PAGO_A_CUENTA_IVA) AS IMPORTE_PAGO_A_CUENTA_IVA,
                           SUM(IMPORTE_OTROS_TRIBUTOS) AS IMPORTE_OTROS_TRIBUTOS
                           FROM 
                           COMPRAS_FACTURAS 
                           WHERE 
                           REGISTRO_CUIT = @REGISTRO_CUIT AND 
                           TIPO_COMPROBANTE <> " + CStr(mTiposGeneral.TiposComprobantesComprasENUM.NOTAS_DE_CREDITO_POR_COMNTAB) + " AND 
                           TIPO_COMPROBANTE <> " + CStr(mTiposGeneral.TiposComprobantesComprasENUM.AJUSTES_DE_STOCKS) + " AND 
                           FECHA_CONTABLE >= @FECHA_DESDE AND 
                           FECHA_CONTABLE <= @FECHA_HASTA"

      Using oSqlC1 As New SqlClient.SqlCommand(SQL, oSqlC)
        oSqlC1.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        ' Same whole-month range as in the sales entry, applied here to FECHA_CONTABLE.
        oSqlC1.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
        oSqlC1.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
        ' The reader is closed inside the If, before the item adapter runs on the same connection.
        Dim oDR_C As SqlClient.SqlDataReader = oSqlC1.ExecuteReader
        ' A SUM query without GROUP BY always returns exactly one row, so this entry is always
        ' started.
        If oDR_C.Read Then
          ' IMPORTE_TOTAL is treated as the amount owed to providers. It becomes the credit that
          ' all the debits below must match exactly.
          Dim IMPORTE_PROVEEDOR As Decimal = CDec(oDR_C("IMPORTE_TOTAL"))
          Dim IMPORTE_IVA_COMPUTABLE As Decimal = CDec(oDR_C("IMPORTE_IVA_COMPUTABLE"))
          ' The non-computable part is the VAT total minus its computable share. Example: VAT 210
          ' with 150 computable debits 150 to VAT and 60 to the non-computable account.
          Dim IMPORTE_IVA_NO_COMPUTABLE As Decimal = CDec(oDR_C("IMPORTE_IVA")) - CDec(oDR_C("IMPORTE_IVA_COMPUTABLE"))
          Dim IMPORTE_IMPUESTOS_INTERNOS As Decimal = CDec(oDR_C("IMPORTE_IMPUESTOS_INTERNOS"))
          Dim IMPORTE_IMPUESTO_ICLYGN As Decimal = CDec(oDR_C("IMPORTE_IMPUESTO_ICLYGN"))
          Dim IMPORTE_IMPUESTO_TH As Decimal = CDec(oDR_C("IMPORTE_IMPUESTO_TH"))
          Dim IMPORTE_PERCEPCION_IVA As Decimal = CDec(oDR_C("IMPORTE_PERCEPCION_IVA"))
          Dim IMPORTE_PERCEPCION_NACIONAL As Decimal = CDec(oDR_C("IMPORTE_PERCEPCION_NACIONAL"))
          Dim IMPORTE_PERCEPCION_IIBB As Decimal = CDec(oDR_C("IMPORTE_PERCEPCION_IIBB"))
          Dim IMPORTE_PERCEPCION_MUNICIPAL As Decimal = CDec(oDR_C("IMPORTE_PERCEPCION_MUNICIPAL"))
          Dim IMPORTE_PAGO_A_CUENTA_IVA As Decimal = CDec(oDR_C("IMPORTE_PAGO_A_CUENTA_IVA"))
          Dim IMPORTE_OTROS_TRIBUTOS As Decimal = CDec(oDR_C("IMPORTE_OTROS_TRIBUTOS"))
          ' Closing here, before the item adapter, is required because the adapter shares oSqlC.
          oDR_C.Close()

          Dim RENGLON As Integer
          Dim ASIENTOS2 As DataSetListados_contabilidad_imputaciones.ASIENTOS2Row
          Dim ASIENTOS1 As DataSetListados_contabilidad_imputaciones.ASIENTOS1Row

          NUMERO_ASIENTO += 1
          RENGLON = 0
          '***************************************************************************************************************************************************************
          'FACTURAS
          ASIENTOS1 = dsASIENTOSO.ASIENTOS1.NewASIENTOS1Row
          ASIENTOS1.NUMERO = NUMERO_ASIENTO
          ' FACTURAS_COMPRAS separates this entry from the stock-adjustment entry, which has the
          ' same layout but carries IMPUESTOS_DEVENGADOS.
          ASIENTOS1.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_COMPRAS
          ASIENTOS1.FECHA = DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0)
          ASIENTOS1.DESCRIPCION = "COMPRAS MES DE " + GetMesPeriodo(PERIODO).ToString("00") + "/" + GetAnioPeriodo(PERIODO).ToString("0000")
          dsASIENTOSO.ASIENTOS1.AddASIENTOS1Row(ASIENTOS1)

          '***************************************************************************************************************************************************************
          If IMPORTE_PROVEEDOR <> 0 Then
            ' The provider code is checked only when there is a provider total to post.
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.PROVEEDORES)
            ' A zero provider total skips this test, so a month without purchases does not need a
            ' provider code.
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.PROVEEDORES)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_COMPRAS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_PROVEEDOR > 0 Then
              ' The provider is credited on positive totals, the mirror image of the customer line
              ' in sales.
              ASIENTOS2.HABER += IMPORTE_PROVEEDOR
            Else
              ' Example: a month where credit notes exceed invoices by 400 debits the provider
              ' 400.
              ASIENTOS2.DEBE += -1 * IMPORTE_PROVEEDOR
            End If
          End If

          'COMPRAS
          Dim dtC As New DataTable
          '*****************************************************************************************************************************************************************
          Using oSqlCmC As New SqlClient.SqlDataAdapter("
                  SELECT 
                  COMPRAS_FACTURAS_ITEMS.CODIGO, 
                  COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO, 
                  SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS IMPORTE_GRAVADO, 
                  SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO) AS IMPORTE_EXENTO, 
                  SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO) AS IMPORTE_NO_GRAVADO 
                  FROM COMPRAS_FACTURAS_ITEMS
                  INNER JOIN COMPRAS_FACTURAS ON
                  COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND
                  COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO
                  WHERE 
                  COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                  COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " + CStr(mTiposGeneral.TiposComprobantesComprasENUM.NOTAS_DE_CREDITO_POR_COMNTAB) + " AND 
                  COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " + CStr(mTiposGeneral.TiposComprobantesComprasENUM.AJUSTES_DE_STOCKS) + " AND 
                  COMPRAS_FACTURAS.FECHA_CONTABLE >= @FECHA_DESDE AND
                  COMPRAS_FACTURAS.FECHA_CONTABLE <= @FECHA_HASTA  
                  GROUP BY 
                  COMPRAS_FACTURAS_ITEMS.CODIGO, 
                  COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO", oSqlC)
            ' Grouped by item code and concept type, so each row maps to one account.
            oSqlCmC.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            ' Purchase items join their invoice on REGISTRO_CUIT and REGISTRO only, whereas the
            ' sales item query also matches NUMERO_LOCAL.
            oSqlCmC.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
            oSqlCmC.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
            ' The header reader is closed by this point, so Fill can run on oSqlC.
            oSqlCmC.Fill(dtC)
            '*****************************************************************************************************************************************************************
            For Each oRowCompras As DataRow In dtC.Rows
              Dim IMPORTE_GRAVADO As Decimal = CDec(oRowCompras("IMPORTE_GRAVADO"))
              Dim IMPORTE_EXENTO As Decimal = CDec(oRowCompras("IMPORTE_EXENTO"))
              Dim IMPORTE_NO_GRAVADO As Decimal = CDec(oRowCompras("IMPORTE_NO_GRAVADO"))
              ' Purchases have no discount column. Example: 700 gravado, 200 exento and 100 no
              ' gravado debit 1000.
              Dim IMPORTE As Decimal = IMPORTE_GRAVADO + IMPORTE_EXENTO + IMPORTE_NO_GRAVADO
              ' Groups that sum to zero are skipped before the concept type is read or any code is
              ' resolved.
              If IMPORTE <> 0 Then
                ' TIPO_CONCEPTO must fit in a Byte. It decides whether the code comes from the
                ' item's family or from the expense concept.
                Dim TIPO_CONCEPTO As Byte = CByte(oRowCompras("TIPO_CONCEPTO"))
                Dim CODIGO As String
                ' PRODUCTOS items take their code through the item's family. Every other concept
                ' type, whatever its value, goes to the expense branch.
                If TIPO_CONCEPTO = mTiposGeneral.TiposTipoConceptoItemComprasENUM.PRODUCTOS Then
                  'CONTROL 19 2013 - IMPUTACIONES POR FAMILIAS Y TABLA DE IMPUTACIONES CONTABLES
                  CODIGO = oTABLA_FAMILIAS_ITEMS.SELECT_CODIGO_IMPUTACION_COMPRAS(oTABLA_ITEMS_VENTA.SELECT_CODIGO_FAMILIA(oRowCompras("CODIGO").ToString))
                  If CODIGO = "" Then
                    CODIGO = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.COMPRAS)
                    If CODIGO = "" Then
                      LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.COMPRAS)
                      Return False
                    End If
                  End If
                  'FIN CONTROL 19 2013
                Else
                  ' Anything other than a product is looked up as an expense concept, with the
                  ' general expenses code as fallback. The error message names the item code so
                  ' the missing setup can be found.
                  CODIGO = oTABLA_CONCEPTOS_GASTOS.SELECT_CODIGO_IMPUTACION(oRowCompras("CODIGO").ToString)
                  If CODIGO = "" Then
                    CODIGO = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.GASTOS)
                    If CODIGO = "" Then
                      LAST_ERROR = "No se configuró el código de imputación del Item de gasto código " + oRowCompras("CODIGO").ToString
                      Return False
                    End If
                  End If
                End If

                ' Same keying as in sales: one line per account per entry, and repeated accounts
                ' add into it.
                ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
                If ASIENTOS2 Is Nothing Then
                  RENGLON += 1
                  ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
                  ASIENTOS2.NUMERO = NUMERO_ASIENTO
                  ASIENTOS2.RENGLON = RENGLON
                  ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_COMPRAS
                  ASIENTOS2.CODIGO = CODIGO
                  ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
                  ASIENTOS2.DEBE = 0
                  ASIENTOS2.HABER = 0
                  dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
                End If
                ' Purchase amounts are debited when positive.
                If IMPORTE > 0 Then
                  ' Example: two item groups of 700 and 300 whose families share one account debit
                  ' that account 1000 on a single line.
                  ASIENTOS2.DEBE += IMPORTE
                Else
                  ASIENTOS2.HABER += -1 * IMPORTE
                End If

              End If
            Next
          End Using

          'IVA
          If IMPORTE_IVA_COMPUTABLE <> 0 Then
            ' This code was checked at the top of the function.
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.IVA)
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_COMPRAS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_IVA_COMPUTABLE > 0 Then
              ' Example: computable VAT of 210 on 1000 of purchases debits 210 here. Against a
              ' provider credit of 1210, the entry balances.
              ASIENTOS2.DEBE += IMPORTE_IVA_COMPUTABLE
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_IVA_COMPUTABLE
            End If
          End If

          'IVA NO COMPUTABLE
          If IMPORTE_IVA_NO_COMPUTABLE <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.IVA_NO_COMPUTABLE)
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_COMPRAS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_IVA_NO_COMPUTABLE > 0 Then
              ' Example continuing the case of 210 VAT with 150 computable: 60 is debited here and
              ' 150 on the VAT line. Together they equal the VAT included in the provider total.
              ASIENTOS2.DEBE += IMPORTE_IVA_NO_COMPUTABLE
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_IVA_NO_COMPUTABLE
            End If
          End If

          'IMPUESTOS INTERNOS
          If IMPORTE_IMPUESTOS_INTERNOS <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.IMPUESTOS_INTERNOS)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.IMPUESTOS_INTERNOS)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_COMPRAS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_IMPUESTOS_INTERNOS > 0 Then
              ' Taxes and perceptions on purchases are debited when positive, the mirror image of
              ' their credits in the sales entry.
              ASIENTOS2.DEBE += IMPORTE_IMPUESTOS_INTERNOS
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_IMPUESTOS_INTERNOS
            End If
          End If

          'IMPUESTO ICLYGN
          If IMPORTE_IMPUESTO_ICLYGN <> 0 Then
            ' The ICLYGN and TH lines of purchases read their codes from the sales imputation
            ' table. Changing those codes moves the sales lines and the purchase lines together.
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.IMPUESTO_ICLYGN)
            ' The error uses the sales imputation type's description, because that is where this
            ' code is configured.
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.IMPUESTO_ICLYGN)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_COMPRAS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_IMPUESTO_ICLYGN > 0 Then
              ASIENTOS2.DEBE += IMPORTE_IMPUESTO_ICLYGN
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_IMPUESTO_ICLYGN
            End If
          End If

          'IMPUESTO TH
          If IMPORTE_IMPUESTO_TH <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.TH)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.TH)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_COMPRAS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_IMPUESTO_TH > 0 Then
              ASIENTOS2.DEBE += IMPORTE_IMPUESTO_TH
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_IMPUESTO_TH
            End If
          End If

          'PERCEPCIONES IVA
          If IMPORTE_PERCEPCION_IVA <> 0 Then
            ' Purchase perceptions read their codes from the purchases table, unlike ICLYGN and TH
            ' just above.
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_IVA)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_IVA)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_COMPRAS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_PERCEPCION_IVA > 0 Then
              ASIENTOS2.DEBE += IMPORTE_PERCEPCION_IVA
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_PERCEPCION_IVA
            End If
          End If

          'PERCEPCIONES NACIONAL
          If IMPORTE_PERCEPCION_NACIONAL <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_NACIONAL)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_NACIONAL)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_COMPRAS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_PERCEPCION_NACIONAL > 0 Then
              ASIENTOS2.DEBE += IMPORTE_PERCEPCION_NACIONAL
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_PERCEPCION_NACIONAL
            End If
          End If

          'PERCEPCIONES IIBB
          If IMPORTE_PERCEPCION_IIBB <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_IIBB)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_IIBB)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_COMPRAS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_PERCEPCION_IIBB > 0 Then
              ASIENTOS2.DEBE += IMPORTE_PERCEPCION_IIBB
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_PERCEPCION_IIBB
            End If
          End If

          'PERCEPCIONES MUNICIPALES
          If IMPORTE_PERCEPCION_MUNICIPAL <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_MUNICIPAL)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_MUNICIPAL)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_COMPRAS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_PERCEPCION_MUNICIPAL > 0 Then
              ASIENTOS2.DEBE += IMPORTE_PERCEPCION_MUNICIPAL
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_PERCEPCION_MUNICIPAL
            End If
          End If

          'NO COMPUTABLES DE AFIP
          If IMPORTE_PAGO_A_CUENTA_IVA <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.PAGO_A_CUENTA_IVA)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.PAGO_A_CUENTA_IVA)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_COMPRAS
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_PAGO_A_CUENTA_IVA > 0 Then
              ASIENTOS2.DEBE += IMPORTE_PAGO_A_CUENTA_IVA
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_PAGO_A_CUENTA_IVA
            End If
          End If

          'OTROS TRIBUTOS
          If IMPORTE_OTROS_TRIBUTOS <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.OTROS_TRIBUTOS)
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.FACTURAS_COMPRAS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_IVA_COMPUTABLE > 0 Then
              ASIENTOS2.DEBE += IMPORTE_OTROS_TRIBUTOS
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_OTROS_TRIBUTOS
            End If
          End If

          'BALANCEO
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            ' Same netting as in sales. Here there is no tolerance afterwards.
            If CDec(oRow2("DEBE")) > CDec(oRow2("HABER")) Then
              oRow2("DEBE") = CDec(oRow2("DEBE")) - CDec(oRow2("HABER"))
              oRow2("HABER") = 0
            Else
              ' Lines with equal columns land here and keep zero on both sides. They still show in
              ' the report and the XML.
              oRow2("HABER") = CDec(oRow2("HABER")) - CDec(oRow2("DEBE"))
              oRow2("DEBE") = 0
            End If
          Next
          Dim DEBE As Decimal = 0
          Dim HABER As Decimal = 0
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            DEBE += CDec(oRow2("DEBE"))
            HABER += CDec(oRow2("HABER"))
          Next
          ' Exact comparison. With no residual account, a one-cent difference fails the whole run.
          If DEBE <> HABER Then
            ' Example: a provider credit of 1210 against purchases of 1000 and VAT of 209.99
            ' leaves a difference of 0.01 and stops the run.
            LAST_ERROR = "Error de balanceo"
            Return False
          End If
        End If
        ' On the path where Read returned False, this is the reader's only Close.
        oDR_C.Close()
      End Using
    End Using
    ' Reaching here means the purchase entry balanced exactly. The stock-adjustment records are
    ' handled by CalcularImputacionesImpuestos.
    Return True

  End Function

  ''' <summary>
  ''' Same layout as CalcularImputacionesCompra, but restricted to stock adjustment records and
  ''' posted as the accrued taxes entry. Together, the two functions cover every purchase record
  ''' except COMNTAB credit notes.
  ''' </summary>
  Public Shared Function CalcularImputacionesImpuestos() As Boolean
    ' The column list matches the purchases query, but TIPO_COMPROBANTE must equal
    ' AJUSTES_DE_STOCKS. These totals therefore cover the records that the purchase entry
    ' excluded.
    Dim SQL As String = "SELECT 
                           SUM(IMPORTE_TOTAL) AS IMPORTE_TOTAL, 
                           SUM(IMPORTE_IVA) AS IMPORTE_IVA,
                           SUM(IMPORTE_IVA_COMPUTABLE) AS IMPORTE_IVA_COMPUTABLE,
                           SUM(IMPORTE_IMPUESTOS_INTERNOS) AS IMPORTE_IMPUESTOS_INTERNOS,
                           SUM(IMPORTE_IMPUESTO_ICLYGN) AS IMPORTE_IMPUESTO_ICLYGN,
                           SUM(IMPORTE_IMPUESTO_TH) AS IMPORTE_IMPUESTO_TH,
                           SUM(IMPORTE_PERCEPCION_IVA) AS IMPORTE_PERCEPCION_IVA,
                           SUM(IMPORTE_PERCEPCION_NACIONAL) AS IMPORTE_PERCEPCION_NACIONAL,
                           SUM(IMPORTE_PERCEPCION_IIBB) AS IMPORTE_PERCEPCION_IIBB,
                           SUM(IMPORTE_PERCEPCION_MUNICIPAL) AS IMPORTE_PERCEPCION_MUNICIPAL,
                           SUM(IMPORTE_PAGO_A_CUENTA_IVA) AS IMPORTE_PAGO_A_CUENTA_IVA,
                           SUM(IMPORTE_OTROS_TRIBUTOS) AS IMPORTE_OTROS_TRIBUTOS
                           FROM 
                           COMPRAS_FACTURAS 
                           WHERE 
                           REGISTRO_CUIT = @REGISTRO_CUIT AND 
                           TIPO_COMPROBANTE <> " + CStr(mTiposGeneral.TiposComprobantesComprasENUM.NOTAS_DE_CREDITO_POR_COMNTAB) + " AND 
                           TIPO_COMPROBANTE = " + CStr(mTiposGeneral.TiposComprobantesComprasENUM.AJUSTES_DE_STOCKS) + " AND 
                           FECHA_CONTABLE >= @FECHA_DESDE AND 
                           FECHA_CONTABLE <= @FECHA_HASTA"
    ' The item adapter runs while oDR_C is open, so it opens its own connection.
    Using oSqlC As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
      oSqlC.Open()
      Using oSqlC1 As New SqlClient.SqlCommand(SQL, oSqlC)
        oSqlC1.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        oSqlC1.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
        oSqlC1.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
        ' This reader stays open for the whole loop, which is why the item adapter below cannot
        ' share oSqlC.
        Dim oDR_C As SqlClient.SqlDataReader = oSqlC1.ExecuteReader
        ' The aggregate has no GROUP BY, so this loop runs exactly once.
        Do While oDR_C.Read
          ' Read as in purchases: the total goes to the provider code and the remaining amounts
          ' become debits.
          Dim IMPORTE_PROVEEDOR As Decimal = CDec(oDR_C("IMPORTE_TOTAL"))
          Dim IMPORTE_IVA_COMPUTABLE As Decimal = CDec(oDR_C("IMPORTE_IVA_COMPUTABLE"))
          ' Same split as in purchases. Example: VAT of 105 with 100 computable gives 5
          ' non-computable.
          Dim IMPORTE_IVA_NO_COMPUTABLE As Decimal = CDec(oDR_C("IMPORTE_IVA")) - CDec(oDR_C("IMPORTE_IVA_COMPUTABLE"))
          Dim IMPORTE_IMPUESTOS_INTERNOS As Decimal = CDec(oDR_C("IMPORTE_IMPUESTOS_INTERNOS"))
          Dim IMPORTE_IMPUESTO_ICLYGN As Decimal = CDec(oDR_C("IMPORTE_IMPUESTO_ICLYGN"))
          Dim IMPORTE_IMPUESTO_TH As Decimal = CDec(oDR_C("IMPORTE_IMPUESTO_TH"))
          Dim IMPORTE_PERCEPCION_IVA As Decimal = CDec(oDR_C("IMPORTE_PERCEPCION_IVA"))
          Dim IMPORTE_PERCEPCION_NACIONAL As Decimal = CDec(oDR_C("IMPORTE_PERCEPCION_NACIONAL"))
          Dim IMPORTE_PERCEPCION_IIBB As Decimal = CDec(oDR_C("IMPORTE_PERCEPCION_IIBB"))
          Dim IMPORTE_PERCEPCION_MUNICIPAL As Decimal = CDec(oDR_C("IMPORTE_PERCEPCION_MUNICIPAL"))
          Dim IMPORTE_PAGO_A_CUENTA_IVA As Decimal = CDec(oDR_C("IMPORTE_PAGO_A_CUENTA_IVA"))
          Dim IMPORTE_OTROS_TRIBUTOS As Decimal = CDec(oDR_C("IMPORTE_OTROS_TRIBUTOS"))

          Dim RENGLON As Integer
          Dim ASIENTOS2 As DataSetListados_contabilidad_imputaciones.ASIENTOS2Row
          Dim ASIENTOS1 As DataSetListados_contabilidad_imputaciones.ASIENTOS1Row

          ' The number is issued inside the loop, after the row has been read.
          NUMERO_ASIENTO += 1
          RENGLON = 0
          '***************************************************************************************************************************************************************
          'FACTURAS
          ASIENTOS1 = dsASIENTOSO.ASIENTOS1.NewASIENTOS1Row
          ASIENTOS1.NUMERO = NUMERO_ASIENTO
          ' The header and its lines carry IMPUESTOS_DEVENGADOS, so serialize exports them
          ' separately from purchases.
          ASIENTOS1.TIPO = mTiposGeneral.TiposAsientosENUM.IMPUESTOS_DEVENGADOS
          ASIENTOS1.FECHA = DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0)
          ASIENTOS1.DESCRIPCION = "IMPUESTOS DEVENGADOS MES DE " + GetMesPeriodo(PERIODO).ToString("00") + "/" + GetAnioPeriodo(PERIODO).ToString("0000")
          dsASIENTOSO.ASIENTOS1.AddASIENTOS1Row(ASIENTOS1)
          '***************************************************************************************************************************************************************
          If IMPORTE_PROVEEDOR <> 0 Then
            ' Uses the same purchases PROVEEDORES code as the purchase entry, so both entries post
            ' to the same provider account under different entry numbers.
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.PROVEEDORES)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.PROVEEDORES)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.IMPUESTOS_DEVENGADOS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_PROVEEDOR > 0 Then
              ASIENTOS2.HABER += IMPORTE_PROVEEDOR
            Else
              ASIENTOS2.DEBE += -1 * IMPORTE_PROVEEDOR
            End If
          End If

          'COMPRAS
          Dim dtC1 As New DataTable
          '*****************************************************************************************************************************************************************
          Using oSqlCmC As New SqlClient.SqlDataAdapter("
                  SELECT 
                  COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO, 
                  COMPRAS_FACTURAS_ITEMS.CODIGO, 
                  SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO) AS IMPORTE_GRAVADO, 
                  SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO) AS IMPORTE_EXENTO, 
                  SUM(COMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO) AS IMPORTE_NO_GRAVADO 
                  FROM COMPRAS_FACTURAS_ITEMS
                  INNER JOIN COMPRAS_FACTURAS ON
                  COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND
                  COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO
                  WHERE 
                  COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                  COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " + CStr(mTiposGeneral.TiposComprobantesComprasENUM.NOTAS_DE_CREDITO_POR_COMNTAB) + " AND 
                  COMPRAS_FACTURAS.TIPO_COMPROBANTE = " + CStr(mTiposGeneral.TiposComprobantesComprasENUM.AJUSTES_DE_STOCKS) + " AND 
                  COMPRAS_FACTURAS.FECHA_CONTABLE >= @FECHA_DESDE AND
                  COMPRAS_FACTURAS.FECHA_CONTABLE <= @FECHA_HASTA 
                  GROUP BY 
                  COMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO,
                  COMPRAS_FACTURAS_ITEMS.CODIGO", mDB.CADENA_CONEXION_SQLSERVER)
            ' The adapter is built from a connection string rather than oSqlC, so it uses its own
            ' connection while oDR_C stays open.
            oSqlCmC.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oSqlCmC.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
            oSqlCmC.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
            ' An adapter whose connection is not open opens it for Fill and closes it again
            ' afterwards.
            oSqlCmC.Fill(dtC1)
            '*****************************************************************************************************************************************************************
            For Each oRowCompras As DataRow In dtC1.Rows
              Dim IMPORTE_GRAVADO As Decimal = CDec(oRowCompras("IMPORTE_GRAVADO"))
              Dim IMPORTE_EXENTO As Decimal = CDec(oRowCompras("IMPORTE_EXENTO"))
              Dim IMPORTE_NO_GRAVADO As Decimal = CDec(oRowCompras("IMPORTE_NO_GRAVADO"))
              ' Same amount rule as for purchases: gravado plus exento plus no gravado, debited
              ' when positive.
              Dim IMPORTE As Decimal = IMPORTE_GRAVADO + IMPORTE_EXENTO + IMPORTE_NO_GRAVADO
              If IMPORTE <> 0 Then
                ' Concept type, item family and expense fallbacks are resolved exactly as in the
                ' purchase entry. A change to that logic has to be made in both functions.
                Dim TIPO_CONCEPTO As Byte = CByte(oRowCompras("TIPO_CONCEPTO"))
                Dim CODIGO As String
                If TIPO_CONCEPTO = mTiposGeneral.TiposTipoConceptoItemComprasENUM.PRODUCTOS Then
                  'CONTROL 19 2013 - IMPUTACIONES POR FAMILIAS Y TABLA DE IMPUTACIONES CONTABLES
                  CODIGO = oTABLA_FAMILIAS_ITEMS.SELECT_CODIGO_IMPUTACION_COMPRAS(oTABLA_ITEMS_VENTA.SELECT_CODIGO_FAMILIA(oRowCompras("CODIGO").ToString))
                  If CODIGO = "" Then
                    CODIGO = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.COMPRAS)
                    If CODIGO = "" Then
                      LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.COMPRAS)
                      Return False
                    End If
                  End If
                  'FIN CONTROL 19 2013
                Else
                  CODIGO = oTABLA_CONCEPTOS_GASTOS.SELECT_CODIGO_IMPUTACION(oRowCompras("CODIGO").ToString)
                  If CODIGO = "" Then
                    CODIGO = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.GASTOS)
                    If CODIGO = "" Then
                      LAST_ERROR = "No se configuró el código de imputación del Item de gasto código " + oRowCompras("CODIGO").ToString
                      Return False
                    End If
                  End If
                End If

                ' NUMERO differs from the purchase entry, so the same account used in both entries
                ' stays on separate lines.
                ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
                If ASIENTOS2 Is Nothing Then
                  RENGLON += 1
                  ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
                  ASIENTOS2.NUMERO = NUMERO_ASIENTO
                  ASIENTOS2.RENGLON = RENGLON
                  ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.IMPUESTOS_DEVENGADOS
                  ASIENTOS2.CODIGO = CODIGO
                  ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
                  ASIENTOS2.DEBE = 0
                  ASIENTOS2.HABER = 0
                  dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
                End If
                If IMPORTE > 0 Then
                  ASIENTOS2.DEBE += IMPORTE
                Else
                  ASIENTOS2.HABER += -1 * IMPORTE
                End If
              End If
            Next
          End Using
          'IVA
          If IMPORTE_IVA_COMPUTABLE <> 0 Then
            ' The VAT code comes from the purchases table, the same one the purchase entry uses.
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.IVA)
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.IMPUESTOS_DEVENGADOS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_IVA_COMPUTABLE > 0 Then
              ASIENTOS2.DEBE += IMPORTE_IVA_COMPUTABLE
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_IVA_COMPUTABLE
            End If
          End If




          'IVA NO COMPUTABLE
          If IMPORTE_IVA_NO_COMPUTABLE <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.IVA_NO_COMPUTABLE)
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.IMPUESTOS_DEVENGADOS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_IVA_NO_COMPUTABLE > 0 Then
              ASIENTOS2.DEBE += IMPORTE_IVA_NO_COMPUTABLE
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_IVA_NO_COMPUTABLE
            End If
          End If

          'IMPUESTOS INTERNOS
          If IMPORTE_IMPUESTOS_INTERNOS <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.IMPUESTOS_INTERNOS)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.IMPUESTOS_INTERNOS)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.IMPUESTOS_DEVENGADOS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_IMPUESTOS_INTERNOS > 0 Then
              ASIENTOS2.DEBE += IMPORTE_IMPUESTOS_INTERNOS
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_IMPUESTOS_INTERNOS
            End If
          End If

          'IMPUESTO ICLYGN
          If IMPORTE_IMPUESTO_ICLYGN <> 0 Then
            ' As in purchases, the ICLYGN and TH codes are taken from the sales imputation table.
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.IMPUESTO_ICLYGN)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.IMPUESTO_ICLYGN)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.IMPUESTOS_DEVENGADOS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_IMPUESTO_ICLYGN > 0 Then
              ASIENTOS2.DEBE += IMPORTE_IMPUESTO_ICLYGN
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_IMPUESTO_ICLYGN
            End If
          End If

          'IMPUESTO TH
          If IMPORTE_IMPUESTO_TH <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.TH)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.TH)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.IMPUESTOS_DEVENGADOS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_IMPUESTO_TH > 0 Then
              ASIENTOS2.DEBE += IMPORTE_IMPUESTO_TH
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_IMPUESTO_TH
            End If
          End If

          'PERCEPCIONES IVA
          If IMPORTE_PERCEPCION_IVA <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_IVA)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_IVA)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.IMPUESTOS_DEVENGADOS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_PERCEPCION_IVA > 0 Then
              ASIENTOS2.DEBE += IMPORTE_PERCEPCION_IVA
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_PERCEPCION_IVA
            End If
          End If

          'PERCEPCIONES NACIONAL
          If IMPORTE_PERCEPCION_NACIONAL <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_NACIONAL)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_NACIONAL)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.IMPUESTOS_DEVENGADOS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_PERCEPCION_NACIONAL > 0 Then
              ASIENTOS2.DEBE += IMPORTE_PERCEPCION_NACIONAL
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_PERCEPCION_NACIONAL
            End If
          End If

          'PERCEPCIONES IIBB
          If IMPORTE_PERCEPCION_IIBB <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_IIBB)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_IIBB)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.IMPUESTOS_DEVENGADOS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_PERCEPCION_IIBB > 0 Then
              ASIENTOS2.DEBE += IMPORTE_PERCEPCION_IIBB
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_PERCEPCION_IIBB
            End If
          End If

          'PERCEPCIONES MUNICIPALES
          If IMPORTE_PERCEPCION_MUNICIPAL <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_MUNICIPAL)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.PERCEPCION_MUNICIPAL)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.IMPUESTOS_DEVENGADOS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_PERCEPCION_MUNICIPAL > 0 Then
              ASIENTOS2.DEBE += IMPORTE_PERCEPCION_MUNICIPAL
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_PERCEPCION_MUNICIPAL
            End If
          End If

          'NO COMPUTABLES DE AFIP
          If IMPORTE_PAGO_A_CUENTA_IVA <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.PAGO_A_CUENTA_IVA)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_COMPRAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableComprasENUM.PAGO_A_CUENTA_IVA)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.IMPUESTOS_DEVENGADOS
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_PAGO_A_CUENTA_IVA > 0 Then
              ASIENTOS2.DEBE += IMPORTE_PAGO_A_CUENTA_IVA
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_PAGO_A_CUENTA_IVA
            End If
          End If

          'OTROS TRIBUTOS
          If IMPORTE_OTROS_TRIBUTOS <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableComprasENUM.OTROS_TRIBUTOS)
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.IMPUESTOS_DEVENGADOS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_IVA_COMPUTABLE > 0 Then
              ASIENTOS2.DEBE += IMPORTE_OTROS_TRIBUTOS
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_OTROS_TRIBUTOS
            End If
          End If

          'BALANCEO
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            ' Each line is netted into one column, as in the other entries, before the exact
            ' comparison.
            If CDec(oRow2("DEBE")) > CDec(oRow2("HABER")) Then
              oRow2("DEBE") = CDec(oRow2("DEBE")) - CDec(oRow2("HABER"))
              oRow2("HABER") = 0
            Else
              oRow2("HABER") = CDec(oRow2("HABER")) - CDec(oRow2("DEBE"))
              oRow2("DEBE") = 0
            End If
          Next
          Dim DEBE As Decimal = 0
          Dim HABER As Decimal = 0
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            DEBE += CDec(oRow2("DEBE"))
            HABER += CDec(oRow2("HABER"))
          Next
          ' There is no residual account here either, so the stock-adjustment entry must balance
          ' to the cent.
          If DEBE <> HABER Then
            LAST_ERROR = "Error de balanceo"
            Return False
          End If
        Loop
        ' Runs after the loop has consumed the single aggregate row.
        oDR_C.Close()
      End Using
    End Using
    Return True
  End Function


#End Region

#Region "Metodos para calcular los asientos contables cobranzas"

  ''' <summary>
  ''' Cash sales entry. Treasury movements tied to sales invoices are posted per treasury account,
  ''' and the cash portion of those invoices is credited to customers.
  ''' </summary>
  Public Shared Function CalcularImputacionesIngresosVentasContado() As Boolean
    'IMPUTACIONES DE INGRESOS VENTAS CONTADO ************************************************************************************************************************************

    If oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.CLIENTES) = "" Then
      ' The customer code is the only one tested in advance. Treasury account codes are tested one
      ' by one inside the loop.
      LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.CLIENTES)
      Return False
    End If
    '*****************************************************************************************************************************************************************************
    Using oSqlC As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
      oSqlC.Open()
      ' Uses the same invoice filter as CalcularImputacionesVentas and sums only IMPORTE_CONTADO.
      Dim SQL As String = "SELECT SUM(IMPORTE_CONTADO) AS IMPORTE_CONTADO FROM (" + oVENTAS_FACTURAS.SQL(mTiposGeneral.TiposConversionMonetariaENUM.PORCION_CONVERTIDA_Y_NO_CONVERTIDA) + ") AS VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_COMPROBANTE <> " + CStr(mTiposGeneral.TiposComprobantesVentasENUM.NOTAS_CREDITO_POR_DIFERENCIA_DE_PRECIOS_B) + " AND ANULADO = 0 AND FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA"
      ' Same filter and subquery as the sales header query, so the cash amount comes from the same
      ' invoices that the sales entry covers.
      Using oSqlCmV As New SqlClient.SqlCommand(SQL, oSqlC)
        oSqlCmV.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        oSqlCmV.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
        oSqlCmV.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
        Dim oDR_V As SqlClient.SqlDataReader = oSqlCmV.ExecuteReader
        If oDR_V.Read Then
          ' The aggregate always returns one row, so this entry is always started, even when the
          ' month has no cash sales.
          Dim IMPORTE_CONTADO As Decimal = CDec(oDR_V("IMPORTE_CONTADO"))
          ' Closed before the treasury adapter, which runs on the same connection.
          oDR_V.Close()

          Dim RENGLON As Integer
          Dim ASIENTOS2 As DataSetListados_contabilidad_imputaciones.ASIENTOS2Row
          Dim ASIENTOS1 As DataSetListados_contabilidad_imputaciones.ASIENTOS1Row

          NUMERO_ASIENTO += 1
          RENGLON = 0

          ASIENTOS1 = dsASIENTOSO.ASIENTOS1.NewASIENTOS1Row
          ASIENTOS1.NUMERO = NUMERO_ASIENTO
          ' VENTAS_CONTADO marks both the header and its lines for serialize.
          ASIENTOS1.TIPO = mTiposGeneral.TiposAsientosENUM.VENTAS_CONTADO
          ASIENTOS1.FECHA = DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0)
          ASIENTOS1.DESCRIPCION = "VENTAS CONTADO MES DE " + GetMesPeriodo(PERIODO).ToString("00") + "/" + GetAnioPeriodo(PERIODO).ToString("0000")
          dsASIENTOSO.ASIENTOS1.AddASIENTOS1Row(ASIENTOS1)

          ' Holds one row per treasury account, with that account's converted debit and credit
          ' sums for the month.
          Dim dtCT As New DataTable
          '*****************************************************************************************************************************************************************
          Using oSqlCmCT As New SqlClient.SqlDataAdapter("
                  SELECT 
                  CODIGO_CUENTA, 
                  SUM(IMPORTE_DEBE * TIPO_CAMBIO) AS IMPORTE_DEBE, 
                  SUM(IMPORTE_HABER * TIPO_CAMBIO) AS IMPORTE_HABER 
                  FROM ASIENTOS_TESORERIA_IMPUTACIONES 
                  INNER JOIN ASIENTOS_TESORERIA ON 
                  ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND
                  ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND
                  ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO 
                  INNER JOIN VENTAS_FACTURAS ON 
                  VENTAS_FACTURAS.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND
                  VENTAS_FACTURAS.NUMERO_LOCAL = ASIENTOS_TESORERIA.NUMERO_LOCAL AND
                  VENTAS_FACTURAS.REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO
                  WHERE 
                  ASIENTOS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                  ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = " + CStr(mTiposGeneral.TiposMovimientosCuentasTesoreriaENUM.VENTAS) + " AND 
                  ASIENTOS_TESORERIA.ANULADO = 0 AND 
                  ASIENTOS_TESORERIA.FECHA >= @FECHA_DESDE AND 
                  ASIENTOS_TESORERIA.FECHA <= @FECHA_HASTA AND
                  VENTAS_FACTURAS.TIPO_COMPROBANTE <> " + CStr(mTiposGeneral.TiposComprobantesVentasENUM.NOTAS_CREDITO_POR_DIFERENCIA_DE_PRECIOS_B) + "  
                  GROUP BY CODIGO_CUENTA", oSqlC)
            ' The treasury query joins each movement to its sales invoice and drops
            ' price-difference credit notes B, matching the filter above. Amounts are multiplied
            ' by TIPO_CAMBIO, so movements in another currency are posted converted.
            oSqlCmCT.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            ' The date range here applies to ASIENTOS_TESORERIA.FECHA, the movement date, while
            ' the cash total above is filtered on the invoice date.
            oSqlCmCT.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
            oSqlCmCT.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
            ' Fill runs on oSqlC, which is open and free because the reader was closed.
            oSqlCmCT.Fill(dtCT)
            '*****************************************************************************************************************************************************************
            For Each oRowAsientosTesoreria As DataRow In dtCT.Rows
              ' Redondeo with 2 is applied before the zero test, so a residue it rounds away adds
              ' no line.
              Dim IMPORTE As Decimal = Redondeo(CDec(oRowAsientosTesoreria("IMPORTE_DEBE")) - CDec(oRowAsientosTesoreria("IMPORTE_HABER")), 2)
              If IMPORTE <> 0 Then
                ' Treasury account numbers must fit in a Short. Each treasury account maps to its
                ' ledger code, and an unmapped account stops the run with its number in the
                ' message.
                Dim CODIGO_CUENTA As String = oTABLA_CUENTAS_TESORERIA.SELECT_CODIGO_IMPUTACION(CShort(oRowAsientosTesoreria("CODIGO_CUENTA")))
                Dim DESCRIPCION_CUENTA As String = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO_CUENTA)
                If CODIGO_CUENTA = "" Then
                  LAST_ERROR = "No se configuró el código de imputación de " + oRowAsientosTesoreria("CODIGO_CUENTA").ToString
                  Return False
                End If
                ' Several treasury accounts mapped to the same ledger code add into one line.
                ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO_CUENTA)
                If ASIENTOS2 Is Nothing Then
                  RENGLON += 1
                  ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
                  ASIENTOS2.NUMERO = NUMERO_ASIENTO
                  ASIENTOS2.RENGLON = RENGLON
                  ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.VENTAS_CONTADO
                  ASIENTOS2.CODIGO = CODIGO_CUENTA
                  ASIENTOS2.DESCRIPCION = DESCRIPCION_CUENTA
                  ASIENTOS2.DEBE = 0
                  ASIENTOS2.HABER = 0
                  dsASIENTOSO.ASIENTOS2.Rows.Add(ASIENTOS2)
                End If
                ' Treasury lines are debited when their debits exceed their credits.
                If IMPORTE > 0 Then
                  ASIENTOS2.DEBE += IMPORTE
                Else
                  ASIENTOS2.HABER += IMPORTE * -1
                End If
              End If
            Next
          End Using

          ' The customer code was checked at the top of the function and is used here without
          ' checking again.
          If IMPORTE_CONTADO <> 0 Then
            Dim CODIGO_CUENTA As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.CLIENTES)
            Dim DESCRIPCION_CUENTA As String = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO_CUENTA)
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO_CUENTA)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.VENTAS_CONTADO
              ASIENTOS2.CODIGO = CODIGO_CUENTA
              ASIENTOS2.DESCRIPCION = DESCRIPCION_CUENTA
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.Rows.Add(ASIENTOS2)
            End If
            ' The cash amount is credited to customers, against the treasury debits above.
            If IMPORTE_CONTADO > 0 Then
              ' Example: cash sales of 4800 credit customers 4800, balancing the 4800 treasury
              ' debit from the example above.
              ASIENTOS2.HABER += IMPORTE_CONTADO
            Else
              ASIENTOS2.DEBE += -1 * IMPORTE_CONTADO
            End If
          End If

          'BALANCEO
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            If CDec(oRow2("DEBE")) > CDec(oRow2("HABER")) Then
              oRow2("DEBE") = CDec(oRow2("DEBE")) - CDec(oRow2("HABER"))
              oRow2("HABER") = 0
            Else
              oRow2("HABER") = CDec(oRow2("HABER")) - CDec(oRow2("DEBE"))
              oRow2("DEBE") = 0
            End If
          Next
          Dim DEBE As Decimal = 0
          Dim HABER As Decimal = 0
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            DEBE += CDec(oRow2("DEBE"))
            HABER += CDec(oRow2("HABER"))
          Next
          ' Exact comparison, with no residual account as there is in sales.
          If DEBE <> HABER Then
            ' Treasury amounts are rounded to two decimals while IMPORTE_CONTADO is used as
            ' summed. Both sides must agree after that rounding for the entry to pass.
            LAST_ERROR = "Error de balanceo "
            Return False
          End If
        End If
        oDR_V.Close()
      End Using
    End Using
    Return True

  End Function

  ''' <summary>
  ''' Builds one payment-order entry for each CODIGO_IMPUTACION found in the month. Orders without a
  ''' code form their own group and use the default provider code.
  ''' </summary>
  Public Shared Function CalcularImputacionesOrdenesPago() As Boolean
    'ORDENES DE PAGO *************************************************************************************************************************************************************
    Using oSqlC As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
      ' One connection carries the group reader for the whole loop. The treasury adapter inside
      ' the loop uses its own connection.
      oSqlC.Open()

      ' Returns one row per distinct CODIGO_IMPUTACION, with null forming its own group. A month
      ' without payment orders returns no rows, so no entry is added and the function returns
      ' True.
      Dim SQL_ASIENTOS_DE_ORDENES_PAGO As String = "SELECT
                                 CODIGO_IMPUTACION, 
                                 SUM(IMPORTE_FACTURAS) AS IMPORTE_FACTURAS,
                                 SUM(IMPORTE_OTROS) AS IMPORTE_OTROS,
                                 SUM(IMPORTE_FACTURAS) AS IMPORTE_FACTURAS,
                                 SUM(IMPORTE_PAGO_A_CUENTA) AS IMPORTE_PAGO_A_CUENTA,
                                 SUM(IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA) AS IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA
                                 FROM ORDENES_PAGO 
                                 WHERE 
                                 REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                 FECHA >= @FECHA_DESDE AND 
                                 FECHA <= @FECHA_HASTA 
                                 GROUP BY CODIGO_IMPUTACION"
      Using oSqlCmAOP As New SqlClient.SqlCommand(SQL_ASIENTOS_DE_ORDENES_PAGO, oSqlC)
        oSqlCmAOP.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        oSqlCmAOP.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
        oSqlCmAOP.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
        ' The adapter inside the loop runs while this reader is open, so it opens its own connection.
        Dim oDR_AOP As SqlClient.SqlDataReader = oSqlCmAOP.ExecuteReader
        ' Each group becomes a separate entry with its own number and its own balance test.
        Do While oDR_AOP.Read
          ' Invoices and other concepts paid both go to the provider line. Example: 800 of
          ' invoices and 200 of others debit 1000.
          Dim IMPORTE_PROVEEDOR As Decimal = CDec(oDR_AOP("IMPORTE_FACTURAS")) + CDec(oDR_AOP("IMPORTE_OTROS"))
          ' Advances paid and advances applied are kept apart from the provider amount and go to
          ' the PAGO_A_CUENTA code below.
          Dim IMPORTE_PROVEEDOR_ANTICIPO As Decimal = CDec(oDR_AOP("IMPORTE_PAGO_A_CUENTA"))
          Dim IMPORTE_PROVEEDOR_IMPUTACIONES_PAGOS_A_CUENTA As Decimal = CDec(oDR_AOP("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA"))

          Dim RENGLON As Integer
          Dim ASIENTOS2 As DataSetListados_contabilidad_imputaciones.ASIENTOS2Row
          Dim ASIENTOS1 As DataSetListados_contabilidad_imputaciones.ASIENTOS1Row

          NUMERO_ASIENTO += 1
          RENGLON = 0

          ASIENTOS1 = dsASIENTOSO.ASIENTOS1.NewASIENTOS1Row
          ASIENTOS1.NUMERO = NUMERO_ASIENTO
          ' ORDENES_PAGO on the header and the lines lets serialize export every payment-order
          ' entry together.
          ASIENTOS1.TIPO = mTiposGeneral.TiposAsientosENUM.ORDENES_PAGO
          ASIENTOS1.FECHA = DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0)
          ASIENTOS1.DESCRIPCION = "ORDEN DE PAGO MES DE " + GetMesPeriodo(PERIODO).ToString("00") + "/" + GetAnioPeriodo(PERIODO).ToString("0000")
          dsASIENTOSO.ASIENTOS1.AddASIENTOS1Row(ASIENTOS1)

          'PROVEEDOR
          If IMPORTE_PROVEEDOR <> 0 Then
            ' ToString on a null group key gives an empty string, which selects the default
            ' provider code below.
            Dim CODIGO As String = oDR_AOP("CODIGO_IMPUTACION").ToString
            ' The description is first looked up for the group's own code. It is replaced when the
            ' fallback code is taken.
            Dim DESCRIPCION As String = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
            ' The fallback is the PROVEEDORES code of the payment-order table. An empty result
            ' there stops the run.
            If CODIGO = "" Then
              ' Example: a group of orders with no code posts its provider amount to this default
              ' code.
              CODIGO = oTABLA_IMPUTACIONES_CONTABLES_ORDENES_PAGO.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableOrdenesPagoENUM.PROVEEDORES)
              DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
            End If
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_ORDENES_PAGO.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableOrdenesPagoENUM.PROVEEDORES)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.ORDENES_PAGO
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = DESCRIPCION
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            ' The provider is debited on positive totals, the reverse of its credit in purchases.
            If IMPORTE_PROVEEDOR > 0 Then
              ' Example: invoices of 800 and other concepts of 200 debit 1000 here. The treasury
              ' movements below supply the matching credits.
              ASIENTOS2.DEBE += IMPORTE_PROVEEDOR
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_PROVEEDOR
            End If
          End If

          'PROVEEDOR - ANTICIPO
          If IMPORTE_PROVEEDOR_ANTICIPO <> 0 Then
            ' Advances paid and advances applied both use the PAGO_A_CUENTA code. When both are
            ' present they add into the same line, and the balancing step nets them.
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_ORDENES_PAGO.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableOrdenesPagoENUM.PAGO_A_CUENTA)
            Dim DESCRIPCION As String = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.ORDENES_PAGO
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = DESCRIPCION
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_PROVEEDOR > 0 Then
              ASIENTOS2.DEBE += IMPORTE_PROVEEDOR_ANTICIPO
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_PROVEEDOR_ANTICIPO
            End If
          End If

          'PROVEEDOR - IMPUTACIONES DE PAGOS A CUENTA
          If IMPORTE_PROVEEDOR_IMPUTACIONES_PAGOS_A_CUENTA <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_ORDENES_PAGO.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableOrdenesPagoENUM.PAGO_A_CUENTA)
            Dim DESCRIPCION As String = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.ORDENES_PAGO
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = DESCRIPCION
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE_PROVEEDOR > 0 Then
              ASIENTOS2.HABER += IMPORTE_PROVEEDOR_IMPUTACIONES_PAGOS_A_CUENTA
            Else
              ASIENTOS2.DEBE += -1 * IMPORTE_PROVEEDOR_IMPUTACIONES_PAGOS_A_CUENTA
            End If
          End If

          '###############################################################################################################################################################
          Dim dtAOP As New DataTable
          Dim SQL_ASIENTOS_TESORERIA As String
          ' Treasury movements are joined to their payment order and filtered by the order's
          ' company, date and code. Each entry therefore picks up only the movements of its own
          ' group's orders.
          SQL_ASIENTOS_TESORERIA = "SELECT 
                                                       ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA, 
                                                       SUM(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE * TIPO_CAMBIO) AS IMPORTE_DEBE,
                                                       SUM(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER * TIPO_CAMBIO) AS IMPORTE_HABER
                                                       FROM ASIENTOS_TESORERIA_IMPUTACIONES 
                                                       INNER JOIN ASIENTOS_TESORERIA ON 
                                                       ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND 
                                                       ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND 
                                                       ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO 
                                                       INNER JOIN ORDENES_PAGO ON
                                                       ORDENES_PAGO.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND
                                                       ORDENES_PAGO.REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO
                                                       WHERE 
                                                       ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = " + CStr(mTiposGeneral.TiposMovimientosCuentasTesoreriaENUM.ORDENES_PAGO) + " AND 
                                                       ORDENES_PAGO.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                                       ORDENES_PAGO.FECHA >= @FECHA_DESDE AND 
                                                       ORDENES_PAGO.FECHA <= @FECHA_HASTA AND
                                                       ISNULL(ORDENES_PAGO.CODIGO_IMPUTACION, '') = @CODIGO_IMPUTACION
                                                       GROUP BY ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA"
          ' The adapter is built from a connection string, so Fill opens and closes its own
          ' connection while oDR_AOP stays open on oSqlC.
          Using oSqlCmAOPT As New SqlClient.SqlDataAdapter(SQL_ASIENTOS_TESORERIA, mDB.CADENA_CONEXION_SQLSERVER)
            oSqlCmAOPT.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oSqlCmAOPT.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
            oSqlCmAOPT.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
            ' The group's code is passed back as text. ISNULL(..., '') in the query makes the
            ' empty string match orders whose code is null, so each group picks up only its own
            ' treasury movements.
            oSqlCmAOPT.SelectCommand.Parameters.AddWithValue("@CODIGO_IMPUTACION", oDR_AOP("CODIGO_IMPUTACION").ToString)
            ' dtAOP is created anew for each group, so rows from one group never carry into the
            ' next.
            oSqlCmAOPT.Fill(dtAOP)
            For Each oRowasientosordenespagot As DataRow In dtAOP.Rows
              ' Positive when the treasury debits exceed the credits; in that case the amount is
              ' posted as a debit.
              Dim IMPORTE As Decimal = Redondeo(CDec(oRowasientosordenespagot("IMPORTE_DEBE")) - CDec(oRowasientosordenespagot("IMPORTE_HABER")), 2)
              If IMPORTE <> 0 Then
                Dim CODIGO As String = oTABLA_CUENTAS_TESORERIA.SELECT_CODIGO_IMPUTACION(CShort(oRowasientosordenespagot("CODIGO_CUENTA")))
                Dim DESCRIPCION As String = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
                If CODIGO = "" Then
                  LAST_ERROR = "No se configuró el código de imputación de " + oRowasientosordenespagot("CODIGO_CUENTA").ToString
                  Return False
                End If
                ' A treasury account mapped to the same code as the provider line adds into that
                ' line and is netted with it.
                ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
                If ASIENTOS2 Is Nothing Then
                  RENGLON += 1
                  ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
                  ASIENTOS2.NUMERO = NUMERO_ASIENTO
                  ASIENTOS2.RENGLON = RENGLON
                  ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.ORDENES_PAGO
                  ASIENTOS2.CODIGO = CODIGO
                  ASIENTOS2.DESCRIPCION = DESCRIPCION
                  ASIENTOS2.DEBE = 0
                  ASIENTOS2.HABER = 0
                  dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
                End If
                If IMPORTE > 0 Then
                  ASIENTOS2.DEBE += IMPORTE
                Else
                  ' Example: a bank account with 1000 out and nothing in gives -1000. That is
                  ' credited 1000 here against the 1000 provider debit.
                  ASIENTOS2.HABER += IMPORTE * -1
                End If
              End If
            Next
          End Using
          '###############################################################################################################################################################

          'BALANCEO
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            If CDec(oRow2("DEBE")) > CDec(oRow2("HABER")) Then
              oRow2("DEBE") = CDec(oRow2("DEBE")) - CDec(oRow2("HABER"))
              oRow2("HABER") = 0
            Else
              oRow2("HABER") = CDec(oRow2("HABER")) - CDec(oRow2("DEBE"))
              oRow2("DEBE") = 0
            End If
          Next
          Dim DEBE As Decimal = 0
          Dim HABER As Decimal = 0
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            DEBE += CDec(oRow2("DEBE"))
            HABER += CDec(oRow2("HABER"))
          Next
          ' Exact comparison; any difference stops the run with the entries built so far left in
          ' place.
          If DEBE <> HABER Then
            LAST_ERROR = "Error de balanceo"
            Return False
          End If
        Loop
        ' Closed only after every group has been processed. Any Return False inside the loop
        ' leaves closing to the Using blocks.
        oDR_AOP.Close()
      End Using
    End Using
    Return True

  End Function

  ''' <summary>
  ''' Builds one receipts entry per CODIGO_IMPUTACION. Invoices, purchase vouchers and other
  ''' concepts are credited to the group's code, or to the PROVEEDORES code of the receipts table.
  ''' Advances and pending advance applications use their own codes, and treasury movements are
  ''' posted per account. Voided receipts are excluded from the totals.
  ''' </summary>
  Public Shared Function CalcularImputacionesRecibos() As Boolean
    'RECIBOS *********************************************************************************************************************************************************************
    Using oSqlC As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
      oSqlC.Open()
      ' Non-voided receipts of the month are grouped by CODIGO_IMPUTACION, one entry per group. A
      ' month with no receipts returns no rows and adds no entries.
      Using oSqlCmR As New SqlClient.SqlCommand("
            SELECT 
            CODIGO_IMPUTACION, 
            SUM(IMPORTE_FACTURAS) AS IMPORTE_FACTURAS,  
            SUM(IMPORTE_VALES_COMPRA) AS IMPORTE_VALES_COMPRA,  
            SUM(IMPORTE_OTROS) AS IMPORTE_OTROS,  
            SUM(IMPORTE_PAGO_A_CUENTA) AS IMPORTE_PAGO_A_CUENTA,
            SUM(IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA) AS IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA
            FROM RECIBOS 
            WHERE 
            REGISTRO_CUIT = @REGISTRO_CUIT AND 
            RECIBOS.ANULADO = 0 AND 
            RECIBOS.FECHA >= @FECHA_DESDE AND 
            RECIBOS.FECHA <= @FECHA_HASTA
            GROUP BY CODIGO_IMPUTACION", oSqlC)
        oSqlCmR.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        oSqlCmR.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
        oSqlCmR.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
        ' Stays open across the loop while each group's treasury query runs on its own connection.
        Dim oDR_R As SqlClient.SqlDataReader = oSqlCmR.ExecuteReader
        ' One iteration per code group. The treasury adapter below opens its own connection.
        Do While oDR_R.Read
          Dim RENGLON As Integer
          Dim ASIENTOS2 As DataSetListados_contabilidad_imputaciones.ASIENTOS2Row
          Dim ASIENTOS1 As DataSetListados_contabilidad_imputaciones.ASIENTOS1Row

          ' A new number is issued for each code group, so a month with three codes adds three
          ' receipt entries.
          NUMERO_ASIENTO += 1
          RENGLON = 0
          ASIENTOS1 = dsASIENTOSO.ASIENTOS1.NewASIENTOS1Row
          ASIENTOS1.NUMERO = NUMERO_ASIENTO
          ASIENTOS1.TIPO = mTiposGeneral.TiposAsientosENUM.RECIBOS
          ASIENTOS1.FECHA = DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0)
          ASIENTOS1.DESCRIPCION = "RECIBOS MES DE " + GetMesPeriodo(PERIODO).ToString("00") + "/" + GetAnioPeriodo(PERIODO).ToString("0000")
          dsASIENTOSO.ASIENTOS1.AddASIENTOS1Row(ASIENTOS1)

          'PROVEEDOR
          Dim IMPORTE As Decimal = CDec(oDR_R("IMPORTE_FACTURAS")) + CDec(oDR_R("IMPORTE_VALES_COMPRA")) + CDec(oDR_R("IMPORTE_OTROS"))
          If IMPORTE <> 0 Then
            ' A null group key becomes an empty string and falls back to the default code below.
            Dim CODIGO As String = oDR_R("CODIGO_IMPUTACION").ToString
            Dim DESCRIPCION As String = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
            If CODIGO = "" Then
              ' The receipts configuration is read through CODIGO, where the other configuration
              ' tables use SELECT_CODIGO.
              CODIGO = oTABLA_IMPUTACIONES_CONTABLES_RECIBOS.CODIGO(mTiposGeneral.TiposImputacionContableRecibosENUM.PROVEEDORES)
              DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
            End If
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_RECIBOS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableRecibosENUM.PROVEEDORES)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.RECIBOS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = DESCRIPCION
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE > 0 Then
              ' Credited when positive, the opposite side from the treasury debits that the
              ' receipts bring in.
              ASIENTOS2.HABER += IMPORTE
            Else
              ASIENTOS2.DEBE += -1 * IMPORTE
            End If
          End If

          'ANTICIPOS
          Dim IMPORTE_ANTICIPO As Decimal = CDec(oDR_R("IMPORTE_PAGO_A_CUENTA"))
          ' The advance code is checked only when the month has advances.
          If IMPORTE_ANTICIPO <> 0 Then
            ' Advances received have their own code in the receipts table, separate from the
            ' group's code used above.
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_RECIBOS.CODIGO(mTiposGeneral.TiposImputacionContableRecibosENUM.PAGO_A_CUENTA)
            Dim DESCRIPCION As String = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_RECIBOS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableRecibosENUM.PAGO_A_CUENTA)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.RECIBOS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = DESCRIPCION
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE > 0 Then
              ASIENTOS2.HABER += IMPORTE_ANTICIPO
            Else
              ASIENTOS2.DEBE += -1 * IMPORTE_ANTICIPO
            End If
          End If

          'PAGO A CUENTA PENDIENTES A IMPUTAR
          Dim IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA As Decimal = CDec(oDR_R("IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA"))
          ' The pending-applications code is checked only when there is something to post to it.
          If IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_RECIBOS.CODIGO(mTiposGeneral.TiposImputacionContableRecibosENUM.PAGOS_A_CUENTA_PENDIENTES_A_IMPUTAR)
            Dim DESCRIPCION As String = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
            If CODIGO = "" Then
              LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_RECIBOS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableRecibosENUM.PAGOS_A_CUENTA_PENDIENTES_A_IMPUTAR)
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.RECIBOS
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = DESCRIPCION
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If
            If IMPORTE > 0 Then
              ASIENTOS2.DEBE += IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA
            Else
              ASIENTOS2.HABER += -1 * IMPORTE_IMPUTACIONES_PAGOS_A_CUENTA
            End If
          End If

          '###############################################################################################################################################################
          Dim dtRT As New DataTable
          Dim SQL_ASIENTOS_TESORERIA As String
          ' Treasury movements of type RECIBOS are joined to their receipt and filtered by the
          ' receipt's company, date and group code.
          SQL_ASIENTOS_TESORERIA = "SELECT 
                                    ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA, 
                                    SUM(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE * TIPO_CAMBIO) AS IMPORTE_DEBE,
                                    SUM(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER * TIPO_CAMBIO) AS IMPORTE_HABER
                                    FROM ASIENTOS_TESORERIA_IMPUTACIONES 
                                    INNER JOIN ASIENTOS_TESORERIA ON 
                                    ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND 
                                    ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND 
                                    ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO 
                                    INNER JOIN RECIBOS ON
                                    RECIBOS.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND
                                    RECIBOS.REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO
                                    WHERE 
                                    ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = " + CStr(mTiposGeneral.TiposMovimientosCuentasTesoreriaENUM.RECIBOS) + " AND 
                                    RECIBOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                    RECIBOS.FECHA >= @FECHA_DESDE AND 
                                    RECIBOS.FECHA <= @FECHA_HASTA AND
                                    ISNULL(RECIBOS.CODIGO_IMPUTACION, '') = @CODIGO_IMPUTACION 
                                    GROUP BY ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA"
          ' Built from a connection string, so Fill uses its own connection while oDR_R is still
          ' open.
          Using oSqlCmRT As New SqlClient.SqlDataAdapter(SQL_ASIENTOS_TESORERIA, mDB.CADENA_CONEXION_SQLSERVER)
            oSqlCmRT.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oSqlCmRT.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
            oSqlCmRT.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
            ' Same ISNULL matching as in payment orders: the empty string selects receipts with a
            ' null code.
            oSqlCmRT.SelectCommand.Parameters.AddWithValue("@CODIGO_IMPUTACION", oDR_R("CODIGO_IMPUTACION").ToString)
            ' dtRT is created anew for each group, so no treasury row is counted twice across
            ' entries.
            oSqlCmRT.Fill(dtRT)

            For Each oRowAsientosTesoreria As DataRow In dtRT.Rows
              'ASIENTOS_TESORERIA - EGRESOS
              Dim IMPORTE_AT As Decimal = Redondeo(CDec(oRowAsientosTesoreria("IMPORTE_DEBE")) - CDec(oRowAsientosTesoreria("IMPORTE_HABER")), 2)
              If IMPORTE_AT <> 0 Then
                Dim CODIGO As String = oTABLA_CUENTAS_TESORERIA.SELECT_CODIGO_IMPUTACION(CShort(oRowAsientosTesoreria("CODIGO_CUENTA")))
                Dim DESCRIPCION As String = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
                If CODIGO = "" Then
                  LAST_ERROR = "No se configuró el código de imputación de " + oRowAsientosTesoreria("CODIGO_CUENTA").ToString
                  Return False
                End If
                ' Treasury accounts sharing a ledger code with the advance or provider lines add
                ' into those lines.
                ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
                If ASIENTOS2 Is Nothing Then
                  RENGLON += 1
                  ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
                  ASIENTOS2.NUMERO = NUMERO_ASIENTO
                  ASIENTOS2.RENGLON = RENGLON
                  ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.RECIBOS
                  ASIENTOS2.CODIGO = CODIGO
                  ASIENTOS2.DESCRIPCION = DESCRIPCION
                  ASIENTOS2.DEBE = 0
                  ASIENTOS2.HABER = 0
                  dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
                End If
                ' Treasury lines are debited when their debits exceed their credits.
                If IMPORTE_AT > 0 Then
                  ASIENTOS2.DEBE += IMPORTE_AT
                Else
                  ASIENTOS2.HABER += IMPORTE_AT * -1
                End If
              End If
            Next
          End Using

          'BALANCEO
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            If CDec(oRow2("DEBE")) > CDec(oRow2("HABER")) Then
              oRow2("DEBE") = CDec(oRow2("DEBE")) - CDec(oRow2("HABER"))
              oRow2("HABER") = 0
            Else
              oRow2("HABER") = CDec(oRow2("HABER")) - CDec(oRow2("DEBE"))
              oRow2("DEBE") = 0
            End If
          Next
          Dim DEBE As Decimal = 0
          Dim HABER As Decimal = 0
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            DEBE += CDec(oRow2("DEBE"))
            HABER += CDec(oRow2("HABER"))
          Next
          If DEBE <> HABER Then
            LAST_ERROR = "Error de balanceo"
            Return False
          End If
        Loop
        ' Reached only after every group has balanced.
        oDR_R.Close()
      End Using
    End Using
    Return True

  End Function

  'TESORERIA*********************************************************************************************************************************************************************
  Public Shared Function CalcularImputacionesTransaccionesTesoreria() As Boolean
    ' Builds one entry for each CODIGO_IMPUTACION of the month's treasury transactions. Ingresos
    ' minus egresos goes to the transaction's code, and the matching treasury movements go to
    ' their accounts. A group without a code stops the run, because no default code exists for
    ' this kind of entry.
    Using oSqlC As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
      oSqlC.Open()
      ' Grouped by CODIGO_IMPUTACION. Null codes form one group, which stops the run below if its
      ' net amount is nonzero.
      Using oSqlCmT As New SqlClient.SqlCommand("
            SELECT 
            CODIGO_IMPUTACION, 
            SUM(IMPORTE_INGRESO) AS IMPORTE_INGRESO, 
            SUM(IMPORTE_EGRESO) AS IMPORTE_EGRESO 
            FROM TRANSACCIONES_TESORERIA 
            WHERE 
            REGISTRO_CUIT = @REGISTRO_CUIT AND 
            FECHA >= @FECHA_DESDE AND 
            FECHA <= @FECHA_HASTA
            GROUP BY CODIGO_IMPUTACION", oSqlC)
        oSqlCmT.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        oSqlCmT.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
        oSqlCmT.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
        ' The adapter inside the loop runs while this reader is open, so it opens its own connection.
        Dim oDR_T As SqlClient.SqlDataReader = oSqlCmT.ExecuteReader
        ' One entry per group, numbered in the order the rows are returned.
        Do While oDR_T.Read
          Dim RENGLON As Integer
          Dim ASIENTOS2 As DataSetListados_contabilidad_imputaciones.ASIENTOS2Row
          Dim ASIENTOS1 As DataSetListados_contabilidad_imputaciones.ASIENTOS1Row

          NUMERO_ASIENTO += 1
          RENGLON = 0
          ASIENTOS1 = dsASIENTOSO.ASIENTOS1.NewASIENTOS1Row
          ASIENTOS1.NUMERO = NUMERO_ASIENTO
          ' TRANSACCIONES_TESORERIA marks the header and every line of this entry for serialize.
          ASIENTOS1.TIPO = mTiposGeneral.TiposAsientosENUM.TRANSACCIONES_TESORERIA
          ASIENTOS1.FECHA = DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0)
          ASIENTOS1.DESCRIPCION = "ASIENTOS DE TESORERIA MES DE " + GetMesPeriodo(PERIODO).ToString("00") + "/" + GetAnioPeriodo(PERIODO).ToString("0000")
          dsASIENTOSO.ASIENTOS1.Rows.Add(ASIENTOS1)

          'PROVEEDOR
          Dim IMPORTE As Decimal = CDec(oDR_T("IMPORTE_INGRESO")) - CDec(oDR_T("IMPORTE_EGRESO"))
          ' Example: ingresos of 1000 and egresos of 300 give 700, credited to the transaction's
          ' code. Egresos of 300 alone give -300, which is debited.
          If IMPORTE <> 0 Then
            Dim CODIGO As String = oDR_T("CODIGO_IMPUTACION").ToString
            Dim DESCRIPCION As String = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
            ' Unlike orders and receipts there is no fallback table, so a null or empty code ends
            ' the run.
            If CODIGO = "" Then
              LAST_ERROR = "No se estableció el código de imputación en el movimiento."
              Return False
            End If
            ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTOS2 Is Nothing Then
              RENGLON += 1
              ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTOS2.NUMERO = NUMERO_ASIENTO
              ASIENTOS2.RENGLON = RENGLON
              ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.TRANSACCIONES_TESORERIA
              ASIENTOS2.CODIGO = CODIGO
              ASIENTOS2.DESCRIPCION = DESCRIPCION
              ASIENTOS2.DEBE = 0
              ASIENTOS2.HABER = 0
              dsASIENTOSO.ASIENTOS2.AddASIENTOS2Row(ASIENTOS2)
            End If

            If IMPORTE > 0 Then
              ' The transaction's code is credited when ingresos exceed egresos, and the treasury
              ' accounts receive the matching debit below.
              ASIENTOS2.HABER += IMPORTE
            Else
              ASIENTOS2.DEBE += -1 * IMPORTE
            End If
          End If

          Dim dtT As New DataTable
          ' Unlike the payment-order and receipt queries, this one filters the company on
          ' ASIENTOS_TESORERIA.REGISTRO_CUIT. The join ties that table to TRANSACCIONES_TESORERIA
          ' of the same company.
          Dim SQL_ASIENTOS_TESORERIA As String
          'ASIENTOS COMPROMETIDOS - ANTICIPO
          SQL_ASIENTOS_TESORERIA = "SELECT 
                                    ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA, 
                                    SUM(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_DEBE * TIPO_CAMBIO) AS IMPORTE_DEBE,  
                                    SUM(ASIENTOS_TESORERIA_IMPUTACIONES.IMPORTE_HABER * TIPO_CAMBIO) AS IMPORTE_HABER 
                                    FROM ASIENTOS_TESORERIA_IMPUTACIONES 
                                    INNER JOIN ASIENTOS_TESORERIA ON 
                                    ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND 
                                    ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND 
                                    ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO 
                                    INNER JOIN TRANSACCIONES_TESORERIA ON
                                    TRANSACCIONES_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA.REGISTRO_CUIT AND 
                                    TRANSACCIONES_TESORERIA.REGISTRO = ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO
                                    WHERE 
                                    ASIENTOS_TESORERIA.TIPO_MOVIMIENTO = " + CStr(mTiposGeneral.TiposMovimientosCuentasTesoreriaENUM.TRANSACCIONES_TESORERIA) + " AND 
                                    ASIENTOS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                    TRANSACCIONES_TESORERIA.FECHA >= @FECHA_DESDE AND 
                                    TRANSACCIONES_TESORERIA.FECHA <= @FECHA_HASTA AND
                                    ISNULL(TRANSACCIONES_TESORERIA.CODIGO_IMPUTACION, '') = @CODIGO_IMPUTACION 
                                    GROUP BY ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA"
          ' Built from a connection string, so Fill does not touch oSqlC while oDR_T is open.
          Using oSqlCmRT As New SqlClient.SqlDataAdapter(SQL_ASIENTOS_TESORERIA, mDB.CADENA_CONEXION_SQLSERVER)
            oSqlCmRT.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            oSqlCmRT.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
            oSqlCmRT.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
            ' The empty string stands for a null code through ISNULL in the query, so each group
            ' sees only its own movements.
            oSqlCmRT.SelectCommand.Parameters.AddWithValue("@CODIGO_IMPUTACION", oDR_T("CODIGO_IMPUTACION").ToString)
            ' dtT is new for each group, so only that group's movements are posted.
            oSqlCmRT.Fill(dtT)
            For Each oRowAsientosTesoreria As DataRow In dtT.Rows
              ' There is no Redondeo here, unlike the cash-sales, payment-order and receipt loops.
              ' Each account's net amount is posted and compared at full precision.
              Dim IMPORTE_AT As Decimal = CDec(oRowAsientosTesoreria("IMPORTE_DEBE")) - CDec(oRowAsientosTesoreria("IMPORTE_HABER"))
              If IMPORTE_AT <> 0 Then
                Dim CODIGO As String = oTABLA_CUENTAS_TESORERIA.SELECT_CODIGO_IMPUTACION(CShort(oRowAsientosTesoreria("CODIGO_CUENTA")))
                Dim DESCRIPCION As String = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
                If CODIGO = "" Then
                  LAST_ERROR = "No se configuró el código de imputación de " + oRowAsientosTesoreria("CODIGO_CUENTA").ToString
                  Return False
                End If
                ASIENTOS2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
                If ASIENTOS2 Is Nothing Then
                  RENGLON += 1
                  ASIENTOS2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
                  ASIENTOS2.NUMERO = NUMERO_ASIENTO
                  ASIENTOS2.RENGLON = RENGLON
                  ASIENTOS2.TIPO = mTiposGeneral.TiposAsientosENUM.TRANSACCIONES_TESORERIA
                  ASIENTOS2.CODIGO = CODIGO
                  ASIENTOS2.DESCRIPCION = DESCRIPCION
                  ASIENTOS2.DEBE = 0
                  ASIENTOS2.HABER = 0
                  dsASIENTOSO.ASIENTOS2.Rows.Add(ASIENTOS2)
                End If
                ' Treasury lines are debited when positive, against the credit to the
                ' transaction's code above.
                If IMPORTE_AT > 0 Then
                  ' Example: continuing the 700 credit, a cash account with 700 in gives 700,
                  ' debited here so the entry balances.
                  ASIENTOS2.DEBE += IMPORTE_AT
                Else
                  ASIENTOS2.HABER += IMPORTE_AT * -1
                End If
              End If
            Next
          End Using

          'BALANCEO
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            If CDec(oRow2("DEBE")) > CDec(oRow2("HABER")) Then
              oRow2("DEBE") = CDec(oRow2("DEBE")) - CDec(oRow2("HABER"))
              oRow2("HABER") = 0
            Else
              oRow2("HABER") = CDec(oRow2("HABER")) - CDec(oRow2("DEBE"))
              oRow2("DEBE") = 0
            End If
          Next
          Dim DEBE As Decimal = 0
          Dim HABER As Decimal = 0
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            DEBE += CDec(oRow2("DEBE"))
            HABER += CDec(oRow2("HABER"))
          Next
          ' Exact comparison; a difference stops the run with the entries built so far left in the
          ' dataset.
          If DEBE <> HABER Then
            LAST_ERROR = "Error de balanceo"
            Return False
          End If
        Loop
        oDR_T.Close()
      End Using
    End Using
    Return True

  End Function

  ''' <summary>
  ''' Entry for issued purchase vouchers. The month's total is debited to customers and credited to
  ''' the issued-vouchers account. Both codes are checked up front, so the lines below do not check
  ''' them again.
  ''' </summary>
  Public Shared Function CalcularImputacionesValesCompraEmitidos() As Boolean
    'IMPUTACIONES DE VALES DE COMPRA EMITIDOS*************************************************************************************************************************************

    '*****************************************************************************************************************************************************************************

    If oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.CLIENTES) = "" Then
      LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VENTAS.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableVentasENUM.CLIENTES)
      Return False
    End If

    If oTABLA_IMPUTACIONES_CONTABLES_VALES_COMPRA.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableValesCompraENUM.VALES_COMPRA_EMITIDO) = "" Then
      LAST_ERROR = "No se configuró el código de imputación de " + oTIPOS_IMPUTACION_CONTABLE_VALES_COMPRA.SELECT_DESCRIPCION(mTiposGeneral.TiposImputacionContableValesCompraENUM.VALES_COMPRA_EMITIDO)
      Return False
    End If
    Using oSqlC As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
      oSqlC.Open()
      ' Only vouchers whose REGISTRO_PRIMITIVO is null are counted.
      Dim SQL As String = "SELECT SUM(IMPORTE) AS IMPORTE FROM VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_PRIMITIVO IS NULL AND FECHA >= @FECHA_DESDE AND FECHA <= @FECHA_HASTA"
      ' The date filter is on the voucher's FECHA. REGISTRO_PRIMITIVO is used only as the null
      ' test and is not read otherwise.
      Using oSqlCmV As New SqlClient.SqlCommand(SQL, oSqlC)
        oSqlCmV.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        oSqlCmV.Parameters.AddWithValue("@FECHA_DESDE", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO), 1))
        oSqlCmV.Parameters.AddWithValue("@FECHA_HASTA", DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0))
        Dim oDR_VF As SqlClient.SqlDataReader = oSqlCmV.ExecuteReader
        ' The aggregate always returns one row, so the header is created even in a month with no
        ' vouchers.
        If oDR_VF.Read Then
          Dim RENGLON As Integer
          Dim ASIENTO2 As DataSetListados_contabilidad_imputaciones.ASIENTOS2Row
          Dim ASIENTOS1 As DataSetListados_contabilidad_imputaciones.ASIENTOS1Row

          ' Numbered after the totals are read, in the same way as the other single-entry
          ' functions.
          NUMERO_ASIENTO += 1
          RENGLON = 0

          'VALES DE COMPRA EMITIDOS
          ASIENTOS1 = dsASIENTOSO.ASIENTOS1.NewASIENTOS1Row
          ASIENTOS1.NUMERO = NUMERO_ASIENTO
          ASIENTOS1.TIPO = mTiposGeneral.TiposAsientosENUM.VALES_COMPRA_EMITIDOS
          ASIENTOS1.FECHA = DateSerial(GetAnioPeriodo(PERIODO), GetMesPeriodo(PERIODO) + 1, 0)
          ASIENTOS1.DESCRIPCION = "VALES DE COMPRA EMITIDOS MES DE " + GetMesPeriodo(PERIODO).ToString("00") + "/" + GetAnioPeriodo(PERIODO).ToString("0000")
          dsASIENTOSO.ASIENTOS1.Rows.Add(ASIENTOS1)

          'VALES DE COMPRA PRIMITIVOS
          Dim IMPORTE_VALES_COMPRA As Decimal = CDec(oDR_VF("IMPORTE"))

          ' The same amount goes to both sides, so the entry balances by construction. If both
          ' codes are configured to the same account, the two postings land on one line and net to
          ' zero.
          If IMPORTE_VALES_COMPRA <> 0 Then
            ' This is the same CLIENTES code that the sales entry debits, and it was confirmed at
            ' the top.
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_VENTAS.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableVentasENUM.CLIENTES)
            ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTO2 Is Nothing Then
              RENGLON += 1
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTO2.NUMERO = NUMERO_ASIENTO
              ASIENTO2.RENGLON = RENGLON
              ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.VALES_COMPRA_EMITIDOS
              ASIENTO2.CODIGO = CODIGO
              ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTO2.DEBE = 0
              ASIENTO2.HABER = 0
              dsASIENTOSO.ASIENTOS2.Rows.Add(ASIENTO2)
            End If
            If IMPORTE_VALES_COMPRA > 0 Then
              ' Example: vouchers of 300 debit customers 300 here and credit the issued-vouchers
              ' account 300 below.
              ASIENTO2.DEBE += IMPORTE_VALES_COMPRA
            Else
              ASIENTO2.HABER += -1 * IMPORTE_VALES_COMPRA
            End If
          End If

          If IMPORTE_VALES_COMPRA <> 0 Then
            Dim CODIGO As String = oTABLA_IMPUTACIONES_CONTABLES_VALES_COMPRA.SELECT_CODIGO(mTiposGeneral.TiposImputacionContableValesCompraENUM.VALES_COMPRA_EMITIDO)
            ASIENTO2 = dsASIENTOSO.ASIENTOS2.FindByNUMEROCODIGO(NUMERO_ASIENTO, CODIGO)
            If ASIENTO2 Is Nothing Then
              RENGLON += 1
              ASIENTO2 = dsASIENTOSO.ASIENTOS2.NewASIENTOS2Row
              ASIENTO2.NUMERO = NUMERO_ASIENTO
              ASIENTO2.RENGLON = RENGLON
              ASIENTO2.TIPO = mTiposGeneral.TiposAsientosENUM.VALES_COMPRA_EMITIDOS
              ASIENTO2.CODIGO = CODIGO
              ASIENTO2.DESCRIPCION = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(CODIGO)
              ASIENTO2.DEBE = 0
              ASIENTO2.HABER = 0
              dsASIENTOSO.ASIENTOS2.Rows.Add(ASIENTO2)
            End If
            ' Credited when positive, opposite to the customer debit above.
            If IMPORTE_VALES_COMPRA > 0 Then
              ASIENTO2.HABER += IMPORTE_VALES_COMPRA
            Else
              ASIENTO2.DEBE += -1 * IMPORTE_VALES_COMPRA
            End If
          End If

          'BALANCEO
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            If CDec(oRow2("DEBE")) > CDec(oRow2("HABER")) Then
              oRow2("DEBE") = CDec(oRow2("DEBE")) - CDec(oRow2("HABER"))
              oRow2("HABER") = 0
            Else
              oRow2("HABER") = CDec(oRow2("HABER")) - CDec(oRow2("DEBE"))
              oRow2("DEBE") = 0
            End If
          Next
          Dim DEBE As Decimal = 0
          Dim HABER As Decimal = 0
          For Each oRow2 As DataRow In dsASIENTOSO.ASIENTOS2.Select("NUMERO = " + CStr(NUMERO_ASIENTO))
            DEBE += CDec(oRow2("DEBE"))
            HABER += CDec(oRow2("HABER"))
          Next
          If DEBE <> HABER Then
            LAST_ERROR = "Error de balanceo"
            Return False
          End If
        End If
        oDR_VF.Close()
      End Using
    End Using
    Return True

  End Function
#End Region

#Region "Metodos para serializar el DataSet"
  ''' <summary>
  ''' Report over the in-memory entries. Call it after the Calcular functions, since ASIENTOS1 and
  ''' ASIENTOS2 are bound from dsASIENTOSO here.
  ''' </summary>
  Public Shared Function CREATE_REPORT() As crListados_contabilidad_imputaciones
    ' A new report object is created on each call, so every report reflects the dataset as it
    ' stands at that moment.
    Dim oReporte As New crListados_contabilidad_imputaciones
    ' Connection and logon are applied to the report's first data source connection.
    oReporte.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
    ' SetConnection receives the server, database and integrated-security flag, and SetLogon then
    ' supplies the SQL Server login held in mDB.
    oReporte.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
    ' Binds the report's tables to the current dsASIENTOSO. Inicializa must have run first, since
    ' dsASIENTOSO is assigned only there.
    oReporte.Database.Tables("ASIENTOS1").SetDataSource(dsASIENTOSO.ASIENTOS1)
    oReporte.Database.Tables("ASIENTOS2").SetDataSource(dsASIENTOSO.ASIENTOS2)
    ' VerifyDatabase checks the report's tables against their newly bound sources before the
    ' parameters are set.
    oReporte.VerifyDatabase()
    ' The company name comes from the current REGISTRO_CUIT, and the period is passed exactly as
    ' given to Inicializa.
    oReporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
    oReporte.SetParameterValue("PERIODO", PERIODO)
    ' Application.ProductName reads the product name of the running application, so the report
    ' names whichever program hosts this class.
    oReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
    ' The caller receives the report object and decides how to show, export or dispose of it.
    Return oReporte
  End Function

  ''' <summary>
  ''' Writes the entries of one TIPO to an XML file for the accounting system. A header of that TIPO
  ''' must already exist, because the first match is imported without a check. Lines from every
  ''' entry of that TIPO are exported with it.
  ''' </summary>
  Public Shared Sub serialize(NombreArchivo As String, tipo As mTiposGeneral.TiposAsientosENUM)
    ' A separate typed dataset receives the copies, so the exported schema and constraints match
    ' dsASIENTOSO.
    Dim oDS_XML As New DataSetListados_contabilidad_imputaciones
    Dim DR_ASIENTO1 As DataSetListados_contabilidad_imputaciones.ASIENTOS1Row
    Dim DR_ASIENTO2 As DataSetListados_contabilidad_imputaciones.ASIENTOS2Row

    ' The counter advances here as well, so a Calcular call made after serialize numbers its entry
    ' one higher.
    NUMERO_ASIENTO += 1
    ' Only the first header with this TIPO goes into the file.
    Dim oAsientoS1 As DataSetListados_contabilidad_imputaciones.ASIENTOS1Row() = dsASIENTOSO.ASIENTOS1.Select("TIPO = " + CStr(CByte(tipo)))
    ' ImportRow copies the row into the export dataset and leaves dsASIENTOSO unchanged.
    oDS_XML.ASIENTOS1.ImportRow(oAsientoS1(0))

    ' Lines are chosen by TIPO only, which is why every line must carry its header's TIPO.
    Dim oAS2 As DataRow() = dsASIENTOSO.ASIENTOS2.Select("TIPO = " + CStr(CByte(tipo)))
    ' Lines are imported in the order Select returns them. Count on the array equals its Length.
    For i As Integer = 0 To oAS2.Count - 1
      ' NUMERO and CODIGO pairs are unique in the source table, so importing them into an empty
      ' copy cannot produce a key clash.
      oDS_XML.ASIENTOS2.ImportRow(oAS2(i))
    Next
    ' A StreamWriter opened on a path overwrites any existing file of that name and writes UTF-8
    ' by default.
    Dim sw As StreamWriter = New StreamWriter(NombreArchivo)
    ' The XML follows the typed dataset's table and column names, so renaming a column changes the
    ' file format the accounting system receives.
    Dim s As XmlSerializer = New XmlSerializer(oDS_XML.GetType)
    ' The whole export dataset, headers and lines, is written as one document through sw.
    s.Serialize(sw, oDS_XML)
    ' Close flushes the writer's buffer and releases the file. Until this call the file may be
    ' incomplete.
    sw.Close()
  End Sub
#End Region

End Class
