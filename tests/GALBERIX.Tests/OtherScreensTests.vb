' Screens of 006 written for the start-up and listings issues, against the SQL Server stand-in (127.0.0.1:1433), on
' databases of their own with the tables made by the data layer's CREATE methods: the branch's transmission to the
' central database (frmMovimientos_transmitir_servidor) and the price-list listing (frmListados_archivos_items_listas_precio).
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Xunit

''' <summary>
''' Joins the xUnit "mDB" collection, which the other class here that sets the shared mDB connection
''' settings also joins, so these tests run one at a time and none sees the database switched
''' underneath it.
''' </summary>
<Collection("mDB")>
Public Class OtherScreensTests

    ''' <summary>
    ''' Host and port in the comma form SqlClient takes for a TCP port; every database these tests
    ''' create lives on this one server.
    ''' </summary>
    Private Const SERVIDOR As String = "127.0.0.1,1433"

    ''' <summary>
    ''' Runs one statement inside an open transaction; SqlClient refuses a command on a connection
    ''' with a pending local transaction unless the command carries that transaction, hence the
    ''' third argument.
    ''' </summary>
    Private Shared Sub Ejecutar(ByVal trs As SqlTransaction, ByVal sql As String)
        Using cmd As New SqlCommand(sql, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Reads a single value on a fresh connection of its own, so it sees only committed rows;
    ''' ExecuteScalar returns the first column of the first row, which callers convert with CInt or
    ''' CDec.
    ''' </summary>
    Private Shared Function Escalar(ByVal cadena As String, ByVal sql As String) As Object
        Using cn As New SqlConnection(cadena), cmd As New SqlCommand(sql, cn)
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Creates a database named by the prefix plus eight uppercase hex digits of a new GUID, so
    ''' each call gets a new name, then points the shared mDB settings at it; afterwards mDB and the
    ''' returned string refer to this newest database.
    ''' </summary>
    Private Shared Function NuevaBase(ByVal prefijo As String) As String
        Dim base = prefijo & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpperInvariant()
        oSQLServerManagement.CREATE_DATABASE(SERVIDOR, "", base, "", "sa", "standin")
        mDB.ParametrosConexionBaseDatos(SERVIDOR, "", "sa", "standin", base)
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' All table creations share one transaction: if any CREATE throws, Commit is never
            ' reached and disposing the connection rolls back the batch, so no partial schema is
            ' left.
            Dim trs = cn.BeginTransaction()
            oASIENTOS_TESORERIA.CREATE(trs)
            oASIENTOS_TESORERIA_IMPUTACIONES.CREATE(trs)
            oASIENTOS_TESORERIA_CHEQUES_PROPIOS.CREATE(trs)
            oASIENTOS_TESORERIA_CHEQUES_TERCEROS.CREATE(trs)
            oASIENTOS_TESORERIA_TARJETAS_DEBITO.CREATE(trs)
            oASIENTOS_TESORERIA_RETENCION_IVA.CREATE(trs)
            oASIENTOS_TESORERIA_RETENCION_IIBB.CREATE(trs)
            oASIENTOS_TESORERIA_TARJETAS_CREDITO.CREATE(trs)
            oASIENTOS_TESORERIA_VALES_COMPRA.CREATE(trs)
            oENVIANDO_ASIENTOS_TESORERIA.CREATE(trs)
            oENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES.CREATE(trs)
            oENVIANDO_ASIENTOS_TESORERIA_CHEQUES_PROPIOS.CREATE(trs)
            oENVIANDO_ASIENTOS_TESORERIA_CHEQUES_TERCEROS.CREATE(trs)
            oENVIANDO_ASIENTOS_TESORERIA_TARJETAS_DEBITO.CREATE(trs)
            oENVIANDO_ASIENTOS_TESORERIA_RETENCION_IVA.CREATE(trs)
            oENVIANDO_ASIENTOS_TESORERIA_RETENCION_IIBB.CREATE(trs)
            oVENTAS_FACTURAS.CREATE(trs)
            oVENTAS_FACTURAS_ITEMS.CREATE(trs)
            oVENTAS_FACTURAS_IMPUESTOS.CREATE(trs)
            oVENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.CREATE(trs)
            oVENTAS_FACTURAS_REMITOS.CREATE(trs)
            oVENTAS_REMITOS.CREATE(trs)
            oVENTAS_REMITOS_ITEMS.CREATE(trs)
            oCIERRES_CAJA.CREATE(trs)
            oTABLA_LISTAS_PRECIOS.CREATE(trs)
            oTABLA_FAMILIAS_ITEMS.CREATE(trs)
            oTABLA_ITEMS_VENTA.CREATE(trs)
            oTABLA_ITEMS_VENTA_PRECIOS.CREATE(trs)
            trs.Commit()
        End Using
        Return mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue)
    End Function

    <Fact>
    Public Sub Transmitir_copia_al_central_lo_pendiente_del_local_con_sus_lineas_y_lo_marca()
        ' The central database's name must be read right here, before the second NuevaBase points
        ' mDB at the local one; the central link is then set from this saved name while mDB stays
        ' on the local database.
        Dim central = NuevaBase("GT_CENTRAL_")
        Dim baseCentral = mDB.NOMBRE_BASE_DATOS
        Dim local = NuevaBase("GT_LOCAL_")
        oDBCentral.ParametrosConexionBaseDatosCentral(SERVIDOR, "", "sa", "standin", baseCentral)
        ' Every row inserted below carries REGISTRO_CUIT 7, so the shared company register is set
        ' to match.
        mDB.REGISTRO_CUIT = 7

        Using cn As New SqlConnection(local)
            cn.Open()
            Dim trs = cn.BeginTransaction()
            ' Invoice 1 of local 1 is pending with one line; invoice 2 went in an earlier transmission.
            Ejecutar(trs, "INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, IMPORTE_TOTAL, NUMERO_TRANSMISION) VALUES (7, 1, 1, '20260301', 121, 0)")
            Ejecutar(trs, "INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, IMPORTE_TOTAL, NUMERO_TRANSMISION) VALUES (7, 1, 2, '20260301', 50, 4)")
            Ejecutar(trs, "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, CANTIDAD) VALUES (7, 1, 1, 1, 'A1', 2)")
            ' A pending treasury entry of the same local.
            Ejecutar(trs, "INSERT INTO ASIENTOS_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA) VALUES (7, 1, 9, '20260301')")
            trs.Commit()
        End Using

        Using frm As New GALBERIX.frmMovimientos_transmitir_servidor()
            ' The expected 2 matches the two pending records inserted above, invoice 1 and
            ' treasury entry 9; invoice 2, already holding transmission 4, is not expected to be
            ' sent.
            Assert.Equal(2, frm.TRANSMITIR(1))
            ' Nothing is left pending, so a second run sends nothing.
            Assert.Equal(0, frm.TRANSMITIR(1))
        End Using

        ' Invoice 1 is expected under transmission number 5, one past the 4 that invoice 2 holds,
        ' and invoice 2 must be absent from the central database.
        Assert.Equal(1, CInt(Escalar(central, "SELECT COUNT(*) FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = 7 AND NUMERO_LOCAL = 1 AND REGISTRO = 1 AND NUMERO_TRANSMISION = 5")))
        Assert.Equal(0, CInt(Escalar(central, "SELECT COUNT(*) FROM VENTAS_FACTURAS WHERE REGISTRO = 2")))
        Assert.Equal(2D, CDec(Escalar(central, "SELECT CANTIDAD FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = 7 AND NUMERO_LOCAL = 1 AND REGISTRO = 1 AND RENGLON = 1")))
        Assert.Equal(1, CInt(Escalar(central, "SELECT COUNT(*) FROM ASIENTOS_TESORERIA WHERE REGISTRO = 9")))
        ' The local invoice 1 must carry the same number 5; that stamp is what the second
        ' TRANSMITIR above relies on to send nothing.
        Assert.Equal(5, CInt(Escalar(local, "SELECT NUMERO_TRANSMISION FROM VENTAS_FACTURAS WHERE REGISTRO = 1")))
        ' What was staged for sending is cleared once the central database has it.
        Assert.Equal(0, CInt(Escalar(local, "SELECT COUNT(*) FROM ENVIANDO_ASIENTOS_TESORERIA")))
    End Sub

    <Fact>
    Public Sub Precios_por_lista_muestra_los_items_activos_con_el_precio_de_cada_lista_elegida()
        Dim local = NuevaBase("GT_PRECIOS_")
        mDB.REGISTRO_CUIT = 7
        Using cn As New SqlConnection(local)
            cn.Open()
            Dim trs = cn.BeginTransaction()
            Ejecutar(trs, "INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (7, 1, 'MAYORISTA')")
            Ejecutar(trs, "INSERT INTO TABLA_LISTAS_PRECIOS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (7, 2, 'MINORISTA')")
            Ejecutar(trs, "INSERT INTO TABLA_FAMILIAS_ITEMS (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (7, 3, 'BEBIDAS')")
            ' Both items are in family 3; A1 is active and has a price in each list, while B1 is
            ' inactive and has no prices, so only A1 may reach the listing.
            Ejecutar(trs, "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, CODIGO_FAMILIA, ACTIVO) VALUES (7, 'A1', 'AGUA', 3, 1)")
            Ejecutar(trs, "INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, CODIGO_FAMILIA, ACTIVO) VALUES (7, 'B1', 'BAJA', 3, 0)")
            Ejecutar(trs, "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (7, 'A1', 1, 10)")
            Ejecutar(trs, "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO) VALUES (7, 'A1', 2, 12.5)")
            trs.Commit()
        End Using

        Dim filas As New List(Of String)
        ' The on-screen listing opens as a dialog: read its grid and close it.
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   ' The open forms are copied to a list first, because closing
                                   ' one inside the loop changes Application.OpenForms.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If TypeOf f Is GALBERIX.frmListados_archivos_items_listas_precio_pantalla_no_agrupado AndAlso f.Visible Then
                                           Dim dg = CType(f, GALBERIX.frmListados_archivos_items_listas_precio_pantalla_no_agrupado).dg
                                           For Each r As DataGridViewRow In dg.Rows
                                               ' Each row becomes code, first-list price and
                                               ' second-list price, formatted with the pattern 0.##
                                               ' under the invariant culture, so 10 prints as 10
                                               ' and 12.5 as 12.5 on any machine.
                                               filas.Add(r.Cells("dgcCodigo").Value.ToString & " " & CDec(r.Cells("dgc2Precio1").Value).ToString("0.##", Globalization.CultureInfo.InvariantCulture) & " " & CDec(r.Cells("dgc2Precio2").Value).ToString("0.##", Globalization.CultureInfo.InvariantCulture))
                                           Next
                                           ' Closing the dialog ends its modal loop, which lets
                                           ' PerformClick return.
                                           f.Close()
                                       End If
                                   Next
                               End Sub
        reloj.Start()
        Using frm As New GALBERIX.frmListados_archivos_items_listas_precio()
            frm.Show()
            ' List 1 feeds the first price column and list 2 the second, so dgc2Precio1 holds the
            ' MAYORISTA price and dgc2Precio2 the MINORISTA price.
            frm.cboLista1.SelectedValue = 1
            frm.cboLista2.SelectedValue = 2
            frm.PantallaToolStripButton.PerformClick()
        End Using
        reloj.Dispose()

        ' Only A1 is expected, with 10 from list 1 and 12.5 from list 2; a row for B1 or swapped
        ' prices fails the comparison.
        Assert.Equal(New String() {"A1 10 12.5"}, filas.ToArray())
    End Sub

End Class
