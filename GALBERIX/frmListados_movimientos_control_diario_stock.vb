' A form for the daily warehouse stock report: it takes a date range and a warehouse number, then
' either opens an on-screen listing form with them or builds two reports and shows them side by
' side in a viewer. The screen and printer buttons run the same three checks before acting.
' Imprimir then reparses the text boxes with Parse, so it must run only after those checks pass.
' The warehouse field fills its description when it loses focus, and the search button fills that
' field.
Option Explicit On
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Public Class frmListados_movimientos_control_diario_stock

    ''' <summary>
    ''' In MDI mode the form goes to the top-left corner, maximized if the setting asks for it.
    ''' Otherwise it gets the fixed window size and sits 110 pixels below the main menu window,
    ''' level with its left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_stock_mayorizado_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The toolbar exit reuses the button handler so both close paths behave the same.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click
        Dim fecha_desde As Date
        Dim fecha_hasta As Date

        ' TryParse without a format provider reads the text in the current culture, the same
        ' culture the pickers' dd/MM/yyyy output is meant for.
        If Not Date.TryParse(txtFecha_desde.Text, fecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If


        If Not Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim numero_almacen As Short

        If Not Short.TryParse(txtNumero_almacen.Text, numero_almacen) Then
            oMessageBox.MostrarError("Número de almacén inválido.", "LISTADOS > MOVIMIENTOS > LISTADO DE STOCK POR ALMACEN.", "", Nothing)
            txtNumero_almacen.Focus()
            Exit Sub
        End If


        ' Parameters are set before ShowDialog so the listing form has them when it loads. It is
        ' disposed once the modal dialog returns.
        Dim formulario = frmListados_movimientos_control_diario_stock_pantalla
        formulario.PARAMETRO_FECHA_DESDE = fecha_desde
        formulario.PARAMETRO_FECHA_HASTA = fecha_hasta
        formulario.PARAMETRO_NUMERO_ALMACEN = numero_almacen
        formulario.ShowDialog()
        formulario.Dispose()

    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.ENTEROS_POSITIVOS)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.ENTEROS_POSITIVOS)
    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp
        ' Closing the picker writes the chosen date into the text box, so the text box stays the
        ' only value the buttons validate.
        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        txtFecha_desde.Focus()
    End Sub

    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp
        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        txtFecha_hasta.Focus()
    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click
        Dim fecha_desde As Date
        Dim fecha_hasta As Date

        If Not Date.TryParse(txtFecha_desde.Text, fecha_desde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If


        If Not Date.TryParse(txtFecha_hasta.Text, fecha_hasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim numero_almacen As Short

        If Not Short.TryParse(txtNumero_almacen.Text, numero_almacen) Then
            oMessageBox.MostrarError("Número de almacén inválido.", "LISTADOS > MOVIMIENTOS > LISTADO DE STOCK POR ALMACEN.", "", Nothing)
            txtNumero_almacen.Focus()
            Exit Sub
        End If

        ' Imprimir reads the text boxes again instead of taking the values parsed here.
        Imprimir()
    End Sub

    Private Sub Imprimir()
        ' Parse throws on bad text, so this method depends on the caller's TryParse checks having
        ' passed first.
        Dim fecha_desde As Date = Date.Parse(txtFecha_desde.Text)
        Dim fecha_hasta As Date = Date.Parse(txtFecha_hasta.Text)
        Dim numero_almacen As Short = Short.Parse(txtNumero_almacen.Text)

        Dim dataset As New DataSetListados_movimientos_control_diario_stock

        Me.Cursor = Cursors.WaitCursor

        ' The adapter fills the typed table straight from the query text built for this warehouse
        ' and date range, and Using disposes it afterwards.
        Using da = New SqlClient.SqlDataAdapter(
                        oListados_movimientos_control_diario_stock.SQL(numero_almacen, fecha_desde, fecha_hasta), CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            'No actualizo el Dataset
            da.Fill(dataset.TABLA_ITEMS_VENTA)

            For Each row In dataset.TABLA_ITEMS_VENTA
                ' The final stock is worked out on the client for each row. For example, initial
                ' 10 plus 5 in minus 3 out gives 12.
                row.STOCK_FINAL = row.STOCK_INICIAL + row.CANTIDAD_INGRESO - row.CANTIDAD_EGRESO
            Next

        End Using
        Me.Cursor = Cursors.Default

        ' Both reports are built from the same filled dataset: the detailed one goes to the first
        ' viewer pane and the summary to the second.
        Dim reporte_pdf = oListados_movimientos_control_diario_stock.crDetallado(numero_almacen, fecha_desde, fecha_hasta, dataset)

        Dim reporte1 = oListados_movimientos_control_diario_stock.crResumido(numero_almacen, fecha_desde, fecha_hasta, dataset)
        With frmReportesViewerConResumen
            .crv1.ReportSource = reporte_pdf
            .crv2.ReportSource = reporte1
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub cmdBuscarNumeroAlmacen_Click(sender As Object, e As EventArgs) Handles cmdBuscarNumeroAlmacen.Click
        Dim numero_almacen As Short
        ' A result of zero is taken as no selection and leaves the field unchanged.
        numero_almacen = oBuscar_numero_almacen.Buscar(0)
        If numero_almacen <> 0 Then
            txtNumero_almacen.Text = numero_almacen.ToString

            ' Focusing the field and then sending TAB moves focus off it, which raises LostFocus
            ' and fills the description.
            txtNumero_almacen.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtNumero_almacen_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_almacen.LostFocus
        Dim Numero_almacen As Short
        ' The description is cleared only when the text parses, so invalid text keeps the old
        ' description. A number not found in the table leaves it empty.
        If Short.TryParse(txtNumero_almacen.Text, Numero_almacen) Then
            txtDescripcion_almacen.Text = ""

            If oTABLA_ALMACENES.EXISTE(Numero_almacen) Then
                txtDescripcion_almacen.Text = oTABLA_ALMACENES.SELECT_DESCRIPCION(Numero_almacen)
            End If
        End If
    End Sub

    Private Sub txtNumero_almacen_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_almacen.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.ENTEROS_POSITIVOS)
    End Sub

End Class
