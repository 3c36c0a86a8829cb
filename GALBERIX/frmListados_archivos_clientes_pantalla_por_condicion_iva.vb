' Shows a grid of client IVA condition types and, for whichever type row is entered, loads into a
' second grid the clients with that condition. The caller must set dtDataGrid1 and FiltroSelect
' before the form loads. Each row change reruns the query into the shared dtDataGrid2, rebinds dg2
' through a name-sorted BindingSource, and refreshes the record count.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Public Class frmListados_archivos_clientes_pantalla_por_condicion_iva
    ''' <summary>
    ''' Appended verbatim after the final AND of the WHERE clause, so it must be a complete,
    ''' non-empty SQL condition.
    ''' </summary>
    Public FiltroSelect As String
    ''' <summary>
    ''' Bound to dg1 on Load; its dgc1Tipo column supplies the condition code for the detail query.
    ''' </summary>
    Public dtDataGrid1 As DataSetListados_archivos_clientes_pantalla_por_condicion_iva.TIPOS_CONDICON_IVADataTable
    ''' <summary>
    ''' Reused across row changes and cleared before each fill, so rows from the previous selection
    ''' never accumulate.
    ''' </summary>
    Dim dtDataGrid2 As New DataTable

    Private Sub frmListadosArchivosClientes_pantalla_por_condicion_iva_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dg1.AutoGenerateColumns = False
        dg1.DataSource = dtDataGrid1
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        Using s_Conn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            s_Conn.Open()

            Dim sSql As String
            ' The LEFT JOINs keep clients that lack a matching lookup row, leaving those
            ' description columns null. The price list joins on both REGISTRO_CUIT and code.
            sSql = "SELECT TABLA_CLIENTES.*, LTRIM(STR(TABLA_CLIENTES.NUMERO)) + ' ' + TABLA_CLIENTES.NUMERO_DOCUMENTO + ' ' + TABLA_CLIENTES.NOMBRE + ' ' + TABLA_CLIENTES.LOCALIDAD + ' ' + ISNULL(TABLA_CLIENTES.OBSERVACIONES, '') AS TEXTO_BUSCAR, TIPOS_CONDICION_VENTA.DESCRIPCION AS DESCRIPCION_CONDICION_VENTA, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, TABLA_LISTAS_PRECIOS.DESCRIPCION AS DESCRIPCION_LISTA_PRECIOS, TIPOS_CUENTA_CORRIENTE.DESCRIPCION AS DESCRIPCION_TIPO_CUENTA_CORRIENTE " &
                   "FROM TABLA_CLIENTES " &
                   "LEFT JOIN TIPOS_CONDICION_VENTA ON TIPOS_CONDICION_VENTA.TIPO = TABLA_CLIENTES.CONDICION_VENTA " &
                   "LEFT JOIN TIPOS_CONDICION_IVA_CLIENTES ON TIPOS_CONDICION_IVA_CLIENTES.TIPO = TABLA_CLIENTES.CONDICION_IVA " &
                   "LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = TABLA_CLIENTES.TIPO_DOCUMENTO " &
                   "LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_CLIENTES.CODIGO_PROVINCIA " &
                   "LEFT JOIN TABLA_LISTAS_PRECIOS ON TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = TABLA_CLIENTES.REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = TABLA_CLIENTES.CODIGO_LISTA_PRECIOS " &
                   "LEFT JOIN TIPOS_CUENTA_CORRIENTE ON TIPOS_CUENTA_CORRIENTE.TIPO = TABLA_CLIENTES.TIPO_CUENTA_CORRIENTE " &
                   "WHERE TABLA_CLIENTES.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_CLIENTES.CONDICION_IVA = @CONDICION_IVA AND " & FiltroSelect

            Using s_Comm As SqlDataAdapter = New SqlDataAdapter(sSql, s_Conn)
                s_Comm.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                ' The entered row's dgc1Tipo value is passed as text.
                s_Comm.SelectCommand.Parameters.AddWithValue("@CONDICION_IVA", dg1.Rows(e.RowIndex).Cells("dgc1Tipo").Value.ToString)

                dtDataGrid2.Rows.Clear()
                s_Comm.Fill(dtDataGrid2)
                Dim bsClientes As New BindingSource
                bsClientes.DataSource = dtDataGrid2
                ' The BindingSource sorts its view by NOMBRE without reordering dtDataGrid2.
                bsClientes.Sort = "NOMBRE"
                dg2.AutoGenerateColumns = False
                dg2.DataSource = bsClientes

            End Using 'CANCELA COMANDO SQL
        End Using 'CIERRA CONEXION 

        ' Runs only after dg2 is rebound, so the count reflects the new selection.
        Totaliza()
    End Sub

    Sub Totaliza()
        RegistrosToolStripStatusLabel.Text = "Registros " & dg2.Rows.Count.ToString
    End Sub
End Class
