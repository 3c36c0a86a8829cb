' Shows the rodado records of the current REGISTRO_CUIT in a grid and lets the user add, edit or
' delete one, or open its items. Load fills dtTABLA once. After that, each add or edit fetches
' only the saved row from the database and imports it into dtTABLA, and each delete removes the
' row from both the database and dtTABLA, so the grid stays in sync without a full reload. bsTABLA
' sits between dtTABLA and the grid and holds the NUMERO sort and the search filter. TOTALIZA
' refreshes the count after every change. Each action first checks the user's
' GESTION/ARCHIVOS/RODADOS permissions.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT.oSeguridad

Public Class frmArchivos_rodados
    ''' <summary>
    ''' Feeds dtTABLA to dg and holds the sort and search filter, so dg.Rows contains only the rows
    ''' that pass the current search.
    ''' </summary>
    Dim bsTABLA As New BindingSource
    ''' <summary>
    ''' Local copy of every loaded row. Its primary key on NUMERO is what lets Rows.Find locate a
    ''' row to replace or remove.
    ''' </summary>
    Dim dtTABLA As New DataTable

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(Fenix_Datos_GT.mDB.USUARIO, "SUPERVISORES") Then
            Me.dgcF_alta.Visible = True
            Me.dgcF_modi.Visible = True
            Me.dgcUsuario.Visible = True
        Else
            Me.dgcF_alta.Visible = False
            Me.dgcF_modi.Visible = False
            Me.dgcUsuario.Visible = False
        End If

    End Sub

    Private Sub frmArchivosRodados_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' In MDI mode the form is docked at the top-left corner and may be maximized. Otherwise it
        ' takes the standard window size and sits 110 pixels below the main menu form, aligned to
        ' its left edge.
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = My.Forms.frmMenu.Top + 110
            Me.Left = My.Forms.frmMenu.Left
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The adapter opens and closes the connection itself during Fill, so no explicit Open is
        ' needed here.
        Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            Dim SQL As String = oTABLA_RODADOS.SQL & " WHERE TABLA_RODADOS.REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY TABLA_RODADOS.DOMINIO"
            Using DA As New SqlDataAdapter(SQL, CN)
                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                DA.Fill(dtTABLA)
                ' The key is set after Fill so that Rows.Find on NUMERO works in the edit and
                ' delete handlers.
                dtTABLA.PrimaryKey = New DataColumn() {dtTABLA.Columns("NUMERO")}
            End Using
        End Using

        bsTABLA.DataSource = dtTABLA
        ' The display order is NUMERO, even though the query orders by DOMINIO. Find on NUMERO
        ' works under either order.
        bsTABLA.Sort = "NUMERO"
        dg.AutoGenerateColumns = False
        dg.DataSource = bsTABLA

        TOTALIZA()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click
        If AGREGAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "RODADOS") Then
            ' This uses the My.Forms default instance. After Dispose, the next access creates a
            ' fresh one, so no values carry over from a previous use.
            Dim frm As frmArchivos_rodados_grabar = My.Forms.frmArchivos_rodados_grabar
            frm.ShowDialog()
            If frm.CANCELADO = False Then
                Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CN.Open()
                    ' The query re-reads only the record just saved, using the number typed in the
                    ' dialog, so the grid gets exactly what the database now holds.
                    Using DA As New SqlDataAdapter(oTABLA_RODADOS.SQL & " WHERE TABLA_RODADOS.REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", CN)
                        DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                        DA.SelectCommand.Parameters.AddWithValue("@NUMERO", frm.txtNumero.Text)
                        Dim dt As New DataTable
                        DA.Fill(dt)
                        dtTABLA.ImportRow(dt.Rows(0))
                    End Using
                End Using
                ' Find returns the index of the new row in the sorted, filtered view. Setting
                ' Position to that index moves the grid selection onto it.
                bsTABLA.Position = bsTABLA.Find("NUMERO", Integer.Parse(frm.txtNumero.Text))

                TOTALIZA()

                oMessageBox.MostrarInformacion("El registro ha sido grabado.", "ARCHIVOS > RODADOS")
            End If
            frm.Dispose()
            frm = Nothing
        End If
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        If MODIFICAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "RODADOS") Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("Seleccione un rodado.", "ATENCION", MessageBoxButtons.OK,
                MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim frm As frmArchivos_rodados_grabar = My.Forms.frmArchivos_rodados_grabar
            ' The dialog loads the selected record by number. Its number box is disabled so the
            ' key cannot change during an edit.
            frm.PARAMETRO_NUMERO = CInt(dg.CurrentRow.Cells("dgcNumero").Value)
            frm.txtNumero.Enabled = False
            frm.ShowDialog()
            If frm.CANCELADO = False Then
                ' The stale row is removed before the refreshed copy is imported, because both
                ' share the same NUMERO primary key.
                dtTABLA.Rows.Remove(dtTABLA.Rows.Find(Integer.Parse(frm.txtNumero.Text)))
                Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CN.Open()
                    Using DA As New SqlDataAdapter(oTABLA_RODADOS.SQL & " WHERE TABLA_RODADOS.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_RODADOS.NUMERO = @NUMERO", CN)
                        DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                        DA.SelectCommand.Parameters.AddWithValue("@NUMERO", frm.txtNumero.Text)
                        Dim dt As New DataTable
                        DA.Fill(dt)
                        dtTABLA.ImportRow(dt.Rows(0))
                    End Using
                End Using
                bsTABLA.Position = bsTABLA.Find("NUMERO", Integer.Parse(frm.txtNumero.Text))

                TOTALIZA()

                oMessageBox.MostrarInformacion("El registro ha sido grabado.", "ARCHIVOS > RODADOS")
            End If
            frm.Dispose()
            frm = Nothing
        End If
    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
        If BORRAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "RODADOS") Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK,
                MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Deletion is refused while any provision record still references this rodado.
            If oPROVISIONES_RODADOS.EXISTE_RODADO(CShort(dg.CurrentRow.Cells("dgcNumero").Value)) Then
                oMessageBox.MostrarError("Se encontraron referencias en registros de provisión a rodados.", "Borrar vendedor", "", Nothing)
                Exit Sub
            End If
            Dim r As DialogResult = MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            ' Any answer other than No proceeds. No is the default button, so pressing Enter
            ' cancels.
            If r <> DialogResult.No Then
                Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CN.Open()
                    ' The delete runs inside a transaction that is committed straight away.
                    Dim TRN As SqlTransaction = CN.BeginTransaction
                    oTABLA_RODADOS.DELETE(TRN, CShort(dg.CurrentRow.Cells("dgcNumero").Value))
                    TRN.Commit()
                End Using
                ' The row is removed from the local table only after the database delete has
                ' committed. dg.CurrentRow still points at that row at this point.
                dtTABLA.Rows.Remove(dtTABLA.Rows.Find(dg.CurrentRow.Cells("dgcNumero").Value))
                TOTALIZA()
                oMessageBox.MostrarInformacion("El registro se ha borrado.", "ARCHIVOS > RODADOS")
            End If
        End If
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' The toolbar exit shares the close behaviour of the exit button.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub TOTALIZA()
        ' This counts the grid rows rather than the table rows, so under a search filter it shows
        ' only the visible matches.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

    Private Sub ItemsToolStripButton1_Click(sender As Object, e As EventArgs) Handles ItemsToolStripButton1.Click
        If MODIFICAR(Fenix_Datos_GT.mDB.USUARIO, "GESTION", "ARCHIVOS", "RODADOS") Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("Seleccione un rodado.", "ATENCION", MessageBoxButtons.OK,
                MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim frm As frmArchivos_rodados_items = My.Forms.frmArchivos_rodados_items
            ' The items dialog receives the number of the selected rodado and is disposed when it
            ' closes.
            frm.PARAMETRO_NUMERO_RODADO = CShort(dg.CurrentRow.Cells(dgcNumero.Index).Value)
            frm.ShowDialog()
            frm.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Builds a DataView LIKE filter on TEXTO_BUSCAR. Quotes are doubled, and the characters [ ] *
    ''' % are wrapped in brackets so they match literally. For example, typing 50% gives
    ''' TEXTO_BUSCAR LIKE '%50[%]%'. Empty text gives LIKE '%%', which matches every row whose
    ''' TEXTO_BUSCAR is not null.
    ''' </summary>
    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        Dim var As String
        Dim texto As New System.Text.StringBuilder
        For Each c As Char In txtBuscar.Text
            Select Case c
                Case "'"c
                    texto.Append("''")
                Case "["c, "]"c, "*"c, "%"c
                    texto.Append("[" & c & "]")
                Case Else
                    texto.Append(c)
            End Select
        Next
        var = "TEXTO_BUSCAR LIKE '%" & texto.ToString & "%'"
        bsTABLA.Filter = var
        TOTALIZA()
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Key handling for the search box is passed to the shared KeyPressed helper in its ENTER
        ' mode.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.ENTER)
    End Sub

End Class
