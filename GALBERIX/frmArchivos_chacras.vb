' Shows the fields (chacras) of the current REGISTRO_CUIT in a grid and lets the user add, modify
' and delete them through the frmArchivos_chacras_grabar dialog. dtREGISTROS is loaded once when
' the form loads. After that it is kept in step with the database by hand: after each dialog, the
' saved row is re-read by NUMERO and imported, and deleted rows are removed locally. The grid
' reads the table through bsREGISTROS, which supplies the sort and the search filter. Each
' permission check runs before its action. TOTALIZA refreshes the status count after every change.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla
Public Class frmArchivos_chacras

  ''' <summary>
  ''' Sits between dtREGISTROS and the grid, so sorting, filtering and Find work on memory without
  ''' querying the database again.
  ''' </summary>
  Dim bsREGISTROS As New BindingSource
  Dim dtREGISTROS As New DataTable
  Public NOMBRE_MENU As String = "ARCHIVOS"
  Public NOMBRE_MODULO As String = "CHACRAS"

  Public Sub New()
    InitializeComponent()

    ' The group is checked only once, when the form is built, so the audit columns stay as they
    ' are until the form is reopened.
    If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
      dgcf_alta.Visible = True
      dgcf_modi.Visible = True
      dgcUsuario.Visible = True
    Else
      dgcf_alta.Visible = False
      dgcf_modi.Visible = False
      dgcUsuario.Visible = False
    End If
  End Sub
  Private Sub frmArchivos_chacras_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    '//CARGO LA INTERFAZ DEL MDI O NO'|
    If oConfiguracionLocal.INTERFAZ_MDI Then
      Me.Top = 0
      Me.Left = 0
      If oConfiguracionLocal.FORMS_MAXIMIZED Then
        Me.WindowState = FormWindowState.Maximized
      End If
    Else
      Me.Height = mCONSTANTES._HEIGHT_VENTANA
      Me.Width = mCONSTANTES._WIDTH_VENTANA
      ' When not in MDI mode, the window is placed 110 pixels below the top of the menu form.
      Me.Top = frmMenu.Top + 110
      Me.Left = frmMenu.Left
    End If


    ' TEXTO_BUSCAR joins the trimmed number and the name, so NUMERO 12 with NOMBRE "NORTE" gives
    ' "12 NORTE". The search filter works on this text.
    Using connection As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
      'CADENA DE CONEXIÓN ADO.Net
      Dim selectSQL As String = "
      SELECT 
      TABLA_CHACRAS.*, 
      LTRIM(STR(TABLA_CHACRAS.NUMERO)) + ' ' + TABLA_CHACRAS.NOMBRE AS TEXTO_BUSCAR 
      FROM TABLA_CHACRAS
       WHERE TABLA_CHACRAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " ORDER BY TABLA_CHACRAS.NUMERO"
      Using adapter As New SqlClient.SqlDataAdapter(selectSQL, connection)
        adapter.Fill(dtREGISTROS)
      End Using
    End Using

    bsREGISTROS.DataSource = dtREGISTROS ' Binds The DataTable To The BindingSource
    ' Rows imported later are added at the end of the table, and this sort still shows them in
    ' number order.
    bsREGISTROS.Sort = "NUMERO"
    ' Only the columns defined in the designer are shown, such as dgcNumero, the cell the button
    ' handlers read.
    dg.AutoGenerateColumns = False
    dg.DataSource = bsREGISTROS ' Binds The DataGridView To The BindingSource

    TOTALIZA()

  End Sub

  Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click

    If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CHACRAS") Then

      ' This is the default instance. Disposing it and setting it to Nothing below makes the next
      ' access create a new, empty dialog.
      Dim IE As frmArchivos_chacras_grabar = My.Forms.frmArchivos_chacras_grabar
      IE.ShowDialog()

      ' Rows(0) expects the dialog to have saved a row with the number still in txtNumero. An
      ' empty result raises an exception.
      If IE.CANCELADO = False Then

        Using connection As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
          connection.Open()
          'CADENA DE CONEXIÓN ADO.Net
          Dim selectSQL As String
          selectSQL = "
      SELECT 
      TABLA_CHACRAS.*, 
      LTRIM(STR(TABLA_CHACRAS.NUMERO)) + ' ' + TABLA_CHACRAS.NOMBRE AS TEXTO_BUSCAR 
      FROM TABLA_CHACRAS
       WHERE TABLA_CHACRAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND TABLA_CHACRAS.NUMERO = @NUMERO"
          Using adapter As New SqlClient.SqlDataAdapter(selectSQL, connection)
            adapter.SelectCommand.Parameters.AddWithValue("@NUMERO", IE.txtNumero.Text)
            Dim dt As New DataTable
            adapter.Fill(dt)
            dtREGISTROS.ImportRow(dt.Rows(0))
          End Using
        End Using

        ' Find searches the sorted, filtered view. If the current search hides the new row, it
        ' returns -1 and no row is selected.
        bsREGISTROS.Position = bsREGISTROS.Find("NUMERO", Integer.Parse(IE.txtNumero.Text))

        TOTALIZA()
      End If

      IE.Dispose()
      IE = Nothing

    End If
  End Sub

  Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click

    If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CHACRAS") Then

      If IsNothing(dg.CurrentRow) Then
        MessageBox.Show("Seleccione un cliente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Sub
      End If

      Dim IE As frmArchivos_chacras_grabar = My.Forms.frmArchivos_chacras_grabar
      IE.PARAMETRO_NUMERO = CShort(dg.CurrentRow.Cells("dgcNumero").Value)
      ' The key is locked because the re-read below looks up the row by this same number.
      IE.txtNumero.Enabled = False 'no puedo modificar la clave
      IE.ShowDialog()

      If IE.CANCELADO = False Then

        ' Removing the grid row deletes its DataRow. AcceptChanges commits that deletion, so only
        ' the fresh copy imported next stays in the table.
        dg.Rows.Remove(dg.CurrentRow)
        dtREGISTROS.AcceptChanges()

        Using connection As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
          connection.Open()
          'CADENA DE CONEXIÓN ADO.Net
          Dim selectSQL As String
          selectSQL = "
      SELECT 
      TABLA_CHACRAS.*, 
      LTRIM(STR(TABLA_CHACRAS.NUMERO)) + ' ' + TABLA_CHACRAS.NOMBRE AS TEXTO_BUSCAR 
      FROM TABLA_CHACRAS
       WHERE TABLA_CHACRAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND TABLA_CHACRAS.NUMERO = @NUMERO"
          Using adapter As New SqlClient.SqlDataAdapter(selectSQL, connection)
            adapter.SelectCommand.Parameters.AddWithValue("@NUMERO", IE.txtNumero.Text)
            Dim dt As New DataTable
            adapter.Fill(dt)
            dtREGISTROS.ImportRow(dt.Rows(0))

            TOTALIZA()
          End Using
        End Using

        bsREGISTROS.Position = bsREGISTROS.Find("NUMERO", Integer.Parse(IE.txtNumero.Text))

        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

      End If

      IE.Dispose()
      IE = Nothing

    End If
  End Sub

  Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click
    If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "ARCHIVOS", "CHACRAS") Then

      If IsNothing(dg.CurrentRow) Then
        MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Exit Sub
      End If


      ' Deletion is refused while any ticket still refers to this number.
      If oTIQUES_BASCULA.EXISTE_CHACRA(CShort(dg.CurrentRow.Cells("dgcNumero").Value)) Then
        oMessageBox.MostrarError("Se encontraron registros vinculados en tiques de báscula.", NOMBRE_MENU & " -> " & NOMBRE_MODULO, "", Nothing)
        Exit Sub
      End If

      ' The default button is No, so pressing Enter does not delete.
      If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
        Exit Sub
      End If

      ' The row is deleted in the database first. The grid and the table change only if this call
      ' returns normally.
      oTABLA_CHACRAS.DELETE(CInt(dg.CurrentRow.Cells("dgcNumero").Value))

      dg.Rows.Remove(dg.CurrentRow)
      dtREGISTROS.AcceptChanges()

      TOTALIZA()

      MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If
  End Sub

  Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
    cmdSalir_Click(sender, e)
  End Sub

  Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
    Me.Close()
  End Sub

  Private Sub TOTALIZA()
    ' Counts the grid rows, so the total follows the active search filter, not the whole table.
    RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
  End Sub

  Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
    ' Quotes are doubled, and [, * and % are put in brackets so they match as plain characters in
    ' the DataView LIKE expression. Typing "12 N" gives TEXTO_BUSCAR LIKE '%12 N%', which matches
    ' "12 NORTE". Empty text gives '%%' and shows every row.
    Dim sCadena As String = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
    bsREGISTROS.Filter = sCadena
    TOTALIZA()
  End Sub

  Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.ENTERO_NO)
  End Sub
End Class
