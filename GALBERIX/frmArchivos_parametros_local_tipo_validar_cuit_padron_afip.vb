' Lets the user choose how client documents are validated against the AFIP service and saves that
' choice in the local company configuration. The constructor loads the available validation types
' from the database into the combo. Load then preselects the type currently stored in the
' configuration, and Aplicar writes the chosen type back and saves it. Both buttons hide the form
' instead of closing it, so the caller can still read cancelado afterwards.
Imports Fenix_Datos_GT.mDB
Imports Fenix_Mensajes_Pantalla
Public Class frmArchivos_parametros_local_tipo_validar_cuit_padron_afip
    ''' <summary>
    ''' Starts True, so the dialog counts as cancelled when it is dismissed any other way; only a
    ''' successful save sets it False.
    ''' </summary>
    Public cancelado As Boolean = True

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Using oSQLConnection As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oSQLConnection.Open()

            Using oSQLDataAdapter As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_VALIDACION_DOCUMENTOS_AFIP ORDER BY TIPO", oSQLConnection)
                Dim oDataTable_TIPOS_VALIDACION_DOCUMENTOS_AFIP As New DataTable
                oSQLDataAdapter.Fill(oDataTable_TIPOS_VALIDACION_DOCUMENTOS_AFIP)

                Dim oTipos_validacion_documentos_afip As New BindingSource
                oTipos_validacion_documentos_afip.DataSource = oDataTable_TIPOS_VALIDACION_DOCUMENTOS_AFIP
                oTipos_validacion_documentos_afip.Sort = "TIPO"

                'Mostramos los datos en el combo.
                txtTipo_validacion_documentos_afip.DataSource = oTipos_validacion_documentos_afip
                ' The combo shows DESCRIPCION, but SelectedValue returns TIPO, which Aplicar
                ' converts to the enum.
                txtTipo_validacion_documentos_afip.DisplayMember = "DESCRIPCION"
                txtTipo_validacion_documentos_afip.ValueMember = "TIPO"
            End Using
        End Using
    End Sub

    Private Sub frmArchivos_parametros_local_tipo_precio_venta_manual_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtTipo_validacion_documentos_afip.SelectedValue = ZenlaNix.oConfiguracionLocalEmpresa.TIPO_VALIDACION_DOCUMENTOS_AFIP
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        If txtTipo_validacion_documentos_afip.SelectedValue Is Nothing Then
            oMessageBox.MostrarError("Seleccione una opción.", "Aplicar configuración de tipo de validación de documentos de clientes en servidor AFIP.", "", Nothing)
            txtTipo_validacion_documentos_afip.Focus()
            Exit Sub
        End If

        ' TIPO is converted to Byte and then to the enum; this happens outside the Try, so a
        ' failed conversion is not caught by the save handler below.
        ZenlaNix.oConfiguracionLocalEmpresa.TIPO_VALIDACION_DOCUMENTOS_AFIP = CType(CByte(txtTipo_validacion_documentos_afip.SelectedValue), Fenix_Datos_GT.mTiposGeneral.TiposValidacionDOCUMENTOS_AFIP)

        Try
            ' If saving fails, the error is shown and the form stays open with cancelado
            ' unchanged, even though the in-memory configuration already holds the new type.
            ZenlaNix.oConfiguracionLocalEmpresa.Grabar()
        Catch ex As Exception
            oMessageBox.MostrarError(ex.Message, "ARCHIVOS > PARAMETROS > PUNTO DE VENTA > RECIBOS > Aplicar", "", Nothing)
            Exit Sub
        End Try

        MessageBox.Show("Los datos han sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.cancelado = True
        Me.Hide()
    End Sub
End Class
