' Runs a two-step carrier search in a loop. frmBuscar_transportistas1 supplies a filter in Where,
' which is appended to a query over TABLA_TRANSPORTISTAS for the current REGISTRO_CUIT with
' province names joined in. Any matching rows are shown sorted by NOMBRE in the grid of
' frmBuscar_transportistas2. Cancelling the filter form ends the loop and returns 0. Confirming a
' row returns its numero. An empty result or a cancelled grid goes back to the filter form.
Imports Fenix_Datos_GT

Module mBuscar_transportistas

    Public Function BuscarTransportista() As Integer

        ' This flag means "stop looping" and is set both on a confirmed row and on cancellation.
        Dim cancelado As Boolean = False
        Dim ID As Integer

        Do

            With frmBuscar_transportistas1
                ' It is reset before each showing, so closing the form without confirming counts
                ' as a cancel.
                .cancelado = True

                .ShowDialog()

                If Not .cancelado Then

                    Using CN As New Data.SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CN.Open()

                        Dim sSql As String

                        ' Where is concatenated after AND, so it must be a complete SQL boolean
                        ' expression.
                        sSql = "SELECT TABLA_TRANSPORTISTAS.*, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA FROM TABLA_TRANSPORTISTAS LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_TRANSPORTISTAS.CODIGO_PROVINCIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND " + .Where

                        Using DA As New SqlClient.SqlDataAdapter(sSql, CN)
                            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                            Dim DT As New DataTable
                            DA.Fill(DT)

                            If DT.Rows.Count > 0 Then

                                With frmBuscar_transportistas2
                                    Dim BS As New BindingSource
                                    BS.DataSource = DT
                                    BS.Sort = "NOMBRE"

                                    ' With AutoGenerateColumns off, only the grid's predefined
                                    ' columns show the bound fields.
                                    .dg.AutoGenerateColumns = False
                                    .dg.DataSource = BS

                                    .ShowDialog()


                                    If Not .cancelado Then
                                        ID = .numero
                                        cancelado = True
                                    End If

                                    ' The grid form is disposed after every round, while the
                                    ' filter form is disposed only once, after the loop.
                                    .Dispose()

                                End With

                            Else

                                MessageBox.Show("La consulta no produjo resultados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                            End If
                        End Using

                    End Using


                Else
                    cancelado = True
                    ID = 0
                End If

            End With

        Loop Until cancelado

        frmBuscar_transportistas1.Dispose()

        AppActivate(GLOBAL_CURRENT_PROCESS_ID)

        Return ID

    End Function


End Module
