' Modal picker for the sale voucher type to issue. The constructor adds one toolbar button per
' voucher type configured for the local company, each labeled with that type's description from
' TIPOS_COMPROBANTE. Clicking a button, pressing Ctrl+F1 or cancelling sets TIPO_COMPROBANTE and
' cancelado and then hides the form, so the caller reads both fields once the dialog returns.
Imports Fenix_Datos_GT

Public Class frmMovimientos_ventas_facturas_dialogo_tipo_comprobante_facturacion

    ''' <summary>
    ''' True only after Cancel; every path that chooses a type sets it False.
    ''' </summary>
    Public cancelado As Boolean
    Public TIPO_COMPROBANTE As Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM

    Private ToolStripButtons() As ToolStripButton

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        Dim oTIPOS_COMPROBANTES As List(Of ZenlaNix.ClassComprobante)

        oTIPOS_COMPROBANTES = ZenlaNix.oConfiguracionLocalEmpresa.TIPOS_COMPROBANTES_VENTA

        Dim dt As New DataTable

        If oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT) = Fenix_Datos_GT.mTiposGeneral.TiposCondicionIvaEmpresasENUM.RESPONSABLE_INSCRIPTO Then
            Using da_comp As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE RIRI = 1 OR RIOT = 1 ORDER BY DESCRIPCION", mDB.CADENA_CONEXION_SQLSERVER)
                da_comp.Fill(dt)
            End Using
        Else
            Using da_comp As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE OTRI = 1 OR OTOT = 1 ORDER BY DESCRIPCION", mDB.CADENA_CONEXION_SQLSERVER)
                da_comp.Fill(dt)
            End Using
        End If

        ' One connection serves every lookup in the loop. Each reader is closed before the next
        ' command runs on it, because by default a connection cannot have two open readers.
        Using CONNECTION_01 As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            CONNECTION_01.Open()

            For i As Integer = 1 To oTIPOS_COMPROBANTES.Count

                Using CMD_01 As New SqlClient.SqlCommand("SELECT * FROM TIPOS_COMPROBANTE WHERE TIPO = " & oTIPOS_COMPROBANTES(i - 1).tipo, CONNECTION_01)
                    Dim dr_TC As SqlClient.SqlDataReader

                    dr_TC = CMD_01.ExecuteReader

                    ' The result of Read is not checked, so every configured type must have a row
                    ' in TIPOS_COMPROBANTE for the column reads below to succeed.
                    dr_TC.Read()

                    Dim toolStripButton As New System.Windows.Forms.ToolStripButton
                    toolStripButton.Image = My.Resources.Resources.arrow_right_blue
                    toolStripButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
                    toolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
                    ' The name carries the type code padded to four digits, so code 1 gives
                    ' "TIPO_0001". The click handler reads the code back from this name, so codes
                    ' must fit in four digits.
                    toolStripButton.Name = "TIPO_" & Format(dr_TC("tipo"), "0000")
                    toolStripButton.Size = New System.Drawing.Size(188, 20)
                    toolStripButton.Text = dr_TC("descripcion").ToString
                    toolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                    AddHandler toolStripButton.Click, AddressOf ToolStripButtonHandler_Click

                    Dim toolStripSeparator As New System.Windows.Forms.ToolStripSeparator

                    Me.ToolStrip1.Items.Add(toolStripButton)
                    Me.ToolStrip1.Items.Add(toolStripSeparator)

                    dr_TC.Close()
                End Using
            Next

        End Using
    End Sub

    Private Sub ToolStripButtonHandler_Click(sender As Object, e As EventArgs)
        ' Skips the five-character "TIPO_" prefix and parses the next four digits, so "TIPO_0001"
        ' yields 1, which is then cast to the voucher enum.
        TIPO_COMPROBANTE = CType(CShort(Double.Parse(CType(sender, ToolStripButton).Name.Substring(5, 4))), mTiposGeneral.TiposComprobanteENUM)

        cancelado = False
        ' Hiding rather than closing ends the modal dialog but keeps the form and its fields alive
        ' for the caller.
        Me.Hide()
        Me.Focus()
    End Sub

    Private Sub cmdCancelar_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_dialogo_tipo_comprobante_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Control AndAlso e.KeyCode = Keys.F1 Then
            ' Ctrl+F1 picks this type directly, whether or not a button exists for it.
            TIPO_COMPROBANTE = Fenix_Datos_GT.mTiposGeneral.TiposComprobanteENUM.comprobante_de_venta51

            cancelado = False
            Me.Hide()
        End If
    End Sub
End Class
