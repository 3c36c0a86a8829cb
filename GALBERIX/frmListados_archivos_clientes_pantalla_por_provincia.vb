' Shows a caller-supplied list of provinces in dg1 and, whenever a row is entered, loads the
' clients of that province into dg2 and shows how many there are. The caller must set dtDataGrid1
' and FiltroSelect before the form is shown. Load binds dtDataGrid1 to dg1, and every row entry
' appends FiltroSelect to the client query. Data flows from the dgc1Codigo cell of the entered row
' into a SQL query, then into dtDataGrid2, then through a BindingSource into dg2, and Totaliza
' finally reads dg2's row count into the status label.
Imports Fenix_Datos_GT

Public Class frmListados_archivos_clientes_pantalla_por_provincia

    ''' <summary>
    ''' Raw SQL condition appended after " AND " in both client queries, so it must be a complete
    ''' boolean expression over the query's columns, such as "1=1" to keep every client; an empty
    ''' value leaves a dangling AND and the query fails.
    ''' </summary>
    Public FiltroSelect As String
    ''' <summary>
    ''' Filled by the caller; its rows become dg1's rows, and each row's dgc1Codigo cell supplies
    ''' the province code used by dg1_RowEnter.
    ''' </summary>
    Public dtDataGrid1 As DataSetListados_archivos_clientes_pantalla_por_provincia.TIPOS_PROVINCIASDataTable
    ''' <summary>
    ''' Reused for every row change: the first Fill creates its columns, and later fills only
    ''' replace rows because dg1_RowEnter clears them first.
    ''' </summary>
    Private dtDataGrid2 As New DataTable

    Private Sub frmListadosArchivosClientes_pantalla_por_provincia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' With auto-generation off, only the designer-defined columns appear, so a dgc1Codigo
        ' column must exist for dg1_RowEnter to read.
        dg1.AutoGenerateColumns = False
        dg1.DataSource = dtDataGrid1

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' A new connection is opened for each row entry, and the Using block closes it even if the
        ' fill throws.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            ' The code -32768 (Short.MinValue) marks the row for clients without a province, which
            ' the Else branch matches with IS NULL, because comparing with a NULL parameter would
            ' match no rows; for example, code 5 binds @CODIGO_PROVINCIA = 5.
            If CShort(dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value) <> -32768 Then

                ' LEFT JOINs keep clients whose lookup codes have no match, and their description
                ' columns come back NULL. Only OBSERVACIONES is wrapped in ISNULL inside
                ' TEXTO_BUSCAR, so a NULL in any other concatenated column makes the whole value
                ' NULL.
                Dim Consulta As String = "SELECT TABLA_CLIENTES.*, " &
                                         "LTRIM(STR(TABLA_CLIENTES.NUMERO)) + ' ' + TABLA_CLIENTES.NUMERO_DOCUMENTO + ' ' + TABLA_CLIENTES.NOMBRE + ' ' + TABLA_CLIENTES.LOCALIDAD + ' ' + ISNULL(TABLA_CLIENTES.OBSERVACIONES, '') AS TEXTO_BUSCAR, " &
                                         "TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA, " &
                                         "TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, " &
                                         "TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, " &
                                         "TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, " &
                                         "TABLA_LISTAS_PRECIOS.DESCRIPCION AS DESCRIPCION_LISTA_PRECIOS, " &
                                         "TIPOS_CUENTA_CORRIENTE.DESCRIPCION AS DESCRIPCION_TIPO_CUENTA_CORRIENTE " &
                                    "FROM TABLA_CLIENTES " &
                                         "LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = TABLA_CLIENTES.CONDICION_VENTA " &
                                         "LEFT JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = TABLA_CLIENTES.CONDICION_IVA " &
                                         "LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = TABLA_CLIENTES.TIPO_DOCUMENTO " &
                                         "LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_CLIENTES.CODIGO_PROVINCIA " &
                                         "LEFT JOIN TABLA_LISTAS_PRECIOS ON TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = TABLA_CLIENTES.REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = TABLA_CLIENTES.CODIGO_LISTA_PRECIOS " &
                                         "LEFT JOIN TIPOS_CUENTA_CORRIENTE ON TIPOS_CUENTA_CORRIENTE.TIPO = TABLA_CLIENTES.TIPO_CUENTA_CORRIENTE " &
                                    "WHERE TABLA_CLIENTES.REGISTRO_CUIT = @REGISTRO_CUIT" & _
                                          " AND TABLA_CLIENTES.CODIGO_PROVINCIA = @CODIGO_PROVINCIA" & _
                                          " AND " & FiltroSelect

                Using da As New SqlClient.SqlDataAdapter(Consulta, cn)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    ' The cell value is passed as-is, and AddWithValue infers the parameter type
                    ' from it.
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_PROVINCIA", dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value)
                    ' Fill appends rows, so clearing first keeps the previous province's clients
                    ' from piling up in the grid.
                    dtDataGrid2.Rows.Clear()
                    da.Fill(dtDataGrid2)

                    Dim bs As New BindingSource
                    bs.DataSource = dtDataGrid2

                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = bs
                End Using
            Else

                ' Identical to the query above except for the province condition, so any column
                ' change must be made in both places to keep dtDataGrid2's columns consistent.
                Dim Consulta As String = "SELECT TABLA_CLIENTES.*, " &
                                         "LTRIM(STR(TABLA_CLIENTES.NUMERO)) + ' ' + TABLA_CLIENTES.NUMERO_DOCUMENTO + ' ' + TABLA_CLIENTES.NOMBRE + ' ' + TABLA_CLIENTES.LOCALIDAD + ' ' + ISNULL(TABLA_CLIENTES.OBSERVACIONES, '') AS TEXTO_BUSCAR, " &
                                         "TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA, " &
                                         "TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, " &
                                         "TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, " &
                                         "TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, " &
                                         "TABLA_LISTAS_PRECIOS.DESCRIPCION AS DESCRIPCION_LISTA_PRECIOS, " &
                                         "TIPOS_CUENTA_CORRIENTE.DESCRIPCION AS DESCRIPCION_TIPO_CUENTA_CORRIENTE " &
                                    "FROM TABLA_CLIENTES " &
                                         "LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = TABLA_CLIENTES.CONDICION_VENTA " &
                                         "LEFT JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = TABLA_CLIENTES.CONDICION_IVA " &
                                         "LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = TABLA_CLIENTES.TIPO_DOCUMENTO " &
                                         "LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_CLIENTES.CODIGO_PROVINCIA " &
                                         "LEFT JOIN TABLA_LISTAS_PRECIOS ON TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = TABLA_CLIENTES.REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = TABLA_CLIENTES.CODIGO_LISTA_PRECIOS " &
                                         "LEFT JOIN TIPOS_CUENTA_CORRIENTE ON TIPOS_CUENTA_CORRIENTE.TIPO = TABLA_CLIENTES.TIPO_CUENTA_CORRIENTE " &
                                    "WHERE TABLA_CLIENTES.REGISTRO_CUIT = @REGISTRO_CUIT" & _
                                          " AND TABLA_CLIENTES.CODIGO_PROVINCIA IS NULL" & _
                                          " AND " & FiltroSelect

                Using da As New SqlClient.SqlDataAdapter(Consulta, cn)
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    dtDataGrid2.Rows.Clear()
                    da.Fill(dtDataGrid2)

                    Dim bs As New BindingSource
                    bs.DataSource = dtDataGrid2

                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = bs
                End Using

            End If

        End Using

        ' Runs after either branch has rebound dg2, so the count reflects the newly loaded
        ' province.
        Totaliza()

    End Sub

    Public Sub Totaliza()

        ' Counts dg2's grid rows, not dtDataGrid2's rows.
        RegistrosToolStripStatusLabel.Text = "Registros " & dg2.Rows.Count.ToString

    End Sub

End Class
