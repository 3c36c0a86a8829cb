' Dialog that collects a sales-price update type and two percentages (utilidades and diferencial),
' then hides itself instead of closing. The constructor loads the update types from
' TIPOS_ACTUALIZACION_PRECIOS_VENTA into the combo through a BindingSource sorted by TIPO. Picking
' a type fills the comments box. The percentage boxes filter keystrokes and are reformatted when
' they lose focus. CANCELADO stays True unless Grabar passes every check, and because the form is
' only hidden its fields can still be read after it returns.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_items_ventas_grabar_porcentaje_utilidades
    ''' <summary>
    ''' Starts True, so leaving the form any way other than a successful Grabar counts as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Using sda As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_ACTUALIZACION_PRECIOS_VENTA", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim ds As New DataTable
            sda.Fill(ds)
            Dim bs As New BindingSource
            bs.DataSource = ds
            ' Orders the combo entries by their TIPO code rather than by the DESCRIPCION text
            ' shown.
            bs.Sort = "TIPO"
            txtTipo_actualizacion_precio_venta.DisplayMember = "DESCRIPCION"
            txtTipo_actualizacion_precio_venta.ValueMember = "TIPO"
            ' DataSource is assigned after DisplayMember and ValueMember, so the list shows
            ' DESCRIPCION and SelectedValue returns TIPO from the first bind.
            txtTipo_actualizacion_precio_venta.DataSource = bs
        End Using
    End Sub
    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        ' SelectedValue is Nothing when no item is selected, for example when the table returned
        ' no rows.
        If IsNothing(txtTipo_actualizacion_precio_venta.SelectedValue) Then
            oMessageBox.MostrarError("Tipo de actualización de precio inválido.", "ARCHIVOS > ITEMS DE VENTA > PORCENTAJES > Grabar.", "", Nothing)
            txtTipo_actualizacion_precio_venta.Focus()
            Exit Sub
        End If
        Dim porcentaje_utilidades As Single
        ' Checks run in order (type, then utilidades, then diferencial). The first failure shows
        ' an error, focuses its field and exits with CANCELADO unchanged.
        If Single.TryParse(txtPorcentaje_utilidades.Text, porcentaje_utilidades) = False Then
            oMessageBox.MostrarError("porcentaje de utilidades inválido.", "ARCHIVOS > ITEMS DE VENTA > PORCENTAJES > Grabar.", "", Nothing)
            txtPorcentaje_utilidades.Focus()
            Exit Sub
        End If
        Dim porcentaje_diferencial As Single
        If Single.TryParse(txtPorcentaje_diferencial.Text, porcentaje_diferencial) = False Then
            oMessageBox.MostrarError("Porcentaje diferencial inválido.", "ARCHIVOS > ITEMS DE VENTA > PORCENTAJES > Grabar.", "", Nothing)
            txtPorcentaje_diferencial.Focus()
            Exit Sub
        End If
        ' Reached only when all three inputs are valid. Hide keeps the instance alive so the
        ' values stay readable.
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtPorcentaje_utilidades_LostFocus(sender As Object, e As EventArgs) Handles txtPorcentaje_utilidades.LostFocus
        Dim porcentaje_utilidades As Single
        ' Text that doesn't parse is left untouched. Parsed text is rounded to five places and
        ' formatted with two to five decimals, so 12.5 becomes "12.50".
        If Single.TryParse(txtPorcentaje_utilidades.Text, porcentaje_utilidades) = True Then txtPorcentaje_utilidades.Text = Format(Redondeo(porcentaje_utilidades, 5), "0.00###")
    End Sub

    Private Sub txtPrecio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPorcentaje_utilidades.KeyPress
        KeyPressed(e, KeyPressedENUM.SingleENUM)
    End Sub

    ''' <summary>
    ''' Selecting all on entry lets a new value overwrite the old one instead of being appended.
    ''' </summary>
    Private Sub txtPorcentaje_diferencial_GotFocus(sender As Object, e As EventArgs) Handles txtPorcentaje_diferencial.GotFocus
        txtPorcentaje_diferencial.SelectAll()
    End Sub

    Private Sub txtPorcentaje_diferencial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPorcentaje_diferencial.KeyPress
        KeyPressed(e, KeyPressedENUM.SingleENUM)
    End Sub

    Private Sub txtPorcentaje_diferencial_LostFocus(sender As Object, e As EventArgs) Handles txtPorcentaje_diferencial.LostFocus
        Dim porcentaje_diferencial As Single
        If Single.TryParse(txtPorcentaje_diferencial.Text, porcentaje_diferencial) = True Then txtPorcentaje_diferencial.Text = Format(Redondeo(porcentaje_diferencial, 5), "0.00###")
    End Sub

    Private Sub txtTipo_actualizacion_precio_venta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_actualizacion_precio_venta.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtTipo_actualizacion_precio_venta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtTipo_actualizacion_precio_venta.SelectedIndexChanged
        ' With no selected item the comments are cleared rather than looked up with an empty key.
        If txtTipo_actualizacion_precio_venta.SelectedValue Is Nothing Then
            txtComentarios_tipo_actualizacion.Text = ""
            Exit Sub
        End If
        txtComentarios_tipo_actualizacion.Text = Fenix_Datos_GT.oTIPOS_ACTUALIZACION_PRECIOS_VENTA.SELECT_COMENTARIOS(txtTipo_actualizacion_precio_venta.SelectedValue)
    End Sub
End Class
