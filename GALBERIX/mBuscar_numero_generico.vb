''' <summary>
''' Lets the user pick a number from the given table, limited to rows whose REGISTRO_CUIT matches
''' the current one and ordered by NUMERO. The rows reach frmBuscar_numero_generico through a
''' BindingSource, an optional starting numero is preset, and the form is shown modally. The
''' function returns the form's numero, or Nothing when it reports Cancelado, and disposes the form
''' either way.
''' </summary>
Module mBuscar_numero_generico

    Public Function BuscarNumeroGenerico(ByVal Titulo As String, ByVal Tabla As String, Optional ByVal numero As Object = Nothing) As Object
        Dim tabla_buscar As New DataTable
        Using sda As New SqlClient.SqlDataAdapter("SELECT * FROM " & Tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY NUMERO", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            sda.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", CStr(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
            sda.Fill(tabla_buscar)
        End Using
        With frmBuscar_numero_generico
            .Text = Titulo
            .txtTitulo.Text = Titulo
            If numero IsNot Nothing Then .numero = numero
            Dim bs As New BindingSource
            bs.DataSource = tabla_buscar
            bs.Sort = "NUMERO"
            .bs = bs
            .ShowDialog()
            If Not .Cancelado Then
                BuscarNumeroGenerico = .numero
            Else
                BuscarNumeroGenerico = Nothing
            End If
            .Dispose()
        End With
    End Function

End Module
