' Runs a two-step receipt search and returns the chosen receipt's REGISTRO, or 0 if the search is
' abandoned. frmBuscar_reciboX1 supplies a WHERE fragment in SQL_WHERE. The query combines that
' fragment with mDB.REGISTRO_CUIT and the caller's filter, and shows up to 1000 RECIBOS rows in
' frmBuscar_reciboX2. If nothing is found, or the result list is cancelled, the criteria form
' opens again. The loop ends only when a row is picked or the criteria form is cancelled.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class oBuscar_recibos


    'no modificar sin antes revisa 

    'C:\Fuentes\Cobros Web	Cobros Web\frmCliente_registros.aspx.vb\public shared function BuscarCliente_registro_de_cobro_automatico

    Public Shared REGISTRO As Integer

    ''' <summary>
    ''' filtro is raw SQL appended with AND. When it is Nothing, "1 = 1" keeps the WHERE clause
    ''' valid.
    ''' </summary>
    Public Shared Function Buscar(Optional ByVal filtro As String = Nothing) As Integer

        If filtro Is Nothing Then
            filtro = "1 = 1"
        End If

        Dim ACEPTADA As Boolean = False

        With frmBuscar_reciboX1

            Do  'x1

                .txtNumero_cliente.Focus()
                .ShowDialog()

                If .cancelado = False Then

                    Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                        cn.Open()

                        ' The parts are concatenated into the SQL text, so SQL_WHERE and filtro
                        ' must each be complete boolean expressions.
                        Dim sql As String = "SELECT TOP 1000 
                                       RECIBOS.* 
                                       FROM RECIBOS 
                                       WHERE 
                                       REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & .SQL_WHERE & " AND " & filtro

                        Using da As New SqlClient.SqlDataAdapter(sql, cn)

                            Dim dt As New DataTable

                            da.Fill(dt)

                            If dt.Rows.Count > 0 Then

                                With frmBuscar_reciboX2

                                    Dim bs As New BindingSource
                                    bs.DataSource = dt

                                    ' The sort is applied in memory to the rows already fetched.
                                    bs.Sort = "FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

                                    ' With column generation off, only the grid's designed columns
                                    ' appear.
                                    .dg.AutoGenerateColumns = False
                                    .dg.DataSource = bs

                                    ' Exactly 1000 rows is taken to mean the TOP limit was
                                    ' reached.
                                    If dt.Rows.Count = 1000 Then
                                        oMessageBox.MostrarInformacion("Muchos registros...." & vbCrLf & "Se mostraran 1000 registors")
                                    End If

                                    .ShowDialog()

                                    If .CANCELADO = False Then
                                        REGISTRO = .REGISTRO
                                        ACEPTADA = True 'salir de todos los loops
                                    End If

                                    ' Disposing the form here means the next loop pass gets a
                                    ' fresh default instance.
                                    .Dispose()

                                End With

                            Else

                                oMessageBox.MostrarError("No se encontraron registros.", "BUSCAR > MOVIMIENTOS > COMPROBANTES DE VENTA", "", Nothing)
                            End If

                        End Using


                    End Using

                Else
                    ACEPTADA = True 'salir de todos los loops
                    REGISTRO = 0
                End If

            Loop Until ACEPTADA = True

            .Dispose()

        End With

        ' REGISTRO is shared, so the same value also stays readable after the call.
        Return REGISTRO

    End Function


End Class
