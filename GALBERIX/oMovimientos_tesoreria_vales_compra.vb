' Prints each listed purchase voucher as one page on the legacy VB6 printer that matches the
' system default printer, then marks the printed vouchers as IMPRESO. Control runs in three
' stages: find the printer (stop with a message if none matches), load and print each voucher by
' company and REGISTRO, and finally update the flags in one transaction. Only vouchers that were
' actually loaded and printed are collected in impresos, and only those get marked. Any exception
' while loading, printing or updating ends the run with a single error message.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports System.Drawing.Printing

''' <summary>
''' Prints purchase vouchers (vales de compra) on the default printer, one page each, and marks
''' them printed (IMPRESO), which the voucher screen checks before a first print.
''' </summary>
Class oMovimientos_tesoreria_vales_compra

    ''' <summary>
    ''' Prints the vouchers whose REGISTRO is listed. Zero entries (the callers' arrays carry one
    ''' spare element) and registers not found are skipped.
    ''' </summary>
    Public Shared Sub Imprimir(ByVal registros() As Integer)
        Dim oPrinter As VB6.Printer = Nothing
        ' A new PrinterSettings takes the system default printer's name, and the loop below looks
        ' for the VB6 printer with the same DeviceName.
        Dim prtPrinterDefault As New PrinterSettings
        For Each prtPrinter As VB6.Printer In VB6.Printers
            If prtPrinter.DeviceName = prtPrinterDefault.PrinterName Then
                oPrinter = prtPrinter
                Exit For
            End If
        Next
        If oPrinter Is Nothing Then
            oMessageBox.MostrarError("No hay una impresora predeterminada.", "MOVIMIENTOS > TESORERIA > VALES DE COMPRA > Imprimir")
            Exit Sub
        End If

        Try
            Dim impresos As New List(Of Integer)
            For Each registro As Integer In registros
                If registro = 0 Then Continue For
                Dim dt As New DataTable
                Using da As New SqlClient.SqlDataAdapter(oVALES_COMPRA.SQL & " WHERE VALES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND VALES_COMPRA.REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                    da.Fill(dt)
                End Using
                If dt.Rows.Count = 0 Then Continue For
                Dim vale As DataRow = dt.Rows(0)
                ' NewPage is called only once a voucher has already printed, so the first page is
                ' not blank and skipped registers leave no empty pages.
                If impresos.Count > 0 Then oPrinter.NewPage()

                oPrinter.FontName = "Calibri"
                oPrinter.FontSize = 12.0!
                oPrinter.FontBold = True
                oPrinter.Print(oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
                oPrinter.Print("VALE DE COMPRA Nº " & vale("SERIE").ToString & "-" & Format(CInt(vale("NUMERO")), "00000000"))
                oPrinter.FontBold = False
                oPrinter.FontSize = 10.0!
                oPrinter.Print("Fecha: " & Format(vale("FECHA"), "dd/MM/yyyy"))
                oPrinter.Print("Cliente: " & vale("NUMERO_CLIENTE").ToString & " - " & vale("NOMBRE").ToString)
                oPrinter.FontBold = True
                ' The format adds thousands grouping and two decimals, so 1234.5 prints as
                ' 1,234.50, with separators taken from the current culture.
                oPrinter.Print("Importe: $ " & Format(CDec(vale("IMPORTE")), "###,###,##0.00"))
                oPrinter.FontBold = False
                oPrinter.Print("Son pesos: " & Module2.MontoLetras(CDec(vale("IMPORTE"))))
                If vale("OBSERVACIONES").ToString <> "" Then oPrinter.Print(vale("OBSERVACIONES").ToString)
                impresos.Add(registro)
            Next
            ' When nothing was printed, EndDoc and the update are both skipped.
            If impresos.Count = 0 Then Exit Sub
            oPrinter.EndDoc()

            ' The flags are written only after EndDoc. If an update fails, Commit is never
            ' reached, so none of the vouchers are marked.
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Dim trs As SqlClient.SqlTransaction = cn.BeginTransaction
                For Each registro As Integer In impresos
                    Using cmd As New SqlClient.SqlCommand("UPDATE VALES_COMPRA SET IMPRESO = 1 WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cn, trs)
                        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        cmd.Parameters.AddWithValue("@REGISTRO", registro)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                trs.Commit()
            End Using
        Catch ex As Exception
            oMessageBox.MostrarExepcion("El vale de compra no pudo imprimirse.", "MOVIMIENTOS > TESORERIA > VALES DE COMPRA > Imprimir", ex, Nothing)
        End Try
    End Sub
End Class
