''' <summary>
''' RG 3685, storage of duplicates: for each day of the period writes the day's header, detail and
''' other-perceptions files (oListados_regimen_almacenamiento_duplicados_RG3685) into the folder chosen.
''' </summary>
Public Class frmListados_regimen_almacenamiento_registracion_RG3685_2

    ''' <summary>The period (MM/yyyy) chosen in frmListados_regimen_almacenamiento_duplicados_RG3685; set before showing.</summary>
    Public parametro_periodo As String

    ''' <summary>
    ''' Shows the chosen period and defaults the output folder to the user's Documents folder;
    ''' parametro_periodo must already be set, since it is read here and again when generating.
    ''' </summary>
    Private Sub frmListados_regimen_almacenamiento_registracion_RG3685_2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblPeriodo.Text = "Período: " & parametro_periodo
        txtCarpeta.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    End Sub

    Private Sub cmdExaminar_Click(sender As Object, e As EventArgs) Handles cmdExaminar.Click
        ' Opens the browser at the folder currently typed, and a cancelled dialog leaves the text
        ' unchanged.
        FolderBrowserDialog1.SelectedPath = txtCarpeta.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then txtCarpeta.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub cmdGenerar_Click(sender As Object, e As EventArgs) Handles cmdGenerar.Click
        ' The folder is checked before anything is written, so a bad path stops with no files
        ' produced and focus back on the path box.
        If Not IO.Directory.Exists(txtCarpeta.Text) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("La carpeta no existe.", "RG 3685 > Almacenamiento de duplicados", "", Nothing)
            txtCarpeta.Focus()
            Exit Sub
        End If
        ' Clearing first makes the list show only the days of this run.
        lstArchivos.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The loop runs once per calendar day of the period's month, from day 1 up to but not
            ' including the first of the next month, so a 30-day month gives 30 passes.
            Dim desde As New Date(GetAnioPeriodo(parametro_periodo), GetMesPeriodo(parametro_periodo), 1)
            Dim fecha As Date = desde
            While fecha < desde.AddMonths(1)
                ' The header must run first: the detail and perceptions files walk the headers it leaves.
                oListados_regimen_almacenamiento_duplicados_RG3685.Duplicado_cabeceras(fecha, txtCarpeta.Text)
                oListados_regimen_almacenamiento_duplicados_RG3685.Duplicados_detalle(fecha, txtCarpeta.Text)
                oListados_regimen_almacenamiento_duplicados_RG3685.Duplicados_otras_percep(fecha, txtCarpeta.Text)
                ' The count is the row total of the shared CABECERAS table as it stands after that
                ' day's three calls.
                lstArchivos.Items.Add(Format(fecha, "dd/MM/yyyy") & ": " & oListados_regimen_almacenamiento_duplicados_RG3685.dsDUPLICADOS.CABECERAS.Rows.Count & " comprobantes")
                fecha = fecha.AddDays(1)
            End While
            Me.Cursor = Cursors.Default
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("Los archivos se generaron en " & txtCarpeta.Text, "RG 3685 > Almacenamiento de duplicados")
        Catch ex As Exception
            ' An exception ends the loop at the failing day, and the list still shows the days
            ' completed before it.
            Me.Cursor = Cursors.Default
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarExepcion("No se pudieron generar los archivos.", "RG 3685 > Almacenamiento de duplicados", ex, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form without generating anything.
    ''' </summary>
    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

End Class
