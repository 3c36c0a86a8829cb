' Builds Crystal Reports documents for a purchase settlement and its attached detail, then shows
' them in modal viewer forms. Both builders use the module-level REGISTRO_CUIT and the shared SQL
' Server connection settings. The settlement report also gets an in-memory COPIAS table. Each
' public routine shows the dialog, then disposes the form, then closes and disposes each report.
Imports Fenix_Datos_GT

Module mMovimientos_compras_imprimir_liquidacion


    ''' <summary>
    ''' Reads the invoice's LETRA to pick the template, then binds COPIAS and the numeric-format
    ''' parameters.
    ''' </summary>
    Private Function CrearReportDocumentLiquidacion(Registro As Integer) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim LETRA As String
        Dim cmdDatos As String = "SELECT * FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO"
        Dim myRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim ds As New DataSetMovimientos_compras_imprimir_liquidacion()
        Using Conn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            Conn.Open()
            Using comm As New SqlClient.SqlCommand(cmdDatos, Conn)
                comm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                comm.Parameters.AddWithValue("@REGISTRO", Registro)
                ' Only the first row is read; the key pair should match a single invoice.
                Dim rdr As SqlClient.SqlDataReader = comm.ExecuteReader
                rdr.Read()

                LETRA = rdr.Item("LETRA").ToString
                oTIPOS_COMPROBANTE.SELECT_SIGNO(oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(rdr.Item("tipo_comprobante")))

                rdr.Close()

            End Using

            ' The dataset starts empty, so the two added rows are at indexes 0 and 1. They share
            ' the invoice key and carry COPIA 1 and 2.
            ds.COPIAS.AddCOPIASRow(ds.COPIAS.NewCOPIASRow)
            ds.COPIAS(0).REGISTRO_CUIT = REGISTRO_CUIT
            ds.COPIAS(0).REGISTRO = Registro
            ds.COPIAS(0).COPIA = 1
            ds.COPIAS.AddCOPIASRow(ds.COPIAS.NewCOPIASRow)
            ds.COPIAS(1).REGISTRO_CUIT = REGISTRO_CUIT
            ds.COPIAS(1).REGISTRO = Registro
            ds.COPIAS(1).COPIA = 2

        End Using

        myRpt = Nothing

        ' LETRA "A" or "B" selects the report class.
        If LETRA = "A" Then myRpt = New crLiquidacion_A
        If LETRA = "B" Then myRpt = New crLiquidacion_B


        ' Connection and logon are set on the first data source only. COPIAS is then swapped for
        ' the local table before VerifyDatabase, so the report reads the two rows built above.
        myRpt.Refresh()
        myRpt.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        myRpt.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        myRpt.Database.Tables.Item("COPIAS").SetDataSource(ds.Tables("COPIAS"))
        myRpt.VerifyDatabase()
        myRpt.SetParameterValue("DECIMALES_PRECIO", DECIMALES_PRECIO)
        myRpt.SetParameterValue("DECIMALES_CANTIDAD", DECIMALES_CANTIDAD)
        ' BORRADOR False marks this output as final rather than draft.
        myRpt.SetParameterValue("BORRADOR", False)

        Return myRpt


    End Function

    ''' <summary>
    ''' This report gets no local data; it is driven entirely by parameters. The company name, CUIT
    ''' and address are looked up from REGISTRO_CUIT.
    ''' </summary>
    Private Function CrearReportDocumentDetalleAdjunto(Registro As Integer) As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim myRpt As New cLiquidacion_detalle_adjunto
        myRpt.Refresh()
        myRpt.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        myRpt.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        myRpt.VerifyDatabase()

        myRpt.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        myRpt.SetParameterValue("REGISTRO", Registro)
        myRpt.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        myRpt.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        myRpt.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        myRpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)
        Return myRpt
    End Function


    Public Sub IMPRIMIR_LIQUIDACION_COMPRA(Registro As Integer)

        ' ShowDialog blocks until the viewer closes. Only then are the form and both reports
        ' released.
        With frmReportViewerLiquidacionCompra
            .WindowState = FormWindowState.Maximized
            Dim rptLiquidacion As CrystalDecisions.CrystalReports.Engine.ReportDocument = CrearReportDocumentLiquidacion(Registro)
            Dim rptDetalle As CrystalDecisions.CrystalReports.Engine.ReportDocument = CrearReportDocumentDetalleAdjunto(Registro)
            .crv1.ReportSource = rptLiquidacion
            .crv2.ReportSource = rptDetalle
            .Text = "LIQUIDACION DE COMPRA"
            .ShowDialog()
            .Dispose()
            rptLiquidacion.Close()
            rptLiquidacion.Dispose()
            rptDetalle.Close()
            rptDetalle.Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Shows only the detail report, in the generic single-viewer form.
    ''' </summary>
    Public Sub IMPRIMIR_DETALLE_TIQUES_IMPUTADOS(Registro As Integer)

        With frmReportesViewer
            .WindowState = FormWindowState.Maximized
            Dim rptDetalle As CrystalDecisions.CrystalReports.Engine.ReportDocument = CrearReportDocumentDetalleAdjunto(Registro)
            .crv.ReportSource = rptDetalle
            .Text = "IMPUTACION DE TIQUES DE BASCULA"
            .ShowDialog()
            .Dispose()
            rptDetalle.Close()
            rptDetalle.Dispose()
        End With

    End Sub


End Module
