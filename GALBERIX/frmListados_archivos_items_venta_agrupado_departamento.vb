' Shows sale items grouped by department. The caller sets lv and PARAMETRO_CODIGO_LISTA_PRECIOS
' before the form loads. On load, each checked list item becomes a row in an in-memory departments
' table bound to dg1. Entering a dg1 row queries that department's sale items priced on the chosen
' list and binds them to dg2. Escape closes the form.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB
Public Class frmListados_archivos_items_venta_agrupado_departamento
    ''' <summary>
    ''' Must be assigned before Load runs; each checked item's second subitem gives the department
    ''' code and its third gives the description.
    ''' </summary>
    Public lv As ListView
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer
    Dim ds As DataSetListados_archivos_ventas_items_de_venta

    Public Sub New()
        ds = New DataSetListados_archivos_ventas_items_de_venta
        Me.InitializeComponent()

        ' Both price columns use the shared price format, so prices display the same way here as
        ' elsewhere.
        Me.dgcPrecio_venta.DefaultCellStyle.Format = Fenix_Datos_GT.mVariablesGlobales.FORMATO_PRECIO()
        Me.dgcPrecio_final.DefaultCellStyle.Format = Fenix_Datos_GT.mVariablesGlobales.FORMATO_PRECIO()

    End Sub

    Private Sub frmListados_archivos_items_ventaI_agrupado_por_familia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each item As ListViewItem In lv.CheckedItems
            Dim drNEW As DataSetListados_archivos_ventas_items_de_venta.TABLA_DEPARTAMENTOSRow = ds.TABLA_DEPARTAMENTOS.NewTABLA_DEPARTAMENTOSRow
            ' Short.Parse throws if the subitem text is not a whole number within Short range.
            drNEW.CODIGO = Short.Parse(item.SubItems(1).Text)
            drNEW.DESCRIPCION = item.SubItems(2).Text
            ds.TABLA_DEPARTAMENTOS.AddTABLA_DEPARTAMENTOSRow(drNEW)
        Next

        Dim bs As New BindingSource
        bs.DataSource = ds.TABLA_DEPARTAMENTOS
        Me.dg1.AutoGenerateColumns = False
        Me.dg1.DataSource = bs
        If dg1.Rows.Count > 0 Then
            dg1.Rows(0).Selected = True
        End If

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        If Me.dg1.Rows.Count > 0 Then
            ' A row index past the last row, or an empty dg1, leaves dg2 unbound rather than
            ' querying.
            If e.RowIndex <= (dg1.Rows.Count - 1) Then
                ' The shared item-price SQL is narrowed to the current registration, the chosen
                ' price list and the entered department, then sorted by item description.
                Dim sql = Fenix_Datos_GT.oTABLA_ITEMS_VENTA_PRECIOS.SQL(ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_ALMACEN, 0) + " 
                                WHERE 
                                TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS AND 
                                TABLA_ITEMS_VENTA.CODIGO_DEPARTAMENTO = @CODIGO_DEPARTAMENTO 
                                ORDER BY TABLA_ITEMS_VENTA.DESCRIPCION"

                Using da As New SqlDataAdapter(sql, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", PARAMETRO_CODIGO_LISTA_PRECIOS)
                    ' The department code is read from the entered row's dgc1Codigo cell and
                    ' passed as text.
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_DEPARTAMENTO", dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value.ToString)
                    Dim dt As New DataTable
                    da.Fill(dt)
                    Me.dg2.AutoGenerateColumns = False
                    dg2.DataSource = dt

                End Using
            Else
                Me.dg2.AutoGenerateColumns = False
                Me.dg2.DataSource = Nothing
            End If
        Else
            Me.dg2.AutoGenerateColumns = False
            Me.dg2.DataSource = Nothing
        End If
        ' Runs after every branch, so the label counts whatever dg2 shows once the rebind or clear
        ' has finished.
        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dg2.Rows.Count.ToString
    End Sub

    Private Sub frmListados_archivos_items_venta_agrupado_departamento_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub


End Class
