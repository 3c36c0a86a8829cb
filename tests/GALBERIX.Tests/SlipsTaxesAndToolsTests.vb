' Drives three GALBERIX screens on a station database and checks what they leave in the database
' or on screen. Each instance builds its station through PointOfSaleTests.Estacion with its own
' Cajero, which answers the screens' dialogs and records their messages, and Dispose releases it
' and resets the licence expiry. Every test seeds rows with Ejecutar, opens a form or clicks a
' menu item, then reads the result back with Leer or from the form. Sharing the mDB collection
' makes xUnit run these tests one after another with the other classes in it, never alongside
' them.
Imports Fenix_Datos_GT
Imports Xunit

' The F.2002 balance with a credit note, Herramientas > Otros > Depurar
' proveedores no utilizados, and the branch menu's Corregir último número remito, each through its
' own screen on a station made by PointOfSaleTests.Estacion.
<Collection("mDB")>
Public Class SlipsTaxesAndToolsTests
    Implements IDisposable

    Private ReadOnly cajero As New PointOfSaleTests.Cajero()

    ''' <summary>
    ''' Local 1 matches the NUMERO_LOCAL of the sales documents and slips the tests insert.
    ''' </summary>
    Public Sub New()
        mDB.P_NUMERO_LOCAL = 1
        PointOfSaleTests.Estacion("GTSL", cajero)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        cajero.Dispose()
        ' Returns this shared global to Date.MinValue so a value set during one test does not
        ' carry into the next.
        oDatosLicencia.FECHA_VENCE_LICENCIA_VARIABLE = Date.MinValue
    End Sub

    <Fact>
    Public Sub F2002_takes_the_credit_notes_VAT_off_the_balance()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_ITEMS_VENTA (REGISTRO_CUIT, CODIGO, DESCRIPCION, TIPO_PORCENTAJE_IVA) VALUES (@R, 'ALF', 'ALFAJOR', 2)")
        ' Invoice B for 2000 + 420 of VAT and credit note B for 1000 + 210, today.
        For Each c In {New Object() {1, 6, 2000}, New Object() {2, 11, 1000}}
            ' c(2) * 0.21 gives each line's VAT, 420 for the invoice and 210 for the credit note;
            ' c(0) is the record and c(1) the document type.
            PointOfSaleTests.Ejecutar("INSERT INTO VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, TIPO_COMPROBANTE, FECHA, CONDICION_IVA, ANULADO) VALUES (@R, 1, " & c(0) & ", " & c(1) & ", '" & Format(Today, "yyyyMMdd") & "', 5, 0)",
                                      "INSERT INTO VENTAS_FACTURAS_ITEMS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, CODIGO_ACTIVIDAD, TIPO_PORCENTAJE_IVA, IMPORTE_GRAVADO, IMPORTE_EXENTO, IMPORTE_NO_GRAVADO, IMPORTE_IVA) VALUES (@R, 1, " & c(0) & ", 1, 'ALF', '', 2, " & c(2) & ", 0, 0, " & c(2) * 0.21 & ")")
        Next
        ' Cleared here so the empty check below counts only messages raised while the F.2002
        ' screen works.
        cajero.Mensajes.Clear()
        Using f As New GALBERIX.frmListados_ddjj_f2002_calculos()
            f.PERIODO = Format(Today, "MM/yyyy")
            f.Show()
            ' Messages are pumped until the form turns Enabled, for at most 60 seconds, so its
            ' calculation has finished before the asserts read it.
            Dim limite = Now.AddSeconds(60)
            While Not f.Enabled AndAlso Now < limite
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Assert.Empty(cajero.Mensajes)
            ' 420 - 210.
            Assert.Equal(Format(210D, "###,###,##0.00"), f.txtSaldo.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Depurar_proveedores_keeps_a_supplier_with_a_reception()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 201, 'SIN USO')",
                                  "INSERT INTO TABLA_PROVEEDORES (REGISTRO_CUIT, NUMERO, NOMBRE) VALUES (@R, 202, 'CON RECEPCION')",
                                  "INSERT INTO COMPRAS_RECEPCION (REGISTRO_CUIT, REGISTRO, NUMERO_PROVEEDOR) VALUES (@R, 1, 202)")
        Using menu As New GALBERIX.frmMenu()
            menu.Show()
            ' Only supplier 201 should be removed, because a COMPRAS_RECEPCION row refers to 202.
            menu.HerramientasDepurarProveedoresNoUtilizadosToolStripMenuItem.PerformClick()
            menu.Close()
        End Using
        Dim quedan = PointOfSaleTests.Leer("SELECT NUMERO FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @R AND NUMERO IN (201, 202)")
        Assert.Equal({202}, quedan.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub Corregir_ultimo_numero_remito_sets_the_last_R_note()
        PointOfSaleTests.Ejecutar("INSERT INTO TABLA_PUNTOS_VENTA (REGISTRO_CUIT, NUMERO, NUMERO_REMITO_R) VALUES (@R, 9, 40)",
                                  "INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, LETRA, NUMERO1, NUMERO2) VALUES (@R, 1, 1, 'R', 9, 41)",
                                  "INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, LETRA, NUMERO1, NUMERO2) VALUES (@R, 1, 2, 'R', 9, 42)")
        ' Point of sale 9 was seeded with 40 as its last R number while slips 41 and 42 exist, so
        ' the correction should raise it to the highest, 42.
        ZenlaNix.oConfiguracionLocalEmpresa.PUNTO_VENTA_OTROS = 9
        Using menu As New GALBERIX.frmPV_Menu()
            menu.Show()
            menu.CorregirÚltimoNúmeroRemitoToolStripMenuItem.PerformClick()
            menu.Close()
        End Using
        Assert.Equal(42, CInt(PointOfSaleTests.Leer("SELECT NUMERO_REMITO_R FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = @R AND NUMERO = 9").Rows(0)(0)))
    End Sub

End Class
