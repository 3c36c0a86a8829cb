' Lets the user find a consumer ticket sale in two dialog steps. A filter form supplies a WHERE
' condition, matching PUNTOS_VENTAS_TIQUES rows are loaded and shown sorted in a grid form, and
' the picked row's local number and record go into shared fields. Cancelling the grid brings back
' the filter form, and cancelling the filter form ends the search with REGISTRO set to
' Integer.MinValue.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB

Public Class oBuscar_ventas_tiques_consumidor_final

    ''' <summary>
    ''' Callers read these shared results after BuscarVentasFactura returns.
    ''' </summary>
    Public Shared NUMERO_LOCAL As Byte
    Public Shared REGISTRO As Integer

    Public Shared Sub BuscarVentasFactura()
        Dim bAlgoSeleccionado As Boolean

        Do
            Dim f As frmBuscar_ventas_tiques_consumidor_final1 = My.Forms.frmBuscar_ventas_tiques_consumidor_final1

            f.ShowDialog()

            If f.CANCELADO = False Then
                Using oConnection As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    oConnection.Open()
                    ' f.SQL_WHERE is joined after an AND, so it must be a complete boolean SQL
                    ' expression.
                    Using oAdapter As New SqlDataAdapter("SELECT PUNTOS_VENTAS_TIQUES.*, 'TIQUE' AS DESCRIPCION_TIPO_COMPROBANTE, TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA FROM PUNTOS_VENTAS_TIQUES LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = PUNTOS_VENTAS_TIQUES.CONDICION_VENTA WHERE REGISTRO_CUIT = " & REGISTRO_CUIT & " AND " & f.SQL_WHERE, oConnection)
                        Dim oTable As New DataTable

                        oAdapter.Fill(oTable)

                        With My.Forms.frmBuscar_ventas_tiques_consumidor_final2
                            Dim oBindingSource As New BindingSource

                            oBindingSource.DataSource = oTable
                            oBindingSource.Sort = "FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                            ' Only the columns already defined on the grid are shown.
                            .dg.AutoGenerateColumns = False
                            .dg.DataSource = oBindingSource

                            .ShowDialog()

                            If .CANCELADO = False Then
                                NUMERO_LOCAL = .NUMERO_LOCAL
                                REGISTRO = .REGISTRO
                                bAlgoSeleccionado = True
                            End If

                            .Dispose()
                        End With
                    End Using
                End Using
            Else
                ' NUMERO_LOCAL keeps its previous value here.
                bAlgoSeleccionado = True
                REGISTRO = Integer.MinValue
            End If

            f.Dispose()
            f = Nothing

        Loop While bAlgoSeleccionado = False
    End Sub


End Class
