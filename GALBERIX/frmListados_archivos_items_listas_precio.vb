' Fills four price-list combos and a checked list of item families on load, then on Pantalla
' builds one query returning every active sale item with up to four price columns. The chosen list
' codes, padded to four, go both into the query parameters and into the screen form, which gets
' the filled dataset; the Familia tab picks the grouped form and also passes it the families
' ListView.
Imports Fenix_Datos_GT

''' <summary>
''' LISTADOS > ARCHIVOS > Precios por lista de item: the items for sale with their prices in up to four
''' price lists, on screen ungrouped (frmListados_archivos_items_listas_precio_pantalla_no_agrupado) or
''' grouped by the checked families (frmListados_archivos_items_listas_precio_pantalla_familia).
''' </summary>
Public Class frmListados_archivos_items_listas_precio

    Private Sub frmListados_archivos_items_listas_precio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        Using da As New SqlClient.SqlDataAdapter("SELECT CODIGO, DESCRIPCION FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY DESCRIPCION", CADENA_CONEXION_SQLSERVER())
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            da.Fill(dt)
        End Using
        ' Each combo gets its own BindingSource over the same table, so choosing in one does not
        ' move the others' position; each starts with no selection.
        For Each cbo As ComboBox In Listas()
            cbo.DisplayMember = "DESCRIPCION"
            cbo.ValueMember = "CODIGO"
            cbo.DataSource = New BindingSource(dt, "")
            cbo.SelectedIndex = -1
        Next
        ' Only the first list is preselected, so by default the listing uses one list.
        If dt.Rows.Count > 0 Then cboLista1.SelectedIndex = 0

        ' INNER JOIN with GROUP BY lists only families that have at least one sale item, each
        ' once.
        Using da As New SqlClient.SqlDataAdapter("SELECT TABLA_FAMILIAS_ITEMS.CODIGO, TABLA_FAMILIAS_ITEMS.DESCRIPCION FROM TABLA_ITEMS_VENTA INNER JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT GROUP BY TABLA_FAMILIAS_ITEMS.CODIGO, TABLA_FAMILIAS_ITEMS.DESCRIPCION ORDER BY TABLA_FAMILIAS_ITEMS.DESCRIPCION", CADENA_CONEXION_SQLSERVER())
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            Dim dtF As New DataTable
            da.Fill(dtF)
            ' As in the sibling listings: an empty first column for the check box, the code in
            ' SubItems(1) and the description in SubItems(2).
            For Each rw As DataRow In dtF.Rows
                Dim lvi As ListViewItem = lvFamilias.Items.Add("")
                lvi.SubItems.Add(rw.Item("CODIGO").ToString)
                lvi.SubItems.Add(rw.Item("DESCRIPCION").ToString)
                lvi.Checked = True
            Next
        End Using
    End Sub

    Private Function Listas() As ComboBox()
        Return New ComboBox() {cboLista1, cboLista2, cboLista3, cboLista4}
    End Function

    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click
        ' The chosen lists are taken in order; an empty combo ends them.
        Dim codigos As New List(Of Integer)
        ' With lists A and B in combos 1 and 2, combo 3 empty and C in combo 4, codigos ends as
        ' {A, B}; C is ignored.
        For Each cbo As ComboBox In Listas()
            If cbo.SelectedIndex < 0 Then Exit For
            codigos.Add(CInt(cbo.SelectedValue))
        Next
        ' An empty first combo leaves codigos empty, whatever the other combos hold.
        If codigos.Count = 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExclamacion("Seleccione una lista de precios.", "LISTADOS > ARCHIVOS > Precios por lista de item.")
            cboLista1.Focus()
            Exit Sub
        End If
        ' The query always has four price joins, so four parameters are needed; {A, B} becomes {A,
        ' B, 0, 0}.
        While codigos.Count < 4
            codigos.Add(0)
        End While

        Dim ds As New DataSetListados_archivos_items_venta_listas_precio
        ' Aliases PRECIO1 to PRECIO4 let Fill put each price into the matching LISTAS_PRECIO
        ' column by name.
        Dim sSQL As String = "SELECT TABLA_ITEMS_VENTA.CODIGO, TABLA_ITEMS_VENTA.DESCRIPCION, TABLA_ITEMS_VENTA.UNIDAD_MEDIDA, TABLA_ITEMS_VENTA.CODIGO_FAMILIA, TABLA_FAMILIAS_ITEMS.DESCRIPCION AS DESCRIPCION_FAMILIA"
        Dim sJoin As String = ""
        For i As Integer = 1 To 4
            sSQL &= ", P" & i & ".PRECIO AS PRECIO" & i
            sJoin &= " LEFT JOIN TABLA_ITEMS_VENTA_PRECIOS P" & i & " ON P" & i & ".REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND P" & i & ".CODIGO = TABLA_ITEMS_VENTA.CODIGO AND P" & i & ".CODIGO_LISTA_PRECIOS = @LISTA" & i
        Next
        ' LEFT JOINs keep items with no family or no price in a list; the missing price comes back
        ' as NULL in that PRECIOn column.
        sSQL &= " FROM TABLA_ITEMS_VENTA LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA" & sJoin &
                " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA.ACTIVO = 1"
        Using da As New SqlClient.SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER())
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            For i As Integer = 1 To 4
                da.SelectCommand.Parameters.AddWithValue("@LISTA" & i, codigos(i - 1))
            Next
            da.Fill(ds.LISTAS_PRECIO)
        End Using

        ' Counts the lists actually chosen: 2 for {A, B, 0, 0}.
        Dim cantidad As Integer = codigos.FindAll(Function(c) c <> 0).Count
        If tc.SelectedTab Is TabPageFamilia Then
            If lvFamilias.CheckedItems.Count = 0 Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarExclamacion("Seleccione al menos una familia.", "LISTADOS > ARCHIVOS > Precios por lista de item.")
                Exit Sub
            End If
            Dim frm As New frmListados_archivos_items_listas_precio_pantalla_familia
            frm.PARAMETRO_CANTIDAD_LISTAS = cantidad
            frm.PARAMETRO_CODIGO_LISTA1 = codigos(0)
            frm.PARAMETRO_CODIGO_LISTA2 = codigos(1)
            frm.PARAMETRO_CODIGO_LISTA3 = codigos(2)
            frm.PARAMETRO_CODIGO_LISTA4 = codigos(3)
            ' The grouped form gets this form's ListView itself, not a copy, so it reads the
            ' families checked here.
            frm.lvFamilias = lvFamilias
            frm.dsListados_archivos_items_venta_listas_precio = ds
            frm.ShowDialog()
            ' ShowDialog does not dispose a form on close, so each screen form is disposed here.
            frm.Dispose()
        Else
            Dim frm As New frmListados_archivos_items_listas_precio_pantalla_no_agrupado
            frm.PARAMETRO_CANTIDAD_LISTAS = cantidad
            frm.PARAMETRO_CODIGO_LISTA1 = codigos(0)
            frm.PARAMETRO_CODIGO_LISTA2 = codigos(1)
            frm.PARAMETRO_CODIGO_LISTA3 = codigos(2)
            frm.PARAMETRO_CODIGO_LISTA4 = codigos(3)
            frm.dsListados_archivos_items_venta_listas_precio = ds
            frm.ShowDialog()
            frm.Dispose()
        End If
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

End Class
