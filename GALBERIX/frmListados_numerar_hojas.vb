' A form that prints a run of numbered sheets from two page numbers the user types in. Printing
' checks that both boxes parse as integers and fills one dataset row per page. It binds the rows
' to the report and sets company header parameters looked up for Fenix_Datos_GT.mDB.REGISTRO_CUIT.
' It then shows the report modally in frmReportesViewer. The Salir toolbar button and cmdSalir
' share one close path.
Imports Fenix_Datos_GT.mTiposGeneral

Public Class frmListados_numerar_hojas

    Private Sub frmListados_numerar_hojas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = Fenix_Datos_GT.mCONSTANTES._WIDTH_VENTANA
        Me.Height = Fenix_Datos_GT.mCONSTANTES._HEIGHT_VENTANA
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        ' Routes the toolbar button through the button handler so both close the form the same
        ' way.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub ImpresoraToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click
        Dim pagina_desde As Integer
        ' TryParse fails on empty text or values outside Int32, so the user is sent back to the
        ' offending box before any report is built.
        If Int32.TryParse(txtNumero_pagina_desde.Text, pagina_desde) = False Then
            MessageBox.Show("Número de hoja inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_pagina_desde.Focus()
            Exit Sub
        End If
        Dim pagina_hasta As Integer
        If Int32.TryParse(txtNumero_pagina_hasta.Text, pagina_hasta) = False Then
            MessageBox.Show("Número de hoja inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_pagina_hasta.Focus()
            Exit Sub
        End If

        Dim hojas As New DataSetListados_numeracion_hojas
        ' Adds one row per page, both ends included: from 5 to 7 gives rows 5, 6 and 7. If the
        ' start is above the end, the loop adds nothing and the report gets an empty table.
        For pagina As Integer = pagina_desde To pagina_hasta
            Dim HOJA As DataSetListados_numeracion_hojas.HOJASRow
            HOJA = hojas.HOJAS.NewHOJASRow
            HOJA.PAGINA = pagina
            hojas.HOJAS.Rows.Add(HOJA)
        Next

        Dim crListado As New crListados_numeracion_hojas
        ' The report table must be bound before VerifyDatabase and before the parameters are set.
        crListado.Database.Tables("HOJAS").SetDataSource(hojas.HOJAS)
        crListado.VerifyDatabase()
        crListado.SetParameterValue("NOMBRE_EMPRESA", Fenix_Datos_GT.oTABLA_CUITS.SELECT_NOMBRE(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        crListado.SetParameterValue("DOMICILIO", Fenix_Datos_GT.oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        crListado.SetParameterValue("CUIT", Fenix_Datos_GT.oTABLA_CUITS.SELECT_CUIT(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        ' The label prefix is added only when a value exists, so a blank RPC number or activity
        ' prints as an empty line, not a bare label.
        If Fenix_Datos_GT.oTABLA_CUITS.SELECT_NUMERO_INSCRIPCION_RPC(Fenix_Datos_GT.mDB.REGISTRO_CUIT) <> "" Then
            crListado.SetParameterValue("NUMERO_INSCRIPCION_RPC", "Nº I.R.P.C : " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_NUMERO_INSCRIPCION_RPC(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        Else
            crListado.SetParameterValue("NUMERO_INSCRIPCION_RPC", "")
        End If
        If Fenix_Datos_GT.oTABLA_CUITS.SELECT_ACTIVIDAD(Fenix_Datos_GT.mDB.REGISTRO_CUIT) <> "" Then
            crListado.SetParameterValue("ACTIVIDAD", "ACTIVIDAD: " & Fenix_Datos_GT.oTABLA_CUITS.SELECT_ACTIVIDAD(Fenix_Datos_GT.mDB.REGISTRO_CUIT))
        Else
            crListado.SetParameterValue("ACTIVIDAD", "")
        End If

        frmReportesViewer.crv.ReportSource = crListado
        frmReportesViewer.Text = Me.Text
        ' ShowDialog blocks until the viewer is closed, so the viewer and report are disposed only
        ' after they are no longer displayed.
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        crListado.Close()
        crListado.Dispose()
    End Sub

    Private Sub txtNumero_pagina_desde_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_pagina_desde.GotFocus
        ' Selecting all on focus lets a new number replace the old one when typed.
        txtNumero_pagina_desde.SelectAll()
    End Sub

    Private Sub txtNumero_pagina_desde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_pagina_desde.KeyPress
        ' Every keystroke goes to KeyPressed with NumerosPositivos, as in the other box.
        KeyPressed(e, KeyPressedENUM.NumerosPositivos)
    End Sub

    Private Sub txtNumero_pagina_hasta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_pagina_hasta.GotFocus
        txtNumero_pagina_hasta.SelectAll()
    End Sub

    Private Sub txtNumero_pagina_hasta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_pagina_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.NumerosPositivos)
    End Sub

End Class
