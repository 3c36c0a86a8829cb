' Lets the user choose the voucher type a point of sale starts with and stores it in
' oConfiguracionLocalEmpresa. The constructor fills one DataTable from TIPOS_COMPROBANTE. It
' always adds CompTicket and CompTicketRendir. It adds CompFacturaA and CompFacturaB when the
' company's VAT condition is Responsable_Inscripto, and CompFacturaC and CompRCA otherwise. Load
' then selects the stored value. Aplicar saves the choice, and both buttons hide the form without
' closing it.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmPV_Archivos_parametros_tipo_comprobante_inicial
    ''' <summary>
    ''' Starts True and becomes False only after Aplicar's save succeeds, so leaving any other way
    ''' reads as cancelled.
    ''' </summary>
    Public cancelado As Boolean = True

    Public Sub New()
        MyBase.New()

        ' El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Using cnAccess As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnAccess.Open()

            ' One table collects the rows from every Fill call below, since each Fill appends the
            ' rows matching its type.
            Dim dt As New DataTable

            Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE TIPO = " & TiposComprobanteENUM.CompTicket, cnAccess)
                da.Fill(dt)
            End Using

            ' The CUIT's VAT condition decides which pair of invoice types is offered.
            If oTABLA_CUITS.SELECT_CONDICION_IVA(mDB.REGISTRO_CUIT) = TiposCondicionIvaEmpresasENUM.Responsable_Inscripto Then
                Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE TIPO = " & TiposComprobanteENUM.CompFacturaA, cnAccess)
                    da.Fill(dt)
                End Using

                Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE TIPO = " & TiposComprobanteENUM.CompFacturaB, cnAccess)
                    da.Fill(dt)
                End Using
            Else
                Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE TIPO = " & TiposComprobanteENUM.CompFacturaC, cnAccess)
                    da.Fill(dt)
                End Using

                Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE TIPO = " & TiposComprobanteENUM.CompRCA, cnAccess)
                    da.Fill(dt)
                End Using
            End If

            Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_COMPROBANTE WHERE TIPO = " & TiposComprobanteENUM.CompTicketRendir, cnAccess)
                da.Fill(dt)
            End Using

            Dim labelTipos As New BindingSource

            labelTipos.DataSource = dt
            ' Sorting by description means the list order does not depend on the order in which
            ' the queries ran.
            labelTipos.Sort = "DESCRIPCION"

            txtTipo_comprobante.DataSource = labelTipos
            txtTipo_comprobante.DisplayMember = "DESCRIPCION"
            txtTipo_comprobante.ValueMember = "TIPO"
            ' This default selection is the first description alphabetically; Load replaces it
            ' with the stored value.
            txtTipo_comprobante.SelectedIndex = 0
        End Using
    End Sub

    Private Sub frmArchivos_parametros_local_punto_venta_tique_consumidor_final_Load(ByVal sender As System.Object, _
                                                                                     ByVal e As System.EventArgs) Handles MyBase.Load
        txtTipo_comprobante.SelectedValue = oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA
    End Sub

    Private Sub cmdAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAplicar.Click
        ' The previous value is kept so it can be restored if Grabar fails, leaving the
        ' configuration object in step with what was last saved.
        Dim tipoAnterior = oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA

        ' A DBNull selection is stored as TiposComprobanteENUM.None instead of being converted
        ' with CShort.
        If txtTipo_comprobante.SelectedValue IsNot DBNull.Value Then
            oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA = CShort(txtTipo_comprobante.SelectedValue)
        Else
            oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA = TiposComprobanteENUM.None
        End If

        Try
            oConfiguracionLocalEmpresa.Grabar()

        Catch ex As Exception
            oConfiguracionLocalEmpresa.TIPO_COMPROBANTE_INICIAL_PUNTO_VENTA = tipoAnterior

            oMessageBox.MostrarError(ex.Message, "ARCHIVOS > PARAMETROS > PUNTO DE VENTA > Tipo de comprobante inicial de punto de venta", "", Nothing)

            ' On failure the form stays open and cancelado keeps its value.
            Exit Sub
        End Try

        cancelado = False

        MessageBox.Show("Los cambios han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Hide keeps the instance alive, so cancelado can still be read after the form disappears.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        cancelado = True

        Me.Hide()
    End Sub

    Private Sub txtPunto_venta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_comprobante.KeyPress
        KeyPressed(e, 0)
    End Sub

End Class
