' Runs the two-step order lookup and returns the register number of the chosen order, or 0 when
' the user gives up. A loop shows the filter form and, unless it was canceled, opens a connection.
' It then queries the orders of the current CUIT register, narrowed by the filter form's
' SQL_WHERE, and shows the rows in the picker form. The loop ends only when the filter form is
' canceled or an order is accepted.
Imports System.Data.SqlClient


Module mBuscar_ventas_pedidos
    Public Function BuscarVentasPedido() As Integer
        Dim TERMINADO As Boolean = False
        Dim RETORNO_REGISTRO As Integer
        ' This is the default form instance, so the same filter form, with its last entries, is
        ' reused on every pass.
        Dim oFrm1 As frmBuscar_ventas_pedidos1 = frmBuscar_ventas_pedidos1
        Dim oFrm As frmBuscar_ventas_pedidos2

        Do
            oFrm1.ShowDialog()

            If Not oFrm1.CANCELADO Then
                Using CN1 As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CN1.Open()


                    ' SQL_WHERE is placed as raw text after AND, so it must be a complete
                    ' condition on its own.
                    Dim SQL_SELECT As String = "SELECT VENTAS_PEDIDOS.*, TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_JURISDICCION FROM ((VENTAS_PEDIDOS INNER JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = VENTAS_PEDIDOS.CONDICION_IVA) LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = VENTAS_PEDIDOS.CODIGO_PROVINCIA) WHERE REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND " & oFrm1.SQL_WHERE
                    Using da As New SqlDataAdapter(SQL_SELECT, CN1)
                        Dim DT As New DataTable
                        da.Fill(DT)
                        If DT.Rows.Count > 0 Then
                            oFrm = frmBuscar_ventas_pedidos2
                            Dim oBS As New BindingSource
                            oBS.DataSource = DT
                            oBS.Sort = "FECHA, NUMERO1, NUMERO2"
                            oFrm.dg.AutoGenerateColumns = False
                            oFrm.dg.DataSource = oBS
                            oFrm.ShowDialog()
                            If Not oFrm.CANCELADO Then
                                RETORNO_REGISTRO = oFrm.RETORNO_REGISTRO
                                TERMINADO = True

                            Else
                                ' Canceling the picker leaves TERMINADO False, which sends the
                                ' user back to the filter form.
                                RETORNO_REGISTRO = 0

                            End If
                            oFrm.Dispose()
                            oFrm = Nothing

                        Else
                            ' With no matches the loop also repeats, showing the filter form
                            ' again.
                            MessageBox.Show("No se hallaron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End Using
                End Using
            Else
                TERMINADO = True
                RETORNO_REGISTRO = 0
            End If
        Loop Until TERMINADO

        oFrm1.Dispose()
        oFrm1 = Nothing


        Return RETORNO_REGISTRO
    End Function
End Module
