' Builds the printed form of a sales order with Crystal Reports, either shown in a modal viewer or
' exported to a PDF file. Imprimir picks layout A or B from the customer's VAT condition, while
' PDF_PEDIDOS always uses layout A. Both layouts are connected to SQL Server through the report's
' own data source and receive the REGISTRO_CUIT, NUMERO_LOCAL and REGISTRO keys as parameters.
' Their taxes subreport is fed an in-memory table built here. For layout A that table holds
' per-rate VAT totals and header tax totals computed from the database, followed by the stored tax
' rows; layout B gets only the stored rows.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Friend Class oMovimientos_ventas_pedidos_imprimir

  ''' <summary>
  ''' Shows the order in the shared viewer form. Customers whose VAT condition is
  ''' RESPONSABLE_INSCRIPTO_A get layout A, with VAT broken out per rate; every other condition gets
  ''' layout B.
  ''' </summary>
  Public Shared Sub Imprimir(ByVal numero_local As Byte, ByVal Registro As Integer)

    If Fenix_Datos_GT.oVENTAS_PEDIDOS.SELECT_CONDICION_IVA(numero_local, Registro) = Fenix_Datos_GT.mTiposGeneral.TiposCondicionIVAClientesENUM.RESPONSABLE_INSCRIPTO_A Then
      My.Forms.frmReportesViewer.crv.ReportSource = CrearReportDocumentPresupuestoA(numero_local, Registro)
    Else
      My.Forms.frmReportesViewer.crv.ReportSource = CrearReportDocumentPresupuestoB(numero_local, Registro)
    End If

    My.Forms.frmReportesViewer.Text = "PEDIDOS"
    ' ShowDialog blocks until the user closes the viewer, so the report is closed and disposed
    ' only after viewing ends; closing it earlier would leave the viewer with nothing to render.
    My.Forms.frmReportesViewer.ShowDialog()
    ' The report is read back from the viewer rather than kept in a local, then released along
    ' with the form; disposing the My.Forms default instance makes the next access create a fresh
    ' viewer.
    Dim rd As ReportDocument = CType(My.Forms.frmReportesViewer.crv.ReportSource, ReportDocument)
    rd.Close()
    rd.Dispose()
    My.Forms.frmReportesViewer.Dispose()

  End Sub

  ''' <summary>
  ''' Writes layout A as a PDF to Carpeta and NombreArchivo joined by a backslash, whatever the
  ''' customer's VAT condition. Carpeta is expected without a trailing backslash, since one is
  ''' inserted here.
  ''' </summary>
  Public Shared Sub PDF_PEDIDOS(ByVal numero_local As Byte, ByVal registro As Integer, ByVal Carpeta As String, ByVal NombreArchivo As String)

    Dim rd As ReportDocument = CrearReportDocumentPresupuestoA(numero_local, registro)

    Try

      Dim CrDiskFileDestinationOptions As New DiskFileDestinationOptions()
      Dim CrFormatTypeOptions As New PdfRtfWordFormatOptions()

      CrDiskFileDestinationOptions.DiskFileName = Carpeta & "\" & NombreArchivo

      With rd.ExportOptions
        .ExportDestinationType = ExportDestinationType.DiskFile
        .ExportFormatType = ExportFormatType.PortableDocFormat
        .DestinationOptions = CrDiskFileDestinationOptions
        .FormatOptions = CrFormatTypeOptions
      End With

      ' Export runs the report's data retrieval at this point, so connection or parameter failures
      ' surface here and land in the Catch.
      rd.Export()
      rd.Close()

    Catch ex As Exception

      ' The report is closed on failure too, so the engine releases it before the exception is
      ' passed on to the caller.
      rd.Close()
      Throw ex

    End Try

    rd = Nothing

  End Sub

