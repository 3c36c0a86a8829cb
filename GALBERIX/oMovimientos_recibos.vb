' Builds a printable receipt by loading one receipt and everything linked to it into a typed
' dataset, then binding those tables to a Crystal Reports document and its subreports. The linked
' data is the receipt's invoices, other concepts, purchase vouchers and payment-on-account
' imputations, plus the matching treasury entry. ReporteReciboX does all the loading and binding
' and returns the report, and RECIBO_PDF calls it and exports the result to a PDF file. Every
' query is filtered by the shared current CUIT registro in mDB, and the treasury queries also by
' the current local number, so both must be set before either method runs. Each query runs on its
' own, one after another, with no transaction around them.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


''' <summary>
''' Holds only shared methods, so it is never instantiated.
''' </summary>
Class oMovimientos_recibos

   ''' <summary>
   ''' registro is the receipt's REGISTRO in RECIBOS for the current CUIT. Loading runs before the
   ''' Try, so a failed query goes straight to the caller. Only failures while the report is being
   ''' built and bound are caught here.
   ''' </summary>
   Public Shared Function ReporteReciboX(ByVal registro As Integer) As CrystalDecisions.CrystalReports.Engine.ReportDocument

      Dim ds As New DataSetMovimientos_recibos_imprimir
      ' Gets the treasury entry recorded for a RECIBO movement with this registro in the current
      ' local. Every ASIENTOS_TESORERIA* query below is keyed by this value, not by the receipt
      ' registro.
      Dim REGISTRO_ASIENTO_TESORERIA = Fenix_Datos_GT.oASIENTOS_TESORERIA.SELECT_REGISTRO(Fenix_Datos_GT.mTiposGeneral.TiposMovimientosTesoreriaENUM.RECIBO, Fenix_Datos_GT.mDB.P_NUMERO_LOCAL, registro)

      '  TIPOS_PROVINCIA CUIT
      Dim SQL As String = "SELECT * FROM TIPOS_PROVINCIA"

      ' The adapter opens and closes the connection itself around Fill. The province table is
      ' loaded whole because the report binds it under two names.
      Using da As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
         da.Fill(ds.TIPOS_PROVINCIA)
      End Using
      '  TIPOS_PROVINCIA CUIT

      '  TIPOS_MONEDA
      SQL = "SELECT * FROM TIPOS_MONEDA"
      Using da As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
         da.Fill(ds.TIPOS_MONEDA)
      End Using
      '  TIPOS_MONEDA

      '  TIPOS_DOCUMENTO
      SQL = "SELECT * FROM TIPOS_DOCUMENTO"
      Using da As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
         da.Fill(ds.TIPOS_DOCUMENTO)
      End Using
      '  TIPOS_DOCUMENTO

      '  TABLA_CUITS
      SQL = "SELECT * FROM TABLA_CUITS WHERE REGISTRO = @REGISTRO"
      Using da As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
         ' Filtered by the session's CUIT, not by the receipt, so this loads the issuing company's
         ' row.
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
         da.Fill(ds.TABLA_CUITS)
      End Using
      '  TABLA_CUITS

      '  RECIBOS ENCABEZADO
      SQL = "SELECT * FROM RECIBOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO"
      ' If no receipt matches the pair, RECIBOS stays empty and the header subreport data has
      ' nothing to show.
      Using da As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
         da.Fill(ds.RECIBOS)
      End Using
      '  RECIBOS ENCABEZADO

      '  VENTAS_FACTURAS
      SQL = "
         SELECT        RECIBOS_FACTURAS.REGISTRO_CUIT, RECIBOS_FACTURAS.REGISTRO, RECIBOS_FACTURAS.REGISTRO_FACTURA, RECIBOS_FACTURAS.RENGLON, RECIBOS_FACTURAS.IMPORTE, RECIBOS_FACTURAS.DESCRIPCION, 
                                  RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA, RECIBOS_FACTURAS.TIPO_MONEDA, RECIBOS_FACTURAS.COTIZACION_MONEDA_FACTURA, RECIBOS_FACTURAS.COTIZACION_MONEDA_RECIBO, 
                                  VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.NUMERO2, VENTAS_FACTURAS.TIPO_COMPROBANTE, 
                                  TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_CORTA_TIPOS_COMPROBANTE
         FROM            RECIBOS_FACTURAS INNER JOIN
                                  VENTAS_FACTURAS ON RECIBOS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND RECIBOS_FACTURAS.REGISTRO_FACTURA = VENTAS_FACTURAS.REGISTRO AND 
                                  RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA = VENTAS_FACTURAS.NUMERO_LOCAL INNER JOIN
                                  TIPOS_COMPROBANTE ON VENTAS_FACTURAS.TIPO_COMPROBANTE = TIPOS_COMPROBANTE.TIPO
         WHERE 
         RECIBOS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
         RECIBOS_FACTURAS.REGISTRO = @REGISTRO
      "
      ' The inner joins keep a RECIBOS_FACTURAS line only if its invoice exists with the same
      ' CUIT, registro and local number and its comprobante type exists in TIPOS_COMPROBANTE.
      ' Lines without a match are left out of the printout. The joined rows fill the dataset table
      ' named VENTAS_FACTURAS, so that table has this select list's columns.
      Using da As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
         da.Fill(ds.VENTAS_FACTURAS)
      End Using
      '  VENTAS_FACTURAS

      '  RECIBOS_OTROS_CONCEPTOS
      SQL = "SELECT * FROM RECIBOS_OTROS_CONCEPTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO"
      Using da As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
         da.Fill(ds.RECIBOS_OTROS_CONCEPTOS)
      End Using
      '  RECIBOS_OTROS_CONCEPTOS

      '  VALES_COMPRA
      SQL = "
         SELECT        RECIBOS_VALES_COMPRA.REGISTRO_CUIT, RECIBOS_VALES_COMPRA.REGISTRO, RECIBOS_VALES_COMPRA.REGISTRO_VALES_COMPRA, RECIBOS_VALES_COMPRA.IMPORTE, VALES_COMPRA.FECHA, 
                                  VALES_COMPRA.SERIE, VALES_COMPRA.NUMERO, VALES_COMPRA.OBSERVACIONES
         FROM            RECIBOS_VALES_COMPRA INNER JOIN
                                  VALES_COMPRA ON RECIBOS_VALES_COMPRA.REGISTRO_CUIT = VALES_COMPRA.REGISTRO_CUIT AND RECIBOS_VALES_COMPRA.REGISTRO_VALES_COMPRA = VALES_COMPRA.REGISTRO         
         WHERE 
         RECIBOS_VALES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
         RECIBOS_VALES_COMPRA.REGISTRO = @REGISTRO
         "
      ' As with invoices, a receipt voucher line is kept only when the joined VALES_COMPRA row
      ' exists for the same CUIT.
      Using da As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
         da.Fill(ds.VALES_COMPRA)
      End Using
      '  VALES_COMPRA

      '  RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA
      SQL = "
         SELECT * FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA
         WHERE 
         REGISTRO_CUIT = @REGISTRO_CUIT AND 
         REGISTRO = @REGISTRO
         "
      ' These rows must be loaded before the loop below, because each one supplies the
      ' REGISTRO_RECIBO to fetch.
      Using da As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
         da.Fill(ds.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA)
      End Using


      ' One parameterised text is reused for every referenced receipt. Only the @REGISTRO value
      ' changes per pass.
      SQL = "
         SELECT * FROM RECIBOS
         WHERE 
         REGISTRO_CUIT = @REGISTRO_CUIT AND 
         REGISTRO = @REGISTRO
         "

      ' Makes one round trip per imputation row, and each Fill adds to the same
      ' RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS table. For example, three imputation rows mean
      ' three queries and up to three receipt rows. No imputations means no queries and an empty
      ' table.
      For Each RIPCR In ds.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA
         Using da As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", RIPCR.REGISTRO_RECIBO)
            da.Fill(ds.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS)
         End Using
      Next
      '  RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA


      '  ASIENTOS_TESORERIA
      Dim SQL_ASIENTOS_TESORERIA As String = "
         SELECT        ASIENTOS_TESORERIA.REGISTRO_CUIT, ASIENTOS_TESORERIA.REGISTRO, ASIENTOS_TESORERIA.FECHA, ASIENTOS_TESORERIA.TIPO_MOVIMIENTO, ASIENTOS_TESORERIA.REGISTRO_MOVIMIENTO, 
                         ASIENTOS_TESORERIA.COMPROBANTE_TIPO, ASIENTOS_TESORERIA.COMPROBANTE_LETRA, ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1, ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2, 
                         ASIENTOS_TESORERIA.NUMERO_CLIENTE, ASIENTOS_TESORERIA.NUMERO_PROVEEDOR, ASIENTOS_TESORERIA.TIPO_DOCUMENTO, ASIENTOS_TESORERIA.NUMERO_DOCUMENTO, ASIENTOS_TESORERIA.NOMBRE, 
                         ASIENTOS_TESORERIA.DESCRIPCION, ASIENTOS_TESORERIA.IMPORTE_TOTAL, ASIENTOS_TESORERIA.NUMERO_CAJA, ASIENTOS_TESORERIA.NUMERO_CIERRE_CAJA, ASIENTOS_TESORERIA.ANULADO, 
                         ASIENTOS_TESORERIA.F_ALTA, ASIENTOS_TESORERIA.F_MODI, ASIENTOS_TESORERIA.USUARIO, ASIENTOS_TESORERIA.NUMERO_LOCAL, ASIENTOS_TESORERIA.FLAG_ARCHIVAR, 
                         ASIENTOS_TESORERIA.NUMERO_TRANSMISION, ASIENTOS_TESORERIA.TIPO_COMPROBANTE, ASIENTOS_TESORERIA.NUMERO_LOCAL_MOVIMIENTO, ASIENTOS_TESORERIA.TIPO_MONEDA, 
                         ASIENTOS_TESORERIA.COTIZACION_MONEDA, TIPOS_MONEDA.SIGNO AS SIGNO_ASIENTO_TESORERIA
         FROM            ASIENTOS_TESORERIA INNER JOIN
                         TIPOS_MONEDA ON ASIENTOS_TESORERIA.TIPO_MONEDA = TIPOS_MONEDA.TIPO
         WHERE 
         ASIENTOS_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
         ASIENTOS_TESORERIA.NUMERO_LOCAL = @NUMERO_LOCAL  AND 
         ASIENTOS_TESORERIA.REGISTRO = @REGISTRO
         "
      '  ASIENTOS_TESORERIA

      '  ASIENTOS_TESORERIA_IMPUTACIONES
      SQL = "
         SELECT * FROM ASIENTOS_TESORERIA_IMPUTACIONES 
         WHERE 
         ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = @REGISTRO_CUIT AND 
         ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL = @NUMERO_LOCAL  AND 
         ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO = @REGISTRO
         "
      ' The treasury queries use the key triple (CUIT, local, entry registro). SqlClient binds
      ' parameters by name, so the order of the AddWithValue calls does not matter.
      Using da As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTO_TESORERIA)
         da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", Fenix_Datos_GT.mDB.P_NUMERO_LOCAL)
         da.Fill(ds.ASIENTOS_TESORERIA_IMPUTACIONES)
      End Using
      '  ASIENTOS_TESORERIA_IMPUTACIONES

      '  ASIENTOS_TESORERIA
      Using da As New SqlClient.SqlDataAdapter(SQL_ASIENTOS_TESORERIA, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
         ' The header query joins TIPOS_MONEDA to add the currency sign as
         ' SIGNO_ASIENTO_TESORERIA. An entry whose TIPO_MONEDA has no match in TIPOS_MONEDA
         ' returns no row.
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTO_TESORERIA)
         da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", Fenix_Datos_GT.mDB.P_NUMERO_LOCAL)
         da.Fill(ds.ASIENTOS_TESORERIA)
      End Using
      '  ASIENTOS_TESORERIA

      '  ASIENTOS_TESORERIA_CHEQUES_TERCEROS
      SQL = "
         SELECT *
         FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS
         WHERE 
         REGISTRO_CUIT = @REGISTRO_CUIT AND 
         NUMERO_LOCAL = @NUMERO_LOCAL  AND 
         REGISTRO = @REGISTRO
         "
      ' Loads the third-party cheques attached to the same treasury entry, using the same key
      ' triple.
      Using da As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTO_TESORERIA)
         da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", Fenix_Datos_GT.mDB.P_NUMERO_LOCAL)
         da.Fill(ds.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
      End Using
      '  ASIENTOS_TESORERIA_CHEQUES_TERCEROS


      '  ASIENTOS_TESORERIA_VALES_COMPRA
      SQL = "
         SELECT * FROM ASIENTOS_TESORERIA_VALES_COMPRA 
         WHERE 
         ASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
         ASIENTOS_TESORERIA_VALES_COMPRA.NUMERO_LOCAL = @NUMERO_LOCAL  AND 
         ASIENTOS_TESORERIA_VALES_COMPRA.REGISTRO = @REGISTRO
         "
      ' Loads the purchase vouchers attached to the treasury entry, which are separate from the
      ' receipt's own VALES_COMPRA rows above.
      Using da As New SqlClient.SqlDataAdapter(SQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
         da.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTO_TESORERIA)
         da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", Fenix_Datos_GT.mDB.P_NUMERO_LOCAL)
         da.Fill(ds.ASIENTOS_TESORERIA_VALES_COMPRA)
      End Using
      '  ASIENTOS_TESORERIA_VALES_COMPRA


      Dim crReporte As ReportDocument = Nothing

      ' From here on, any exception is shown to the user rather than thrown, and the method still
      ' returns.
      Try

         Dim fila As DataSetMovimientos_recibos_imprimir.COPIASRow

         ' COPIAS gets the original (COPIA 1) for every format. Only the letter format adds a
         ' duplicate (COPIA 2). Letter therefore yields two rows and terminal yields one, and the
         ' rows are bound below as the report's COPIAS table.
         fila = ds.COPIAS.NewCOPIASRow
         fila.REGISTRO_CUIT = Fenix_Datos_GT.mDB.REGISTRO_CUIT
         fila.REGISTRO = registro
         fila.COPIA = 1 'ORIGINAL
         ds.COPIAS.AddCOPIASRow(fila)

         If ZenlaNix.oConfiguracionLocalEmpresa.FORMATO_IMPRESION_RECIBO_X = EnumFormatoImpresionFacturaOperacion._crFacturaOperacionCarta Then
            fila = ds.COPIAS.NewCOPIASRow
            fila.REGISTRO_CUIT = Fenix_Datos_GT.mDB.REGISTRO_CUIT
            fila.REGISTRO = registro
            fila.COPIA = 2 'DUPLICADO
            ds.COPIAS.AddCOPIASRow(fila)
         End If


         ' This connection is opened explicitly because plain commands, unlike adapters, do not
         ' open one themselves. The Using closes it after both queries.
         Using cnn2 As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
            cnn2.Open()

            Dim total_facturas As Integer

            ' Counts the receipt's invoice lines whose invoice has TIPO_COMPROBANTE 1001, using
            ' the same three-column join as the invoice query. COUNT returns 0 when nothing
            ' matches.
            Using cmd As New SqlCommand("SELECT COUNT(*) FROM RECIBOS_FACTURAS " &
               "INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = RECIBOS_FACTURAS.REGISTRO_CUIT AND " &
               "VENTAS_FACTURAS.NUMERO_LOCAL = RECIBOS_FACTURAS.NUMERO_LOCAL_FACTURA AND " &
               "VENTAS_FACTURAS.REGISTRO = RECIBOS_FACTURAS.REGISTRO_FACTURA " &
               "WHERE RECIBOS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
               "RECIBOS_FACTURAS.REGISTRO = @REGISTRO AND " &
                "VENTAS_FACTURAS.TIPO_COMPROBANTE = 1001", cnn2)
               cmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
               cmd.Parameters.AddWithValue("@REGISTRO", registro)
               ' ExecuteScalar returns an Object, which is converted implicitly to Integer.
               total_facturas = cmd.ExecuteScalar
            End Using

            Dim total_cobro As Decimal
            ' Sums debe minus haber over imputations with TIPO_MEDIO_PAGO from 7 to 10 inclusive.
            ' For example, rows (100, 0) and (0, 30) give 70.
            Using cmd1 As New SqlCommand("SELECT SUM(IMPORTE_DEBE - IMPORTE_HABER) FROM ASIENTOS_TESORERIA_IMPUTACIONES " &
                                       "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                       "NUMERO_LOCAL = @NUMERO_LOCAL AND " &
                                       "REGISTRO = @REGISTRO AND " &
                                       "TIPO_MEDIO_PAGO >= 7 AND TIPO_MEDIO_PAGO <= 10", cnn2)
               cmd1.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
               cmd1.Parameters.AddWithValue("@NUMERO_LOCAL", Fenix_Datos_GT.mDB.P_NUMERO_LOCAL)
               cmd1.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTO_TESORERIA)

               Dim dr1 As SqlDataReader = cmd1.ExecuteReader
               ' SUM over no rows gives one row holding NULL, so the DBNull check leaves
               ' total_cobro at 0 in that case.
               If dr1.Read Then
                  If dr1(0) IsNot DBNull.Value Then
                     total_cobro = dr1(0)
                  End If

               End If
            End Using
         End Using

         ' The amount in words comes from the receipt total read by SELECT_IMPORTE_TOTAL, not from
         ' either total computed above.
         Dim monto_letras As String = Module2.MontoLetras(Fenix_Datos_GT.oRECIBOS.SELECT_IMPORTE_TOTAL(registro))
         ' Makes the first letter upper case and the rest lower case. An empty string would make
         ' Substring(0, 1) throw, and the Catch would then report it.
         monto_letras = monto_letras.Substring(0, 1).ToUpper & monto_letras.Substring(1).ToLower

         ' The report class follows the configured print format. If the setting matches neither
         ' case, crReporte stays Nothing, the next SetDataSource throws, and the Catch reports it.
         Select Case ZenlaNix.oConfiguracionLocalEmpresa.FORMATO_IMPRESION_RECIBO_X
            Case EnumFormatoImpresionFacturaOperacion._crFacturaOperacionCarta
               crReporte = New crReciboX

            Case EnumFormatoImpresionFacturaOperacion._crFacturaOperacionTerminal
               crReporte = New crReciboXR80
         End Select

         ' Report tables are looked up by the names defined in the report. A name missing from the
         ' report makes this call throw.
         crReporte.Database.Tables("TIPOS_MONEDA").SetDataSource(ds.TIPOS_MONEDA)

         crReporte.Database.Tables("TIPOS_DOCUMENTO").SetDataSource(ds.TIPOS_DOCUMENTO)
         ' The one province table serves both the client-province and the CUIT-province aliases in
         ' the report.
         crReporte.Database.Tables("TIPOS_PROVINCIA_CLIENTE").SetDataSource(ds.TIPOS_PROVINCIA)
         crReporte.Database.Tables("TIPOS_PROVINCIA_CUIT").SetDataSource(ds.TIPOS_PROVINCIA)

         crReporte.Database.Tables("TABLA_CUITS").SetDataSource(ds.TABLA_CUITS)

         crReporte.Database.Tables("RECIBOS").SetDataSource(ds.RECIBOS)

         ' Binding COPIAS gives the report the one or two copy rows built above.
         crReporte.Database.Tables("COPIAS").SetDataSource(ds.COPIAS)

         '  FACTURAS
         crReporte.Subreports("FACTURAS").Database.Tables("VENTAS_FACTURAS").SetDataSource(ds.VENTAS_FACTURAS)
         '  FACTURAS

         '  VALES_COMPRA
         crReporte.Subreports("VALES_COMPRA").Database.Tables("VALES_COMPRA").SetDataSource(ds.VALES_COMPRA)
         '  VALES_COMPRA

         '  OTROS_CONCEPTOS
         crReporte.Subreports("OTROS_CONCEPTOS").Database.Tables("RECIBOS_OTROS_CONCEPTOS").SetDataSource(ds.RECIBOS_OTROS_CONCEPTOS)
         '  OTROS_CONCEPTOS

         '  RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA
         crReporte.Subreports("VENTAS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA").Database.Tables("RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA").SetDataSource(ds.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA)
         ' This subreport needs both the imputations and the receipts they point to, loaded by the
         ' loop above.
         crReporte.Subreports("VENTAS_RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA").Database.Tables("RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS").SetDataSource(ds.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA_RECIBOS)
         '  RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA

         '  ASIENTOS_TESORERIA_IMPUTACIONES_MONETARIO
         crReporte.Subreports("ASIENTOS_TESORERIA_IMPUTACIONES_MONETARIO").Database.Tables("ASIENTOS_TESORERIA").SetDataSource(ds.ASIENTOS_TESORERIA)
         ' The treasury header table is bound to each of the four treasury subreports, each
         ' alongside its own detail table.
         crReporte.Subreports("ASIENTOS_TESORERIA_IMPUTACIONES_MONETARIO").Database.Tables("ASIENTOS_TESORERIA_IMPUTACIONES").SetDataSource(ds.ASIENTOS_TESORERIA_IMPUTACIONES)
         '  ASIENTOS_TESORERIA_IMPUTACIONES_MONETARIO

         '  ASIENTOS_TESORERIA_CHEQUES_TERCEROS
         crReporte.Subreports("ASIENTOS_TESORERIA_CHEQUES_TERCEROS").Database.Tables("ASIENTOS_TESORERIA").SetDataSource(ds.ASIENTOS_TESORERIA)
         crReporte.Subreports("ASIENTOS_TESORERIA_CHEQUES_TERCEROS").Database.Tables("ASIENTOS_TESORERIA_CHEQUES_TERCEROS").SetDataSource(ds.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
         '  ASIENTOS_TESORERIA_CHEQUES_TERCEROS

         '  ASIENTOS_TESORERIA_VALES_COMPRA
         crReporte.Subreports("ASIENTOS_TESORERIA_VALES_COMPRA").Database.Tables("ASIENTOS_TESORERIA").SetDataSource(ds.ASIENTOS_TESORERIA)
         crReporte.Subreports("ASIENTOS_TESORERIA_VALES_COMPRA").Database.Tables("ASIENTOS_TESORERIA_VALES_COMPRA").SetDataSource(ds.ASIENTOS_TESORERIA_VALES_COMPRA)
         '  ASIENTOS_TESORERIA_VALES_COMPRA

         '  ASIENTOS_TESORERIA_IMPUTACIONES_RETENCIONES
         crReporte.Subreports("ASIENTOS_TESORERIA_IMPUTACIONES_RETENCIONES").Database.Tables("ASIENTOS_TESORERIA").SetDataSource(ds.ASIENTOS_TESORERIA)
         ' Receives the same imputation rows as the monetary subreport.
         crReporte.Subreports("ASIENTOS_TESORERIA_IMPUTACIONES_RETENCIONES").Database.Tables("ASIENTOS_TESORERIA_IMPUTACIONES").SetDataSource(ds.ASIENTOS_TESORERIA_IMPUTACIONES)
         '  ASIENTOS_TESORERIA_IMPUTACIONES_RETENCIONES

         crReporte.VerifyDatabase()

         ' ToUpper here overrides the sentence case applied earlier, so the printed amount is all
         ' upper case.
         crReporte.SetParameterValue("MONTO_LETRAS", monto_letras.ToUpper)
         ' ProductName is the Windows Forms application's product name from its assembly
         ' information.
         crReporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

      Catch ex As Exception
         ' After the message, execution continues to the Return. The caller gets Nothing or a
         ' partly bound report, depending on where the failure happened.
         MessageBox.Show(ex.Message, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try

      Return crReporte

   End Function


   ''' <summary>
   ''' Builds the report and writes it as a PDF to Carpeta and NombreArchivo joined by a backslash.
   ''' For example, "C:\Recibos" and "R-15.pdf" give "C:\Recibos\R-15.pdf". Build errors inside
   ''' ReporteReciboX are shown to the user there, not raised here.
   ''' </summary>
   Public Shared Sub RECIBO_PDF(ByVal registro As Integer, ByVal Carpeta As String, ByVal NombreArchivo As String)

      Dim Reporte As ReportDocument = ReporteReciboX(registro)

      ' Both option objects keep their defaults apart from the file name set below.
      Dim DestOption As New DiskFileDestinationOptions()
      Dim FormatOpt As New PdfRtfWordFormatOptions()


      ' Concatenation adds exactly one backslash and does not check either part.
      DestOption.DiskFileName = Carpeta & "\" & NombreArchivo

      ' The destination and format must be set on ExportOptions before Export runs, because Export
      ' reads them from there.
      With Reporte.ExportOptions
         .ExportDestinationType = ExportDestinationType.DiskFile
         .ExportFormatType = ExportFormatType.PortableDocFormat
         .DestinationOptions = DestOption
         .FormatOptions = FormatOpt

      End With

      ' Close runs in the Finally block, so an export failure still propagates to the caller.
      Try
         Reporte.Export()
      Finally
         ' This releases the report's resources once the export finishes or fails.
         Reporte.Close()
      End Try

   End Sub

End Class
