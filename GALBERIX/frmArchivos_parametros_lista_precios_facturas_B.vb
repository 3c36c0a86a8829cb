' Lets the user view, choose or clear the price list for B invoices on the current CUIT record. It
' loads the stored code when the form opens and saves it on Grabar. Between these events the
' choice lives in CODIGO_LISTA_PRECIOS.
Imports Fenix_Datos_GT

Public Class frmArchivos_parametros_lista_precios_facturas_B
    ''' <summary>
    ''' Int32.MinValue means no list is set, and that value is what gets saved after a clear.
    ''' </summary>
    Dim CODIGO_LISTA_PRECIOS As Integer = Int32.MinValue

    Private Sub frmArchivos_parametros_lista_precios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The description is loaded only when a real code is stored.
        If oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_FACTURAS_B(mDB.REGISTRO_CUIT) <> Int32.MinValue Then
            CODIGO_LISTA_PRECIOS = oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_FACTURAS_B(mDB.REGISTRO_CUIT)
            txtDescripcion_lista_precios.Text = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(CODIGO_LISTA_PRECIOS)
        End If
    End Sub

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        oTABLA_CUITS.UPDATE_CODIGO_LISTA_PRECIOS_FACTURAS_B(mDB.REGISTRO_CUIT, CODIGO_LISTA_PRECIOS)
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Hide()
    End Sub

    Private Sub cmdListaPrecios_Click(sender As Object, e As EventArgs) Handles cmdListaPrecios.Click
        oBuscar_listas_precio.Buscar(Int32.MinValue)
        ' A code of 0 means the search picked nothing, so the previous choice stays.
        If oBuscar_listas_precio.CODIGO <> 0 Then
            CODIGO_LISTA_PRECIOS = oBuscar_listas_precio.CODIGO
            txtDescripcion_lista_precios.Text = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(CODIGO_LISTA_PRECIOS)
        End If
    End Sub

    Private Sub cmdBorrarListaPrecios_Click(sender As Object, e As EventArgs) Handles cmdBorrarListaPrecios.Click
        txtDescripcion_lista_precios.Text = "No establecido"
        ' Resetting to the sentinel clears the list only in memory; it is stored once Grabar is
        ' pressed.
        CODIGO_LISTA_PRECIOS = Int32.MinValue
    End Sub
End Class
