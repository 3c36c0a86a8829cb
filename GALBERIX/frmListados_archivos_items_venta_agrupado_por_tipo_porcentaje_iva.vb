' Shows sale items grouped by VAT percentage type in two grids: types in dg1, items in dg2. The
' caller must set lv and PARAMETRO_CODIGO_LISTA_PRECIOS before the form loads, because Load copies
' lv's checked items into the local dataset and binds them to dg1. Entering a dg1 row queries the
' items of that type under the chosen price list into dg2 and updates the record count. Escape
' closes the form.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports System.Data.SqlClient
Imports System.Windows.Forms.ListView

Public Class frmListados_archivos_items_venta_agrupado_por_tipo_porcentaje_iva
    Dim ds As New DataSetListados_archivos_ventas_items_de_venta
    ''' <summary>
    ''' Only checked items are read; subitem 1 must hold the type number and subitem 2 the
    ''' description.
    ''' </summary>
    Public lv As ListView
    ''' <summary>
    ''' Integer field, so the item query filters on price list 0 unless the caller sets it.
    ''' </summary>
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer

    Public Sub New()

        InitializeComponent()
        ' Set after InitializeComponent, because the price columns only exist once the designer
        ' code has built them.
        Me.dgcPrecio_venta.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_PRECIO
        Me.dgcPrecio_final.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_PRECIO
    End Sub
    Private Sub frmListados_archivos_items_ventaI_agrupado_por_familia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each lvi As Windows.Forms.ListViewItem In lv.CheckedItems
            Dim d As DataSetListados_archivos_ventas_items_de_venta.TIPOS_PORCENTAJE_IVARow = ds.TIPOS_PORCENTAJE_IVA.NewTIPOS_PORCENTAJE_IVARow()
            ' Byte.Parse throws if subitem 1 is not a whole number from 0 to 255.
            d.TIPO = Byte.Parse(lvi.SubItems.Item(1).Text)
            d.DESCRIPCION = lvi.SubItems.Item(2).Text
            ds.TIPOS_PORCENTAJE_IVA.AddTIPOS_PORCENTAJE_IVARow(d)
        Next
        Dim b As New BindingSource
        b.DataSource = ds.TIPOS_PORCENTAJE_IVA
        dg1.AutoGenerateColumns = False
        dg1.DataSource = b
        ' With no checked types the grid is empty and nothing is selected.
        If dg1.Rows.Count > 0 Then
            dg1.Rows.Item(0).Selected = True
        End If
    End Sub
    Private Sub dg1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg1.RowEnter
        If dg1.Rows.Count > 0 Then
            ' A row index past the last row clears dg2 instead of querying.
            If e.RowIndex <= dg1.Rows.Count - 1 Then
                Dim sConsultaItems As String = oTABLA_ITEMS_VENTA_PRECIOS.get_SQL(oConfiguracionLocalEmpresa.NUMERO_ALMACEN, 0) & " 
                                WHERE 
                                TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                TABLA_LISTAS_PRECIOS.CODIGO = @CODIGO_LISTA_PRECIOS AND 
                                TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA = @TIPO_PORCENTAJE_IVA 
                                ORDER BY TABLA_ITEMS_VENTA.DESCRIPCION"
                ' A fresh table is filled on every row entry, so dg2 shows only the current type's
                ' items.
                Using daItems As New SqlClient.SqlDataAdapter(sConsultaItems, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    daItems.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    daItems.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", PARAMETRO_CODIGO_LISTA_PRECIOS)
                    ' The type is passed as text taken from the dgc1Tipo cell of the entered row.
                    daItems.SelectCommand.Parameters.AddWithValue("@TIPO_PORCENTAJE_IVA", dg1.Rows(e.RowIndex).Cells("dgc1Tipo").Value.ToString)
                    Dim dataTable As New DataTable
                    daItems.Fill(dataTable)
                    dg2.AutoGenerateColumns = False
                    dg2.DataSource = dataTable
                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If

        ' Refreshed on every row entry, including the branches that clear dg2.
        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dg2.Rows.Count.ToString

    End Sub

    Private Sub frmListados_archivos_items_venta_agrupado_por_tipo_porcentaje_iva_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
