' Shows the item families checked in a ListView supplied by the caller, and for whichever family
' row is entered, lists its sale items with prices from one price list. Load copies the checked
' entries into a typed dataset table bound to dg1. Each RowEnter on dg1 queries SQL Server for
' that family and binds the result to dg2, then updates the record count. The caller must set lv
' and PARAMETRO_CODIGO_LISTA_PRECIOS before the form loads.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Mensajes_Pantalla.mMensajeria
Imports Fenix_Datos_GT.mVariablesGlobales
Imports GALBERIX.mCadenas_Conexion
Imports Fenix_Datos_GT.oTABLA_CONFIGURACION_PREIMPRESO
Imports Fenix_Datos_GT.mGC_ITEMS


Public Class frmListados_archivos_items_venta_agrupado_por_familia
    ''' <summary>
    ''' Read on Load: sub-item 1 of each checked entry must parse as a Short family code, and
    ''' sub-item 2 is its description.
    ''' </summary>
    Public lv As System.Windows.Forms.ListView

    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer

    Dim ds As New DataSetListados_archivos_ventas_items_de_venta
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        dgcPrecio_venta.DefaultCellStyle.Format = FORMATO_PRECIO()
        dgcPrecio_final.DefaultCellStyle.Format = FORMATO_PRECIO()

    End Sub

    Private Sub frmListados_archivos_items_ventaI_agrupado_por_familia_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        For Each item As ListViewItem In lv.CheckedItems
            With item
                Dim dr As DataSetListados_archivos_ventas_items_de_venta.TABLA_FAMILIAS_ITEMSRow = ds.TABLA_FAMILIAS_ITEMS.NewTABLA_FAMILIAS_ITEMSRow
                dr.CODIGO = Short.Parse(.SubItems.Item(1).Text)
                dr.DESCRIPCION = .SubItems.Item(2).Text
                ds.TABLA_FAMILIAS_ITEMS.AddTABLA_FAMILIAS_ITEMSRow(dr)
            End With
        Next

        Dim bsItemsFamilia As New BindingSource
        bsItemsFamilia.DataSource = ds.TABLA_FAMILIAS_ITEMS

        dg1.AutoGenerateColumns = False
        dg1.DataSource = bsItemsFamilia

        If dg1.Rows.Count > 0 Then
            dg1.Rows(0).Selected = True
        End If

    End Sub


    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter

        If dg1.Rows.Count > 0 Then

            ' An index past the last row, or an empty grid, clears dg2 instead of querying.
            If e.RowIndex <= dg1.Rows.Count - 1 Then


                Dim STR_SQL As String = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(oConfiguracionLocalEmpresa.NUMERO_ALMACEN, 0) & " 
                                WHERE 
                                TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS AND 
                                TABLA_ITEMS_VENTA.CODIGO_FAMILIA = @CODIGO_FAMILIA
                                ORDER BY TABLA_ITEMS_VENTA.DESCRIPCION"


                ' Every row entry fills a fresh DataTable, so dg2 holds only the entered family's
                ' items, ordered by description.
                Using da As New SqlDataAdapter(STR_SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", PARAMETRO_CODIGO_LISTA_PRECIOS)
                    ' The family code is taken from the dgc1Codigo cell of the entered row.
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_FAMILIA", dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value)
                    Dim dtItemsFamilia As New DataTable
                    da.Fill(dtItemsFamilia)
                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = dtItemsFamilia
                End Using

            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If

        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If

        ' The count reflects whatever dg2 now holds, so it is zero after clearing.
        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dg2.Rows.Count.ToString

    End Sub

    Private Sub frmListados_archivos_items_venta_agrupado_por_familia_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
