' Form for choosing, clearing and saving the price list used for A invoices of the current CUIT
' record; the chosen code is held in a field and is written back only when the save button is
' clicked.
Imports Fenix_Datos_GT

Public Class frmArchivos_parametros_lista_precios_facturas_A
    ''' <summary>
    ''' Integer.MinValue marks "no price list set"; on save it is passed as is to the update.
    ''' </summary>
    Private CODIGO_LISTA_PRECIOS As Integer = Integer.MinValue


    Private Sub frmArchivos_parametros_lista_precios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The lookup runs twice: once to test for the MinValue marker, then again to load the
        ' code.
        If oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_FACTURAS_A(mDB.REGISTRO_CUIT) <> Integer.MinValue Then
            CODIGO_LISTA_PRECIOS = oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_FACTURAS_A(mDB.REGISTRO_CUIT)
            txtDescripcion_lista_precios.Text = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(CODIGO_LISTA_PRECIOS)
        End If


    End Sub

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        oTABLA_CUITS.UPDATE_CODIGO_LISTA_PRECIOS_FACTURAS_A(mDB.REGISTRO_CUIT, CODIGO_LISTA_PRECIOS)

        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Hide()

    End Sub

    Private Sub cmdListaPrecios_Click(sender As Object, e As EventArgs) Handles cmdListaPrecios.Click
        oBuscar_listas_precio.Buscar(Integer.MinValue)

        ' If the search yields no code, the previous selection and description stay unchanged.
        If oBuscar_listas_precio.CODIGO <> Nothing Then
            CODIGO_LISTA_PRECIOS = oBuscar_listas_precio.CODIGO
            txtDescripcion_lista_precios.Text = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(CODIGO_LISTA_PRECIOS)
        End If
    End Sub

    Private Sub cmdBorrarListaPrecios_Click(sender As Object, e As EventArgs) Handles cmdBorrarListaPrecios.Click
        ' This only resets the form; the stored setting changes only after the save button is
        ' clicked.
        txtDescripcion_lista_precios.Text = "No establecido"
        CODIGO_LISTA_PRECIOS = Integer.MinValue
    End Sub
End Class
