Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports ZenlaNix

''' <summary>
''' Checks that the sales vouchers of a date range are correlative: for each voucher type and point
''' of sale, every number missing between the first and the last one of the range is listed, with the
''' two numbers around the gap, in frmHerramientasVentasCorrelatividadComprobanes2. A voucher that
''' covers a range of numbers (NUMERO2 to NUMERO2_HASTA) fills all of them; internal vouchers (1001)
''' are not numbered by the tax rules and are left out.
''' </summary>
Public Class frmHerramientasVentasCorrelatividadComprobanes

    Private Sub frmHerramientasVentasCorrelatividadComprobanes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
        End If
    End Sub

    ''' <summary>
    ''' The numbers missing in the vouchers dated between the two days, both included.
    ''' </summary>
    Friend Shared Function BuscarInexistentes(ByVal fecha_desde As Date, ByVal fecha_hasta As Date) As DataSetHerramientas_ventas_correlatividad_comprobantes
        Dim ds As New DataSetHerramientas_ventas_correlatividad_comprobantes
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT TIPO_COMPROBANTE, NUMERO1, NUMERO2, ISNULL(NUMERO2_HASTA, NUMERO2) AS NUMERO2_HASTA FROM VENTAS_FACTURAS " &
                                       "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_COMPROBANTE <> 1001 AND CAST(FECHA AS DATE) >= @DESDE AND CAST(FECHA AS DATE) <= @HASTA " &
                                       "ORDER BY TIPO_COMPROBANTE, NUMERO1, NUMERO2", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@DESDE", fecha_desde.Date)
            da.SelectCommand.Parameters.AddWithValue("@HASTA", fecha_hasta.Date)
            da.Fill(dt)
        End Using

        Dim tipo_anterior As Integer = Integer.MinValue
        Dim numero1_anterior As Integer = Integer.MinValue
        Dim ultimo As Integer = 0
        For Each fila As DataRow In dt.Rows
            Dim tipo As Integer = CInt(fila("TIPO_COMPROBANTE"))
            Dim numero1 As Integer = CInt(fila("NUMERO1"))
            Dim numero2 As Integer = CInt(fila("NUMERO2"))
            Dim mismo_talonario As Boolean = (tipo = tipo_anterior AndAlso numero1 = numero1_anterior)
            If mismo_talonario Then
                For falta As Integer = ultimo + 1 To numero2 - 1
                    Dim nueva = ds.INEXISTENTES.NewINEXISTENTESRow
                    nueva("TIPO") = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(tipo) & " " & Format(numero1, "00000")
                    nueva("NUMERO") = falta
                    nueva("OBSERVACIONES") = "FALTA ENTRE " & Format(ultimo, "00000000") & " Y " & Format(numero2, "00000000")
                    ds.INEXISTENTES.AddINEXISTENTESRow(nueva)
                Next
            End If
            ultimo = If(mismo_talonario, Math.Max(ultimo, CInt(fila("NUMERO2_HASTA"))), CInt(fila("NUMERO2_HASTA")))
            tipo_anterior = tipo
            numero1_anterior = numero1
        Next
        Return ds
    End Function

    Private Sub ProcesarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProcesarToolStripButton.Click
        Dim fecha_desde, fecha_hasta As Date
        If Not Date.TryParse(txtFecha_desde.Text, fecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_desde.Focus()
            Exit Sub
        End If
        If Not Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim ds = BuscarInexistentes(fecha_desde, fecha_hasta)
        Me.Cursor = Cursors.Default

        If ds.INEXISTENTES.Count = 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("No se encontraron comprobantes faltantes.", "HERRAMIENTAS > VENTAS > CONTROL DE CORRELATIVIDAD")
            Exit Sub
        End If
        With frmHerramientasVentasCorrelatividadComprobanes2
            .PARAMETRO_DATASET_HERRAMIENTAS_VENTAS_CORRELATIVIDAD_COMPROVBANTES = ds
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub
End Class
