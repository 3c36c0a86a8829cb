' Edits one sales profile row, creating it when PARAMETRO_REGISTRO is 0 and modifying that record
' otherwise. The constructor fills the delivery-control combo from its lookup table. Load then
' copies the chosen row, filtered by REGISTRO_CUIT, into the controls. Aplicar validates the
' input, inserts or updates inside a transaction and hides the form with CANCELADO False, while
' Cancelar hides it with CANCELADO True. Because the form is hidden rather than closed, the caller
' sets PARAMETRO_REGISTRO before showing it and can read CANCELADO and PARAMETRO_REGISTRO
' afterwards.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT

Public Class frmArchivos_parametros_perfiles_ventas2
    ''' <summary>
    ''' CANCELADO starts True, so closing the form without Aplicar reads as a cancel.
    ''' PARAMETRO_REGISTRO 0 means a new record; after an insert it holds the key the insert
    ''' returned.
    ''' </summary>
    Public CANCELADO As Boolean = True, PARAMETRO_REGISTRO As Integer = 0

    Sub New()

        InitializeComponent()

        ' Inserta cualquier inicialización después de la llamada a InitializeComponent().
        Using CONEXION As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER)
            CONEXION.Open()
            ' The combo list is loaded once per instance, in the constructor, so it already exists
            ' when Load assigns SelectedValue from the stored row.
            Using adTIPOS_CONTROL_ENTREGA_FACTURA As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_CONTROL_ENTREGA_FACTURA", CONEXION)
                Dim tbTIPOS_CONTROL_ENTREGA_FACTURA As New DataTable, bsTIPOS_CONTROL_ENTREGA_FACTURA As New BindingSource
                adTIPOS_CONTROL_ENTREGA_FACTURA.Fill(tbTIPOS_CONTROL_ENTREGA_FACTURA)

                bsTIPOS_CONTROL_ENTREGA_FACTURA.DataSource = tbTIPOS_CONTROL_ENTREGA_FACTURA
                ' Orders the list by TIPO code instead of by the description that is shown.
                bsTIPOS_CONTROL_ENTREGA_FACTURA.Sort = "TIPO"
                txtTipo_control_entrega_factura.DisplayMember = "DESCRIPCION"
                txtTipo_control_entrega_factura.ValueMember = "TIPO"
                txtTipo_control_entrega_factura.DataSource = bsTIPOS_CONTROL_ENTREGA_FACTURA
                ' Clears the selection that binding leaves on the first row, so a new record
                ' starts unset and cmdAplicar makes the user choose.
                txtTipo_control_entrega_factura.SelectedIndex = -1

            End Using
        End Using

    End Sub

    Private Sub frmArchivos_parametros_perfiles_ventas2_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Habrá parámetro cuando se trate de una modificación manual (no por llamada).

        If PARAMETRO_REGISTRO = 0 Then Exit Sub

        Using CONEXION As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER)
            Dim rsPERFILES_VENTAS As SqlDataReader
            CONEXION.Open()

            Using cmPERFILES_VENTAS As New SqlCommand("SELECT * FROM TABLA_PERFILES_VENTAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", CONEXION)
                cmPERFILES_VENTAS.Parameters.AddWithValue("@REGISTRO_CUIT", CStr(REGISTRO_CUIT))
                cmPERFILES_VENTAS.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                ' Si se modifica a través del SQL tener en cuenta que desde aquí el PARAMETRO_REGISTRO llega -1 (Visual estudio lo convierte en string '-1').
                rsPERFILES_VENTAS = cmPERFILES_VENTAS.ExecuteReader()
                rsPERFILES_VENTAS.Read()

                txtDescripcion.Text = rsPERFILES_VENTAS("descripcion").ToString()
                txtTipo_control_entrega_factura.SelectedValue = rsPERFILES_VENTAS("tipo_control_entrega_facturas")
                chkAdmitir_modificar_impuestos.Checked = rsPERFILES_VENTAS("admitir_modificar_impuestos")
                chkMostrar_dialogo_impuestos.Checked = rsPERFILES_VENTAS("mostrar_dialogo_impuestos")
                ' A NULL amount shows as an empty box, and cmdAplicar turns an empty box back into
                ' -1, so the amount round-trips between the two forms.
                If Not rsPERFILES_VENTAS("monto_maximo_articulos_varios") Is DBNull.Value Then
                    ' The pattern uses current-culture separators; for example, 1234.5 appears as
                    ' "1,234.50" where the comma groups thousands.
                    txtMonto_maximo_articulos_varios.Text = Format(rsPERFILES_VENTAS("monto_maximo_articulos_varios"), "###,###,##0.00")
                Else
                    txtMonto_maximo_articulos_varios.Text = ""
                End If

                rsPERFILES_VENTAS.Close()
            End Using
        End Using
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click

        ' SelectedIndex is -1 while nothing is chosen, as the constructor leaves it for a new
        ' record.
        If txtTipo_control_entrega_factura.SelectedIndex = -1 Then
            MessageBox.Show("Indique el campo Tipo de control de entrega de productos facturados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_control_entrega_factura.Focus()
            Exit Sub
        End If

        Dim MONTO_MAXIMO_ARTICULOS_VARIOS As Decimal

        If txtMonto_maximo_articulos_varios.Text <> "" Then
            ' Decimal.TryParse accepts the group separators added on LostFocus under the current
            ' culture, e.g. "1,234.50".
            If Not Decimal.TryParse(txtMonto_maximo_articulos_varios.Text, MONTO_MAXIMO_ARTICULOS_VARIOS) Then
                MessageBox.Show("Indique un valor válido en el campo Monto máximo de artículos varios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtMonto_maximo_articulos_varios.Focus()
                Exit Sub
            End If
        Else
            ' An empty amount reaches INSERT or UPDATE as -1 instead of a parsed value.
            MONTO_MAXIMO_ARTICULOS_VARIOS = -1
        End If

        Using CONEXION As SqlConnection = New SqlConnection(CADENA_CONEXION_SQLSERVER)
            CONEXION.Open()

            ' TRANSACCION
            Dim cmTRANSACCION As SqlTransaction
            ' The insert or update runs in this transaction. If the call throws, Commit is
            ' skipped, and disposing the connection rolls the work back.
            cmTRANSACCION = CONEXION.BeginTransaction

            If PARAMETRO_REGISTRO = 0 Then
                ' The returned key is kept, so pressing Aplicar again on the same instance updates
                ' that row instead of inserting a duplicate.
                PARAMETRO_REGISTRO = oTABLA_PERFILES_VENTA.INSERT(cmTRANSACCION, txtDescripcion.Text,
                     CType(txtTipo_control_entrega_factura.SelectedValue, TiposControlEntregaFacturaVentaENUM), chkAdmitir_modificar_impuestos.Checked, chkMostrar_dialogo_impuestos.Checked, MONTO_MAXIMO_ARTICULOS_VARIOS)
            Else
                oTABLA_PERFILES_VENTA.UPDATE(cmTRANSACCION, PARAMETRO_REGISTRO, txtDescripcion.Text,
                    CType(txtTipo_control_entrega_factura.SelectedValue, TiposControlEntregaFacturaVentaENUM), chkAdmitir_modificar_impuestos.Checked, chkMostrar_dialogo_impuestos.Checked, MONTO_MAXIMO_ARTICULOS_VARIOS)
            End If

            cmTRANSACCION.Commit()

        End Using

        ' This runs only after a successful commit; an exception leaves CANCELADO unchanged and
        ' the form visible.
        CANCELADO = False
        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Hide keeps the instance alive so the caller can still read CANCELADO and
        ' PARAMETRO_REGISTRO.
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Set explicitly because an earlier successful Aplicar on this instance may have cleared
        ' it.
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtDescripcion_GotFocus(sender As Object, e As EventArgs) Handles txtDescripcion.GotFocus
        txtDescripcion.SelectAll()
    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.Mayusculas)
    End Sub

    Private Sub txtTipo_control_facturacion_remitos_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e)
    End Sub

    Private Sub txtTipo_control_entrega_factura_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_control_entrega_factura.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub chkAdmitir_modificar_impuestos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles chkAdmitir_modificar_impuestos.KeyPress
        KeyPressed(e)
    End Sub

    Private Sub txtTipo_control_entrega_factura_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtTipo_control_entrega_factura.SelectedIndexChanged
        txtComentarios_tipo_control_entrega_factura.Text = ""
        ' SelectedValue is Nothing when no item is selected, including the reset in the
        ' constructor, so the comments box stays blank then.
        If txtTipo_control_entrega_factura.SelectedValue IsNot Nothing Then
            ' Each change of selection queries the comments for the newly chosen TIPO.
            txtComentarios_tipo_control_entrega_factura.Text = oTIPOS_CONTROL_ENTREGA_FACTURA.SELECT_COMENTARIOS(txtTipo_control_entrega_factura.SelectedValue)
        End If
    End Sub

    Private Sub txtMonto_maximo_articulos_varios_GotFocus(sender As Object, e As EventArgs) Handles txtMonto_maximo_articulos_varios.GotFocus
        txtMonto_maximo_articulos_varios.SelectAll()
    End Sub

    Private Sub txtMonto_maximo_articulos_varios_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMonto_maximo_articulos_varios.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloNumerosReales)
    End Sub

    ''' <summary>
    ''' Normalises the display when the user leaves the box; for example, "1234.5" becomes
    ''' "1,234.50". Text that fails to parse is left as typed so cmdAplicar can reject it.
    ''' </summary>
    Private Sub txtMonto_maximo_articulos_varios_LostFocus(sender As Object, e As EventArgs) Handles txtMonto_maximo_articulos_varios.LostFocus
        Dim MONTO_MAXIMO_ARTICULOS_VARIOS As Decimal

        If Decimal.TryParse(txtMonto_maximo_articulos_varios.Text, MONTO_MAXIMO_ARTICULOS_VARIOS) Then
            txtMonto_maximo_articulos_varios.Text = Format(MONTO_MAXIMO_ARTICULOS_VARIOS, "###,###,##0.00")
        End If

    End Sub

    Private Sub txtDescripcion_LostFocus(sender As Object, e As EventArgs) Handles txtDescripcion.LostFocus
        ' Trimmed on leaving the box, so the saved description carries no leading or trailing
        ' blanks.
        txtDescripcion.Text = txtDescripcion.Text.Trim
    End Sub

    Private Sub chkMostrar_dialogo_impuestos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles chkMostrar_dialogo_impuestos.KeyPress
        KeyPressed(e)
    End Sub

End Class
