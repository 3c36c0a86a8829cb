' Builds Crystal Reports documents for one sales quote, identified by local number and record, and
' either shows one in a modal viewer or exports it to a PDF file. Builder A adds computed tax rows
' to the tax subreport's table before loading the stored tax rows. Builder B loads only the stored
' rows. Both builders point the main report at the SQL Server database and give it the same
' parameters. ImprimirPresupuesto picks A or B from the quote's IVA condition, while
' PDF_PRESUPUESTO always uses A. A separate function counts the taxable IVA rates used on a
' quote's items.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Friend Class oMovimientos_ventas_presupuestos_imprimir

#Region "PDF"
    ''' <summary>
    ''' Exports builder A's report as PDF to Carpeta &amp; "\" &amp; NombreArchivo; no extension is
    ''' added, so NombreArchivo must carry one if the file needs it. An existing file at that path
    ''' is handed to the export engine as the destination.
    ''' </summary>
    Public Shared Sub PDF_PRESUPUESTO(ByVal numero_local As Byte, ByVal registro As Integer, ByVal Carpeta As String, ByVal NombreArchivo As String)
        Dim miReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument

        ' The report is built before the Try, so a failure while querying or configuring
        ' propagates without reaching the Finally block.
        miReportDocument = CrearReportDocumentPresupuestoA(numero_local, registro)
        Try

            ' Default PDF format options are used unchanged; only the destination path is set.
            Dim mdestinationOpt As New CrystalDecisions.Shared.DiskFileDestinationOptions
            Dim mPdf_formatoOpt As New CrystalDecisions.Shared.PdfRtfWordFormatOptions


            mdestinationOpt.DiskFileName = Carpeta & "\" & NombreArchivo

            With miReportDocument.ExportOptions
                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                .DestinationOptions = mdestinationOpt
                .FormatOptions = mPdf_formatoOpt
            End With

            ' The file is written here, and any export error is rethrown to the caller after the
            ' Finally block runs.
            miReportDocument.Export()
        Catch ex As Exception
            Throw ex
        Finally
            ' Closing in Finally releases the report's engine resources whether or not the export
            ' succeeded.
            miReportDocument.Close()
        End Try
        miReportDocument = Nothing

    End Sub
#End Region

    ''' <summary>
    ''' The quote's IVA condition decides the layout: RESPONSABLE_INSCRIPTO gets report A with tax
    ''' rows broken down by rate, and every other condition gets report B. The viewer form is used
    ''' through its default instance and shown modally, so cleanup runs only after the user closes
    ''' it.
    ''' </summary>
    Public Shared Sub ImprimirPresupuesto(ByVal numero_local As Byte, ByVal Registro As Integer)
        If oVENTAS_PRESUPUESTOS.SELECT_CONDICION_IVA(numero_local, Registro) = mTiposGeneral.TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO Then
            frmReportesViewer.crv.ReportSource = CrearReportDocumentPresupuestoA(numero_local, Registro)
        Else
            frmReportesViewer.crv.ReportSource = CrearReportDocumentPresupuestoB(numero_local, Registro)
        End If

        frmReportesViewer.Text = "PRESUPUESTO"
        frmReportesViewer.ShowDialog()
        ' The report is read back from the viewer control before the form is disposed, because the
        ' report must still be closed and disposed after the form is gone.
        Dim miReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument = CType(frmReportesViewer.crv.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        frmReportesViewer.Dispose()
        miReportDocument.Close()
        miReportDocument.Dispose()
    End Sub

    ''' <summary>
    ''' Opens one connection, then runs six SUM queries on it in a fixed order. The first three sum
    ''' item IVA for the 21, 10.5 and 27 rates, and the last three sum header-level tax amounts. A
    ''' sum that is neither NULL nor zero becomes one computed row. For example, two 21% items with
    ''' IMPORTE_IVA 100 and 50 give a single row "IVA 21%" with IMPORTE 150. If no item uses 10.5%,
    ''' SUM returns NULL and no 10.5% row is added.
    ''' </summary>
    Private Shared Function CrearReportDocumentPresupuestoA(numero_local As Byte, Registro As Integer) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim oDs As New DataSetMovimientos_ventas_presupuestos_imprimir
        Using entro As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            entro.Open()

            ' With no matching rows, SUM still returns one row holding NULL, which is why the
            ' DBNull test comes before the CDec conversion.
            Using cm As New SqlClient.SqlCommand("SELECT SUM(IMPORTE_IVA) FROM VENTAS_PRESUPUESTOS_ITEMS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & Registro & " AND TIPO_PORCENTAJE_IVA = " & mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21, entro)
                Dim dr As SqlClient.SqlDataReader
                dr = cm.ExecuteReader()
                If dr.Read Then
                    If dr.Item(0) IsNot DBNull.Value Then
                        If CDec(dr.Item(0)) <> 0 Then
                            Dim rIVA As DataSetMovimientos_ventas_presupuestos_imprimir.VENTAS_PRESUPUESTOS_IMPUESTOSRow = oDs.VENTAS_PRESUPUESTOS_IMPUESTOS.NewVENTAS_PRESUPUESTOS_IMPUESTOSRow
                            ' Each computed row gets a fixed negative RENGLON per source: -21, -10
                            ' and -27 for the IVA rates, and -99, -98 and -97 for the header taxes
                            ' below.
                            rIVA.RENGLON = -21
                            rIVA.DESCRIPCION = "IVA 21%"
                            ' The reader value is assigned as an Object and converted implicitly
                            ' to the column's type.
                            rIVA.IMPORTE = dr.Item(0)
                            oDs.VENTAS_PRESUPUESTOS_IMPUESTOS.Rows.Add(rIVA)
                        End If
                    End If
                End If
                dr.Close()
            End Using
            Using cm As New SqlClient.SqlCommand("SELECT SUM(IMPORTE_IVA) FROM VENTAS_PRESUPUESTOS_ITEMS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & Registro & " AND TIPO_PORCENTAJE_IVA = " & mTiposGeneral.TiposPorcentajeIvaENUM.IVA_10_5, entro)
                Dim dr As SqlClient.SqlDataReader
                dr = cm.ExecuteReader()
                If dr.Read Then
                    If dr.Item(0) IsNot DBNull.Value Then
                        If CDec(dr.Item(0)) <> 0 Then
                            Dim rIVA As DataSetMovimientos_ventas_presupuestos_imprimir.VENTAS_PRESUPUESTOS_IMPUESTOSRow = oDs.VENTAS_PRESUPUESTOS_IMPUESTOS.NewVENTAS_PRESUPUESTOS_IMPUESTOSRow
                            rIVA.RENGLON = -10
                            rIVA.DESCRIPCION = "IVA 10.5%"
                            rIVA.IMPORTE = dr.Item(0)
                            oDs.VENTAS_PRESUPUESTOS_IMPUESTOS.Rows.Add(rIVA)
                        End If
                    End If
                End If
                dr.Close()
            End Using
            Using cm As New SqlClient.SqlCommand("SELECT SUM(IMPORTE_IVA) FROM VENTAS_PRESUPUESTOS_ITEMS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & Registro & " AND TIPO_PORCENTAJE_IVA = " & mTiposGeneral.TiposPorcentajeIvaENUM.IVA_27, entro)
                Dim dr As SqlClient.SqlDataReader
                dr = cm.ExecuteReader()
                If dr.Read Then
                    If dr.Item(0) IsNot DBNull.Value Then
                        If CDec(dr.Item(0)) <> 0 Then
                            Dim rIVA As DataSetMovimientos_ventas_presupuestos_imprimir.VENTAS_PRESUPUESTOS_IMPUESTOSRow = oDs.VENTAS_PRESUPUESTOS_IMPUESTOS.NewVENTAS_PRESUPUESTOS_IMPUESTOSRow
                            rIVA.RENGLON = -27
                            rIVA.DESCRIPCION = "IVA 27%"
                            rIVA.IMPORTE = dr.Item(0)
                            ' AddVENTAS_PRESUPUESTOS_IMPUESTOSRow adds the row to the table just
                            ' as Rows.Add does above.
                            oDs.VENTAS_PRESUPUESTOS_IMPUESTOS.AddVENTAS_PRESUPUESTOS_IMPUESTOSRow(rIVA)
                        End If
                    End If
                End If
                dr.Close()
            End Using

            ' This query reads the quote header, not its items, so the SUM normally covers the
            ' single header row of this quote.
            Using cm As New SqlClient.SqlCommand("SELECT SUM(IMPORTE_IMPUESTOS_INTERNOS) FROM VENTAS_PRESUPUESTOS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & Registro, entro)
                Dim dr As SqlClient.SqlDataReader
                dr = cm.ExecuteReader()
                If dr.Read Then
                    If dr.Item(0) IsNot DBNull.Value Then
                        If CDec(dr.Item(0)) <> 0 Then
                            Dim rIVA As DataSetMovimientos_ventas_presupuestos_imprimir.VENTAS_PRESUPUESTOS_IMPUESTOSRow = oDs.VENTAS_PRESUPUESTOS_IMPUESTOS.NewVENTAS_PRESUPUESTOS_IMPUESTOSRow
                            rIVA.RENGLON = -99
                            rIVA.DESCRIPCION = "IMPUESTOS INTERNOS"
                            rIVA.IMPORTE = dr.Item(0)
                            oDs.VENTAS_PRESUPUESTOS_IMPUESTOS.AddVENTAS_PRESUPUESTOS_IMPUESTOSRow(rIVA)
                        End If
                    End If
                End If
                dr.Close()
            End Using

            Using cm As New SqlClient.SqlCommand("SELECT SUM(IMPORTE_IMPUESTO_ICLYGN) FROM VENTAS_PRESUPUESTOS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & Registro, entro)
                Dim dr As SqlClient.SqlDataReader
                dr = cm.ExecuteReader()
                If dr.Read Then
                    If dr.Item(0) IsNot DBNull.Value Then
                        If CDec(dr.Item(0)) <> 0 Then
                            Dim rIVA As DataSetMovimientos_ventas_presupuestos_imprimir.VENTAS_PRESUPUESTOS_IMPUESTOSRow = oDs.VENTAS_PRESUPUESTOS_IMPUESTOS.NewVENTAS_PRESUPUESTOS_IMPUESTOSRow
                            rIVA.RENGLON = -98
                            rIVA.DESCRIPCION = "ITC"
                            rIVA.IMPORTE = dr.Item(0)
                            oDs.VENTAS_PRESUPUESTOS_IMPUESTOS.AddVENTAS_PRESUPUESTOS_IMPUESTOSRow(rIVA)
                        End If
                    End If
                End If
                dr.Close()
            End Using

            Using cm As New SqlClient.SqlCommand("SELECT SUM(IMPORTE_IMPUESTO_TH) FROM VENTAS_PRESUPUESTOS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & Registro, entro)
                Dim dr As SqlClient.SqlDataReader
                dr = cm.ExecuteReader()
                If dr.Read Then
                    If dr.Item(0) IsNot DBNull.Value Then
                        If CDec(dr.Item(0)) <> 0 Then
                            Dim rIVA As DataSetMovimientos_ventas_presupuestos_imprimir.VENTAS_PRESUPUESTOS_IMPUESTOSRow = oDs.VENTAS_PRESUPUESTOS_IMPUESTOS.NewVENTAS_PRESUPUESTOS_IMPUESTOSRow
                            rIVA.RENGLON = -97
                            rIVA.DESCRIPCION = "DIOXIDO DE CARBONO"
                            rIVA.IMPORTE = dr.Item(0)
                            oDs.VENTAS_PRESUPUESTOS_IMPUESTOS.AddVENTAS_PRESUPUESTOS_IMPUESTOSRow(rIVA)
                        End If
                    End If
                End If
                dr.Close()
            End Using

            ' Fill appends the stored tax rows to a table that already holds the computed rows, so
            ' the subreport receives both sets.
            Using cm As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_PRESUPUESTOS_IMPUESTOS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & Registro, entro)
                cm.Fill(oDs.VENTAS_PRESUPUESTOS_IMPUESTOS)
            End Using

            ' Reads each IMPORTE through the typed accessor and writes it back, so a row whose
            ' IMPORTE cannot be read as a value raises an exception here, before the report is
            ' built.
            For Each rImpuestos As DataSetMovimientos_ventas_presupuestos_imprimir.VENTAS_PRESUPUESTOS_IMPUESTOSRow In oDs.VENTAS_PRESUPUESTOS_IMPUESTOS.Rows
                rImpuestos.IMPORTE = rImpuestos.IMPORTE
            Next
        End Using


        ' Refresh comes before the connection settings. The main report reads its data from the
        ' server through connection 0, while the subreport reads only the in-memory table built
        ' above.
        Dim oRep As New crMovimientos_ventas_presupuestos_imprimirA
        oRep.Refresh()

        ' Only the first data source connection is set, so the main report's tables must all use
        ' that single connection.
        oRep.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRep.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oRep.Subreports.Item("VENTAS_PRESUPUESTOS_IMPUESTOS").SetDataSource(oDs.Tables("VENTAS_PRESUPUESTOS_IMPUESTOS"))
        ' VerifyDatabase runs after the connection, logon and subreport source are all in place,
        ' so it checks the final setup.
        oRep.VerifyDatabase()

        ' The parameters identify the quote for the main report's own queries. The title is fixed
        ' as "FACTURA PROFORMA", and the decimal counts come from global settings.
        oRep.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        oRep.SetParameterValue("NUMERO_LOCAL", numero_local)
        oRep.SetParameterValue("REGISTRO", Registro)
        oRep.SetParameterValue("TITULO_COMPROBANTE", "FACTURA PROFORMA")
        oRep.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        oRep.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        oRep.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oRep
    End Function

    ''' <summary>
    ''' Same setup as builder A but with report class B, and the subreport gets only the stored
    ''' VENTAS_PRESUPUESTOS_IMPUESTOS rows, with no computed per-rate rows.
    ''' </summary>
    Private Shared Function CrearReportDocumentPresupuestoB(numero_local As Byte, Registro As Integer) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim oDs As New DataSetMovimientos_ventas_presupuestos_imprimir
        Using entro As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            entro.Open()
            Using cm As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_PRESUPUESTOS_IMPUESTOS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & numero_local & " AND REGISTRO = " & Registro, entro)
                cm.Fill(oDs.VENTAS_PRESUPUESTOS_IMPUESTOS)
            End Using
            ' As in builder A, each IMPORTE is read and written back through the typed accessor
            ' before the table goes to the subreport.
            For Each rImpuestos As DataSetMovimientos_ventas_presupuestos_imprimir.VENTAS_PRESUPUESTOS_IMPUESTOSRow In oDs.VENTAS_PRESUPUESTOS_IMPUESTOS.Rows
                rImpuestos.IMPORTE = rImpuestos.IMPORTE
            Next
        End Using


        Dim oRep As New crMovimientos_ventas_presupuestos_imprimirB
        oRep.Refresh()

        oRep.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRep.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        oRep.Subreports.Item("VENTAS_PRESUPUESTOS_IMPUESTOS").SetDataSource(oDs.Tables("VENTAS_PRESUPUESTOS_IMPUESTOS"))
        oRep.VerifyDatabase()

        oRep.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        oRep.SetParameterValue("NUMERO_LOCAL", numero_local)
        oRep.SetParameterValue("REGISTRO", Registro)
        oRep.SetParameterValue("TITULO_COMPROBANTE", "FACTURA PROFORMA")
        oRep.SetParameterValue("DECIMALES_PRECIO", mVariablesGlobales.DECIMALES_PRECIO)
        oRep.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        oRep.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oRep
    End Function

    ''' <summary>
    ''' Counts the distinct TIPO_PORCENTAJE_IVA values on the items of one record, skipping
    ''' No_Gravado and Exento. For example, items at 21%, 21%, 10.5% and Exento form three groups
    ''' and return 2. A record with no items returns 0. The query filters by REGISTRO_CUIT and
    ''' registro only, not by NUMERO_LOCAL.
    ''' </summary>
    Public Shared Function CantidadAlicuotasIVAVentasFacturasItems(registro As Long) As Integer
        Using entro As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            entro.Open()
            Dim cantidad_alicuotas As Integer = 0
            ' GROUP BY returns each rate once, so the loop counts rates rather than items.
            Using cm As New SqlClient.SqlCommand("SELECT TIPO_PORCENTAJE_IVA FROM VENTAS_PRESUPUESTOS_ITEMS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND REGISTRO = " & registro & " GROUP BY TIPO_PORCENTAJE_IVA", entro)
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader()
                While dr.Read()
                    ' The column value is converted implicitly to the enum, so a NULL rate group
                    ' would fail this conversion.
                    Dim tipo_porcentaje_iva As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM = dr.Item("TIPO_PORCENTAJE_IVA")
                    If tipo_porcentaje_iva <> mTiposGeneral.TiposPorcentajeIvaENUM.No_Gravado Then
                        If tipo_porcentaje_iva <> mTiposGeneral.TiposPorcentajeIvaENUM.Exento Then
                            cantidad_alicuotas += 1
                        End If
                    End If
                End While
            End Using
            ' Returning inside the Using still disposes the connection, which also ends the reader
            ' opened on it.
            Return cantidad_alicuotas
        End Using
    End Function

End Class