#Region "Funciones Privadas"

  ''' <summary>
  ''' Builds layout A. Each computed tax row is added only when its sum is neither NULL nor zero.
  ''' SUM over no matching rows returns NULL, so a rate that is absent from the order produces no
  ''' row.
  ''' </summary>
  Private Shared Function CrearReportDocumentPresupuestoA(ByVal numero_local As Byte, ByVal Registro As Integer) As ReportDocument

    Dim Ds As New DataSetMovimientos_ventas_pedidos_imprimir

    Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

      cn.Open()

      ' Sums the VAT of the order's 21% items. The rate is concatenated into the SQL from the
      ' enum, while the other filters are parameters. Example: two items at this rate with
      ' IMPORTE_IVA 21 and 42 give one row with RENGLON -21 and IMPORTE 63.
      Using cmd As New SqlCommand("SELECT SUM(IMPORTE_IVA) FROM VENTAS_PEDIDOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND TIPO_PORCENTAJE_IVA = " & Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.VEINTIUNO, cn)

        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        cmd.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
        cmd.Parameters.AddWithValue("@REGISTRO", Registro)

        ' The reader is closed before the next command runs on the same connection, since a
        ' SqlConnection allows only one open reader unless MARS is enabled.
        Dim Dr As SqlDataReader = cmd.ExecuteReader()
        If Dr.Read Then
          If Dr.Item(0) IsNot System.DBNull.Value Then
            If CDec(Dr.Item(0)) <> 0 Then
              Dim Row As DataSetMovimientos_ventas_pedidos_imprimir.VENTAS_PEDIDOS_IMPUESTOSRow = Ds.VENTAS_PEDIDOS_IMPUESTOS.NewVENTAS_PEDIDOS_IMPUESTOSRow
              ' Each computed row carries a fixed negative RENGLON: -21, -10 and -27 for the VAT
              ' rates, and -99, -98 and -97 for the header taxes.
              Row.RENGLON = -21
              Row.DESCRIPCION = "IVA 21%"
              Row.IMPORTE = CDec(Dr.Item(0))
              Ds.VENTAS_PEDIDOS_IMPUESTOS.Rows.Add(Row)
            End If
          End If
        End If

        Dr.Close()

      End Using

      ' Same pattern for the 10.5% rate, stored with RENGLON -10.
      Using cmd As New SqlCommand("SELECT SUM(IMPORTE_IVA) FROM VENTAS_PEDIDOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND TIPO_PORCENTAJE_IVA = " & Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.DIEZ_Y_MEDIO, cn)

        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        cmd.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
        cmd.Parameters.AddWithValue("@REGISTRO", Registro)

        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read Then
          If dr.Item(0) IsNot System.DBNull.Value Then
            If CDec(dr.Item(0)) <> 0 Then
              Dim Row As DataSetMovimientos_ventas_pedidos_imprimir.VENTAS_PEDIDOS_IMPUESTOSRow = Ds.VENTAS_PEDIDOS_IMPUESTOS.NewVENTAS_PEDIDOS_IMPUESTOSRow
              Row.RENGLON = -10
              Row.DESCRIPCION = "IVA 10.5%"
              Row.IMPORTE = CDec(dr.Item(0))
              Ds.VENTAS_PEDIDOS_IMPUESTOS.Rows.Add(Row)
            End If
          End If
        End If

        dr.Close()

      End Using

      ' The 27% rate, with RENGLON -27. This block and the ones after it use the typed Add method
      ' instead of Rows.Add, which appends the row the same way.
      Using cmd As New SqlCommand("SELECT SUM(IMPORTE_IVA) FROM VENTAS_PEDIDOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND TIPO_PORCENTAJE_IVA = " & Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.VEINTISIETE, cn)

        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        cmd.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
        cmd.Parameters.AddWithValue("@REGISTRO", Registro)

        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read Then
          If dr.Item(0) IsNot System.DBNull.Value Then
            If CDec(dr.Item(0)) <> 0 Then
              Dim Row As DataSetMovimientos_ventas_pedidos_imprimir.VENTAS_PEDIDOS_IMPUESTOSRow = Ds.VENTAS_PEDIDOS_IMPUESTOS.NewVENTAS_PEDIDOS_IMPUESTOSRow
              Row.RENGLON = -27
              Row.DESCRIPCION = "IVA 27%"
              Row.IMPORTE = CDec(dr.Item(0))
              Ds.VENTAS_PEDIDOS_IMPUESTOS.AddVENTAS_PEDIDOS_IMPUESTOSRow(Row)
            End If
          End If
        End If

        dr.Close()

      End Using

      ' The remaining three sums read tax amounts from the VENTAS_PEDIDOS header instead of the
      ' items, using the same three filters. They total every header row that matches.
      Using cmd As New SqlCommand("SELECT SUM(IMPORTE_IMPUESTOS_INTERNOS) FROM VENTAS_PEDIDOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)

        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        cmd.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
        cmd.Parameters.AddWithValue("@REGISTRO", Registro)

        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read Then
          If dr.Item(0) IsNot System.DBNull.Value Then
            If CDec(dr.Item(0)) <> 0 Then
              Dim Row As DataSetMovimientos_ventas_pedidos_imprimir.VENTAS_PEDIDOS_IMPUESTOSRow = Ds.VENTAS_PEDIDOS_IMPUESTOS.NewVENTAS_PEDIDOS_IMPUESTOSRow
              Row.RENGLON = -99
              Row.DESCRIPCION = "IMPUESTOS INTERNOS"
              Row.IMPORTE = CDec(dr.Item(0))
              Ds.VENTAS_PEDIDOS_IMPUESTOS.AddVENTAS_PEDIDOS_IMPUESTOSRow(Row)
            End If
          End If
        End If

        dr.Close()

      End Using

      Using cmd As New SqlCommand("SELECT SUM(IMPORTE_IMPUESTO_ICLYGN) FROM VENTAS_PEDIDOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)

        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        cmd.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
        cmd.Parameters.AddWithValue("@REGISTRO", Registro)

        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read Then
          If dr.Item(0) IsNot System.DBNull.Value Then
            If CDec(dr.Item(0)) <> 0 Then
              Dim Row As DataSetMovimientos_ventas_pedidos_imprimir.VENTAS_PEDIDOS_IMPUESTOSRow = Ds.VENTAS_PEDIDOS_IMPUESTOS.NewVENTAS_PEDIDOS_IMPUESTOSRow
              Row.RENGLON = -98
              Row.DESCRIPCION = "ITC"
              Row.IMPORTE = CDec(dr.Item(0))
              Ds.VENTAS_PEDIDOS_IMPUESTOS.AddVENTAS_PEDIDOS_IMPUESTOSRow(Row)
            End If
          End If
        End If

        dr.Close()

      End Using

      Using cmd As New SqlCommand("SELECT SUM(IMPORTE_IMPUESTO_TH) FROM VENTAS_PEDIDOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)

        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        cmd.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
        cmd.Parameters.AddWithValue("@REGISTRO", Registro)

        Dim dr As SqlDataReader = cmd.ExecuteReader()
        If dr.Read Then
          If dr.Item(0) IsNot System.DBNull.Value Then
            If CDec(dr.Item(0)) <> 0 Then
              Dim Row As DataSetMovimientos_ventas_pedidos_imprimir.VENTAS_PEDIDOS_IMPUESTOSRow = Ds.VENTAS_PEDIDOS_IMPUESTOS.NewVENTAS_PEDIDOS_IMPUESTOSRow
              Row.RENGLON = -97
              Row.DESCRIPCION = "DIOXIDO DE CARBONO"
              Row.IMPORTE = CDec(dr.Item(0))
              Ds.VENTAS_PEDIDOS_IMPUESTOS.AddVENTAS_PEDIDOS_IMPUESTOSRow(Row)
            End If
          End If
        End If

        dr.Close()

      End Using


      ' Stored tax rows come after the computed ones, because Fill adds to the rows already in the
      ' table rather than clearing it.
      Using da As SqlDataAdapter = New SqlDataAdapter("SELECT * FROM VENTAS_PEDIDOS_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
        da.SelectCommand.Parameters.AddWithValue("@REGISTRO", Registro)
        da.Fill(Ds.VENTAS_PEDIDOS_IMPUESTOS)
      End Using

      For Each r As DataSetMovimientos_ventas_pedidos_imprimir.VENTAS_PEDIDOS_IMPUESTOSRow In Ds.VENTAS_PEDIDOS_IMPUESTOS.Rows

        r.IMPORTE = r.IMPORTE

      Next

    End Using

    Dim Rpt As New crMovimientos_ventas_pedidos_imprimirA

    ' Refresh runs before the connection, the data source and the parameter values are set.
    ' Calling it afterwards would discard the parameter values.
    Rpt.Refresh()

    ' Points the report's own data source at the current server, database and credentials, since
    ' the report is connected to SQL Server in addition to the in-memory table.
    Rpt.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, _
                                                    Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, _
                                                    Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)

    Rpt.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)

    ' Only the taxes subreport takes the in-memory table. The name must match the subreport's name
    ' in the report.
    Rpt.Subreports.Item("VENTAS_PEDIDOS_IMPUESTOS").SetDataSource(Ds.Tables("VENTAS_PEDIDOS_IMPUESTOS"))

    Rpt.VerifyDatabase()

    ' The report receives the same three keys that were used for the tax queries, so the main body
    ' and the tax lines describe the same order.
    Rpt.SetParameterValue("REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
    Rpt.SetParameterValue("NUMERO_LOCAL", numero_local)
    Rpt.SetParameterValue("REGISTRO", Registro)
    ' This is the only parameter that differs from layout B, which uses FACTURA PROFORMA.
    Rpt.SetParameterValue("TITULO_COMPROBANTE", "PEDIDO DE VENTA")
    Rpt.SetParameterValue("DECIMALES_PRECIO", Fenix_Datos_GT.mVariablesGlobales.DECIMALES_PRECIO)
    Rpt.SetParameterValue("DECIMALES_CANTIDAD", Fenix_Datos_GT.mVariablesGlobales.DECIMALES_CANTIDAD)

    Rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

    Return Rpt

  End Function

  ''' <summary>
  ''' Builds layout B for customers outside RESPONSABLE_INSCRIPTO_A. The subreport gets only the
  ''' stored tax rows, with no per-rate VAT or header tax lines. The connection and parameter steps
  ''' follow the same order as in layout A.
  ''' </summary>
  Private Shared Function CrearReportDocumentPresupuestoB(ByVal numero_local As Byte, ByVal Registro As Integer) As ReportDocument

    Dim Ds As New DataSetMovimientos_ventas_pedidos_imprimir

    Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

      cn.Open()

      Using da As SqlDataAdapter = New SqlDataAdapter("SELECT * FROM VENTAS_PEDIDOS_IMPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
        da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
        da.SelectCommand.Parameters.AddWithValue("@REGISTRO", Registro)
        da.Fill(Ds.VENTAS_PEDIDOS_IMPUESTOS)
      End Using

      For Each r As DataSetMovimientos_ventas_pedidos_imprimir.VENTAS_PEDIDOS_IMPUESTOSRow In Ds.VENTAS_PEDIDOS_IMPUESTOS.Rows

        r.IMPORTE = r.IMPORTE

      Next

    End Using

    Dim Rpt As New crMovimientos_ventas_pedidos_imprimirB

    Rpt.Refresh()

    Rpt.DataSourceConnections.Item(0).SetConnection(Fenix_Datos_GT.mDB.SERVIDOR_SET_CONECTION_CRYSTAL, _
                                                    Fenix_Datos_GT.mDB.NOMBRE_BASE_DATOS, _
                                                    Fenix_Datos_GT.mDB.INTEGRATED_SECURITY)

    Rpt.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)

    Rpt.Subreports.Item("VENTAS_PEDIDOS_IMPUESTOS").SetDataSource(Ds.Tables("VENTAS_PEDIDOS_IMPUESTOS"))

    Rpt.VerifyDatabase()

    Rpt.SetParameterValue("REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
    Rpt.SetParameterValue("NUMERO_LOCAL", numero_local)
    Rpt.SetParameterValue("REGISTRO", Registro)
    Rpt.SetParameterValue("TITULO_COMPROBANTE", "FACTURA PROFORMA")
    Rpt.SetParameterValue("DECIMALES_PRECIO", Fenix_Datos_GT.mVariablesGlobales.DECIMALES_PRECIO)
    Rpt.SetParameterValue("DECIMALES_CANTIDAD", Fenix_Datos_GT.mVariablesGlobales.DECIMALES_CANTIDAD)

    Rpt.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

    Return Rpt

  End Function

  ''' <summary>
  ''' Counts the distinct VAT rates in VENTAS_PEDIDOS_ITEMS for a registro, leaving out EXENTO and
  ''' NO_GRAVADO. For example, rates 21%, 10.5% and EXENTO give 2. No matching rows give 0.
  ''' </summary>
  Public Shared Function CantidadAlicuotasIVAVentasFacturasItems(ByVal registro As Long) As Integer

    Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

      cn.Open()

      Dim cantidad As Integer = 0

      ' Unlike the other queries, this one filters only by REGISTRO_CUIT and REGISTRO, not by
      ' NUMERO_LOCAL. Items with the same REGISTRO from different locals are therefore counted
      ' together.
      Using cmd As New SqlCommand("SELECT TIPO_PORCENTAJE_IVA FROM VENTAS_PEDIDOS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO GROUP BY TIPO_PORCENTAJE_IVA", cn)

        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
        cmd.Parameters.AddWithValue("@REGISTRO", registro)

        Dim reader As SqlDataReader = cmd.ExecuteReader()
        Do While reader.Read

          ' The column value is converted through Byte, so rate codes must fit in 0 to 255. A NULL
          ' rate would make CByte throw.
          Dim TipoPorcentajeIvaEnum As Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM = CType(CByte(reader.Item("TIPO_PORCENTAJE_IVA")), Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM)

          Select Case TipoPorcentajeIvaEnum

            ' The empty Case branches skip EXENTO and NO_GRAVADO. GROUP BY already returns each
            ' rate once, so every other rate adds exactly one.
            Case Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.EXENTO

            Case Fenix_Datos_GT.mTiposGeneral.TiposPorcentajeIvaENUM.NO_GRAVADO

            Case Else

              cantidad = cantidad + 1

          End Select

        Loop

      End Using

      ' Returning inside the Using still disposes the connection.
      Return cantidad

    End Using

  End Function

#End Region

End Class
