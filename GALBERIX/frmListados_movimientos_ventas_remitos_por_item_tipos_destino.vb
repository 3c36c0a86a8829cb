' A three-level drill-down form over one caller-supplied subquery. Load fills dg1 with the
' destination types whose codes are checked in lv. Entering a dg1 row fills dg2 with summed item
' quantities for that type, and entering a dg2 row fills dg3 with the individual rows for that
' type and item code. Every query wraps PARAMETRO_SUBCONSULTA_SQL as a derived table, so the
' caller must set it and lv before the form loads. tipo_destinatario_actual carries the dg1 choice
' into the dg2 handler.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mDB

Imports Fenix_Datos_GT


Public Class frmListados_movimientos_ventas_remitos_por_item_tipos_destino

    ''' <summary>
    ''' Inserted verbatim inside parentheses, so it must be a complete SELECT exposing every column
    ''' the three queries filter, group or order on, such as TIPO_DESTINATARIO, CODIGO, CANTIDAD and
    ''' FECHA.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTA_SQL As String

    ''' <summary>
    ''' Only checked items are used, and their second column (SubItems(1)) is read as the
    ''' destination type code.
    ''' </summary>
    Public lv As ListView
    Public ds As New DataSetListados_movimientos_ventas_remitos_por_item
    ''' <summary>
    ''' Stays Nothing until dg1 has entered a row, and dg2_RowEnter leaves dg3 empty while it is
    ''' Nothing.
    ''' </summary>
    Private tipo_destinatario_actual As String

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Right-aligned and formatted with FORMATO_CANTIDAD, then applied only to the quantity
        ' column of dg2.
        Dim DataGridViewCellsw As New DataGridViewCellStyle
        DataGridViewCellsw.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellsw.Format = FORMATO_CANTIDAD()

        dgc2Cantidad.DefaultCellStyle = DataGridViewCellsw

    End Sub

    Private Sub frmListadosMovimientosVentasFacturasItems_pantalla_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        Dim listViewItem As ListViewItem



        'Relleno la consulta con los marcados
        For Each listViewItem In lv.CheckedItems


            ' One query runs per checked item, and each Fill appends to TIPOS_DESTINATARIO.
            ' Checking three codes gives at most three rows, one per code because of the GROUP BY,
            ' and a code with no matching rows adds none.
            Dim SQL As String

            SQL = "SELECT TIPO_DESTINATARIO AS TIPO, DESCRIPCION_TIPO_DESTINATARIO AS DESCRIPCION FROM ("

            SQL = SQL + PARAMETRO_SUBCONSULTA_SQL

            SQL = SQL + ") AS VENTAS_REMITOS WHERE  TIPO_DESTINATARIO = @TIPO_DESTINATARIO GROUP BY TIPO_DESTINATARIO, DESCRIPCION_TIPO_DESTINATARIO"

            Using DA As New SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                DA.SelectCommand.Parameters.AddWithValue("@TIPO_DESTINATARIO", listViewItem.SubItems(1).Text)

                DA.Fill(ds.TIPOS_DESTINATARIO)

            End Using

        Next

        Dim BS As New BindingSource
        BS.DataSource = ds.TIPOS_DESTINATARIO
        ' Sorting on TIPO makes the dg1 order independent of the order in which items were
        ' checked.
        BS.Sort = "TIPO"

        dg1.AutoGenerateColumns = False
        dg1.DataSource = BS

    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' Both guards send an empty grid or an out-of-range index to the branches that unbind dg2.
        If dg1.Rows.Count > 0 Then

            If e.RowIndex < dg1.Rows.Count Then

                Using CNN As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    Dim SQL As String

                    SQL = "SELECT CODIGO, DESCRIPCION_ITEM_VENTA AS DESCRIPCION, UNIDAD_MEDIDA_ITEM_VENTA AS UNIDAD_MEDIDA, SUM(CANTIDAD) AS SUM_CANTIDAD FROM ("

                    SQL = SQL + PARAMETRO_SUBCONSULTA_SQL

                    SQL = SQL + ") AS SQL WHERE TIPO_DESTINATARIO = @TIPO_DESTINATARIO GROUP BY CODIGO, DESCRIPCION_ITEM_VENTA, UNIDAD_MEDIDA_ITEM_VENTA ORDER BY DESCRIPCION_ITEM_VENTA"


                    Using DA As New SqlDataAdapter(SQL, CNN)

                        ' Stored before the query runs, so later dg2 row entries filter by this
                        ' same type.
                        tipo_destinatario_actual = dg1.Rows(e.RowIndex).Cells("dgc1Tipo").Value.ToString()
                        DA.SelectCommand.Parameters.AddWithValue("@TIPO_DESTINATARIO", tipo_destinatario_actual)

                        ' Fill appends, so without this clear the items of the previously entered
                        ' type would stay mixed in.
                        ds.TABLA_ITEMS_VENTA.Clear()

                        DA.Fill(ds.TABLA_ITEMS_VENTA)

                        dg2.AutoGenerateColumns = False

                        dg2.DataSource = ds.TABLA_ITEMS_VENTA

                    End Using

                End Using
            Else

                ds.TABLA_ITEMS_VENTA.Clear()

                dg2.AutoGenerateColumns = False

                dg2.DataSource = Nothing

            End If

        Else

            ds.TABLA_ITEMS_VENTA.Clear()

            dg2.AutoGenerateColumns = False

            dg2.DataSource = Nothing

        End If


    End Sub

    ''' <summary>
    ''' Builds the detail rows for one item within the current type, ordered by FECHA, NUMERO1,
    ''' LETRA and NUMERO2.
    ''' </summary>
    Private Sub dg2_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg2.RowEnter

        If tipo_destinatario_actual IsNot Nothing Then

            If dg2.Rows.Count > 0 Then

                If e.RowIndex < dg2.Rows.Count Then

                    Using CNN As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                        Dim SQL As String

                        SQL = "SELECT * FROM ("

                        SQL = SQL + PARAMETRO_SUBCONSULTA_SQL

                        SQL = SQL + ") AS T WHERE TIPO_DESTINATARIO = @TIPO_DESTINATARIO AND CODIGO = @CODIGO ORDER BY FECHA, NUMERO1, LETRA, NUMERO2"

                        Using DA As New SqlDataAdapter(SQL, CNN)

                            ' The destination type is the one last entered in dg1, since dg1's
                            ' CurrentRow may not have moved yet.
                            DA.SelectCommand.Parameters.AddWithValue("@TIPO_DESTINATARIO", tipo_destinatario_actual)
                            DA.SelectCommand.Parameters.AddWithValue("@CODIGO", dg2.Rows(e.RowIndex).Cells("dgc2Codigo").Value.ToString())

                            ' A new table is built on each entry, so the earlier detail is
                            ' replaced rather than appended to.
                            Dim DT As New DataTable

                            DA.Fill(DT)

                            dg3.AutoGenerateColumns = False

                            dg3.DataSource = DT

                        End Using

                    End Using

                Else

                    dg3.AutoGenerateColumns = False

                    dg3.DataSource = Nothing

                End If

            Else

                dg3.AutoGenerateColumns = False

                dg3.DataSource = Nothing

            End If

        Else

            dg3.AutoGenerateColumns = False

            dg3.DataSource = Nothing
        End If

        ' Runs after every branch, so the label shows 0 REGISTROS whenever dg3 has been unbound.
        RegistrosToolStripStatusLabel2.Text = dg3.Rows.Count.ToString + " REGISTROS"

    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

End Class
