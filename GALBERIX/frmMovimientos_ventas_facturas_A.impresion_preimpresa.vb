' Prints a type A invoice on a preprinted form through a Windows printer. Once VALIDA_DATOS
' passes, it loads the company's voucher layout as XML, finds the VB6-compatible Printer for the
' chosen name and works out how many detail lines fit on a sheet. GrabarFacturaPreimpresa numbers
' and saves the invoice from the point-of-sale counter before anything is printed. The form then
' hides with CANCELADO False.
Partial Public Class frmMovimientos_ventas_facturas_A

   Private Sub cmdImprimirImpresoraWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimirImpresoraWindows.Click

      If (VALIDA_DATOS()) Then

         Dim oClassFormatoComprobanteXML As New ClassFormatoComprobanteXML

         oClassFormatoComprobanteXML.CadenaXML = oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_A(mDB.REGISTRO_CUIT)

         Dim impresora_windows As String

         ' An empty name from the printer dialog skips both saving and printing, and leaves the
         ' form open with CANCELADO unchanged.
         impresora_windows = oMovimientosVentasFacturacion.ShowDialogoPrinterName(oConfiguracionLocalEmpresa.IMPRESORA_FACTURAS_ELECTRONICAS)

         If (impresora_windows <> "") Then

            Dim _PRINTER As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer = Nothing

            For Each _impresora_windows As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer In Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printers
               If _impresora_windows.DeviceName = impresora_windows Then
                  ' ScaleHeight below is measured in the unit this ScaleMode selects, which must
                  ' match the layout's heights and line spacing.
                  _impresora_windows.ScaleMode = 7
                  _PRINTER = _impresora_windows

               End If
            Next

            ' Sheet height less the header and totals heights, divided by line spacing and
            ' truncated: 27.9, 9, 5 and 0.5 give Fix(27.8) = 27. A result below 1 becomes 1 inside
            ' GrabarFacturaPreimpresa.
            Dim LINEAS_DETALLE As Integer = Fix((_PRINTER.ScaleHeight - oClassFormatoComprobanteXML.altura_encabezado - oClassFormatoComprobanteXML.totales_altura) / oClassFormatoComprobanteXML.interlineado_detalle)


            Call GrabarFacturaPreimpresa(LINEAS_DETALLE)

            Try
               Call Imprimir_factura_formulario_preimpreso(impresora_windows, mDB.P_NUMERO_LOCAL, REGISTRO_VENTAS_FACTURAS_GRABADO, oClassFormatoComprobanteXML)

               With frmMovimientos_ventas_facturas_mostrar_numero_factura_generado
                  .txtTipo.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_TIPO_COMPROBANTE)
                  .txtNumero_punto_venta.Text = Format(NUMERO1, "00000")
                  .txtNumero_comprobante.Text = Format(NUMERO2, "00000000")
                  .ShowDialog()
                  .Dispose()
               End With
            Catch ex As Exception
               oMessageBox.MostrarError(
                  mensaje:=ex.Message,
                  titulo:="Imprimir comprobante preimpreso en comprobantes tipo A.",
                  sugerencia:="Aparentemente es un problema con las impresoras instaladas." & vbCrLf &
                              "Como el comprobante ya fue grabado se sugiere resolver el problema, imprimir el comprobante antes de generar comprobantes nuevos.",
                  parent:=Nothing
                  )
            End Try

            ' Set even when printing threw, because the invoice was already saved before the Try.
            CANCELADO = False

            Me.Hide()
         End If

      End If


   End Sub

    ''' <summary>
    ''' Comprobante preimpreso: numera desde el contador del punto de venta, una hoja cada
    ''' lineas_detalle renglones, graba como el comprobante del controlador fiscal y deja el
    ''' ultimo numero usado en el contador.
    ''' </summary>
    Private Sub GrabarFacturaPreimpresa(ByVal lineas_detalle As Integer)
        NUMERO1 = PARAMETRO_PUNTO_VENTA
        NUMERO2 = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(PARAMETRO_PUNTO_VENTA, CType(PARAMETRO_TIPO_COMPROBANTE, Integer)) + 1
        FECHA = Date.Today
        If lineas_detalle < 1 Then lineas_detalle = 1
        ' Sheets needed for the items, at least 1: 25 items at 12 lines a sheet give Ceiling(2.08)
        ' = 3. More than 255 sheets makes CByte throw.
        HOJAS = CByte(Math.Max(1, Math.Ceiling(dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Count / lineas_detalle)))

        GRABAR_FACTURA_CONTROLADOR_FISCAL()

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim ta As SqlClient.SqlTransaction = cn.BeginTransaction
            ' Runs only after the save returned. A counter of 41 and 3 sheets give numbers 42 to
            ' 44 and leave the counter at 44.
            oTABLA_PUNTOS_VENTA.UPDATE_CONTADOR_FACTURAS(ta, PARAMETRO_PUNTO_VENTA, CType(PARAMETRO_TIPO_COMPROBANTE, Short), NUMERO2 + (HOJAS - 1))
            ta.Commit()
        End Using
    End Sub

End Class
