' Builds Crystal Reports viewer forms for one payment order, identified by its register number.
' Both methods filter by the company in mDB.REGISTRO_CUIT. Both add two COPIAS rows numbered 1 and
' 2 for the report to read, and turn the order total into words with only the first letter
' capitalized. IMPRIMIR fills a typed dataset with the order, its invoices, other concepts,
' advance-payment imputations, company and supplier rows, and the rows of the linked treasury
' entry for mDB.P_NUMERO_LOCAL. It then binds those tables to the main report and its subreports,
' and attaches the gains and IIBB withholding certificates as extra tabs only when that entry has
' them. ReporteOrdenPagoCuadrillero instead gives its report and subreports a live database
' connection, and hands over only the copies table. Each method returns a maximized, unshown form
' for the caller to display.
Imports System.Drawing.Printing
Imports System.Data.SqlClient

''' <summary>
''' Ordenes De Pago
''' </summary>
''' <remarks></remarks>
Friend Class oMovimientos_ordenes_pago

    ''' <summary>
    ''' Imprimir
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function IMPRIMIR(ByVal registro As Integer) As frmMovimientos_tesoreria_ordenes_pago_view_report

        ' Every query below fills this in-memory typed dataset rather than changing the database.
        ' Each Fill appends rows to its table, so tables filled inside loops grow by one result
        ' set per pass.
        Dim DS As New DataSetMovimientos_tesoreria_ordenes_pago_imprimir
        ' The treasury entry register for this order at the current local number. It is the
        ' REGISTRO key for every ASIENTOS_TESORERIA query and for both certificates. If no entry
        ' row matches it, those fills simply leave their tables empty.
        Dim numeroAsiento As Integer = Fenix_Datos_GT.oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.ORDEN_PAGO, mDB.P_NUMERO_LOCAL, registro)

        'LLENANDO TABLA TEMPORAL CUITS
        Dim sql As String = "SELECT * FROM TABLA_CUITS WHERE REGISTRO = @REGISTRO"
        ' Filtered by the company register mDB.REGISTRO_CUIT, not by the order, so this loads the
        ' issuing company's own row for the report header.
        Using da As SqlDataAdapter = New SqlDataAdapter(sql, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", mDB.REGISTRO_CUIT)
            da.Fill(DS.TABLA_CUITS)
        End Using

        'LLENANDO TABLA TEMPORAL TABLA_PROVEEDORES
        If (oORDENES_PAGO.SELECT_NUMERO_PROVEEDOR(registro) <> Integer.MinValue) Then
            ' Runs only when SELECT_NUMERO_PROVEEDOR returns a value other than Integer.MinValue,
            ' which the code treats as no supplier. In that case TABLA_PROVEEDORES stays empty,
            ' and the IIBB certificate later receives no supplier rows.
            Dim sqlTablaProveedo As String = "SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO"
            Using daTablaProveedores As SqlDataAdapter = New SqlDataAdapter(sqlTablaProveedo, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                daTablaProveedores.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                ' The supplier number is fetched again here instead of being kept from the check
                ' above, so it costs a second lookup.
                daTablaProveedores.SelectCommand.Parameters.AddWithValue("@NUMERO", oORDENES_PAGO.SELECT_NUMERO_PROVEEDOR(registro))
                daTablaProveedores.Fill(DS.TABLA_PROVEEDORES)
            End Using
        End If


        'LLENANDO TABLA TEMPORAL ORDENES PAGO
        Dim sqlOrden As String = oORDENES_PAGO.SQL & " WHERE ORDENES_PAGO.REGISTRO_CUIT = @REGISTRO_CUIT AND ORDENES_PAGO.REGISTRO = @REGISTRO"
        ' " WHERE ..." is appended to oORDENES_PAGO.SQL, so that base text must end without its
        ' own WHERE or ORDER BY, or the combined statement is invalid.
        Using daOrden As SqlDataAdapter = New SqlDataAdapter(sqlOrden, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            daOrden.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            daOrden.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            daOrden.Fill(DS.ORDENES_PAGO)
        End Using

        'LLENANDO TABLA TEMPORAL ORDENES PAGO FACTURAS
        Dim sqlop As String = "SELECT * FROM ORDENES_PAGO_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO"
        ' Invoice lines of this order. Each row's REGISTRO_FACTURA drives the purchase-invoice
        ' loop below, so this fill must come first.
        Using daop As SqlDataAdapter = New SqlDataAdapter(sqlop, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            daop.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            daop.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            daop.Fill(DS.ORDENES_PAGO_FACTURAS)
        End Using

        'LLENANDO TABLA TEMPORAL ORDENES PAGO OTROs Cncts
        Dim sqlOtrprCNCT As String = "SELECT * FROM ORDENES_PAGO_OTROS_CONCEPTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO"
        ' Other concept lines of the same order, bound only to the OTROS_CONCEPTOS subreport.
        Using daOtrprCNCT As SqlDataAdapter = New SqlDataAdapter(sqlOtrprCNCT, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            daOtrprCNCT.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            daOtrprCNCT.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            daOtrprCNCT.Fill(DS.ORDENES_PAGO_OTROS_CONCEPTOS)
        End Using

        'LLENAMOS TABLA TEMPORAL ORDENES PAGO COMPRAS FACTURAS
        For Each llenardetalle In DS.ORDENES_PAGO_FACTURAS
            ' Runs one query per invoice line, with a fresh adapter each pass. With three invoice
            ' lines there are three round trips, all appending to COMPRAS_FACTURAS. An order with
            ' no invoice lines sends no query and leaves the table empty.
            Dim sqlComprasFact As String = oCOMPRAS_FACTURAS.SQL & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = @REGISTRO"
            Using daComprasFact As SqlDataAdapter = New SqlDataAdapter(sqlComprasFact, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                daComprasFact.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                daComprasFact.SelectCommand.Parameters.AddWithValue("@REGISTRO", llenardetalle.REGISTRO_FACTURA)
                daComprasFact.Fill(DS.COMPRAS_FACTURAS)
            End Using
        Next

        'LLENAMOS TABLA TEMPORAL ORDENES PAGO IMPUTACIONES PAGOS A CUENTA
        Dim sqlopipac As String = "SELECT * FROM ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO"
        ' Advance payments imputed to this order. The REGISTRO_ORDEN_PAGO column of each row names
        ' the earlier order that is loaded next.
        Using daopipac As SqlDataAdapter = New SqlDataAdapter(sqlopipac, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            daopipac.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            daopipac.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
            daopipac.Fill(DS.ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA)
        End Using

        'LLENANDO ORDENES DE PAGOS IMPUTACIONES PAGOS A CUENTA
        Dim sqlordenPago As String = oORDENES_PAGO.SQL & " WHERE ORDENES_PAGO.REGISTRO_CUIT = @REGISTRO_CUIT AND ORDENES_PAGO.REGISTRO = @REGISTRO"
        ' The SQL text is built once, but each imputation row gets its own adapter. The referenced
        ' orders go into a separate table so they do not mix with this order's row in
        ' ORDENES_PAGO.
        For Each llenarphaco In DS.ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA
            Using daordenpago As SqlDataAdapter = New SqlDataAdapter(sqlordenPago, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                daordenpago.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                daordenpago.SelectCommand.Parameters.AddWithValue("@REGISTRO", llenarphaco.REGISTRO_ORDEN_PAGO)
                daordenpago.Fill(DS.ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO)
            End Using
        Next

        'LLENANDO TABLA TEMPORAL ASIENTOS_TESORERIA
        Dim sqlAT As String = "SELECT * FROM ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO"
        ' Entry header keyed by company, local number and entry register. The same DataTable is
        ' later bound into four subreports and into the IIBB certificate.
        Using daAT As SqlDataAdapter = New SqlDataAdapter(sqlAT, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            daAT.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            daAT.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
            daAT.SelectCommand.Parameters.AddWithValue("@REGISTRO", numeroAsiento)
            daAT.Fill(DS.ASIENTOS_TESORERIA)
        End Using

        'LLENANDO TABLA TEMPORAL ASIENTOS_TESORERIA_IMPUTACIONES
        Dim sqlATI As String = "SELECT * FROM ASIENTOS_TESORERIA_IMPUTACIONES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO"
        ' This fill and the next three use the same three-part key as the header. Together they
        ' supply the monetary and withholding imputations, own cheques, passed third-party cheques
        ' and IIBB withholdings of the single entry.
        Using daATI As SqlDataAdapter = New SqlDataAdapter(sqlATI, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            daATI.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            daATI.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
            daATI.SelectCommand.Parameters.AddWithValue("@REGISTRO", numeroAsiento)
            daATI.Fill(DS.ASIENTOS_TESORERIA_IMPUTACIONES)
        End Using

        'LLENANDO TABLA TEMPORAL  ASIENTOS_TESORERIA_CHEQUES_PROPIOS
        Dim sqlATCP As String = "SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO"
        Using daATCP As SqlDataAdapter = New SqlDataAdapter(sqlATCP, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            daATCP.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            daATCP.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
            daATCP.SelectCommand.Parameters.AddWithValue("@REGISTRO", numeroAsiento)
            daATCP.Fill(DS.ASIENTOS_TESORERIA_CHEQUES_PROPIOS)
        End Using

        'LLENANDO TABLA TEMPORAL ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS
        Dim sqlATCTP As String = "SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO"
        Using daATCTP As SqlDataAdapter = New SqlDataAdapter(sqlATCTP, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            daATCTP.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            daATCTP.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
            daATCTP.SelectCommand.Parameters.AddWithValue("@REGISTRO", numeroAsiento)
            daATCTP.Fill(DS.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS)
        End Using

        'LLENAMOS TABLA TEMPORAL ASIENTOS TESORERIA RETENCION PRACTICADA IIBB
        Dim sqlATRPIIBB As String = "SELECT * FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO"
        Using daATRPIIBB As SqlDataAdapter = New SqlDataAdapter(sqlATRPIIBB, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            daATRPIIBB.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            daATRPIIBB.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
            daATRPIIBB.SelectCommand.Parameters.AddWithValue("@REGISTRO", numeroAsiento)
            daATRPIIBB.Fill(DS.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB)
        End Using

        ' Unlike the adapters, which open and close their connection inside Fill, a SqlCommand
        ' needs its connection opened explicitly. The Using blocks close and dispose it.
        Using sqlconnect = New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            sqlconnect.Open()
            Dim buscarOrden As String = "SELECT COUNT(*) FROM ORDENES_PAGO_FACTURAS INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = ORDENES_PAGO_FACTURAS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = ORDENES_PAGO_FACTURAS.REGISTRO_FACTURA WHERE ORDENES_PAGO_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND ORDENES_PAGO_FACTURAS.REGISTRO = @REGISTRO And COMPRAS_FACTURAS.TIPO_COMPROBANTE = " & (1001)
            Using comm = New SqlCommand(buscarOrden, sqlconnect)
                comm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                comm.Parameters.AddWithValue("@REGISTRO", registro)
                Dim readerrow = CInt(comm.ExecuteScalar())
            End Using
        End Using


        ' Main report. Its own tables and subreport tables are all bound to the dataset below, and
        ' no live connection is set on it.
        Dim cr As New crORDEN_DE_PAGO
        Dim crRetencions As New crORDEN_DE_PAGO_CERTIFICADO_GANANCIAS

        ' Two COPIAS rows for the same order, differing only in COPIA (1 and 2). They are bound to
        ' the report's COPIAS table.
        Dim fila As DataSetMovimientos_tesoreria_ordenes_pago_imprimir.COPIASRow = DS.COPIAS.NewCOPIASRow
        fila.REGISTRO_CUIT = mDB.REGISTRO_CUIT
        fila.REGISTRO = registro
        fila.COPIA = 1
        DS.COPIAS.AddCOPIASRow(fila)

        fila = DS.COPIAS.NewCOPIASRow
        fila.REGISTRO_CUIT = mDB.REGISTRO_CUIT
        fila.REGISTRO = registro
        fila.COPIA = 2
        DS.COPIAS.AddCOPIASRow(fila)

        'MONTO TOTAL EN LETRAS
        Dim MontoLetras As String = Module2.MontoLetras(oORDENES_PAGO.SELECT_IMPORTE_TOTAL(registro))
        ' Capitalizes only the first character; for example "CIEN PESOS" becomes "Cien pesos".
        ' Substring(0, 1) throws ArgumentOutOfRangeException if MontoLetras returns an empty
        ' string.
        Dim MontoLetrasPrimera As String = MontoLetras.Substring(0, 1).ToUpper
        Dim MontoLetrasSegunda As String = MontoLetras.Substring(1).ToLower
        MontoLetras = MontoLetrasPrimera & MontoLetrasSegunda

        ' The string names must match tables defined in the report or subreport. Each
        ' SetDataSource hands over the dataset table already filled above.
        cr.Database.Tables("TABLA_CUITS").SetDataSource(DS.TABLA_CUITS)
        cr.Database.Tables("ORDENES_PAGO").SetDataSource(DS.ORDENES_PAGO)
        cr.Database.Tables("COPIAS").SetDataSource(DS.COPIAS)

        ' Subreports are bound one by one by name. A table the report defines but that is not
        ' bound here gets no rows from this dataset.
        cr.Subreports("FACTURAS").Database.Tables("ORDENES_PAGO_FACTURAS").SetDataSource(DS.ORDENES_PAGO_FACTURAS)
        cr.Subreports("FACTURAS").Database.Tables("COMPRAS_FACTURAS").SetDataSource(DS.COMPRAS_FACTURAS)
        cr.Subreports("OTROS_CONCEPTOS").Database.Tables("ORDENES_PAGO_OTROS_CONCEPTOS").SetDataSource(DS.ORDENES_PAGO_OTROS_CONCEPTOS)

        cr.Subreports("ORDENES_PAGO_IMPUTACIONES_ADELANTOS").Database.Tables("ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA").SetDataSource(DS.ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA)
        cr.Subreports("ORDENES_PAGO_IMPUTACIONES_ADELANTOS").Database.Tables("ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO").SetDataSource(DS.ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA_ORDENES_PAGO)

        ' The entry header table is bound separately into each subreport that joins it with an
        ' entry detail table.
        cr.Subreports("ASIENTOS_TESORERIA_CHEQUES_PROPIOS").Database.Tables("ASIENTOS_TESORERIA").SetDataSource(DS.ASIENTOS_TESORERIA)
        cr.Subreports("ASIENTOS_TESORERIA_CHEQUES_PROPIOS").Database.Tables("ASIENTOS_TESORERIA_CHEQUES_PROPIOS").SetDataSource(DS.ASIENTOS_TESORERIA_CHEQUES_PROPIOS)

        cr.Subreports("ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS").Database.Tables("ASIENTOS_TESORERIA").SetDataSource(DS.ASIENTOS_TESORERIA)
        cr.Subreports("ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS").Database.Tables("ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS").SetDataSource(DS.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS)

        cr.Subreports("ASIENTOS_TESORERIA_IMPUTACIONES_MONETARIO").Database.Tables("ASIENTOS_TESORERIA").SetDataSource(DS.ASIENTOS_TESORERIA)
        cr.Subreports("ASIENTOS_TESORERIA_IMPUTACIONES_MONETARIO").Database.Tables("ASIENTOS_TESORERIA_IMPUTACIONES").SetDataSource(DS.ASIENTOS_TESORERIA_IMPUTACIONES)

        cr.Subreports("ASIENTOS_TESORERIA_IMPUTACIONES_RETENCIONES").Database.Tables("ASIENTOS_TESORERIA").SetDataSource(DS.ASIENTOS_TESORERIA)
        cr.Subreports("ASIENTOS_TESORERIA_IMPUTACIONES_RETENCIONES").Database.Tables("ASIENTOS_TESORERIA_IMPUTACIONES").SetDataSource(DS.ASIENTOS_TESORERIA_IMPUTACIONES)

        ' Runs after every data source is set and before the parameters are assigned.
        cr.VerifyDatabase()

        ' Each company value comes from its own oTABLA_CUITS lookup by mDB.REGISTRO_CUIT, separate
        ' from the TABLA_CUITS rows bound above.
        cr.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        cr.SetParameterValue("DIRECCION_EMPRESA1", oTABLA_CUITS.SELECT_DOMICILIO(mDB.REGISTRO_CUIT))
        cr.SetParameterValue("DIRECCION_EMPRESA2", oTABLA_CUITS.SELECT_LOCALIDAD_PROVINCIA(mDB.REGISTRO_CUIT))

        cr.SetParameterValue("LEYENDA_CONTACTO1", oTABLA_CUITS.SELECT_LEYENDA_CONTACTO1(mDB.REGISTRO_CUIT))
        cr.SetParameterValue("LEYENDA_CONTACTO2", oTABLA_CUITS.SELECT_LEYENDA_CONTACTO2(mDB.REGISTRO_CUIT))

        cr.SetParameterValue("MONTO_LETRAS", MontoLetras)

        ' Application.ProductName comes from the assembly's product attribute.
        cr.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' These copy rows carry the entry register numeroAsiento, not the order register. In the
        ' shown code only the gains certificate reads this table.
        Dim filaRetencion As DataSetMovimientos_tesoreria_ordenes_pago_imprimir.COPIAS_ASIENTOS_TESORERIA_RETENCIONRow = DS.COPIAS_ASIENTOS_TESORERIA_RETENCION.NewCOPIAS_ASIENTOS_TESORERIA_RETENCIONRow
        filaRetencion.REGISTRO_CUIT = mDB.REGISTRO_CUIT
        filaRetencion.REGISTRO = numeroAsiento
        filaRetencion.COPIA = 1
        DS.COPIAS_ASIENTOS_TESORERIA_RETENCION.Rows.Add(filaRetencion)

        filaRetencion = DS.COPIAS_ASIENTOS_TESORERIA_RETENCION.NewCOPIAS_ASIENTOS_TESORERIA_RETENCIONRow
        filaRetencion.REGISTRO_CUIT = mDB.REGISTRO_CUIT
        filaRetencion.REGISTRO = numeroAsiento
        filaRetencion.COPIA = 2
        DS.COPIAS_ASIENTOS_TESORERIA_RETENCION.Rows.Add(filaRetencion)


        'CERTIFICADO DE GANANCIAS
        Dim crGanancias As crORDEN_DE_PAGO_CERTIFICADO_GANANCIAS = Nothing
        ' The gains certificate is created only when a gains withholding row exists and its
        ' retained amount is non-zero. For example, an existing row with 0 retained leaves
        ' crGanancias as Nothing, and its tab is removed below.
        If (oASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.EXISTE(mDB.P_NUMERO_LOCAL, numeroAsiento)) Then
            Dim retenidoGanancias As Decimal = oASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.SELECT_IMPORTE_RETENIDO(mDB.P_NUMERO_LOCAL, numeroAsiento)
            If (retenidoGanancias <> 0D) Then
                crGanancias = New crORDEN_DE_PAGO_CERTIFICADO_GANANCIAS
                ' Unlike the IIBB certificate, this report gets a live connection and logon, and
                ' takes only the copies table from the dataset. The entry is identified to it
                ' through the REGISTRO_CUIT and REGISTRO_ASIENTO_TESORERIA parameters.
                crGanancias.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
                crGanancias.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
                crGanancias.Database.Tables("COPIAS_ASIENTOS_TESORERIA_RETENCION").SetDataSource(DS.Tables("COPIAS_ASIENTOS_TESORERIA_RETENCION"))
                crGanancias.VerifyDatabase()
                crGanancias.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                crGanancias.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
                crGanancias.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
                crGanancias.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
                crGanancias.SetParameterValue("NUMERO_IIBB_EMPRESA", oTABLA_CUITS.SELECT_NUMERO_INGRESOS_BRUTOS(mDB.REGISTRO_CUIT))
                crGanancias.SetParameterValue("REGISTRO_ASIENTO_TESORERIA", numeroAsiento)
                crGanancias.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
            End If
        End If

        'CERTIFICADO DE IIBB
        Dim crIIBB As crORDEN_DE_PAGO_CERTIFICADO_IIBB = Nothing
        ' The IIBB certificate is built whenever a withholding row exists, without checking its
        ' amount. It is fed entirely from dataset tables filled above, including the supplier
        ' table, which may be empty.
        If (oASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.EXISTE(mDB.P_NUMERO_LOCAL, numeroAsiento)) Then
            crIIBB = New crORDEN_DE_PAGO_CERTIFICADO_IIBB
            crIIBB.Database.Tables("ORDENES_PAGO").SetDataSource(DS.Tables("ORDENES_PAGO"))
            crIIBB.Database.Tables("ASIENTOS_TESORERIA").SetDataSource(DS.Tables("ASIENTOS_TESORERIA"))
            crIIBB.Database.Tables("ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB").SetDataSource(DS.Tables("ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB"))
            crIIBB.Database.Tables("TABLA_PROVEEDORES").SetDataSource(DS.Tables("TABLA_PROVEEDORES"))
            crIIBB.Database.Tables("TABLA_CUITS").SetDataSource(DS.TABLA_CUITS)
            crIIBB.VerifyDatabase()
            crIIBB.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
            crIIBB.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
            crIIBB.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
            crIIBB.SetParameterValue("NUMERO_IIBB_EMPRESA", oTABLA_CUITS.SELECT_NUMERO_INGRESOS_BRUTOS(mDB.REGISTRO_CUIT))
        End If

        ' The form holds up to three report viewers in tab pages. crv1 always shows the order, and
        ' crv2 and crv3 show the certificates when they exist.
        Dim f As New frmMovimientos_tesoreria_ordenes_pago_view_report
        With f
            .Text = "ORDENES PAGO"
            .crv1.ReportSource = cr

            If (crGanancias IsNot Nothing) Then
                .crv2.ReportSource = crGanancias
            Else
                ' Setting a TabPage's Parent to Nothing detaches it from its TabControl, so the
                ' tab disappears rather than showing an empty viewer.
                .TabPage2.Parent = Nothing
            End If

            If (crIIBB IsNot Nothing) Then
                .crv3.ReportSource = crIIBB
            Else
                .TabPage3.Parent = Nothing
            End If

            ' Tabs 4 and 5 are removed every time in this method, so only tabs 1 to 3 can be seen.
            .TabPage4.Parent = Nothing
            .TabPage5.Parent = Nothing

            .WindowState = FormWindowState.Maximized

            ' Returning inside the With block is allowed; the form is returned unshown, and the
            ' caller decides how to display it.
            Return f
        End With
    End Function

    ''' <summary>
    ''' Reporte Orden De Pago Cuadrillero
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function ReporteOrdenPagoCuadrillero(ByVal registro As Integer) As frmReportesViewer

        ' This report reads its data through live connections set below. The dataset created next
        ' is used only to supply the COPIAS rows.
        Dim cr As New GALBERIX.crORDEN_DE_PAGO_CUADRILLERO
        Dim DS As New DataSetMovimientos_tesoreria_ordenes_pago_imprimir

        ' Same two copy rows as in IMPRIMIR, keyed by company and order register. In the shown
        ' calls, the order number reaches this report only through these rows.
        Dim fila As DataSetMovimientos_tesoreria_ordenes_pago_imprimir.COPIASRow = DS.COPIAS.NewCOPIASRow()
        fila.REGISTRO_CUIT = mDB.REGISTRO_CUIT
        fila.REGISTRO = registro
        fila.COPIA = 1
        DS.COPIAS.AddCOPIASRow(fila)

        fila = DS.COPIAS.NewCOPIASRow()
        fila.REGISTRO_CUIT = mDB.REGISTRO_CUIT
        fila.REGISTRO = registro
        fila.COPIA = 2
        DS.COPIAS.AddCOPIASRow(fila)

        ' Connection and logon are set on the main report and, pair by pair, on each of the five
        ' named subreports, because each one has its own DataSourceConnections collection. A
        ' subreport not listed here gets no connection settings from this code.
        cr.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        cr.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        cr.Database.Tables("COPIAS").SetDataSource(DS.Tables("COPIAS"))

        cr.Subreports("TIQUES_BASCULA").DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        cr.Subreports("TIQUES_BASCULA").DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        cr.Subreports("ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA").DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        cr.Subreports("ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA").DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        cr.Subreports("ASIENTOS_TESORERIA_IMPUTACIONES_RETENCIONES").DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        cr.Subreports("ASIENTOS_TESORERIA_IMPUTACIONES_RETENCIONES").DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        cr.Subreports("ASIENTOS_TESORERIA_IMPUTACIONES_MONETARIO").DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        cr.Subreports("ASIENTOS_TESORERIA_IMPUTACIONES_MONETARIO").DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        cr.Subreports("ASIENTOS_TESORERIA_CHEQUES_PROPIOS").DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        cr.Subreports("ASIENTOS_TESORERIA_CHEQUES_PROPIOS").DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        ' Checked after all connections and the COPIAS data source are in place.
        cr.VerifyDatabase()

        ' Same first-letter capitalization as in IMPRIMIR, with the same failure if the amount
        ' text is empty.
        Dim MontoLetras As String = Module2.MontoLetras(oORDENES_PAGO.SELECT_IMPORTE_TOTAL(registro))
        Dim MontoLetrasPrimera As String = MontoLetras.Substring(0, 1).ToUpper
        Dim MontoLetrasSegunda As String = MontoLetras.Substring(1).ToLower
        MontoLetras = MontoLetrasPrimera & MontoLetrasSegunda

        ' Header parameters match those of the main order report in IMPRIMIR, each fetched with
        ' its own lookup.
        cr.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        cr.SetParameterValue("DIRECCION_EMPRESA1", oTABLA_CUITS.SELECT_DOMICILIO(mDB.REGISTRO_CUIT))
        cr.SetParameterValue("DIRECCION_EMPRESA2", oTABLA_CUITS.SELECT_LOCALIDAD_PROVINCIA(mDB.REGISTRO_CUIT))
        cr.SetParameterValue("LEYENDA_CONTACTO1", oTABLA_CUITS.SELECT_LEYENDA_CONTACTO1(mDB.REGISTRO_CUIT))
        cr.SetParameterValue("LEYENDA_CONTACTO2", oTABLA_CUITS.SELECT_LEYENDA_CONTACTO2(mDB.REGISTRO_CUIT))
        cr.SetParameterValue("MONTO_LETRAS", MontoLetras)
        cr.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' A single-viewer form is used here, so there are no certificate tabs to add or remove.
        Dim F As New frmReportesViewer
        F.crv.ReportSource = cr
        F.Text = "ORDENES PAGO POR SERVICIO DE TRANSPORTE Y COSECHA"
        F.WindowState = FormWindowState.Maximized

        Return F

    End Function

End Class
