Public Class frmMovimientos_costos_asientos_mercderia_vendida

    ''' <summary>
    ''' Starts True, so any exit other than a valid Accept reads as cancelled; only cmdAceptar_Click
    ''' sets it to False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Holds the point-of-sale rows, whose CHECKED column records the user's selection; it is
    ''' public so the selection can be read after the form is hidden.
    ''' </summary>
    Public ds As DataSetMovimientos_costos_asientos_costos_mercaderia
    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        ' --------------------------------------------------------------------
        'CARGO TABLAS DE USO COMUN
        ' --------------------------------------------------------------------
        ds = New DataSetMovimientos_costos_asientos_costos_mercaderia
        ' Appends a WHERE clause to the base SQL to limit rows to the current REGISTRO_CUIT; the
        ' Using block disposes the adapter once the table is filled.
        Using LOCAL_SqlDataAdapterTPV As New SqlClient.SqlDataAdapter(Fenix_Datos_GT.oTABLA_PUNTOS_VENTA.SQL & " WHERE TABLA_PUNTOS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            LOCAL_SqlDataAdapterTPV.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            LOCAL_SqlDataAdapterTPV.Fill(ds.TABLA_PUNTOS_VENTA)
            For Each R As DataSetMovimientos_costos_asientos_costos_mercaderia.TABLA_PUNTOS_VENTARow In ds.TABLA_PUNTOS_VENTA
                ' A lookup result of Integer.MinValue is treated as no cost center, so only linked
                ' points start checked.
                If Fenix_Datos_GT.oTABLA_PUNTOS_VENTA.SELECT_REGISTRO_CENTRO_COSTO(R.NUMERO) <> Integer.MinValue Then
                    R.CHECKED = True
                End If
            Next
        End Using

        Dim BS_puntoVenta As New BindingSource
        BS_puntoVenta.DataSource = ds.TABLA_PUNTOS_VENTA
        ' Sorting through the BindingSource orders the grid by NUMERO without reordering the table
        ' itself.
        BS_puntoVenta.Sort = "NUMERO"

        ' Turned off so the grid shows only its designer columns, such as dgcNumero and
        ' dgcChecked, which the validation handler reads by name.
        dg.AutoGenerateColumns = False
        dg.DataSource = BS_puntoVenta

    End Sub

    Private Sub cmdAceptar_Click(sender As System.Object, e As System.EventArgs) Handles cmdAceptar.Click

        If PeriodoOk(txtPeriodo.Text) = False Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Período inválido.", "MOVIMIENTOS > COSTOS > ASIENTOS DE COSTO > Asistente de costo de mercadería vendida.", String.Empty, Nothing)
            Exit Sub
        End If

        ' Select("CHECKED") returns the rows whose boolean CHECKED column is True; a count of zero
        ' means nothing was chosen.
        If ds.TABLA_PUNTOS_VENTA.Select("CHECKED").Count = 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No ha seleccionado los puntos de venta.", "MOVIMIENTOS > COSTOS > ASIENTOS DE COSTO > Asistente de costo de mercadería vendida.", String.Empty, Nothing)
            Exit Sub
        End If

        CANCELADO = False
        ' Hiding instead of closing keeps the form's fields, ds and txtPeriodo readable
        ' afterwards.
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click

        CANCELADO = True
        Me.Hide()

    End Sub

    Private Sub dg_RowValidating(sender As System.Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dg.RowValidating

        ' Reads the cell values rather than the bound row. For example, if point 3 is checked but
        ' has no cost center, setting Cancel keeps the user on that row until it is unchecked.
        Dim LOCAL_NUMERO As Short = dg.Rows(e.RowIndex).Cells("dgcNumero").Value
        If CBool(dg.Rows(e.RowIndex).Cells("dgcChecked").Value) Then
            'checked
            If Fenix_Datos_GT.oTABLA_PUNTOS_VENTA.SELECT_REGISTRO_CENTRO_COSTO(LOCAL_NUMERO) = Integer.MinValue Then
                Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El punto de venta no está asociado a un centro de costo.", "MOVIMIENTOS > COSTOS > ASIENTOS DE COSTOS > Asistente de costo de mercadería vendida.", "Ingrese por parámetros > puntos de venta y actualice.", Nothing)
                e.Cancel = True
                Exit Sub
            End If
        End If

    End Sub

    Private Sub MarcarTodosToolStripButton_Click(sender As Object, e As EventArgs) Handles MarcarTodosToolStripButton.Click
        For Each R As DataSetMovimientos_costos_asientos_costos_mercaderia.TABLA_PUNTOS_VENTARow In ds.TABLA_PUNTOS_VENTA
            If Fenix_Datos_GT.oTABLA_PUNTOS_VENTA.SELECT_REGISTRO_CENTRO_COSTO(R.NUMERO) <> Integer.MinValue Then
                R.CHECKED = True
            End If
        Next
    End Sub

    Private Sub SeleccionarNingunoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarNingunoToolStripButton.Click
        For Each R As DataSetMovimientos_costos_asientos_costos_mercaderia.TABLA_PUNTOS_VENTARow In ds.TABLA_PUNTOS_VENTA
            R.CHECKED = False
        Next
    End Sub


    Private Sub txtPeriodo_GotFocus(sender As Object, e As EventArgs) Handles txtPeriodo.GotFocus
        txtPeriodo.SelectAll()
    End Sub

    Private Sub txtPeriodo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPeriodo.KeyPress
        ' KeyPressed is called with NUMERICO for each key typed into the period field.
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.NUMERICO)
    End Sub
End Class
