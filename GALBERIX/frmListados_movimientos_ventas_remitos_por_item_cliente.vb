Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient

Public Class frmListados_movimientos_ventas_remitos_por_item_cliente

    ''' <summary>
    ''' Must be set before the form loads. Its text is pasted in as a derived table, so it has to be
    ''' a complete SELECT that returns TIPO_DESTINATARIO, NUMERO_CLIENTE, NOMBRE_CLIENTE, CODIGO,
    ''' CANTIDAD, FECHA, NUMERO1, LETRA and NUMERO2, and SQL Server rejects an ORDER BY there unless
    ''' it has TOP.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String

    ''' <summary>
    ''' Must be assigned before Load. Only checked items are read: SubItems(1) is the customer
    ''' number and SubItems(3) is the destination type.
    ''' </summary>
    Public lv As ListView        'creo una variable de tipo listview

    Public ds As New DataSetListados_movimientos_ventas_remitos_por_item
    Private tipo_destinatario_actual As String
    Private numero_cliente_actual As String

    Public Sub New()
        MyBase.New()

        'El diseñador requiere esta llamada.
        InitializeComponent()

        ' Set after InitializeComponent so it replaces the designer's "#,###,##0.00" with the
        ' shared quantity format.
        Dim dgcs1 As New DataGridViewCellStyle

        dgcs1.Alignment = DataGridViewContentAlignment.MiddleRight
        dgcs1.Format = mVariablesGlobales.FORMATO_CANTIDAD
        dgc2Cantidad.DefaultCellStyle = dgcs1

    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '---Cargo los clientes incluidos en la consulta------------------------------

        For Each lvi As ListViewItem In lv.CheckedItems

            '---Creo la consulta mediante una subconsulta a la sentencia sql original-
            Dim SQL As String = "SELECT TIPO_DESTINATARIO, DESCRIPCION_TIPO_DESTINATARIO, " & _
                                       "ISNULL(NUMERO_CLIENTE, 0) AS NUMERO, " & _
                                       "ISNULL(NOMBRE_CLIENTE, 'NO REGISTRADO') AS NOMBRE " & _
                                "FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS VENTAS_REMITOS " & _
                                "WHERE  TIPO_DESTINATARIO = @TIPO_DESTINATARIO " & _
                                "AND ISNULL(NUMERO_CLIENTE, 0) = @NUMERO_CLIENTE " & _
                                "GROUP BY TIPO_DESTINATARIO, DESCRIPCION_TIPO_DESTINATARIO, " & _
                                         "ISNULL(NUMERO_CLIENTE, 0), " & _
                                         "NOMBRE_CLIENTE"

            '---Genero un adaptador sqlcon la consulta sql--------
            Using da As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)

                da.SelectCommand.Parameters.AddWithValue("@TIPO_DESTINATARIO", lvi.SubItems(3).Text)
                ' Sales with no customer are matched through ISNULL as number 0, so a checked item
                ' with number 0 brings the unregistered ones, named 'NO REGISTRADO'.
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", lvi.SubItems(1).Text)

                '---Lleno la tabla clientes incluidos en la consulta----
                da.Fill(ds.TABLA_CLIENTES)

            End Using

        Next

        '---Genero el BindingSource, asignandole DataSource y propiedades de ordenación de datos-----------------
        Dim bs As New BindingSource
        bs.DataSource = ds.TABLA_CLIENTES
        ' The names must match columns of TABLA_CLIENTES, or the sort throws.
        bs.Sort = "TIPO_DESTINATARIO, NOMBRE"

        '---Asigno el BindingSource con los datos del Datagridview para mostrar la información----------------
        dg1.AutoGenerateColumns = False
        dg1.DataSource = bs


    End Sub

    ''' <summary>
    ''' RowEnter also fires while the grid is being bound. Fill appends rows, so the table is
    ''' cleared first or the previous customer's items would remain.
    ''' </summary>
    Private Sub dg1_RowEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        '---Vacio la tabla de items de ventas antes de llenarla nuevamente----
        ds.TABLA_ITEMS_VENTA.Clear()

        '---Controla que existan filas y que la fila actual exista-------------------------------------------
        If dg1.Rows.Count > 0 AndAlso e.RowIndex < dg1.Rows.Count Then

            '----Establece la cadena de conexion - Objeto de conexion-------------------------------
            Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)

                '---Creo la consulta mediante una subconsulta a la sentencia sql original-
                Dim SQL As String = "SELECT CODIGO, " & _
                                           "DESCRIPCION_ITEM_VENTA AS DESCRIPCION, " & _
                                           "UNIDAD_MEDIDA_ITEM_VENTA AS UNIDAD_MEDIDA, " & _
                                           "SUM(CANTIDAD) AS SUM_CANTIDAD " & _
                                    "FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS T " & _
                                    "WHERE TIPO_DESTINATARIO = @TIPO_DESTINATARIO " & _
                                    "AND ISNULL(NUMERO_CLIENTE, 0) = @NUMERO_CLIENTE " & _
                                    "GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEM_VENTA " & _
                                    "ORDER BY DESCRIPCION_ITEM_VENTA"

                '---Genero un adaptador sqlcon la consulta sql--------
                Using da As New SqlDataAdapter(SQL, cn)

                    ' Cells are found by the column Name, not DataPropertyName. dgc1Numero already
                    ' holds the 0 for customers with no number.
                    tipo_destinatario_actual = dg1.Rows(e.RowIndex).Cells("dgc1Tipo_destinatario").Value.ToString
                    numero_cliente_actual = dg1.Rows(e.RowIndex).Cells("dgc1Numero").Value.ToString
                    da.SelectCommand.Parameters.AddWithValue("@TIPO_DESTINATARIO", tipo_destinatario_actual)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", numero_cliente_actual)

                    '---Lleno la tabla de los items de ventas------------------------
                    da.Fill(ds.TABLA_ITEMS_VENTA)

                    '---Asigno la tabla al datagridview para mostrar la información------------
                    dg2.AutoGenerateColumns = False
                    ' Refilling the bound table moves dg2's current row, which fires dg2_RowEnter
                    ' and reloads the delivery notes.
                    dg2.DataSource = ds.TABLA_ITEMS_VENTA

                End Using

            End Using
        End If

    End Sub

    Private Sub dg2_RowEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.RowEnter

        '---Controla que el datagridview maestro tenga la fila actual---------
        If numero_cliente_actual Is Nothing Then
            Exit Sub
        End If

        '---Controla que existan filas-----------------------------------------------------------------
        If dg2.Rows.Count = 0 Then
            dg3.AutoGenerateColumns = False
            ' Without items there is no code to filter by, so the notes grid is emptied.
            dg3.DataSource = Nothing

            Exit Sub
        End If

        '---Controla que la fila actual exista-----------------------------------------------------------------
        If e.RowIndex >= dg2.Rows.Count Then
            dg3.AutoGenerateColumns = False
            dg3.DataSource = Nothing

            Exit Sub
        End If

        '----Establece la cadena de conexion - Objeto de conexion-------------------------------
        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)

            '---Creo la consulta mediante una subconsulta a la sentencia sql original-
            Dim SQL As String = "SELECT * " & _
                                "FROM (" & PARAMETRO_SUBCONSULTA_SQL & ") AS T " & _
                                "WHERE TIPO_DESTINATARIO = @TIPO_DESTINATARIO " & _
                                "AND ISNULL(NUMERO_CLIENTE, 0) = @NUMERO_CLIENTE " & _
                                "AND CODIGO = @CODIGO " & _
                                "ORDER BY FECHA, NUMERO1, LETRA, NUMERO2"

            '---Genero un adaptador sqlcon la consulta sql--------
            Using da As New SqlDataAdapter(SQL, cn)

                ' The customer is the one last entered in dg1, since dg1.CurrentRow may not have moved yet.
                da.SelectCommand.Parameters.AddWithValue("@TIPO_DESTINATARIO", tipo_destinatario_actual)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", numero_cliente_actual)
                da.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString)

                '---Genero un nueva tabla 
                Dim dt As New DataTable

                '---Lleno la tabla de los comprobantes------------------------
                da.Fill(dt)

                '---Asigno la tabla al datagridview para mostrar la información------------
                dg3.AutoGenerateColumns = False
                ' A new table on each pass keeps notes from the previous item from piling up.
                dg3.DataSource = dt

                '---Asigno al statusbar la cantidad de registros de la consulta
                RegistrosToolStripStatusLabel2.Text = dt.Rows.Count & " REGISTROS"

            End Using

        End Using

    End Sub


    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        ' cmdSalir is also the CancelButton, so Esc ends here too.
        Me.Close()

    End Sub
End Class
