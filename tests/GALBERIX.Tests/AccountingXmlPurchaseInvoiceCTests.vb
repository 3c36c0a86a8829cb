' Drives the accounting XML export screen over purchase invoices written straight into the tables,
' then reads back the file the screen saved and checks the balances of the purchases entry. The
' constructor sets local number 1 and lets PointOfSaleTests.Estacion prepare the station for the
' Cajero, which answers modal screens by form name. Dispose releases the Cajero. The DialogForm
' action must be registered before Procesar is clicked, so that the folder browser picks the fresh
' temporary folder the test later reads from.
Imports Fenix_Datos_GT
Imports Xunit

' Listados > Contabilidad > Archivo de asientos XML: the purchases entry takes purchase invoices C
' (type 1) as it takes invoices A.
<Collection("mDB")>
Public Class AccountingXmlPurchaseInvoiceCTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTAX", cajero)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
    End Sub

    <Fact>
    Public Sub Purchases_entry_counts_the_invoice_C()
        ' Plan of accounts and purchase imputations: IVA, PROVEEDORES, COMPRAS.
        For Each c In {"1.1.1 IVA CREDITO FISCAL", "2.1.2 PROVEEDORES", "5.1.3 COMPRAS"}
            ' Each account string is split by position. For "5.1.3 COMPRAS" the code is "5.1.3"
            ' (characters 0 to 4), the description is "COMPRAS" (from character 6) and the
            ' imputation TIPO is the digit 3 at character 4. So IVA, PROVEEDORES and COMPRAS get
            ' types 1, 2 and 3.
            PointOfSaleTests.Ejecutar("INSERT INTO TABLA_CUENTAS_CONTABLES (REGISTRO_CUIT, CODIGO, DESCRIPCION) VALUES (@R, '" & c.Substring(0, 5) & "', '" & c.Substring(6) & "')",
                                      "INSERT INTO TABLA_IMPUTACIONES_CONTABLES_COMPRAS (REGISTRO_CUIT, TIPO, CODIGO_IMPUTACION) VALUES (@R, " & c.Substring(4, 1) & ", '" & c.Substring(0, 5) & "')")
        Next
        ' Invoice A (type 5) of 1.000 + VAT 210, and invoice C (type 1) of 2 x 1.250 with no VAT.
        PointOfSaleTests.Ejecutar("INSERT INTO COMPRAS_FACTURAS (REGISTRO_CUIT, REGISTRO, TIPO_COMPROBANTE, LETRA, NUMERO1, NUMERO2, FECHA, FECHA_CONTABLE, NUMERO_PROVEEDOR, IMPORTE_GRAVADO, IMPORTE_IVA, IMPORTE_IVA_COMPUTABLE, IMPORTE_TOTAL) VALUES (@R, 1, 5, 'A', 1, 1, '20261110', '20261110', 1, 1000, 210, 210, 1210), (@R, 2, 1, 'C', 1, 2, '20261115', '20261115', 1, 2500, 0, 0, 2500)",
                                  "INSERT INTO COMPRAS_FACTURAS_ITEMS (REGISTRO_CUIT, REGISTRO, RENGLON, TIPO_CONCEPTO, CODIGO, CANTIDAD, PRECIO, IMPORTE_GRAVADO, IMPORTE_TOTAL) VALUES (@R, 1, 1, 1, 'X', 1, 1000, 1000, 1210), (@R, 2, 1, 1, 'X', 2, 1250, 2500, 2500)")
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "gt-asientos-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        cajero.Acciones("DialogForm") = Sub(f)
                                            Dim arbol = f.Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "FolderBrowserTreeView")
                                            ' Mono's folder browser: the path is written to the
                                            ' FolderBrowserDialog reached through the tree's
                                            ' private parentDialog field.
                                            CType(arbol.GetType().GetField("parentDialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(arbol), FolderBrowserDialog).SelectedPath = carpeta
                                            f.DialogResult = DialogResult.OK
                                        End Sub
        Using f As New GALBERIX.frmListados_contabilidad_archivos_asientos_xml()
            f.Show()
            f.txtPeriodo.Text = "11/2026"
            For Each item As ListViewItem In f.lv.Items
                ' Only the purchases entry type stays checked, so the export runs for purchases
                ' alone.
                item.Checked = item.Name = CStr(mTiposGeneral.TiposAsientosENUM.TIPO_ASIENTO_COMPRA)
            Next
            f.ProcesarToolStripButton1.PerformClick()
        End Using
        ' Each ASIENTOS2 element becomes one entry, keyed by its DESCRIPCION and holding its DEBE
        ' and HABER values in document order, parsed with the invariant culture. Two lines with
        ' the same description would make ToDictionary throw.
        Dim lineas = XDocument.Load(IO.Path.Combine(carpeta, "COMPRAS 2026-11.XML")).Descendants().Where(Function(e) e.Name.LocalName = "ASIENTOS2").
            ToDictionary(Function(e) e.Elements().First(Function(c) c.Name.LocalName = "DESCRIPCION").Value,
                         Function(e) e.Elements().Where(Function(c) c.Name.LocalName = "DEBE" OrElse c.Name.LocalName = "HABER").Select(Function(c) Decimal.Parse(c.Value, Globalization.CultureInfo.InvariantCulture)).ToArray())
        ' Suppliers are credited with both totals, 1210 + 2500 = 3710. Purchases are debited 1000
        ' + 2500 = 3500, so the C invoice counts in full. Only invoice A's 210 reaches the VAT
        ' credit.
        Assert.Equal({0D, 3710D}, lineas("PROVEEDORES"))
        Assert.Equal({3500D, 0D}, lineas("COMPRAS"))
        Assert.Equal({210D, 0D}, lineas("IVA CREDITO FISCAL"))
    End Sub
End Class
