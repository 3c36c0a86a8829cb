' Runs a two-step purchase-invoice lookup. A filter dialog supplies a WHERE fragment, and invoices
' matching it and the current REGISTRO_CUIT are loaded and shown, sorted by NOMBRE, in a picker
' dialog. The record chosen there is returned. Cancelling the picker reopens the filter dialog,
' and cancelling the filter returns 0.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Class oBuscar_compras_factura
    Public Shared Function Buscar() As Integer
        Dim Salida As Integer
        Dim salir As Boolean = False
        ' Repeats until the filter is cancelled or a row is picked, so cancelling the picker sends
        ' the user back to the filters.
        Do
            Dim frm1 As frmBuscar_compras_factura1 = frmBuscar_compras_factura1
            frm1.ShowDialog()
            If Not frm1.CANCELADO Then
                Using Connection As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Connection.Open()
                    Dim SQL As String = oCOMPRAS_FACTURAS.SQL & " WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " &
                                        frm1.SQL_WHERE
                    Using da As New SqlDataAdapter(SQL, Connection)
                        Dim tblItems As New DataTable
                        da.Fill(tblItems)
                        Dim frm As frmBuscar_compras_factura2 = frmBuscar_compras_factura2
                        Dim bs As New BindingSource
                        bs.DataSource = tblItems
                        bs.Sort = "NOMBRE"
                        ' Grid columns come from the form's own definitions, not from the table's
                        ' columns.
                        frm.dg.AutoGenerateColumns = False
                        frm.dg.DataSource = bs
                        frm.ShowDialog()
                        If Not frm.cancelado Then
                            Salida = frm.registro
                            salir = True
                        End If
                        frm.Dispose()
                        frm = Nothing
                    End Using
                End Using
            Else
                salir = True
                Salida = 0
            End If
            frm1 = Nothing
        Loop Until salir
        ' Called once, after the loop, because the filter form is reused on every pass through it.
        frmBuscar_compras_factura1.Dispose()
        Return Salida
    End Function
End Class
