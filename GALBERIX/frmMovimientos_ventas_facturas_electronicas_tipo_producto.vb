''' <summary>
''' Elige el concepto de la factura electrónica (productos, servicios, o productos y servicios).
''' Parte de TIPO_CONCEPTO_FE y lo devuelve cuando CANCELADO queda en False.
''' </summary>
Public Class frmMovimientos_ventas_facturas_electronicas_tipo_producto

    ''' <summary>
    ''' Starts True and is set True again on Load, so only a successful Aceptar leaves it False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Works both ways: the caller sets it before showing to preselect an option, and after
    ''' acceptance it holds the chosen concept.
    ''' </summary>
    Public TIPO_CONCEPTO_FE As mTiposGeneral.TiposConceptoFacturaVentaENUM

    Private Sub frmMovimientos_ventas_facturas_electronicas_tipo_producto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        ' TIPO is typed Byte, so the SelectedValue assignment below must also pass a Byte to find
        ' its row.
        dt.Columns.Add("TIPO", GetType(Byte))
        dt.Columns.Add("DESCRIPCION", GetType(String))
        dt.Rows.Add(CByte(mTiposGeneral.TiposConceptoFacturaVentaENUM.PRODUCTOS), "PRODUCTOS")
        dt.Rows.Add(CByte(mTiposGeneral.TiposConceptoFacturaVentaENUM.ServiciosServiciosAdheridos), "SERVICIOS")
        dt.Rows.Add(CByte(mTiposGeneral.TiposConceptoFacturaVentaENUM.ProductosServiciosServiciosAdheridos), "PRODUCTOS Y SERVICIOS")

        txtTipo_concepto.DataSource = dt
        txtTipo_concepto.ValueMember = "TIPO"
        txtTipo_concepto.DisplayMember = "DESCRIPCION"

        ' NO_DEFINIDO selects the first entry, PRODUCTOS. Any other value is matched against TIPO;
        ' a value not in the list leaves no entry chosen, and Aceptar then asks for one.
        If TIPO_CONCEPTO_FE = mTiposGeneral.TiposConceptoFacturaVentaENUM.NO_DEFINIDO Then
            txtTipo_concepto.SelectedIndex = 0
        Else
            txtTipo_concepto.SelectedValue = CByte(TIPO_CONCEPTO_FE)
        End If

        CANCELADO = True
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If txtTipo_concepto.SelectedValue Is Nothing Then
            MessageBox.Show("Seleccione el concepto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_concepto.Focus()
            Exit Sub
        End If
        ' SelectedValue holds the boxed Byte from TIPO, so it is unboxed to Byte and then cast to
        ' the enum.
        TIPO_CONCEPTO_FE = CType(CByte(txtTipo_concepto.SelectedValue), mTiposGeneral.TiposConceptoFacturaVentaENUM)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_electronicas_tipo_producto_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same check as the Aceptar button.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
