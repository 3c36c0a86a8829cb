' Builds and shows an A4 Crystal Reports print of one sales invoice, in two layouts that differ
' only in the report class they fill. Each public Imprimir method calls its Create function, hands
' the finished report to the shared frmReportesViewer form as a modal dialog, then disposes the
' form and closes the report. A Create function opens one SQL Server connection and reads the
' invoice header for its sign and letter. It builds a delivery-note range text, loads the invoice
' three times as numbered copies and loads its tax lines with the sign applied. It then binds
' these in-memory tables, the connection logon and the parameters to the report, keeping only two
' copies when the company in mDB.REGISTRO_CUIT is not set for triplicate.
Imports Fenix_Datos_GT

Friend Class oMovimientos_ventas_facturas_imprimir_crystal_facturaX
    ''' <summary>
    ''' Shows the no-letterhead layout for the invoice keyed by mDB.REGISTRO_CUIT, numero_local and
    ''' Registro; the report is fully built before the viewer opens, so any query or binding error
    ''' surfaces before a window appears.
    ''' </summary>
    Public Shared Sub ImprimirA4SinMembreteCrystal(ByVal numero_local As Byte, ByVal Registro As Int32)
        Dim report As crFacturaX_A4Sin_membrete = CreateReportA4SinMembrete(numero_local, Registro)
        frmReportesViewer.crv.ReportSource = report
        frmReportesViewer.Text = "REMITO"
        ' ShowDialog blocks until the user closes the viewer, so the dispose and close below run
        ' only after viewing ends.
        frmReportesViewer.ShowDialog()
        ' Disposing the default form instance makes the next use of frmReportesViewer create a
        ' fresh form; the report is closed on its own.
        frmReportesViewer.Dispose()
        report.Close()
    End Sub


    ''' <summary>
    ''' Same flow as ImprimirA4SinMembreteCrystal but with the normal A4 layout; the viewer caption
    ''' is likewise set to REMITO.
    ''' </summary>
    Public Shared Sub ImprimirA4NormalCrystal(ByVal numero_local As Byte, ByVal Registro As Int32)
        Dim report As crFacturaX_A4Normal = CreateReportA4Normal(numero_local, Registro)
        frmReportesViewer.crv.ReportSource = report
        frmReportesViewer.Text = "REMITO"
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        report.Close()
    End Sub

    ''' <summary>
    ''' Gathers everything the normal layout needs inside a single connection and returns a report
    ''' whose COPIAS_VENTAS_FACTURAS and VENTAS_FACTURAS_IMPUESTOS tables are bound to the filled
    ''' dataset rather than to that connection.
    ''' </summary>
    Private Shared Function CreateReportA4Normal(ByVal numero_local As Byte, ByVal registro As Int32) As crFacturaX_A4Normal

        Dim Table As New DataSetMovimientos_ventas_facturas_imprimir_factura_electronica
        Dim signo As Integer
        Dim TIPO_COMPROBANTE As Int16
        Dim letra As String
        Dim numero1 As Integer
        Dim vFecha As Date
        Dim valor_codigo_barra_mas_digito As String
        Dim codigo_barra_codificado As String
        Dim remitos As String

        ' All queries below share this open connection, which is closed when the Using block ends,
        ' before the report object is created.
        Using con As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            con.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, con)
                Dim cmd_drd As SqlClient.SqlDataReader = cmd.ExecuteReader
                ' The result of Read is not checked: if no invoice matches the three keys, the
                ' column reads that follow throw, so callers must pass an existing invoice.
                cmd_drd.Read()
                TIPO_COMPROBANTE = cmd_drd("TIPO_COMPROBANTE")
                oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(cmd_drd("tipo_comprobante"))
                ' signo comes from the voucher type and is later multiplied into every tax amount;
                ' with signo -1 an IMPORTE of 100 prints as -100.
                signo = oTIPOS_COMPROBANTE.SELECT_SIGNO(TIPO_COMPROBANTE)
                ' letra later decides whether the OBSERVACIONES subreport gets its connection set.
                letra = cmd_drd("letra").ToString
                numero1 = cmd_drd("NUMERO1")
                vFecha = Nothing
                ' The barcode text and its encoded form are computed once here and later written
                ' into each copy row, so all three copies carry identical values.
                valor_codigo_barra_mas_digito = "" & CODIGO_BARRAS_FE_VERIFICADOR("")
                codigo_barra_codificado = oBarcode.Codificado20F5(valor_codigo_barra_mas_digito)
                ' The reader must be closed before the adapters below run on the same connection,
                ' because an open reader blocks further commands on it unless multiple active
                ' result sets are enabled.
                cmd_drd.Close()
            End Using


            ' Lists the delivery notes linked to this invoice through VENTAS_FACTURAS_REMITOS; the
            ' GROUP BY collapses duplicate links to the same note, and the ORDER BY fixes which
            ' rows count as first and last in the range text.
            Dim sql_remitos As String = "SELECT VENTAS_REMITOS.FECHA, VENTAS_REMITOS.LETRA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2"
            sql_remitos = sql_remitos & " FROM VENTAS_FACTURAS_REMITOS INNER JOIN VENTAS_REMITOS ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT AND"
            sql_remitos = sql_remitos & " VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL_REMITO AND"
            sql_remitos = sql_remitos & " VENTAS_REMITOS.REGISTRO = VENTAS_FACTURAS_REMITOS.REGISTRO_REMITO"

            sql_remitos = sql_remitos & " WHERE VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT

            sql_remitos = sql_remitos & " AND VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL = " & numero_local

            sql_remitos = sql_remitos & " AND VENTAS_FACTURAS_REMITOS.REGISTRO = " & registro

            sql_remitos = sql_remitos & " GROUP BY VENTAS_REMITOS.FECHA, VENTAS_REMITOS.LETRA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2"
            sql_remitos = sql_remitos & " ORDER BY VENTAS_REMITOS.FECHA, VENTAS_REMITOS.LETRA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2"

            Using [Rem] As New SqlClient.SqlDataAdapter(sql_remitos, con)

                Dim cmd_rem As New DataTable
                [Rem].Fill(cmd_rem)

                ' More than one note gives a range from the first to the last row, e.g. letter R
                ' with numbers 3/125 and 3/130 gives DESDE R 00003-00000125 HASTA R
                ' 00003-00000130; notes in between are not listed.
                If cmd_rem.Rows.Count > 1 Then

                    Dim cantidad As Integer
                    cantidad = cmd_rem.Rows.Count

                    remitos = "DESDE " & cmd_rem.Rows(0).Item("letra").ToString

                    remitos = remitos & " " & Format(cmd_rem.Rows(0).Item("numero1"), "00000") & "-" & Format(cmd_rem.Rows(0).Item("numero2"), "00000000")

                    remitos = remitos & " HASTA " & cmd_rem.Rows(cantidad - 1).Item("letra").ToString

                    remitos = remitos & " " & Format(cmd_rem.Rows(cantidad - 1).Item("numero1"), "00000") & "-" & Format(cmd_rem.Rows(cantidad - 1).Item("numero2"), "00000000")


                ElseIf cmd_rem.Rows.Count = 1 Then
                    ' A single note prints without DESDE/HASTA, e.g. R 00003-00000125; Format pads
                    ' NUMERO1 to five digits and NUMERO2 to eight.
                    remitos = cmd_rem.Rows(0).Item("letra").ToString

                    remitos = remitos & " " & Format(cmd_rem.Rows(0).Item("numero1"), "00000") & "-" & Format(cmd_rem.Rows(0).Item("numero2"), "00000000")
                Else
                    ' With no linked notes the REMITOS parameter receives an empty string, so the
                    ' variable is assigned on every path before use.
                    remitos = ""
                End If

            End Using

            ' The same invoice row is loaded three times, tagged COPIA 1, 2 and 3, into one table
            ' so the report prints one copy per row; the barcode columns are then filled on the
            ' row just appended, which assumes each query returns exactly one row.
            Using Datos As New SqlClient.SqlDataAdapter("SELECT *, 1 AS COPIA FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, con)
                Datos.Fill(Table.COPIAS_VENTAS_FACTURAS)
                Table.COPIAS_VENTAS_FACTURAS.Rows(Table.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_mas_digito") = valor_codigo_barra_mas_digito
                Table.COPIAS_VENTAS_FACTURAS.Rows(Table.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_codificado") = codigo_barra_codificado
            End Using
            Using Datos As New SqlClient.SqlDataAdapter("SELECT *, 2 AS COPIA FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, con)
                Datos.Fill(Table.COPIAS_VENTAS_FACTURAS)
                Table.COPIAS_VENTAS_FACTURAS.Rows(Table.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_mas_digito") = valor_codigo_barra_mas_digito
                Table.COPIAS_VENTAS_FACTURAS.Rows(Table.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_codificado") = codigo_barra_codificado
            End Using
            Using Datos As New SqlClient.SqlDataAdapter("SELECT *, 3 AS COPIA FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, con)
                Datos.Fill(Table.COPIAS_VENTAS_FACTURAS)
                Table.COPIAS_VENTAS_FACTURAS.Rows(Table.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_mas_digito") = valor_codigo_barra_mas_digito
                Table.COPIAS_VENTAS_FACTURAS.Rows(Table.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_codificado") = codigo_barra_codificado
            End Using

            ' Tax lines are loaded once and shared by all copies.
            Using Datos As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_IMPUESTOS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, con)
                Datos.Fill(Table.VENTAS_FACTURAS_IMPUESTOS)
            End Using
            ' Applying the sign after Fill changes only the in-memory rows; the stored amounts in
            ' the database are not touched.
            For Each row As DataSetMovimientos_ventas_facturas_imprimir_factura_electronica.VENTAS_FACTURAS_IMPUESTOSRow In Table.VENTAS_FACTURAS_IMPUESTOS
                row.IMPORTE = row.IMPORTE * (signo)
            Next


        End Using


        ' Instantiate the report document.
        Dim report As New crFacturaX_A4Normal

        report.Refresh()


        ' Only letter A invoices get the OBSERVACIONES subreport connected to the configured
        ' server and login; for other letters its connection is left as stored in the report.
        If letra = "A" Then
            report.Subreports("OBSERVACIONES").DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
            report.Subreports("OBSERVACIONES").DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        End If

        ' The main report's own tables read from the configured server. Only
        ' COPIAS_VENTAS_FACTURAS and VENTAS_FACTURAS_IMPUESTOS are replaced with the in-memory data below.
        report.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        report.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        ' Table names must match those in the report definition; the in-memory rows with COPIA and
        ' signed IMPORTE values take the place of what the report would read from the server.
        report.Database.Tables("COPIAS_VENTAS_FACTURAS").SetDataSource(Table.Tables("COPIAS_VENTAS_FACTURAS"))
        report.Database.Tables("VENTAS_FACTURAS_IMPUESTOS").SetDataSource(Table.Tables("VENTAS_FACTURAS_IMPUESTOS"))
        ' Runs after both data sources are set, so the check sees the dataset tables rather than
        ' the server ones.
        report.VerifyDatabase()


        ' DECIMALES_PRECIO and DECIMALES_CANTIDAD come from global settings and NOMBRE_SOFTWARE
        ' from the running application's product name.
        report.SetParameterValue("REMITOS", remitos)
        report.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        report.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        report.SetParameterValue("NOMBRE_SOFTWARE", System.Windows.Forms.Application.ProductName)

        ' When the company is not set for triplicate, the formula keeps COPIA 1 and 2 and drops 3,
        ' so two copies print; otherwise all three rows print.
        If oTABLA_CUITS.SELECT_TRIPLICADO(mDB.REGISTRO_CUIT) = False Then
            report.RecordSelectionFormula = ("{COPIAS_VENTAS_FACTURAS.COPIA}" & " < 3")
        End If

        'Return the report document.
        Return report

    End Function


    ''' <summary>
    ''' Same steps as CreateReportA4Normal, differing only in the report class created and returned;
    ''' changes to queries, copies or parameters need to be made in both.
    ''' </summary>
    Private Shared Function CreateReportA4SinMembrete(ByVal numero_local As Byte, ByVal registro As Int32) As crFacturaX_A4Sin_membrete

        Dim Table As New DataSetMovimientos_ventas_facturas_imprimir_factura_electronica
        Dim signo As Integer
        Dim TIPO_COMPROBANTE As Int16
        Dim letra As String
        Dim numero1 As Integer
        Dim vFecha As Date
        Dim valor_codigo_barra_mas_digito As String
        Dim codigo_barra_codificado As String
        Dim remitos As String

        Using con As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            con.Open()
            ' Reads the invoice header once; a missing invoice makes the column reads throw,
            ' because the Read result is not checked.
            Using cmd As New SqlClient.SqlCommand("SELECT * FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, con)
                Dim cmd_drd As SqlClient.SqlDataReader = cmd.ExecuteReader
                cmd_drd.Read()
                TIPO_COMPROBANTE = cmd_drd("TIPO_COMPROBANTE")
                oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(cmd_drd("tipo_comprobante"))
                signo = oTIPOS_COMPROBANTE.SELECT_SIGNO(TIPO_COMPROBANTE)
                letra = cmd_drd("letra").ToString
                numero1 = cmd_drd("NUMERO1")
                vFecha = Nothing
                valor_codigo_barra_mas_digito = "" & CODIGO_BARRAS_FE_VERIFICADOR("")
                codigo_barra_codificado = oBarcode.Codificado20F5(valor_codigo_barra_mas_digito)
                ' Closed before the next queries use this connection, which cannot run them while
                ' a reader is open.
                cmd_drd.Close()
            End Using


            ' Same delivery-note query: duplicates collapse, and ordering by date, letter and
            ' numbers decides which notes open and close the range.
            Dim sql_remitos As String = "SELECT VENTAS_REMITOS.FECHA, VENTAS_REMITOS.LETRA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2"
            sql_remitos = sql_remitos & " FROM VENTAS_FACTURAS_REMITOS INNER JOIN VENTAS_REMITOS ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT AND"
            sql_remitos = sql_remitos & " VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL_REMITO AND"
            sql_remitos = sql_remitos & " VENTAS_REMITOS.REGISTRO = VENTAS_FACTURAS_REMITOS.REGISTRO_REMITO"

            sql_remitos = sql_remitos & " WHERE VENTAS_FACTURAS_REMITOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT

            sql_remitos = sql_remitos & " AND VENTAS_FACTURAS_REMITOS.NUMERO_LOCAL = " & numero_local

            sql_remitos = sql_remitos & " AND VENTAS_FACTURAS_REMITOS.REGISTRO = " & registro

            sql_remitos = sql_remitos & " GROUP BY VENTAS_REMITOS.FECHA, VENTAS_REMITOS.LETRA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2"
            sql_remitos = sql_remitos & " ORDER BY VENTAS_REMITOS.FECHA, VENTAS_REMITOS.LETRA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2"

            Using [Rem] As New SqlClient.SqlDataAdapter(sql_remitos, con)

                Dim cmd_rem As New DataTable
                [Rem].Fill(cmd_rem)

                ' Two or more notes give DESDE first HASTA last, a single note prints alone, and
                ' none leaves REMITOS empty.
                If cmd_rem.Rows.Count > 1 Then

                    Dim cantidad As Integer
                    cantidad = cmd_rem.Rows.Count

                    remitos = "DESDE " & cmd_rem.Rows(0).Item("letra").ToString

                    remitos = remitos & " " & Format(cmd_rem.Rows(0).Item("numero1"), "00000") & "-" & Format(cmd_rem.Rows(0).Item("numero2"), "00000000")

                    remitos = remitos & " HASTA " & cmd_rem.Rows(cantidad - 1).Item("letra").ToString

                    remitos = remitos & " " & Format(cmd_rem.Rows(cantidad - 1).Item("numero1"), "00000") & "-" & Format(cmd_rem.Rows(cantidad - 1).Item("numero2"), "00000000")


                ElseIf cmd_rem.Rows.Count = 1 Then
                    remitos = cmd_rem.Rows(0).Item("letra").ToString

                    remitos = remitos & " " & Format(cmd_rem.Rows(0).Item("numero1"), "00000") & "-" & Format(cmd_rem.Rows(0).Item("numero2"), "00000000")
                Else
                    remitos = ""
                End If

            End Using

            ' Three copies of the invoice row, COPIA 1 to 3, each getting the same barcode values
            ' on its last appended row.
            Using Datos As New SqlClient.SqlDataAdapter("SELECT *, 1 AS COPIA FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, con)
                Datos.Fill(Table.COPIAS_VENTAS_FACTURAS)
                Table.COPIAS_VENTAS_FACTURAS.Rows(Table.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_mas_digito") = valor_codigo_barra_mas_digito
                Table.COPIAS_VENTAS_FACTURAS.Rows(Table.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_codificado") = codigo_barra_codificado
            End Using
            Using Datos As New SqlClient.SqlDataAdapter("SELECT *, 2 AS COPIA FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, con)
                Datos.Fill(Table.COPIAS_VENTAS_FACTURAS)
                Table.COPIAS_VENTAS_FACTURAS.Rows(Table.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_mas_digito") = valor_codigo_barra_mas_digito
                Table.COPIAS_VENTAS_FACTURAS.Rows(Table.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_codificado") = codigo_barra_codificado
            End Using
            Using Datos As New SqlClient.SqlDataAdapter("SELECT *, 3 AS COPIA FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, con)
                Datos.Fill(Table.COPIAS_VENTAS_FACTURAS)
                Table.COPIAS_VENTAS_FACTURAS.Rows(Table.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_mas_digito") = valor_codigo_barra_mas_digito
                Table.COPIAS_VENTAS_FACTURAS.Rows(Table.COPIAS_VENTAS_FACTURAS.Rows.Count - 1).Item("codigo_barra_codificado") = codigo_barra_codificado
            End Using

            Using Datos As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_IMPUESTOS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & registro, con)
                Datos.Fill(Table.VENTAS_FACTURAS_IMPUESTOS)
            End Using
            ' Signs each tax amount in memory only, e.g. 250 with signo -1 prints as -250.
            For Each row As DataSetMovimientos_ventas_facturas_imprimir_factura_electronica.VENTAS_FACTURAS_IMPUESTOSRow In Table.VENTAS_FACTURAS_IMPUESTOS
                row.IMPORTE = row.IMPORTE * (signo)
            Next


        End Using


        ' Instantiate the report document.
        Dim report As New crFacturaX_A4Sin_membrete

        report.Refresh()


        ' Letter A is the only case where the OBSERVACIONES subreport gets the configured
        ' connection and logon.
        If letra = "A" Then
            report.Subreports("OBSERVACIONES").DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
            report.Subreports("OBSERVACIONES").DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        End If

        ' Main report connection and logon; the two tables below are then switched to the
        ' in-memory data.
        report.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        report.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        report.Database.Tables("COPIAS_VENTAS_FACTURAS").SetDataSource(Table.Tables("COPIAS_VENTAS_FACTURAS"))
        report.Database.Tables("VENTAS_FACTURAS_IMPUESTOS").SetDataSource(Table.Tables("VENTAS_FACTURAS_IMPUESTOS"))
        report.VerifyDatabase()


        ' Parameters match the normal layout: the remito range text, the global decimal settings
        ' and the application's product name.
        report.SetParameterValue("REMITOS", remitos)
        report.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        report.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        report.SetParameterValue("NOMBRE_SOFTWARE", System.Windows.Forms.Application.ProductName)

        ' Without triplicate only copies 1 and 2 pass the selection formula.
        If oTABLA_CUITS.SELECT_TRIPLICADO(mDB.REGISTRO_CUIT) = False Then
            report.RecordSelectionFormula = ("{COPIAS_VENTAS_FACTURAS.COPIA}" & " < 3")
        End If

        'Return the report document.
        Return report

    End Function

End Class
