' Builds a Crystal Reports purchase order for one record, then either shows it in a modal viewer
' or exports it to a PDF file. Both public routines get the report from the private builder, and
' each closes it after use. The builder fills the copies table, sets the database connection and
' logon from mDB, and then sets the parameters.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Fenix_Datos_GT
Module mMovimientos_compras_ordnes_compra_imprimir

#Region "IMPRESIONES"
    Private Function CrearReportDocumentOrdenCompra(Registro As Integer) As ReportDocument

        ' The COPIAS table gets two rows numbered 1 and 2, so the report receives two copy
        ' records.
        Dim DTB As New DataSetMovimientos_compras_ordenes_compra.COPIASDataTable
        DTB.AddCOPIASRow(DTB.NewCOPIASRow)
        DTB(0).COPIA = 1
        DTB.AddCOPIASRow(DTB.NewCOPIASRow)
        DTB(1).COPIA = 2

        Dim RP As New crMovimientos_compras_ordenes_compra
        RP.Refresh()
        ' Connection and logon are set before VerifyDatabase runs, and the COPIAS source is bound
        ' before it too.
        RP.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        RP.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        RP.Database.Tables("COPIAS").SetDataSource(DTB)
        RP.VerifyDatabase()
        RP.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        RP.SetParameterValue("REGISTRO", Registro)
        RP.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)

        RP.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return RP
    End Function

    Public Sub ImprimirOrdenCompra(Registro As Integer)

        Dim RP As ReportDocument = CrearReportDocumentOrdenCompra(Registro)
        ' The viewer dialog blocks until it is closed, so the form is disposed and the report
        ' closed only after viewing ends.
        frmReportesViewer.crv.ReportSource = RP
        frmReportesViewer.Text = "ORDEN DE COMPRA"
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        RP.Close()

    End Sub

    Public Sub PDF_ORDEN_COMPRA(registro As Integer, Carpeta As String, NombreArchivo As String)

        Dim RP As ReportDocument = CrearReportDocumentOrdenCompra(registro)

        ' Any export error goes back to the caller, and the Finally block closes the report
        ' whether or not the export succeeded.
        Try


            'OPCIONES DESTINO
            Dim DestinationOptions As New DiskFileDestinationOptions()

            'OPCIONES FORMATO
            Dim FormatOptions As New PdfRtfWordFormatOptions()

            'ASIGNO RUTA
            DestinationOptions.DiskFileName = Carpeta & "\" & NombreArchivo

            With RP.ExportOptions

                ' The PDF is written to disk at the path joined from Carpeta and NombreArchivo.
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat

                .DestinationOptions = DestinationOptions
                .FormatOptions = FormatOptions

            End With

            'EXPORTO
            RP.Export()

        Catch ex As Exception
            Throw ex
        Finally
            'CIERRO REPORTE
            RP.Close()
        End Try

        RP = Nothing

    End Sub
#End Region

End Module
