' Shows item prices from up to four price lists in a grid, sorted by description and not grouped.
' Before showing the form, the caller sets the list count, the list codes and the dataset. On
' load, each used price column is titled with its list's description from oTABLA_LISTAS_PRECIOS,
' and the grid is bound to the LISTAS_PRECIO table. Escape closes the form.
Imports Fenix_Datos_GT

Public Class frmListados_archivos_items_listas_precio_pantalla_no_agrupado

    ''' <summary>
    ''' Only the values 1 to 4 change headers; any other value leaves the designer headers
    ''' untouched.
    ''' </summary>
    Public PARAMETRO_CANTIDAD_LISTAS As Int32
    ''' <summary>
    ''' These codes are used only to fetch the column titles, and codes beyond the count are
    ''' ignored.
    ''' </summary>
    Public PARAMETRO_CODIGO_LISTA1 As Int32
    Public PARAMETRO_CODIGO_LISTA2 As Int32
    Public PARAMETRO_CODIGO_LISTA3 As Int32
    Public PARAMETRO_CODIGO_LISTA4 As Int32

    ''' <summary>
    ''' This must be assigned before the form loads, because Load binds the grid to its
    ''' LISTAS_PRECIO table.
    ''' </summary>
    Public dsListados_archivos_items_venta_listas_precio As DataSetListados_archivos_items_venta_listas_precio

    Private Sub frmListados_archivos_items_ventaI_agrupado_por_familia_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Select Case PARAMETRO_CANTIDAD_LISTAS
            Case 4
                dg.Columns("dgc2Precio1").HeaderText = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA1)
                dg.Columns("dgc2Precio2").HeaderText = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA2)
                dg.Columns("dgc2Precio3").HeaderText = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA3)
                dg.Columns("dgc2Precio4").HeaderText = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA4)
            Case 3
                dg.Columns("dgc2Precio1").HeaderText = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA1)
                dg.Columns("dgc2Precio2").HeaderText = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA2)
                dg.Columns("dgc2Precio3").HeaderText = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA3)
                ' Only the header of an unused slot is blanked; the column itself is left as it
                ' is.
                dg.Columns("dgc2Precio4").HeaderText = ""
            Case 2
                dg.Columns("dgc2Precio1").HeaderText = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA1)
                dg.Columns("dgc2Precio2").HeaderText = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA2)
                dg.Columns("dgc2Precio3").HeaderText = ""
                dg.Columns("dgc2Precio4").HeaderText = ""
            Case 1
                dg.Columns("dgc2Precio1").HeaderText = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(PARAMETRO_CODIGO_LISTA1)
                dg.Columns("dgc2Precio2").HeaderText = ""
                dg.Columns("dgc2Precio3").HeaderText = ""
                dg.Columns("dgc2Precio4").HeaderText = ""
        End Select

        Dim bdg As New BindingSource

        bdg.DataSource = dsListados_archivos_items_venta_listas_precio.LISTAS_PRECIO
        ' The sort is applied through the BindingSource, so the grid shows rows by description
        ' without reordering the table.
        bdg.Sort = "DESCRIPCION"

        ' This is turned off before binding so that only the designer-defined columns appear.
        dg.AutoGenerateColumns = False
        dg.DataSource = bdg

    End Sub

    Private Sub frmListados_archivos_items_venta_agrupado_por_familia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub

End Class
