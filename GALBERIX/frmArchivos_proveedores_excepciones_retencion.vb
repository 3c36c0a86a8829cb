' Maintains the retention exceptions stored for one supplier, chosen by PARAMETRO_NUMERO within
' the current mDB.REGISTRO_CUIT. Load fills a DataTable that every handler shares and binds it to
' the grid through a BindingSource sorted by DESDE. Add and modify collect values in the
' frmArchivos_proveedores_excepciones_retencion_grabar dialog and write them through
' oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION in a committed transaction. They then re-read the saved
' row by its key (retention type plus regime code) and import it into the grid. Delete removes the
' row from the database and then from the grid. The caller must set PARAMETRO_NUMERO before
' showing the form, because Load reads it.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Public Class frmArchivos_proveedores_excepciones_retencion

    ''' <summary>
    ''' Holds the rows of the current supplier only. Add imports rows into it, and modify and delete
    ''' remove rows from it, so it stays in step with the database without a full reload.
    ''' </summary>
    Dim dtTABLA_PROVEEDORES_EXCEPCIONES_RETENCION As New DataTable
    ''' <summary>
    ''' Because of the sort on DESDE, an imported row takes its place by start period rather than at
    ''' the end, so the handlers locate it with Find instead of by index.
    ''' </summary>
    Dim bs As New BindingSource

    ''' <summary>
    ''' Read by Load and by every write. If the caller never sets it, it stays 0 and the form
    ''' queries NUMERO = 0.
    ''' </summary>
    Public PARAMETRO_NUMERO As Integer

    Private Sub frmArchivos_proveedores_excepciones_retencion_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Both the company key and the supplier number filter the base query, so the grid never
        ' shows other suppliers' exceptions.
        Using da As New SqlClient.SqlDataAdapter(oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.SQL & " 
               WHERE 
               TABLA_PROVEEDORES_EXCEPCIONES_RETENCION.REGISTRO_CUIT = @REGISTRO_CUIT AND 
               TABLA_PROVEEDORES_EXCEPCIONES_RETENCION.NUMERO = @NUMERO",
               mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            '
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO)
            Dim dta As New DataTable
            da.Fill(dtTABLA_PROVEEDORES_EXCEPCIONES_RETENCION)
            '
            bs.DataSource = dtTABLA_PROVEEDORES_EXCEPCIONES_RETENCION
            bs.Sort = "DESDE"
            ' Only the designer columns appear. The handlers read cells through those columns'
            ' Name values, so renaming a column in the designer breaks modify and delete.
            dg.AutoGenerateColumns = False
            dg.DataSource = bs
        End Using

    End Sub

    Private Sub frmArchivos_proveedores_excepciones_retencion_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form without asking, since every change is already committed when its
        ' handler finishes.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub NuevoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles NuevoToolStripButton.Click

        ' This is the default instance of the dialog. The Dispose at the end makes the next use
        ' create a fresh instance, so no field or disabled state carries over from modify to add.
        With frmArchivos_proveedores_excepciones_retencion_grabar
            .PARAMETRO_NUMERO = PARAMETRO_NUMERO
            ' ShowDialog blocks until the dialog closes; only then is CANCELADO read.
            .ShowDialog()
            '
            If Not .CANCELADO Then


                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction
                    '
                    oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.INSERT(tr, PARAMETRO_NUMERO,
                    CByte(.txtTipo_retencion.SelectedValue), .txtCodigo_regimen.Text, GetPeriodoYYYYMM(.txtDesde.Text), GetPeriodoYYYYMM(.txtHasta.Text), .txtObservacionesa.Text)
                    ' The commit must happen before the re-read below, because that read runs on a
                    ' separate connection.
                    tr.Commit()
                End Using

                ' The row is re-read from the database rather than built by hand, so columns
                ' computed by the base query, such as TEXTO_CLAVE, are filled.
                Using da As New SqlClient.SqlDataAdapter(oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.SQL & " 
               WHERE 
               REGISTRO_CUIT = @REGISTRO_CUIT AND 
               NUMERO = @NUMERO AND 
               TIPO_RETENCION = @TIPO_RETENCION AND 
               CODIGO_REGIMEN = @CODIGO_REGIMEN",
               mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO)
                    da.SelectCommand.Parameters.AddWithValue("@TIPO_RETENCION", CByte(.txtTipo_retencion.SelectedValue))
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_REGIMEN", .txtCodigo_regimen.Text)
                    Dim dt As New DataTable
                    da.Fill(dt)
                    ' Type and regime code identify a single row for this supplier, so the first
                    ' row returned is the one just written.
                    dtTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.ImportRow(dt.Rows(0))
                    ' TEXTO_CLAVE is searched as the type number in text followed by the code. For
                    ' example, type 2 with code "A1" searches for "2A1".
                    bs.Position = bs.Find("TEXTO_CLAVE", CByte(.txtTipo_retencion.SelectedValue).ToString.Trim & .txtCodigo_regimen.Text)
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El registro ha sido agregado.", "ARCHIVOS > PROVEEDORES > EXCEPCION DE RETENCION")
                End Using


            End If


            .Dispose()
        End With

    End Sub

    Private Sub ModificarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton.Click

        ' Both modify and delete need a selected row, because they take the key from it.
        If dg.CurrentRow Is Nothing Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Seleccone un registro.", "ATENCION",
                                                    "ARCHIVOS > PROVEEDORES > EXCEPCION DE RETENCION", Nothing)
            Exit Sub
        End If

        ' The key is captured before the dialog opens, because the grid row is removed later and
        ' the values are still needed for the re-read.
        Dim vTIPO_RETENCION As TiposRetencionOrdenesPagoENUM = dg.CurrentRow.Cells(dgcTipo_retencion.Name).Value
        Dim vCODIGO_REGIMEN As String = dg.CurrentRow.Cells(dgcCodigo_regimen.Name).Value.ToString

        With frmArchivos_proveedores_excepciones_retencion_grabar
            '
            .PARAMETRO_NUMERO = PARAMETRO_NUMERO
            .txtTipo_retencion.SelectedValue = vTIPO_RETENCION
            .txtCodigo_regimen.Text = vCODIGO_REGIMEN
            ' The dialog is prefilled from database lookups rather than grid cells.
            ' GetPeriodoMMYYYY formats the stored period for editing, and GetPeriodoYYYYMM
            ' converts it back on save.
            .txtDesde.Text = GetPeriodoMMYYYY(oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.DESDE(PARAMETRO_NUMERO, vTIPO_RETENCION, vCODIGO_REGIMEN))
            .txtHasta.Text = GetPeriodoMMYYYY(oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.HASTA(PARAMETRO_NUMERO, vTIPO_RETENCION, vCODIGO_REGIMEN))
            .txtObservacionesa.Text = oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.OBSERVACIONES(PARAMETRO_NUMERO, vTIPO_RETENCION, vCODIGO_REGIMEN)
                '
                .txtTipo_retencion.Enabled = False
                .txtCodigo_regimen.Enabled = False

            .ShowDialog()

            '
            If Not .CANCELADO Then

                ' The old row leaves the grid after the update commits and a fresh copy is imported
                ' afterwards, so the grid shows the stored values. AcceptChanges drops the
                ' deletion marker, so the table keeps no pending delete.
                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()
                    Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction
                    oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.UPDATE(tr, PARAMETRO_NUMERO,
                        CByte(.txtTipo_retencion.SelectedValue), .txtCodigo_regimen.Text, GetPeriodoYYYYMM(.txtDesde.Text), GetPeriodoYYYYMM(.txtHasta.Text), .txtObservacionesa.Text)
                    tr.Commit()
                End Using

                dg.Rows.Remove(dg.CurrentRow)
                dtTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.AcceptChanges()

                Using da As New SqlClient.SqlDataAdapter(oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.SQL & " 
               WHERE 
               REGISTRO_CUIT = @REGISTRO_CUIT AND 
               NUMERO = @NUMERO AND 
               TIPO_RETENCION = @TIPO_RETENCION AND
               CODIGO_REGIMEN = @CODIGO_REGIMEN",
               mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@NUMERO", PARAMETRO_NUMERO)
                    ' These are the values captured before the dialog, and they match its contents
                    ' because the key fields were locked.
                    da.SelectCommand.Parameters.AddWithValue("@TIPO_RETENCION", vTIPO_RETENCION)
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_REGIMEN", vCODIGO_REGIMEN)
                    Dim dt As New DataTable
                    da.Fill(dt)
                    dtTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.ImportRow(dt.Rows(0))
                    bs.Position = bs.Find("TEXTO_CLAVE", CByte(vTIPO_RETENCION).ToString.Trim & vCODIGO_REGIMEN)
                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El registro ha sido modificado.", "ARCHIVOS > PROVEEDORES > EXCEPCION DE RETENCION")
                End Using


            End If

            .Dispose()
        End With

    End Sub

    Private Sub BorrarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripButton.Click

        If dg.CurrentRow Is Nothing Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Código duplicado.", "ATENCION",
                                                             "ARCHIVOS > PROVEEDORES > EXCEPCION DE RETENCION", Nothing)
            Exit Sub
        End If

        Dim vTIPO_RETENCION As TiposRetencionOrdenesPagoENUM = dg.CurrentRow.Cells(dgcTipo_retencion.Name).Value
        Dim vCODIGO_REGIMEN As String = dg.CurrentRow.Cells(dgcCodigo_regimen.Name).Value.ToString

        ' Button2 is the default, so pressing Enter does not delete. Only an explicit No answer
        ' stops the deletion.
        If Fenix_Mensajes_Pantalla.oMessageBox.MostrarPregunta("Está seguro que desea eliminar el registro ?", "ARCHIVOS > PROVEEDORES > EXCEPCION DE RETENCION", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction
            ' Deletes by the same three-part key that the grid row showed.
            oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.DELETE(tr, PARAMETRO_NUMERO, vTIPO_RETENCION, vCODIGO_REGIMEN)
            tr.Commit()
        End Using

        ' Removing a bound grid row deletes the underlying DataRow. AcceptChanges then discards
        ' it, so no pending change is left in the table.
        dg.Rows.Remove(dg.CurrentRow)
        dtTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.AcceptChanges()

        Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El registro ha sido borrado.", "ARCHIVOS > PROVEEDORES > EXCEPCION DE RETENCION")

    End Sub

End Class
