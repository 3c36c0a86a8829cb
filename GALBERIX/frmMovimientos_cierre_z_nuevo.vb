' A dialog that creates or edits one Z-closing record in the PUNTOS_VENTAS_CIERRES_Z table. The
' caller sets PARAMETRO_NUMERO_LOCAL and PARAMETRO_REGISTRO before showing it, and on Load a
' nonzero PARAMETRO_REGISTRO makes Mostrar fill the text boxes from the stored row. Saving parses
' every box, resolves the activity type through oBuscar_tipos_actividad, then inserts or updates
' inside one transaction. Both save and cancel only hide the form, so the caller reads cancelado,
' PARAMETRO_REGISTRO and PARAMETRO_NUMERO_LOCAL from the still-live instance afterwards.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient

Public Class frmMovimientos_cierre_z_nuevo
    ''' <summary>
    ''' Starts True so that any way out other than a committed save reports the dialog as cancelled.
    ''' </summary>
    Public cancelado As Boolean = True

    ''' <summary>
    ''' Key part for edits; in edit mode the UPDATE uses this value, not txtNumero_local, so
    ''' changing the box does not move the record.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    ''' <summary>
    ''' Zero means a new record is being entered, and any other value selects edit mode; after an
    ''' INSERT it holds the value that INSERT returned.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer = 0
    ''' <summary>
    ''' Passed to oBuscar_tipos_actividad.Buscar as the starting type; Mostrar loads the stored
    ''' value and a successful search overwrites it.
    ''' </summary>
    Public PARAMETRO_TIPO_ACTIVIDAD As mTiposGeneral.TiposActividadENUM

    ''' <summary>
    ''' Defaults to CierreZ for new records; Mostrar replaces it with the row's stored type so an
    ''' update writes back the same type.
    ''' </summary>
    Private TIPO_COMPROBANTE As mTiposGeneral.TiposComprobanteENUM = mTiposGeneral.TiposComprobanteENUM.CierreZ

    ''' <summary>
    ''' Boxes are checked top to bottom; the first one that fails shows an error, takes focus and
    ''' stops the save before any database work, so nothing is half written.
    ''' </summary>
    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        Dim NUMERO_LOCAL As Byte
        ' Byte limits the local number to 0..255, so "256" or "-1" is rejected here; a loaded
        ' value such as 7 shows as "007" and parses back to 7.
        If Byte.TryParse(txtNumero_local.Text, NUMERO_LOCAL) = False Then
            oMessageBox.MostrarError("Número de local inválido.", "Grabar tique Z.", "", Nothing)
            txtNumero_local.Focus()
            Return
        End If

        Dim FECHA As DateTime
        If DateTime.TryParse(txtFecha.Text, FECHA) = False Then
            oMessageBox.MostrarError("Fecha inválida.", "Grabar tique Z.", "", Nothing)
            txtFecha.Focus()
            Return
        End If
        Dim NUMERO1 As Integer
        If Integer.TryParse(txtNumero1.Text, NUMERO1) = False Then
            oMessageBox.MostrarError("Número inválido.", "Grabar tique Z.", "", Nothing)
            txtNumero1.Focus()
            Return
        End If
        Dim NUMERO2 As Integer
        If Integer.TryParse(txtNumero2.Text, NUMERO2) = False Then
            oMessageBox.MostrarError("Número inválido.", "Grabar tique Z.", "", Nothing)
            txtNumero2.Focus()
            Return
        End If
        Dim NUMERO_ULTIMO_DF_BC As Integer
        If Integer.TryParse(txtNumero_ultimo_df_bc.Text, NUMERO_ULTIMO_DF_BC) = False Then
            oMessageBox.MostrarError("Número inválido.", "Grabar tique Z.", "", Nothing)
            txtNumero_ultimo_df_bc.Focus()
            Return
        End If
        Dim NUMERO_ULTIMO_DF_A As Integer
        If Integer.TryParse(txtNumero_ultimo_df_a.Text, NUMERO_ULTIMO_DF_A) = False Then
            oMessageBox.MostrarError("Número inválido.", "Grabar tique Z.", "", Nothing)
            txtNumero_ultimo_df_a.Focus()
            Return
        End If
        Dim NUMERO_ULTIMO_NC_BC As Integer
        If Integer.TryParse(txtNumero_ultimo_nc_bc.Text, NUMERO_ULTIMO_NC_BC) = False Then
            oMessageBox.MostrarError("Número inválido.", "Grabar tique Z.", "", Nothing)
            txtNumero_ultimo_nc_bc.Focus()
            Return
        End If
        Dim NUMERO_ULTIMO_NC_A As Integer
        If Integer.TryParse(txtNumero_ultimo_nc_a.Text, NUMERO_ULTIMO_NC_A) = False Then
            oMessageBox.MostrarError("Número inválido.", "Grabar tique Z.", "", Nothing)
            txtNumero_ultimo_nc_a.Focus()
            Return
        End If
        Dim CANTIDAD_DF_BC As Integer
        If Integer.TryParse(txtCantidad_df_bc.Text, CANTIDAD_DF_BC) = False Then
            oMessageBox.MostrarError("Número inválido.", "Grabar tique Z.", "", Nothing)
            txtCantidad_df_bc.Focus()
            Return
        End If
        Dim CANTIDAD_DF_A As Integer
        If Integer.TryParse(txtCantidad_df_a.Text, CANTIDAD_DF_A) = False Then
            oMessageBox.MostrarError("Número inválido.", "Grabar tique Z.", "", Nothing)
            txtCantidad_df_a.Focus()
            Return
        End If
        Dim CANTIDAD_NC_BC As Integer
        If Integer.TryParse(txtCantidad_nc_bc.Text, CANTIDAD_NC_BC) = False Then
            oMessageBox.MostrarError("Número inválido.", "Grabar tique Z.", "", Nothing)
            txtCantidad_nc_bc.Focus()
            Return
        End If
        Dim CANTIDAD_NC_A As Integer
        If Integer.TryParse(txtCantidad_nc_a.Text, CANTIDAD_NC_A) = False Then
            oMessageBox.MostrarError("Número inválido.", "Grabar tique Z.", "", Nothing)
            txtCantidad_nc_a.Focus()
            Return
        End If
        ' Decimal.TryParse accepts the thousands separators that Mostrar and the LostFocus handler
        ' insert, so a reformatted amount such as "1,234.50" (in a culture using those separators)
        ' reads back as 1234.5.
        Dim IMPORTE_TOTAL_FACTURADO_DF As Decimal
        If Decimal.TryParse(txtImporte_total_df.Text, IMPORTE_TOTAL_FACTURADO_DF) = False Then
            oMessageBox.MostrarError("Importe total facturado.", "Grabar tique Z.", "", Nothing)
            txtImporte_total_df.Focus()
            Return
        End If
        Dim IMPORTE_TOTAL_IVA_DF As Decimal
        If Decimal.TryParse(txtImporte_total_iva_df.Text, IMPORTE_TOTAL_IVA_DF) = False Then
            oMessageBox.MostrarError("Importe total facturado.", "Grabar tique Z.", "", Nothing)
            txtImporte_total_iva_df.Focus()
            Return
        End If
        Dim IMPORTE_TOTAL_IMPUESTOSINTERNOS_DF As Decimal
        If Decimal.TryParse(txtImporte_total_impuestos_internos_df.Text, IMPORTE_TOTAL_IMPUESTOSINTERNOS_DF) = False Then
            oMessageBox.MostrarError("Importe total facturado.", "Grabar tique Z.", "", Nothing)
            txtImporte_total_impuestos_internos_df.Focus()
            Return
        End If
        Dim IMPORTE_TOTAL_PERCEPCIONES_DF As Decimal
        If Decimal.TryParse(txtImporte_total_percepciones_df.Text, IMPORTE_TOTAL_PERCEPCIONES_DF) = False Then
            oMessageBox.MostrarError("Importe total facturado.", "Grabar tique Z.", "", Nothing)
            txtImporte_total_percepciones_df.Focus()
            Return
        End If
        Dim IMPORTE_TOTAL_FACTURADO_NC As Decimal
        If Decimal.TryParse(txtImporte_total_nc.Text, IMPORTE_TOTAL_FACTURADO_NC) = False Then
            oMessageBox.MostrarError("Importe total facturado.", "Grabar tique Z.", "", Nothing)
            txtImporte_total_nc.Focus()
            Return
        End If
        Dim IMPORTE_TOTAL_IVA_NC As Decimal
        If Decimal.TryParse(txtImporte_total_iva_nc.Text, IMPORTE_TOTAL_IVA_NC) = False Then
            oMessageBox.MostrarError("Importe total facturado.", "Grabar tique Z.", "", Nothing)
            txtImporte_total_iva_nc.Focus()
            Return
        End If
        Dim IMPORTE_TOTAL_IMPUESTOSINTERNOS_NC As Decimal
        If Decimal.TryParse(txtImporte_total_impuestos_internos_nc.Text, IMPORTE_TOTAL_IMPUESTOSINTERNOS_NC) = False Then
            oMessageBox.MostrarError("Importe total facturado.", "Grabar tique Z.", "", Nothing)
            txtImporte_total_impuestos_internos_nc.Focus()
            Return
        End If
        Dim IMPORTE_TOTAL_PERCEPCIONES_NC As Decimal
        If Decimal.TryParse(txtImporte_total_percepciones_nc.Text, IMPORTE_TOTAL_PERCEPCIONES_NC) = False Then
            oMessageBox.MostrarError("Importe total facturado.", "Grabar tique Z.", "", Nothing)
            txtImporte_total_percepciones_nc.Focus()
            Return
        End If


        ' NUMERO1 and NUMERO2 are given to SELECT_TIPO_ACTIVIDAD before the activity type search
        ' runs.
        oPUNTOS_VENTAS_CIERRES_Z.SELECT_TIPO_ACTIVIDAD(NUMERO1, NUMERO2)
        oBuscar_tipos_actividad.Buscar(PARAMETRO_TIPO_ACTIVIDAD)
        ' A Nulo result ends the save silently: nothing is written, cancelado is unchanged and the
        ' form stays visible.
        If oBuscar_tipos_actividad.TIPO = mTiposGeneral.TiposActividadENUM.Nulo Then
            Return
        Else
            PARAMETRO_TIPO_ACTIVIDAD = oBuscar_tipos_actividad.TIPO
        End If


        ' INSERT and UPDATE both run on oTR and only Commit makes them permanent; an exception
        ' before Commit leaves the Using block, and disposing the connection with an open
        ' transaction rolls it back.
        Using oCN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oCN.Open()
            Dim oTR As SqlTransaction = oCN.BeginTransaction
            ' New and edit paths pass the same literal zeros for the unused counters and
            ' Decimal.Zero for the two unused amounts, so both write the same set of columns.
            If PARAMETRO_REGISTRO = 0 Then
                PARAMETRO_REGISTRO = oPUNTOS_VENTAS_CIERRES_Z.INSERT(oTR, NUMERO_LOCAL, TIPO_COMPROBANTE, mTiposGeneral.TiposAltaCierreZ.Manual, FECHA, NUMERO1, NUMERO2, NUMERO_ULTIMO_DF_BC, NUMERO_ULTIMO_DF_A, NUMERO_ULTIMO_NC_BC, NUMERO_ULTIMO_NC_A, 0, 0, 0, CANTIDAD_DF_BC, CANTIDAD_DF_A, 0, CANTIDAD_NC_BC, CANTIDAD_NC_A, IMPORTE_TOTAL_FACTURADO_DF _
                                    , IMPORTE_TOTAL_IVA_DF, Decimal.Zero, IMPORTE_TOTAL_IMPUESTOSINTERNOS_DF, IMPORTE_TOTAL_PERCEPCIONES_DF, IMPORTE_TOTAL_FACTURADO_NC, IMPORTE_TOTAL_IVA_NC, Decimal.Zero, IMPORTE_TOTAL_IMPUESTOSINTERNOS_NC, IMPORTE_TOTAL_PERCEPCIONES_NC, PARAMETRO_TIPO_ACTIVIDAD)
                ' Stores the entered local so the caller, and any later save on this same
                ' instance, address the new row by local plus the returned registro.
                PARAMETRO_NUMERO_LOCAL = NUMERO_LOCAL
            Else
                oPUNTOS_VENTAS_CIERRES_Z.UPDATE(oTR, PARAMETRO_NUMERO_LOCAL, PARAMETRO_REGISTRO, TIPO_COMPROBANTE, mTiposGeneral.TiposAltaCierreZ.Manual, FECHA, NUMERO1, NUMERO2, NUMERO_ULTIMO_DF_BC, NUMERO_ULTIMO_DF_A, NUMERO_ULTIMO_NC_BC, NUMERO_ULTIMO_NC_A, 0, 0, 0, CANTIDAD_DF_BC, CANTIDAD_DF_A, 0, CANTIDAD_NC_BC, CANTIDAD_NC_A, IMPORTE_TOTAL_FACTURADO_DF _
                                    , IMPORTE_TOTAL_IVA_DF, Decimal.Zero, IMPORTE_TOTAL_IMPUESTOSINTERNOS_DF, IMPORTE_TOTAL_PERCEPCIONES_DF, IMPORTE_TOTAL_FACTURADO_NC, IMPORTE_TOTAL_IVA_NC, Decimal.Zero, IMPORTE_TOTAL_IMPUESTOSINTERNOS_NC, IMPORTE_TOTAL_PERCEPCIONES_NC, PARAMETRO_TIPO_ACTIVIDAD)
            End If

            oTR.Commit()
        End Using

        ' Reached only after Commit, so cancelado = False guarantees the row was saved.
        cancelado = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Hides rather than closes, leaving the instance for the caller to inspect.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Loads the row identified by mDB.REGISTRO_CUIT, PARAMETRO_NUMERO_LOCAL and PARAMETRO_REGISTRO
    ''' into the boxes, in the same formats the save path parses back.
    ''' </summary>
    Private Sub Mostrar()
        Using oCN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oCN.Open()
            Using oCM As New SqlCommand("SELECT * FROM PUNTOS_VENTAS_CIERRES_Z WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", oCN)
                oCM.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oCM.Parameters.AddWithValue("@NUMERO_LOCAL", Me.PARAMETRO_NUMERO_LOCAL)
                oCM.Parameters.AddWithValue("@REGISTRO", Me.PARAMETRO_REGISTRO)
                Dim rs As SqlDataReader = oCM.ExecuteReader
                rs.Read()

                ' The column is read as a Short first and then cast to the enum.
                TIPO_COMPROBANTE = CType(CType(rs("TIPO_COMPROBANTE"), Short), mTiposGeneral.TiposComprobanteENUM)

                txtNumero_local.Text = Format(rs("NUMERO_LOCAL"), "000")
                txtFecha.Text = Format(rs("FECHA"), "dd/MM/yyyy")

                ' Numbers are zero-padded for display, e.g. NUMERO1 = 12 gives "00012" and NUMERO2
                ' = 345 gives "00000345"; Integer.TryParse reads both back unchanged.
                txtNumero1.Text = Format(rs("NUMERO1"), "00000")
                txtNumero2.Text = Format(rs("NUMERO2"), "00000000")

                txtNumero_ultimo_df_bc.Text = Format(rs("NUMERO_ULTIMO_DF_BC"), "00000000")
                txtNumero_ultimo_df_a.Text = Format(rs("NUMERO_ULTIMO_DF_A"), "00000000")

                txtNumero_ultimo_nc_bc.Text = Format(rs("NUMERO_ULTIMO_NC_BC"), "00000000")
                txtNumero_ultimo_nc_a.Text = Format(rs("NUMERO_ULTIMO_NC_A"), "00000000")

                txtCantidad_df_bc.Text = Format(rs("CANTIDAD_DF_BC"), "00000000")
                txtCantidad_df_a.Text = Format(rs("CANTIDAD_DF_A"), "00000000")

                txtCantidad_nc_bc.Text = Format(rs("CANTIDAD_NC_BC"), "00000000")
                txtCantidad_nc_a.Text = Format(rs("CANTIDAD_NC_A"), "00000000")

                ' Amounts get grouping and two decimals using the current culture's separators,
                ' e.g. 1234.5 shows as "1,234.50" in a comma-grouping culture.
                txtImporte_total_df.Text = Format(rs("IMPORTE_TOTAL_FACTURADO_DF"), "###,###,##0.00")
                txtImporte_total_iva_df.Text = Format(rs("IMPORTE_TOTAL_IVA_DF"), "###,###,##0.00")
                txtImporte_total_impuestos_internos_df.Text = Format(rs("IMPORTE_TOTAL_IMPUESTOS_INTERNOS_DF"), "###,###,##0.00")
                txtImporte_total_percepciones_df.Text = Format(rs("IMPORTE_TOTAL_PERCEPCIONES_DF"), "###,###,##0.00")

                txtImporte_total_nc.Text = Format(rs("IMPORTE_TOTAL_FACTURADO_NC"), "###,###,##0.00")
                txtImporte_total_iva_nc.Text = Format(rs("IMPORTE_TOTAL_IVA_NC"), "###,###,##0.00")
                txtImporte_total_impuestos_internos_nc.Text = Format(rs("IMPORTE_TOTAL_IMPUESTOS_INTERNOS_NC"), "###,###,##0.00")
                txtImporte_total_percepciones_nc.Text = Format(rs("IMPORTE_TOTAL_PERCEPCIONES_NC"), "###,###,##0.00")


                ' Stored as a byte and cast to the enum; this becomes the starting value offered
                ' to the activity search when saving.
                Me.PARAMETRO_TIPO_ACTIVIDAD = CType(CByte(rs("TIPO_ACTIVIDAD")), mTiposGeneral.TiposActividadENUM)


                rs.Close()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Escape goes through the same handler as the Cancel button, so it sets cancelado = True and
    ''' hides.
    ''' </summary>
    Private Sub frmMovimientos_tiquesz_nuevo_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Only edit mode loads data; a new record opens with empty boxes and TIPO_COMPROBANTE left at
    ''' CierreZ.
    ''' </summary>
    Private Sub frmMovimientos_tiquesz_nuevo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Me.PARAMETRO_REGISTRO <> 0 Then
            Mostrar()
        End If
    End Sub

    ''' <summary>
    ''' Copies the picked date in the dd/MM/yyyy format Mostrar uses, then focuses txtFecha and
    ''' sends Tab so focus moves past the date box.
    ''' </summary>
    Private Sub dtpFecha_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha.CloseUp
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtFecha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha.KeyPress
        ' The date box uses the same KeyPressed mode as the number boxes.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.FORMATO_NUMERO)
    End Sub

    ''' <summary>
    ''' Among the amount boxes, only txtImporte_total_df has a key filter and a LostFocus reformat
    ''' in this form.
    ''' </summary>
    Private Sub txtImporte_total_facturado_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte_total_df.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.IMPORTES)
    End Sub

    Private Sub txtNumero_ultimo_tiquet_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_ultimo_df_bc.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.FORMATO_NUMERO)
    End Sub

    Private Sub txtNumero1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.FORMATO_NUMERO)
    End Sub
    Private Sub txtNumero2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.FORMATO_NUMERO)
    End Sub

    ''' <summary>
    ''' Pads only when the text fits Int16 (-32768..32767): "12" becomes "00012", but "40000" fails
    ''' and stays as typed, although the save still accepts it as an Integer.
    ''' </summary>
    Private Sub txtNumero1_LostFocus(sender As Object, e As EventArgs) Handles txtNumero1.LostFocus
        Dim n As Int16
        If Int16.TryParse(Me.txtNumero1.Text, n) Then
            Me.txtNumero1.Text = Format(n, "00000")
        End If
    End Sub
    ''' <summary>
    ''' Same Int16 rule with eight digits: "345" becomes "00000345", and larger values are left
    ''' unpadded.
    ''' </summary>
    Private Sub txtNumero2_LostFocus(sender As Object, e As EventArgs) Handles txtNumero2.LostFocus
        Dim n As Int16
        If Int16.TryParse(Me.txtNumero2.Text, n) Then
            Me.txtNumero2.Text = Format(n, "00000000")
        End If
    End Sub
    ''' <summary>
    ''' Pads the last DF BC number to eight digits under the same Int16 limit.
    ''' </summary>
    Private Sub txtNumero_ultimo_tiquet_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_ultimo_df_bc.LostFocus
        Dim n As Int16
        If Int16.TryParse(Me.txtNumero_ultimo_df_bc.Text, n) Then
            Me.txtNumero_ultimo_df_bc.Text = Format(n, "00000000")
        End If
    End Sub

    ''' <summary>
    ''' Text that does not parse is left as typed, so the save step reports it instead of it being
    ''' silently cleared.
    ''' </summary>
    Private Sub txtImporte_total_facturado_LostFocus(sender As Object, e As EventArgs) Handles txtImporte_total_df.LostFocus
        Dim n As Decimal
        If Decimal.TryParse(Me.txtImporte_total_df.Text, n) Then
            Me.txtImporte_total_df.Text = Format(n, "###,###,##0.00")
        End If
    End Sub

    ''' <summary>
    ''' The local number box shares the number-box key filter; the Byte range is enforced only when
    ''' saving.
    ''' </summary>
    Private Sub txtNumero_local_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_local.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.FORMATO_NUMERO)
    End Sub
End Class
