''' <summary>
''' Callers must set the list count, list codes, family list view and dataset before showing the
''' form.
''' </summary>
Public Class frmListados_archivos_items_listas_precio_pantalla_familia
    Public PARAMETRO_CANTIDAD_LISTAS As Integer
    Public PARAMETRO_CODIGO_LISTA1 As Integer
    Public PARAMETRO_CODIGO_LISTA2 As Integer
    Public PARAMETRO_CODIGO_LISTA3 As Integer
    Public PARAMETRO_CODIGO_LISTA4 As Integer
    Public lvFamilias As ListView
    Public dsListados_archivos_items_venta_listas_precio As DataSetListados_archivos_items_venta_listas_precio
    Private Sub frmListados_archivos_items_ventaI_agrupado_por_familia_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Any count outside 1 to 4 leaves the designer headers PRECIO1 to PRECIO4. Unused price
        ' columns stay visible with an empty header.
        Select Case PARAMETRO_CANTIDAD_LISTAS

            Case 4
                ' ENCABEZADOS DE LAS COLUMNAS DE LAS LISTAS DE PRECIO
                Me.dg2.Columns("dgc2Precio1").HeaderText = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA1)
                Me.dg2.Columns("dgc2Precio2").HeaderText = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA2)
                Me.dg2.Columns("dgc2Precio3").HeaderText = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA3)
                Me.dg2.Columns("dgc2Precio4").HeaderText = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA4)

            Case 3
                ' ENCABEZADOS DE LAS COLUMNAS DE LAS LISTAS DE PRECIO
                Me.dg2.Columns("dgc2Precio1").HeaderText = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA1)
                Me.dg2.Columns("dgc2Precio2").HeaderText = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA2)
                Me.dg2.Columns("dgc2Precio3").HeaderText = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA3)
                Me.dg2.Columns("dgc2Precio4").HeaderText = ""

            Case 2
                ' ENCABEZADOS DE LAS COLUMNAS DE LAS LISTAS DE PRECIO
                Me.dg2.Columns("dgc2Precio1").HeaderText = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA1)
                Me.dg2.Columns("dgc2Precio2").HeaderText = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA2)
                Me.dg2.Columns("dgc2Precio3").HeaderText = ""
                Me.dg2.Columns("dgc2Precio4").HeaderText = ""

            Case 1
                ' ENCABEZADOS DE LAS COLUMNAS DE LAS LISTAS DE PRECIO
                Me.dg2.Columns("dgc2Precio1").HeaderText = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA1)
                Me.dg2.Columns("dgc2Precio2").HeaderText = ""
                Me.dg2.Columns("dgc2Precio3").HeaderText = ""
                Me.dg2.Columns("dgc2Precio4").HeaderText = ""

        End Select

        'crear el origen de datos para el datagrid con todas las familias
        For Each item As ListViewItem In lvFamilias.CheckedItems
            Dim rowF As DataSetListados_archivos_items_venta_listas_precio.TABLA_FAMILIAS_ITEMRow = dsListados_archivos_items_venta_listas_precio.TABLA_FAMILIAS_ITEM.NewTABLA_FAMILIAS_ITEMRow
            ' Column 1 of each checked family must hold a number that fits a Short, or Load
            ' throws; column 2 must hold the description.
            rowF.CODIGO = Short.Parse(item.SubItems(1).Text)
            rowF.DESCRIPCION = CType(item.SubItems(2), ListViewItem.ListViewSubItem).Text
            dsListados_archivos_items_venta_listas_precio.TABLA_FAMILIAS_ITEM.AddTABLA_FAMILIAS_ITEMRow(rowF)
        Next
        'con el dataset cargo el datagride con las familias de items

        Dim bs As New BindingSource
        bs.DataSource = dsListados_archivos_items_venta_listas_precio.TABLA_FAMILIAS_ITEM
        ' With generated columns off, only the designer columns bound to CODIGO and DESCRIPCION
        ' are shown.
        dg1.AutoGenerateColumns = False
        dg1.DataSource = bs

        If dg1.Rows.Count > 0 Then
            dg1.Rows(0).Selected = True
        End If

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        'evento que se produce cuando se entra el foco en una fila del datagrid
        'justo antes de que se produce el evento cargo los items de venta  que pertenecen a esa familia
        If dg1.Rows.Count > 0 Then
            ' A row index past the last row clears the items grid instead of reading a missing
            ' cell.
            If e.RowIndex <= dg1.Rows.Count - 1 Then
                Dim bs As New BindingSource
                bs.DataSource = dsListados_archivos_items_venta_listas_precio.LISTAS_PRECIO
                bs.Sort = "DESCRIPCION"
                'Antes de refrescar el datagrid donde cargo los items de venta 
                'filtro los datos del data set con el indice de la fila que se entró
                bs.Filter = "CODIGO_FAMILIA  = " + dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value.ToString
                dg2.AutoGenerateColumns = False
                dg2.DataSource = bs
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
        End If
        ' The count is taken after binding, so it reflects only the filtered items, or 0 when
        ' nothing is bound.
        Me.RegistrosToolStripStatusLabel2.Text = "REGISTROS: " + dg2.Rows.Count.ToString
    End Sub

    Private Sub frmListados_archivos_items_venta_agrupado_por_familia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.Escape
                Me.Close()
        End Select

    End Sub
End Class
