' Collects a date range and a days-per-cycle value, validates them, and loads them as parameters
' on a shared object before running its PRM calculation. The Comenzar button does the run and then
' enables the Excel button, so a run comes before export. Export goes through a separate object.
' The date pickers only fill the text boxes, which stay the values actually read.
Imports ZenlaNix
Imports Fenix_Datos_GT

Public Class frmMovimientos_produccion_prm
    Public Sub New()
        InitializeComponent()

        ' MDI mode pins the form to the parent's top-left and may maximize it; otherwise it gets a
        ' fixed size just below the menu form.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    Private Sub ComenzarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComenzarToolStripButton1.Click
        If Not IsDate(txtFecha_desde.Text) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If

        If Not IsDate(txtFecha_hasta.Text) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        Dim diasPorCiclo As Integer
        ' The positive check matters beyond input hygiene: this value is the divisor in the cycle
        ' count below.
        If Not Integer.TryParse(txtDias_por_ciclo.Text, diasPorCiclo) OrElse diasPorCiclo <= 0 Then
            MessageBox.Show("Valor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtDias_por_ciclo.Focus()
            Exit Sub
        End If

        oMovimientos_produccion_prm.PARAMETRO_FECHA_DESDE = DateTime.Parse(txtFecha_desde.Text)
        oMovimientos_produccion_prm.PARAMETRO_FECHA_HASTA = DateTime.Parse(txtFecha_hasta.Text)
        oMovimientos_produccion_prm.PARAMETRO_DIAS_X_CICLO = Integer.Parse(txtDias_por_ciclo.Text)
        ' Whole days between the dates divided by days per cycle, truncated toward zero: 30 days
        ' with 7 per cycle gives 4.28, stored as 4. A reversed range gives zero or a negative
        ' count.
        oMovimientos_produccion_prm.PARAMETRO_CANTIDAD_CICLOS = Fix(DateDiff(DateInterval.Day, oMovimientos_produccion_prm.PARAMETRO_FECHA_DESDE, oMovimientos_produccion_prm.PARAMETRO_FECHA_HASTA) / oMovimientos_produccion_prm.PARAMETRO_DIAS_X_CICLO)
        oMovimientos_produccion_prm.PRM()

        ExcelToolStripButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Re-checks only the dates; the cycle value is not validated again here.
    ''' </summary>
    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click
        If Not IsDate(txtFecha_desde.Text) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub
        End If


        If Not IsDate(txtFecha_hasta.Text) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub
        End If

        oMovimientos_produccion_prm_imprimir.EXCEL()
    End Sub

    Private Sub dtpFecha_desde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha_desde.CloseUp
        ' Writes the picked date back in day/month/year text, which is the form later parsed by
        ' IsDate and DateTime.Parse.
        txtFecha_desde.Text = Format(dtpFecha_desde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpFecha_hasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha_hasta.CloseUp
        txtFecha_hasta.Text = Format(dtpFecha_hasta.Value, "dd/MM/yyyy")
    End Sub

End Class
