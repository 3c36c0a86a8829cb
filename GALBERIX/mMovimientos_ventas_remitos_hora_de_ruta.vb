''' <summary>
''' The route sheet (hoja de ruta) of a yerba mate delivery note: the note with its recipient and transport
''' (driver, truck and trailer, weights, packages, INYM product type) and its item lines, read from the
''' database through the report's connection.
''' </summary>
Module mMovimientos_ventas_remitos_hora_de_ruta

    Private Function CrearReportDocumentHojaDeRuta(Registro As Integer) As CrystalDecisions.CrystalReports.Engine.ReportDocument

        Dim RP As New crMovimientos_ventas_remitos_hoja_de_ruta
        RP.Refresh()
        RP.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        RP.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)
        RP.VerifyDatabase()

        ' The note and its lines, by the company and the register the caller gives.
        RP.RecordSelectionFormula = "{VENTAS_REMITOS.REGISTRO_CUIT} = " & mDB.REGISTRO_CUIT & " AND {VENTAS_REMITOS.REGISTRO} = " & Registro &
                                    " AND {VENTAS_REMITOS_ITEMS.REGISTRO_CUIT} = " & mDB.REGISTRO_CUIT & " AND {VENTAS_REMITOS_ITEMS.REGISTRO} = " & Registro

        RP.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        RP.SetParameterValue("DECIMALES_CANTIDAD", mVariablesGlobales.DECIMALES_CANTIDAD)
        RP.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return RP
    End Function

    Public Sub ImprimirHojaDeRutaYerbatera(Registro As Integer)

        frmReportesViewer.crv.ReportSource = CrearReportDocumentHojaDeRuta(Registro)
        frmReportesViewer.Text = "HOJA DE RUTA"
        frmReportesViewer.ShowDialog()
        ' Disposing the default form instance after the dialog closes makes the next call create a
        ' new viewer.
        frmReportesViewer.Dispose()

    End Sub

End Module

''' <summary>
''' The report crMovimientos_ventas_remitos_hoja_de_ruta.rpt: its rows are the tables it reads through the
''' report's connection, shown with the parameter values it sets.
''' </summary>
Public Class crMovimientos_ventas_remitos_hoja_de_ruta
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crMovimientos_ventas_remitos_hoja_de_ruta.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

End Class
