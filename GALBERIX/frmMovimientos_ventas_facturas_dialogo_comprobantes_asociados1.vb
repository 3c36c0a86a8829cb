''' <summary>
''' A dialog for editing the list of vouchers associated with a sales invoice. The caller fills
''' VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS before showing it, and Load copies each row into the
''' local table dt, which the grid shows through bs. Adding opens a second dialog and appends to dt,
''' while removing deletes the selected grid rows and, through the binding, their rows in dt.
''' Accepting (the button or F12) rewrites the caller's table from dt and sets cancelado to False.
''' Both buttons only hide the form, so the caller can still read the result.
''' </summary>
Public Class frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados1
    ''' <summary>
    ''' Stays True unless Accept runs, so any exit other than Accept reads as a cancel.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Must be set before Load, which reads every row. Accept clears and refills this same table in
    ''' place.
    ''' </summary>
    Public VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSDataTable


    ''' <summary>
    ''' Working copy edited by the grid. Later code indexes columns in lower case, which DataRow
    ''' accepts because name lookup ignores case.
    ''' </summary>
    Dim dt As New DataTable
    Dim bs As New BindingSource
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        dt.Columns.Add("TIPO", GetType(Short))
        dt.Columns.Add("DESCRIPCION_TIPO_COMPROBANTE", GetType(String))
        dt.Columns.Add("NUMERO1", GetType(Short))
        dt.Columns.Add("NUMERO2", GetType(Long))
        dt.Columns.Add("CUIT", GetType(String))
        dt.Columns.Add("FECHA", GetType(Date))

    End Sub


    Private Sub frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'SI PRESIONO F12, ACEPTO EL DIALOGO
        If e.KeyCode = Keys.F12 Then
            ' Same path as the button, so F12 also rewrites the caller's table and hides the form.
            Me.cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub frmMovimientosVentasMNuevoComprobante_comprobantes_asociados1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer

        For i = 0 To Me.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Count - 1
            Dim comprobante As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow = Me.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Item(i)

            Dim dr As DataRow = dt.NewRow
            dr("tipo") = comprobante.TIPO
            ' The description is looked up from the type code, since the source table holds only
            ' the code.
            dr("descripcion_tipo_comprobante") = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(comprobante.TIPO)
            dr("numero1") = comprobante.NUMERO1
            dr("numero2") = comprobante.NUMERO2
            dr("CUIT") = comprobante.CUIT
            dr("FECHA") = comprobante.FECHA
            dt.Rows.Add(dr)
        Next
        bs.DataSource = dt
        ' Only the grid columns defined in the designer are shown, not one per column of dt.
        dg.AutoGenerateColumns = False
        dg.DataSource = bs

    End Sub

   
    Private Sub NuevoToolStripDropDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarToolStripDropDownButton.Click
        ' After the Dispose below, the next My.Forms access builds a fresh instance, so old
        ' entries don't carry over.
        Dim dialogo As frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados2 = My.Forms.frmMovimientos_ventas_facturas_dialogo_comprobantes_asociados2
        Dialogo.ShowDialog()

        'SI NO CANCELO
        If dialogo.CANCELADOR = False Then

            'AGREGO EL COMPROBANTE A LA TABLA INTERNA DATATABLE
            Dim dr As DataRow = dt.NewRow

            dr("tipo") = dialogo.txtTipo.SelectedValue
            dr("descripcion_tipo_comprobante") = Fenix_Datos_GT.oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(CShort(dr("tipo")))
            ' Parse throws on text that isn't a valid number or date, which leaves the handler
            ' before the row is added.
            dr("numero1") = Integer.Parse(dialogo.txtNumero_de_punto_de_venta.Text)
            dr("numero2") = Long.Parse(dialogo.txtNumero_de_comprobante.Text)
            dr("CUIT") = dialogo.txtNumero_cuit.Text
            dr("FECHA") = Date.Parse(dialogo.txtFecha.Text)
            dt.Rows.Add(dr)
            bs.DataSource = dt

        End If

        dialogo.Dispose()
        dialogo = Nothing

    End Sub

    
    Private Sub QuitarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton.Click
        ' An empty grid exits silently, with no message.
        If dg.Rows.Count = 0 Then Exit Sub
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Only fully selected rows are removed. Their rows in dt go with them, so Accept no longer
        ' copies them.
        For Each fila As DataGridViewRow In dg.SelectedRows
            dg.Rows.Remove(fila)
        Next


    End Sub
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' The table is cleared first so it mirrors dt exactly. For example, 3 loaded rows, minus 1
        ' removed and plus 1 added, leave 3 rows.
        VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Clear()
        Dim i As Integer

        For i = 0 To Me.dt.Rows.Count - 1
            Dim dr As DataRow = Me.dt.Rows.Item(i)
            Dim comprobante As Fenix_Datos_GT.DataSetVENTAS_FACTURAS.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow = Me.VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.NewVENTAS_FACTURAS_COMPROBANTES_ASOCIADOSRow
            comprobante.TIPO = CShort(dr("tipo"))
            comprobante.NUMERO1 = CInt(dr("numero1"))
            comprobante.NUMERO2 = CInt(dr("numero2"))
            comprobante.CUIT = dr("CUIT").ToString
            comprobante.FECHA = CDate(dr("FECHA"))
            VENTAS_FACTURAS_COMPROBANTES_ASOCIADOS.Rows.Add(comprobante)
        Next
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        ' The table is left untouched, so the caller keeps the rows it had before the dialog
        ' opened.
        Me.Hide()
    End Sub
End Class
