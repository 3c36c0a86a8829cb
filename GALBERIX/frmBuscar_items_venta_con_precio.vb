''' <summary>
''' Modal search form for picking an active sale item of the current company and returning its code
''' to the caller. Cargar runs one SQL query for the items. For each item it adds a combined search
''' text, the net and tax-inclusive prices for the price list in PARAMETRO_CODIGO_LISTA_PRECIOS, the
''' price date and the computed stock, and stores the rows in dtITEMS. Filtro narrows the rows by
''' the words typed in txtDescripcion. Accepting or cancelling only hides the form, so the caller
''' must set PARAMETRO_CODIGO_LISTA_PRECIOS before showing it and then read CODIGO and CANCELADO.
''' </summary>
Public Class frmBuscar_items_venta_con_precio
    'CLASE PARA DEVOLVER LOS VALORES DEL FORMULARIO ORIGEN
    Public CANCELADO As Boolean = False

    ''' <summary>
    ''' Must be set before Load runs, because Cargar builds all three price subqueries from it.
    ''' </summary>
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer
    Public CODIGO As String
    Public dtITEMS As New DataTable
    ''' <summary>
    ''' Filtro filters this view and Cargar sorts it by DESCRIPCION. It wraps dtITEMS.
    ''' </summary>
    Dim bsITEMS As New BindingSource
    Private FLAG_AJUSTAR_CELDAS As Boolean = True
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        dg.RowTemplate.Height = 44

    End Sub
    ''' <summary>
    ''' Wrapping lets long descriptions use the extra row height instead of being cut off.
    ''' </summary>
    Private Sub frmBuscar_items_venta_inscripto_vendedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        dg.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        Call Cargar()


    End Sub
    ''' <summary>
    ''' TEXTO_BUSCAR joins code, descriptions, brand, family and barcode with spaces, and ISNULL
    ''' keeps it non-null when a part is missing. Each price subquery gives NULL when the item has
    ''' no row in the list, and expects at most one row per company, code and list. For example,
    ''' PRECIO 100 with 21 percent VAT and zero internal taxes gives ROUND(100 * 1.21 + 0, 2) =
    ''' 121.00 as PRECIO_FINAL. STOCK_CALCULADO adds up inflows minus outflows and is 0 when there
    ''' are no stock entries.
    ''' </summary>
    Private Sub Cargar()
        Dim SQL As String = "SELECT TABLA_ITEMS_VENTA.*, ISNULL(TABLA_ITEMS_VENTA.CODIGO, '') + ' ' + ISNULL(TABLA_ITEMS_VENTA.DESCRIPCION, '') + ' ' + ISNULL(TABLA_ITEMS_VENTA.DESCRIPCION_COMPLEMENTARIA, '') + ' ' + ISNULL(TABLA_ITEMS_VENTA.DESCRIPCION_TIQUE, '') + ' ' + ISNULL(TABLA_ITEMS_VENTA.MARCA, '') + ' ' + ISNULL(TABLA_ITEMS_VENTA.DESCRIPCION_TIQUE, '') + ' ' + ISNULL(TABLA_FAMILIAS_ITEMS.DESCRIPCION, '') + ' ' + ISNULL(TABLA_ITEMS_VENTA.CODIGO_BARRAS, '') AS TEXTO_BUSCAR, " &
            "(SELECT PRECIO FROM TABLA_ITEMS_VENTA_PRECIOS WHERE TABLA_ITEMS_VENTA_PRECIOS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO = TABLA_ITEMS_VENTA.CODIGO AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS = " & PARAMETRO_CODIGO_LISTA_PRECIOS & ") AS PRECIO_NETO, (
         SELECT 
         ROUND(PRECIO * (1 + TIPOS_PORCENTAJE_IVA.PORCENTAJE / 100 + PORCENTAJE_IMPUESTO_INTERNO / 100) + IMPUESTO_INTERNO_FIJO + IMPUESTO_ICLYGN + IMPUESTO_TH, 2) 
         FROM TABLA_ITEMS_VENTA_PRECIOS 
         INNER JOIN 
         TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA 
         WHERE 
         REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND 
         TABLA_ITEMS_VENTA_PRECIOS.CODIGO = TABLA_ITEMS_VENTA.CODIGO AND 
         TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS = " & PARAMETRO_CODIGO_LISTA_PRECIOS & ") AS PRECIO_FINAL, " &
            "(SELECT FECHA FROM TABLA_ITEMS_VENTA_PRECIOS WHERE TABLA_ITEMS_VENTA_PRECIOS.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO = TABLA_ITEMS_VENTA.CODIGO AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS = " & PARAMETRO_CODIGO_LISTA_PRECIOS & ") AS FECHA_PRECIO, " &
            "TABLA_FAMILIAS_ITEMS.DESCRIPCION AS DESCRIPCION_FAMILIA, TABLA_ITEMS_VENTA.MARCA AS DESCRIPCION_MARCA, " &
            "TIPOS_UNIDAD_MEDIDA.DESCRIPCION AS UNIDAD_MEDIDA, " &
            "TIPOS_PORCENTAJE_IVA.DESCRIPCION AS DESCRIPCION_TIPO_PORCENTAJE_IVA, " &
            "(SELECT ISNULL(SUM(CANTIDAD_INGRESO - CANTIDAD_EGRESO), 0) FROM ASIENTOS_STOCK_ITEMS WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND ASIENTOS_STOCK_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO) AS STOCK_CALCULADO " &
            "FROM TABLA_ITEMS_VENTA " &
            "LEFT JOIN TIPOS_UNIDAD_MEDIDA ON TIPOS_UNIDAD_MEDIDA.TIPO = TABLA_ITEMS_VENTA.TIPO_UNIDAD_MEDIDA " &
            "LEFT JOIN TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA " &
            "LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA " &
            "WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT & " AND TABLA_ITEMS_VENTA.ACTIVO = 1 AND TABLA_ITEMS_VENTA.ITEM_VENTA = 1"

        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                ' Clearing first makes a reload after cmdNuevo replace the rows instead of
                ' appending a second copy of every item.
                dtITEMS.Clear()
                da.Fill(dtITEMS)
                bsITEMS.DataSource = dtITEMS
                bsITEMS.Sort = "DESCRIPCION"
            End Using
        End Using


        dg.AutoGenerateColumns = False
        dg.DataSource = dtITEMS
        ' Rows built from now on use this height rather than the 44 set in the constructor.
        dg.RowTemplate.Height = 40
        dg.DataSource = dtITEMS
        ' Counts every loaded row, so the figure does not change as Filtro narrows the view.
        RegistrosToolStripStatusLabel.Text = dtITEMS.Rows.Count & " Registros"
    End Sub

    ''' <summary>
    ''' Nothing happens when no row is selected, and the form stays open.
    ''' </summary>
    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If dg.CurrentRow IsNot Nothing Then
            CODIGO = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString
            CANCELADO = False

            ' Hiding keeps the instance alive so the caller can still read CODIGO and CANCELADO
            ' after ShowDialog returns.
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' F12 accepts the current row, and F3 moves focus back to the search box from anywhere on the
    ''' form.
    ''' </summary>
    Private Sub frmBuscar_items_venta_inscripto_vendedor_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            e.Handled = True
            Call cmdAceptar_Click(sender, e)
        ElseIf e.KeyCode = Keys.F3 Then
            e.Handled = True
            txtDescripcion.Focus()
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        CANCELADO = True
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Enter or Down hands focus to the grid so the user can go through the results. Right sends a
    ''' Tab and moves to the next control in tab order.
    ''' </summary>
    Private Sub txtDescripcion_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDescripcion.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.Handled = True
                dg.Focus()
            Case Keys.Right
                e.Handled = True
                SendKeys.Send("{TAB}")
        End Select
    End Sub

    Private Sub txtDescripcion_item_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Letters_Numbers_Others_dot)
    End Sub
    Private Sub txtDescripcion_rubro_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Letters_Numbers_Others_dot)
    End Sub
    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown
        ' Marking Enter as handled stops the grid from moving to the next row first, so the row
        ' the user sees is the one accepted.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If dg.CurrentRow IsNot Nothing Then
                Call cmdAceptar_Click(sender, e)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Each keystroke re-applies the filter at once against the rows already loaded. No query is
    ''' sent to the database.
    ''' </summary>
    Private Sub txtDescripcion_TextChanged(sender As Object, e As EventArgs) Handles txtDescripcion.TextChanged


        Call Filtro()
    End Sub

    ''' <summary>
    ''' Same navigation as txtDescripcion_KeyDown. Filtro only reads txtDescripcion, so this text
    ''' does not affect the filter.
    ''' </summary>
    Private Sub txtCodigo_familia_KeyDown(sender As Object, e As KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.Handled = True
                dg.Focus()
            Case Keys.Right
                e.Handled = True
                SendKeys.Send("{TAB}")
        End Select

    End Sub

    Private Sub txtCodigo_familia_TextChanged(sender As Object, e As EventArgs)
        Call Filtro()

    End Sub

    Private Sub txtMarca_KeyDown(sender As Object, e As KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.Handled = True
                dg.Focus()
            Case Keys.Right
                e.Handled = True
                SendKeys.Send("{TAB}")
        End Select

    End Sub
    Private Sub txtMarca_TextChanged(sender As Object, e As EventArgs)
        Call Filtro()
    End Sub
    Private Sub txtMarca_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Letters_Numbers_Others_dot)
    End Sub

    Private Sub txtCodigo_familia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Letters_Numbers_Others_dot)
    End Sub
    ''' <summary>
    ''' Each space becomes an extra AND term, so the words can match in any order and anywhere. For
    ''' example, "tornillo 10" becomes TEXTO_BUSCAR LIKE '%tornillo%' AND TEXTO_BUSCAR LIKE '%10%'.
    ''' Empty text gives LIKE '%%', which matches every row because TEXTO_BUSCAR is never null.
    ''' Doubled spaces add a '%%' term that matches everything.
    ''' </summary>
    Private Sub Filtro()
        Dim FilterDescripcion As String = ""

        Try
            FilterDescripcion = "TEXTO_BUSCAR LIKE '%" & txtDescripcion.Text.Replace(" ", "%' AND TEXTO_BUSCAR LIKE '%") & "%'"
        Catch ex As Exception

        End Try


        Try
            ' Text that the filter expression parser rejects makes this assignment throw. For
            ' example, an apostrophe ends the quoted pattern early. The error is shown to the user
            ' instead of being raised further.
            bsITEMS.Filter = FilterDescripcion

        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(ex.Message, "BUSCAR > ITEMS DE VENTA", "La cadena de texto que introdujo contiene caracteres no válidos como ""-"".", Nothing)

        End Try
    End Sub

    Private Sub cmdNuevo_Click(sender As Object, e As EventArgs) Handles cmdNuevo.Click
        ' Uses the default instance of the item editor. Disposing it afterwards gives a fresh form
        ' the next time.
        With frmArchivos_items_venta_grabar
            .ShowDialog()
            If .CANCELADO = False Then
                ' Reloading brings in the new item. Copying its description into the search box
                ' then triggers TextChanged, so Filtro narrows the grid to it.
                Call Cargar()
                txtDescripcion.Text = .txtDescripcion.Text
            End If
            .Dispose()
        End With
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.Handled = True
                dg.Focus()
            Case Keys.Right
                e.Handled = True
                SendKeys.Send("{TAB}")
        End Select
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Letters_Numbers_Others_dot)
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs)
        Call Filtro()
    End Sub

    ''' <summary>
    ''' Unlike the other boxes, Right here jumps straight to txtDescripcion instead of sending a
    ''' Tab.
    ''' </summary>
    Private Sub txtCodigo_barras_KeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Down
                e.Handled = True
                dg.Focus()
            Case Keys.Right
                e.Handled = True
                txtDescripcion.Focus()
        End Select
    End Sub

    Private Sub txtCodigo_barras_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Call KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Letters_Numbers_Others_dot)
    End Sub

    Private Sub txtCodigo_barras_TextChanged(sender As Object, e As EventArgs)
        Call Filtro()
    End Sub

End Class
