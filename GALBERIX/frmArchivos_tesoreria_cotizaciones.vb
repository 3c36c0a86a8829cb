' Lets the user edit the quote and quote date of each currency type in TIPOS_MONEDA except TIPO 1,
' and writes them back through oTIPOS_MONEDA. The constructor fills a typed table, which also
' holds the quote as text, and binds it to the grid through a BindingSource sorted by TIPO. Saving
' first validates every row, then accepts the table's changes and updates each row one by one.
' Closing warns about rows still marked as modified, and the accept step during saving clears that
' mark.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Mensajes_Pantalla
Public Class frmArchivos_tesoreria_cotizaciones
    Private bs As New BindingSource
    Private dsArchivos_tesoreria_cotizaciones As New DataSetArchivos_tesoreria_cotizaciones

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Using da As New SqlClient.SqlDataAdapter("SELECT TIPOS_MONEDA.*, LTRIM(STR(COTIZACION, 10, 4)) AS COTIZACION_STR FROM TIPOS_MONEDA WHERE TIPO <> 1", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' STR(COTIZACION, 10, 4) with LTRIM gives the quote as text with four decimals and a
            ' period as the separator, so 1050.5 becomes "1050.5000".
            da.Fill(dsArchivos_tesoreria_cotizaciones.COTIZACIONES)
            bs.DataSource = dsArchivos_tesoreria_cotizaciones.COTIZACIONES
            bs.Sort = "TIPO"
        End Using
        ' With auto-generation off, the grid shows only its own predefined columns and adds no
        ' column for each table column.
        dg.AutoGenerateColumns = False
        dg.DataSource = bs
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub frmArchivos_tesoreria_cotizaciones_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'escape
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub GrabarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrabarToolStripButton.Click
        ' A nonzero P_NUMERO_LOCAL, which the message treats as a point of sale, blocks saving
        ' before any row is validated.
        If P_NUMERO_LOCAL <> 0 Then
            oMessageBox.MostrarError("No puede realiar cambios en las cotizaciones en un punto de venta.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
            Exit Sub
        End If
        Dim cotizacion As Decimal
        Dim fecha_cotizacion As DateTime
        For r As Integer = 0 To dsArchivos_tesoreria_cotizaciones.COTIZACIONES.Count - 1
            ' Length is used as the condition, so only a non-empty date is checked and an empty
            ' date passes.
            If dsArchivos_tesoreria_cotizaciones.COTIZACIONES(r).FECHA_COTIZACION.Length Then
                If Not DateTime.TryParse(dsArchivos_tesoreria_cotizaciones.COTIZACIONES(r).FECHA_COTIZACION, fecha_cotizacion) Then
                    bs.Find("TIPO", dsArchivos_tesoreria_cotizaciones.COTIZACIONES(r).TIPO)
                    oMessageBox.MostrarError("Fecha de cotización inválido.", "ARCHIVOS > TESORERIA > COTIZACIONES", "", Nothing)
                    Exit Sub
                End If
            End If
            ' Every row needs quote text, even a row that has no date.
            If dsArchivos_tesoreria_cotizaciones.COTIZACIONES(r).COTIZACION_STR = "" Then
                oMessageBox.MostrarError("Cotización inválida.", "ARCHIVOS > TESORERIA > COTIZACIONES", "", Nothing)
                Exit Sub
            End If
            If Not IsNumeric(dsArchivos_tesoreria_cotizaciones.COTIZACIONES(r).COTIZACION_STR) Then
                oMessageBox.MostrarError("Cotización inválida.", "ARCHIVOS > TESORERIA > COTIZACIONES", "", Nothing)
                Exit Sub
            End If
            ' With a comma as the decimal separator, "1050.5000" becomes "1050,5000" and parses as
            ' 1050.5. With a period as the separator, the text is left unchanged.
            If Not Decimal.TryParse(Replace(dsArchivos_tesoreria_cotizaciones.COTIZACIONES(r).COTIZACION_STR, ".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator), cotizacion) Then
                bs.Find("TIPO", dsArchivos_tesoreria_cotizaciones.COTIZACIONES(r).TIPO)
                oMessageBox.MostrarError("Valor de cotización de compra inválido.", "ARCHIVOS > TESORERIA > COTIZACIONES", "", Nothing)
                Exit Sub
            End If
        Next
        ' Once all rows are marked unchanged, FormClosing no longer treats them as modified.
        dsArchivos_tesoreria_cotizaciones.COTIZACIONES.AcceptChanges()
        For r As Integer = 0 To dsArchivos_tesoreria_cotizaciones.COTIZACIONES.Count - 1
            If dsArchivos_tesoreria_cotizaciones.COTIZACIONES(r).FECHA_COTIZACION <> "" Then
                fecha_cotizacion = DateTime.Parse(dsArchivos_tesoreria_cotizaciones.COTIZACIONES(r).FECHA_COTIZACION)
                ' Read as the check above reads it, so "1050,50" and "12.5000" keep their decimals.
                cotizacion = Decimal.Parse(Replace(dsArchivos_tesoreria_cotizaciones.COTIZACIONES(r).COTIZACION_STR, ".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
            Else
                ' Nothing gives DateTime.MinValue and a zero quote, and these are the values
                ' UPDATE_COTIZACION receives for a row with no date.
                fecha_cotizacion = Nothing
                cotizacion = Nothing
            End If
            oTIPOS_MONEDA.UPDATE_COTIZACION(dsArchivos_tesoreria_cotizaciones.COTIZACIONES(r).TIPO, fecha_cotizacion, cotizacion)
        Next
        oMessageBox.MostrarInformacion("Los registros han sido grabados.")
    End Sub

    Private Sub frmArchivos_tesoreria_cotizaciones_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A row edited since loading or since the last save stays Modified and triggers the
        ' question. Answering No cancels the close and ends the scan. Any other answer lets the
        ' scan go on, so a later modified row can ask again.
        For Each fila As DataSetArchivos_tesoreria_cotizaciones.COTIZACIONESRow In dsArchivos_tesoreria_cotizaciones.COTIZACIONES
            If fila.RowState = DataRowState.Modified Then
                If oMessageBox.MostrarErrorReintentoSiNo("Ha realizado cambios pero no lo ha grabado. " & vbNewLine & _
                                                  "Salir sin grabar?", _
                                                  "ARCHIVOS > TESORERIA > COTIZACIONES", MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then e.Cancel = True : Exit For
            End If
        Next
    End Sub
End Class
