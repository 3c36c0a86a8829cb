' Lists the carriers for the current REGISTRO_CUIT, loaded once into a DataTable that is bound to
' grid dg through a BindingSource. Add and modify open the shared edit form as a dialog. If the
' dialog is not cancelled, they re-read only that record by number and merge it into the local
' table instead of reloading everything. Delete removes the record from the database and then from
' the table. A security check gates each action, and Totaliza refreshes the status-bar count.
Imports System.Data.SqlClient
Imports ZenlaNix
Imports Fenix_Datos_GT
Imports Fenix_Seguridad_SQLServer_GT


Public Class frmArchivos_transportistas1
  ''' <summary>
  ''' The LEFT JOIN keeps carriers whose province code has no match, leaving NOMBRE_PROVINCIA null.
  ''' The load and the single-record queries share this text, so imported rows carry the same
  ''' columns as the loaded table.
  ''' </summary>
  Private Const CONST_SELECT_TABLA_TRANSPORTISTAS As String = "SELECT TABLA_TRANSPORTISTAS.*, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA FROM TABLA_TRANSPORTISTAS LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = TABLA_TRANSPORTISTAS.CODIGO_PROVINCIA"
  Private bsTransportes As New BindingSource
  ''' <summary>
  ''' Holds the carrier rows for the current REGISTRO_CUIT, keyed on numero once the load finishes;
  ''' the add, modify and delete handlers edit it directly.
  ''' </summary>
  Private dtTransportes As New DataTable


  ''' <summary>
  ''' In MDI mode the form goes to the top-left corner, maximized if configured; otherwise it takes
  ''' the fixed window size and sits 110 pixels below the menu form.
  ''' </summary>
  Private Sub frmArchivosClientes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    If oConfiguracionLocal.INTERFAZ_MDI Then
      Me.Top = 0
      Me.Left = 0
      If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized
    Else
      Me.Height = _HEIGHT_VENTANA
      Me.Width = _WIDTH_VENTANA
      Me.Top = frmMenu.Top + 110
      Me.Left = frmMenu.Left
    End If
    Me.Cursor = Cursors.WaitCursor

    Using _oCn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
      Dim _Tabla As String = CONST_SELECT_TABLA_TRANSPORTISTAS + " WHERE TABLA_TRANSPORTISTAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " ORDER BY TABLA_TRANSPORTISTAS.NOMBRE"
      Using _Da As New SqlDataAdapter(_Tabla, _oCn)
        ' Fill opens and closes the connection itself, so no explicit Open is needed here.
        _Da.Fill(dtTransportes)
        ' *** Establece PK para DataTable ***
        dtTransportes.PrimaryKey = {dtTransportes.Columns("numero")}
      End Using
    End Using

    bsTransportes.DataSource = dtTransportes
    ' Sorting on NOMBRE keeps rows imported later in name order in the grid, even though ImportRow
    ' appends them at the table's end.
    bsTransportes.Sort = "NOMBRE"

    ' Columns come from the designer; the handlers read the key from the dgcNumero cell by name.
    dg.AutoGenerateColumns = False
    dg.DataSource = bsTransportes

    ' Totaliza counts grid rows, so it must run after the grid is bound.
    Totaliza()

    Me.Cursor = Cursors.Default
  End Sub

  Private Sub NuevoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton.Click
    If Not oSeguridad.AGREGAR(USUARIO, "GESTION", "ARCHIVOS", "TRANSPORTISTAS") Then Exit Sub

    With frmArchivos_transportistas_grabar
      ' Proposes the highest stored number plus one, e.g. 41 gives 42. The dialog may change it,
      ' so the number is read back from txtNumero afterwards.
      .txtNumero.Text = oTABLA_TRANSPORTISTAS.SELECT_ULTIMO_NUMERO() + 1
      .ShowDialog()
      If Not .CANCELADO Then
        ' *** INCORPORA el nuevo elemento en la tabla NO disparada ***
        Using _oCn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
          _oCn.Open()
          Using _Da As New SqlDataAdapter(CONST_SELECT_TABLA_TRANSPORTISTAS + " WHERE TABLA_TRANSPORTISTAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND NUMERO = @NUMERO", _oCn)
            _Da.SelectCommand.Parameters.AddWithValue("@NUMERO", Integer.Parse(.txtNumero.Text))
            Dim _dt As New DataTable
            _Da.Fill(_dt)
            ' The query filters on one number, and ImportRow copies the fetched row with its
            ' values into the bound table.
            dtTransportes.ImportRow(_dt.Rows(0))
            Totaliza()
          End Using
        End Using
        ' ************************************************************
        bsTransportes.Position = bsTransportes.Find("NUMERO", Integer.Parse(.txtNumero.Text))
      End If

      ' Disposing the default instance makes the next reference build a fresh form, so state from
      ' this run doesn't carry over.
      .Dispose()

    End With
  End Sub

  Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
    If Not oSeguridad.MODIFICAR(USUARIO, "GESTION", "ARCHIVOS", "TRANSPORTISTAS") Then Exit Sub
    If IsNothing(dg.CurrentRow) Then
      MessageBox.Show("Seleccione un transportista.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End If ' *** 25-05-2023 ***

    With frmArchivos_transportistas_grabar

      ' txtNumero is disabled, so the key stays fixed and the same number both locates the old row
      ' and fetches the updated one.
      .PARAMETRO_NUMERO = CType(dg.CurrentRow.Cells("dgcNumero").Value, Integer)
      .txtNumero.Text = .PARAMETRO_NUMERO.ToString
      .txtNumero.Enabled = False
      .ShowDialog()
      If Not .CANCELADO Then
        ' *** Si esta MODIFICADO el registro, entonces MODIFICA DATATABLE ***
        dtTransportes.Rows.Remove(dtTransportes.Rows.Find(Integer.Parse(.txtNumero.Text)))
        ' *** REINCORPORA el nuevo elemento en la tabla NO disparada ***
        Using _oCn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
          _oCn.Open()
          Using _Da As New SqlDataAdapter(CONST_SELECT_TABLA_TRANSPORTISTAS + " WHERE TABLA_TRANSPORTISTAS.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TABLA_TRANSPORTISTAS.NUMERO = @NUMERO", _oCn)
            _Da.SelectCommand.Parameters.AddWithValue("@NUMERO", Integer.Parse(.txtNumero.Text))
            Dim _dt As New DataTable
            _Da.Fill(_dt)
            dtTransportes.ImportRow(_dt.Rows(0))
          End Using
        End Using
        ' ************************************************************
        bsTransportes.Position = bsTransportes.Find("NUMERO", Integer.Parse(.txtNumero.Text))
      End If

      .Dispose()

    End With
  End Sub

  Private Sub BorrarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton.Click
    If Not oSeguridad.BORRAR(USUARIO, "GESTION", "ARCHIVOS", "TRANSPORTISTAS") Then Exit Sub
    If IsNothing(dg.CurrentRow) Then
      MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End If
    ' Button2 (No) is the default, so pressing Enter cancels the delete.
    If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

    ' The database row is deleted first; the local row is then found by the same number through
    ' the table's primary key.
    oTABLA_TRANSPORTISTAS.DELETE(CType(dg.CurrentRow.Cells("dgcNumero").Value, Integer))
    dtTransportes.Rows.Remove(dtTransportes.Rows.Find(dg.CurrentRow.Cells("dgcNumero").Value))
    Totaliza()
    MessageBox.Show("El registro se ha borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
  End Sub

 

  Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
    cmdSalir_Click(sender, e)
  End Sub

  Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
    Me.Close()
  End Sub

  Private Sub Totaliza()
    ' Counts rows shown in the grid rather than rows in the DataTable.
    RegistrosToolStripStatusLabel.Text = "REGISTROS: " + dg.Rows.Count.ToString 'TOTALIZA, CARGA EL TOTAL DE REGISTROS DEL DATAGRID
  End Sub


End Class
