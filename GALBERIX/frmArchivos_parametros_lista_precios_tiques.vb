' Lets the user choose, clear and save the price list used for tiques on the current CUIT record.
' Loading shows the stored list, if any. The search button or the clear button changes a
' form-level code. Saving writes that code back and then hides the form.
Imports Fenix_Datos_GT


Public Class frmArchivos_parametros_lista_precios_tiques
    ''' <summary>
    ''' Integer.MinValue stands for "no list chosen". Saving is refused while the code holds it.
    ''' </summary>
    Private CODIGO_LISTA_PRECIOS As Integer = Integer.MinValue

    Private Sub frmArchivos_parametros_lista_precios_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' When no code is stored, the code stays at the sentinel and the text box keeps whatever
        ' it already shows.
        If oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(mDB.REGISTRO_CUIT) <> Integer.MinValue Then

            CODIGO_LISTA_PRECIOS = oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(mDB.REGISTRO_CUIT)
            txtDescripcion_lista_precios.Text = oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(CODIGO_LISTA_PRECIOS)

        End If

    End Sub

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click

        If CODIGO_LISTA_PRECIOS = Integer.MinValue Then

            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Indique un código de lista de precios.", "Grabar en ArchivosParametrosListaPrecios", "", Nothing)

        Else

            oTABLA_CUITS.UPDATE_CODIGO_LISTA_PRECIOS_TIQUES(Fenix_Datos_GT.mDB.REGISTRO_CUIT, CODIGO_LISTA_PRECIOS)

            MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Me.Hide()

        End If

    End Sub

    Private Sub cmdListaPrecios_Click(sender As Object, e As EventArgs) Handles cmdListaPrecios.Click

        oBuscar_listas_precio.Buscar(Integer.MinValue)

        ' A search result of 0 counts as no choice, so the earlier selection and description stay
        ' as they were.
        If oBuscar_listas_precio.CODIGO <> 0 Then

            CODIGO_LISTA_PRECIOS = oBuscar_listas_precio.CODIGO
            txtDescripcion_lista_precios.Text = Fenix_Datos_GT.oTABLA_LISTAS_PRECIOS.SELECT_DESCRIPCION(CODIGO_LISTA_PRECIOS)

        End If

    End Sub

    Private Sub cmdBorrarListaPrecios_Click(sender As Object, e As EventArgs) Handles cmdBorrarListaPrecios.Click
        ' The reset is local only. Because saving rejects the sentinel, a cleared selection cannot
        ' be written back.
        txtDescripcion_lista_precios.Text = "No establecido"
        CODIGO_LISTA_PRECIOS = Integer.MinValue
    End Sub
End Class
