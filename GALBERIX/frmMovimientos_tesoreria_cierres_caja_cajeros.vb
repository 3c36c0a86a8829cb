''' <summary>
''' Windows form for closing the cash register of one caja, given by PRAMETRO_NUMERO_CAJA, which the
''' caller must set before the form loads. On load it shows the caja's description and its current
''' close number. Closing inserts a close record inside a committed transaction, then reads back
''' that close's number and time. Printing, the Excel export and the draft printout all work from
''' the caja and close number held in the text boxes, or from the caja's stored next close number.
''' Close, print and draft are each gated by the oSeguridad permission check for "CIERRE DE CAJA
''' (CAJEROS)"; the Excel export has no such check.
''' </summary>
Public Class frmMovimientos_tesoreria_cierres_caja_cajeros

#Region "VARIABLES"
    ''' <summary>
    ''' Caja whose close is handled here; Load reads it, so it must be assigned before the form is
    ''' shown.
    ''' </summary>
    Public PRAMETRO_NUMERO_CAJA As Short
    Private TIPO_1001 As Boolean = True
    Private TIPO_NO_1001 As Boolean = True
    Private SQL As String

#End Region

#Region "CARGA DE PANTALLA"
    Private Sub frmMovimientos_tesoreria_turnos_caja1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In MDI mode the form is pinned to the corner and may be maximized; otherwise it takes
        ' the fixed window size and sits 110 pixels below the menu form.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

        txtNumero_caja.Text = PRAMETRO_NUMERO_CAJA.ToString
        txtDescripcion.Text = oTABLA_CAJAS.SELECT_DESCRIPCION(PRAMETRO_NUMERO_CAJA)

        ' The same close number is shown twice: padded to six digits here, so 42 gives "000042",
        ' and unpadded as "42" in the next close box.
        txtNumero_cierre.Text = oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PRAMETRO_NUMERO_CAJA).ToString("000000")
        txtNumero_proximo_cierre.Text = oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PRAMETRO_NUMERO_CAJA).ToString

    End Sub

#End Region


#Region "GRABAR"
    Private Sub CerrarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CerrarToolStripButton1.Click
        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "CIERRE DE CAJA (CAJEROS)") Then
            ' Any answer other than No goes ahead with the close.
            If oMessageBox.MostrarPregunta("Está seguro que desea cerrar la caja?", "MOVIMIENTOS > TESORERIA > CIERRES DE CAJA > Cerrar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.No Then
                Using Cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Cn.Open()

                    Dim Fecha_actual As DateTime
                    Dim TR As SqlClient.SqlTransaction = Cn.BeginTransaction

                    'CREAR EL CIERRE Y TOMAR LOS NUMEROS 
                    Fecha_actual = Date.Now
                    ' The close is created with the caja's current close number and the timestamp
                    ' taken just above, inside the transaction.
                    Dim _REGISTRO As Integer = oCIERRES_CAJA.INSERT(TR, mDB.P_NUMERO_LOCAL, PRAMETRO_NUMERO_CAJA, oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PRAMETRO_NUMERO_CAJA), Fecha_actual)
                    ' Committed before reading back, because the lookup below is not given TR.
                    TR.Commit()
                    ' After a close the number is padded to eight digits, so 42 shows as
                    ' "00000042", unlike the six digits used on load.
                    txtNumero_cierre.Text = oCIERRES_CAJA.SELECT_NUMERO_CIERRE(mDB.P_NUMERO_LOCAL, _REGISTRO).ToString("00000000")
                    txtHora_cierre.Text = Format(Fecha_actual, "dd/MM/yyyy HH:mm:ss")
                End Using
                ' Re-read from the cajas table after the commit, so the box shows the caja's
                ' current close number.
                txtNumero_proximo_cierre.Text = oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PRAMETRO_NUMERO_CAJA).ToString

                oMessageBox.MostrarInformacion("Se ha grabado el cierre.", "MOVIMIENTOS > TESORERIA > CIERRES DE CAJA > Cerrar")
            End If
        End If
    End Sub

#End Region

#Region "SALIR"
    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub
#End Region

#Region "IMPRIMIR"
    Private Sub ImprimirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripButton.Click
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "CIERRE DE CAJA (CAJEROS)") Then
            Dim CAJA As Short
            If Not Short.TryParse(txtNumero_caja.Text, CAJA) Then
                oMessageBox.MostrarError("No se hallaron cierres de caja.", "MOVIMIENTOS > CIERRES DE CAJA > Imprimir", "", Nothing)
            Else
                ' Leading zeros from either padding parse away, so "00000042" gives 42; text that
                ' is not a number makes Parse throw.
                Dim CIERRE As Integer = Integer.Parse(txtNumero_cierre.Text)
                Dim NUMERO_LOCAL = oTABLA_CAJAS.SELECT_NUMERO_LOCAL(CAJA)
                ' The local number comes from the cajas table by caja, not from the close record.
                oListados_movimientos_tesoreria_cierres_caja.Imprimir(oTABLA_CAJAS.SELECT_NUMERO_LOCAL(CAJA), CAJA, CIERRE)
            End If
        End If
    End Sub


#End Region

#Region "EXPORTAR EXCEL"
    Private Sub PlanillaIngresosToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlanillaIngresosToolStripButton1.Click
        Dim CAJA As Short
        If Not Short.TryParse(txtNumero_caja.Text, CAJA) Then
            oMessageBox.MostrarError("No se hallaron cierres de caja.", "MOVIMIENTOS > CIERRES DE CAJA > Imprimir", "", Nothing)
        Else
            Dim CIERRE As Integer = Integer.Parse(txtNumero_cierre.Text)
            ' Unlike printing, the export takes both the record and the local number from the
            ' close record matching caja and close number.
            Dim REGISTRO As Integer = oCIERRES_CAJA.SELECT_REGISTRO(CAJA, CIERRE)
            Dim NUMERO_LOCAL As Byte = oCIERRES_CAJA.SELECT_NUMERO_LOCAL(CAJA, CIERRE)
            Me.Cursor = Cursors.WaitCursor
            ' The next close box doubles as a progress label and is left empty afterwards, not
            ' restored.
            txtNumero_proximo_cierre.Text = "Procesando..."
            oListados_movimientos_tesoreria_cierres_caja.OpenExcel(NUMERO_LOCAL, REGISTRO)
            Me.Cursor = Cursors.Default
            txtNumero_proximo_cierre.Text = ""
        End If
    End Sub


#End Region

#Region "PROXIMO CIERRE CAJA"
    Private Sub BorradorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorradorToolStripMenuItem.Click
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "CIERRE DE CAJA (CAJEROS)") Then
            If MessageBox.Show("Lo que está por emitir es un borrador del proximo cierre de caja." & vbNewLine & vbNewLine & "Continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.No Then
                ' A draft is only allowed when the caja belongs to the current local database;
                ' otherwise an error is shown and nothing prints.
                If oTABLA_CAJAS.SELECT_NUMERO_LOCAL(PRAMETRO_NUMERO_CAJA) <> mDB.P_NUMERO_LOCAL Then
                    oMessageBox.MostrarError("El número de base de datos local de la caja seleccionada (" & CStr(oTABLA_CAJAS.SELECT_NUMERO_LOCAL(PRAMETRO_NUMERO_CAJA)) & " no coincide con la base de datos actual.", "MOVIMIENTOS > TESORERIA > CIERRE DE CAJA > Cerrar", "Los cierres de caja de la caja seleccionada debe realizarse en la respectiva sucursal y/o punto de venta y/o base de datos.", Nothing)
                    Exit Sub
                End If
                ' The draft prints under the caja's current close number.
                Dim PROXIMO_CIERRE As Integer = oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PRAMETRO_NUMERO_CAJA)
                oListados_movimientos_tesoreria_cierres_caja.Imprimir(mDB.P_NUMERO_LOCAL, PRAMETRO_NUMERO_CAJA, PROXIMO_CIERRE)
            End If
        End If
    End Sub
#End Region


End Class
