' Lets the user fix or clear the issue date of electronic vouchers for the current CUIT record,
' stored through oTABLA_CUITS. Load shows any stored date. Accepting saves either a typed date or,
' with the mask left blank, Nothing, meaning automatic dating. Both buttons hide the form rather
' than close it, and CANCELADO tells the caller whether anything was saved.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.oTABLA_DESCUENTO
Imports Fenix_Datos_GT.mDB
Imports Fenix_Mensajes_Pantalla
Public Class frmArchivos_prarametros_cambiar_fecha_fe


    ''' <summary>
    ''' Starts True, so closing the form any other way reads as cancelled; only a finished accept
    ''' sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True


    Private Sub txtFecha_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFecha.GotFocus

        Me.txtFecha.SelectAll()

    End Sub
    Private Sub txtFecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha.KeyPress

        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SOLO_NUMEROS_ENTEROS)

    End Sub
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        Dim _Fecha As DateTime

        ' The bare mask means the field was left blank, which is taken as automatic mode, not as a
        ' bad date.
        If Me.txtFecha.Text <> "  /  /" Then

            ' Parses day first, as the mask and the load format put it, e.g. 05/03/2024 is
            ' 5 March. A half-filled mask fails here.
            If DateTime.TryParseExact(Me.txtFecha.Text, "dd/MM/yyyy", System.Globalization.CultureInfo.CurrentCulture, System.Globalization.DateTimeStyles.None, _Fecha) = False Then

                oMessageBox.MostrarError("Fecha incorrecta.", "Cambiar fecha de facturación.", "", Nothing)

                Me.txtFecha.Focus()

                Exit Sub

            End If

            ' Only a warning: with today 10/06/2024 and 09/06/2024 typed, No returns with nothing
            ' saved and the form still open.
            If _Fecha <> Date.Today Then
                If MessageBox.Show("La fecha indicada difiere de la obtenida en el relój del Sistema." & ControlChars.NewLine & ControlChars.NewLine & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

        Else
            ' Nothing for a Date is its default, 01/01/0001, and is what the update receives to
            ' mean no fixed date; load and the message choice below compare against it.
            _Fecha = Nothing
        End If

        oTABLA_CUITS.UPDATE_FE_FECHA_COMPROBANTES(mDB.REGISTRO_CUIT, _Fecha)

        MessageBox.Show("Se cambió la fecha.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        If _Fecha <> Nothing Then
            MessageBox.Show("En la modalidad de fecha manual Ud. deberá establecer la fecha de los comprobantes... se sugiere prudencia para evitar emitir con fechas incorrectas.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            MessageBox.Show("En la modalidad de fecha automática implica que su equipo tendrá siempre la fecha y hora correcta. Se sugiere sincronizar con un servidor horario de Internet como time.aifp.gov.ar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        Me.CANCELADO = False

        Me.Hide()
    End Sub
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        Me.CANCELADO = True

        Me.Hide()

    End Sub
    Private Sub frmMovimientos_ventas_facturas_cambiar_fecha_fe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim _Fecha As Date = oTABLA_CUITS.SELECT_FE_FECHA_COMPROBANTES(mDB.REGISTRO_CUIT)

        If _Fecha <> Nothing Then

            Me.txtFecha.Text = Format(oTABLA_CUITS.SELECT_FE_FECHA_COMPROBANTES(mDB.REGISTRO_CUIT), "dd/MM/yyyy")

        End If


    End Sub
    Private Sub cmdAutomatico_Click(sender As System.Object, e As System.EventArgs) Handles cmdAutomatico.Click

        Me.txtFecha.Text = "  /  /"

        ' The accept path sees the bare mask and saves automatic mode, with its messages and
        ' CANCELADO = False.
        Call cmdAceptar_Click(sender, e)

    End Sub

End Class
