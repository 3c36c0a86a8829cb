''' <summary>
''' Lists fiscal receipt queue entries so a user can recover, discard, or undelete them. The
''' constructor loads the default list. The search form can replace it. A text box narrows it. The
''' rows live in dtREGISTROS and reach the grid through bsRegistros. Each action reads the keys
''' NUMERO_LOCAL and REGISTRO from the selected grid rows and re-checks the queue record's state
''' through oCOLA_VENTAS_FACTURAS before acting. Finished rows are then removed from the grid and
''' committed in the table with AcceptChanges, and TOTALIZA refreshes the row count in the status
''' bar.
''' </summary>
Public Class frmHerramientas_recuperar_tique_fiscal
  ''' <summary>
  ''' Shared by every handler: rows removed through the grid are deleted here and only leave the
  ''' table when AcceptChanges runs.
  ''' </summary>
  Private dtREGISTROS As New DataTable
  ''' <summary>
  ''' Sort and Filter are applied on this source rather than the table, so the grid's row count
  ''' reflects the text filter.
  ''' </summary>
  Private bsRegistros As New BindingSource

  Public Sub New()
    InitializeComponent()
    ' Only members of the SUPERVISORES group see the creation date, modification date and user
    ' columns.
    If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
      dgcF_alta.Visible = True
      dgcF_modi.Visible = True
      dgcUsuario.Visible = True
    Else
      dgcF_alta.Visible = False
      dgcF_modi.Visible = False
      dgcUsuario.Visible = False
    End If

    Dim mSQL As String
    ' When @P_NUMERO_LOCAL is 0 the archive flag is ignored and every entry qualifies; for any
    ' other value only entries with FLAG_ARCHIVAR = 1 are listed. Either way only the two emission
    ' types and entries not marked BORRADO are loaded.
    mSQL = oCOLA_VENTAS_FACTURAS.SQL & " 
         WHERE 
         (FLAG_ARCHIVAR = 1 OR @P_NUMERO_LOCAL = 0) AND 
         COLA_VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
         (COLA_VENTAS_FACTURAS.TIPO_FORMA_EMISION = @TIPO_FORMA_EMISION_IFG1 OR COLA_VENTAS_FACTURAS.TIPO_FORMA_EMISION = @TIPO_FORMA_EMISION_IFG2) AND 
         BORRADO = 0 
         ORDER BY  
         COLA_VENTAS_FACTURAS.FECHA,  
         COLA_VENTAS_FACTURAS.NUMERO1,  
         COLA_VENTAS_FACTURAS.TIPO_COMPROBANTE,  
         COLA_VENTAS_FACTURAS.NUMERO2
         "

    Using adaptador As New SqlClient.SqlDataAdapter(mSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
      adaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
      adaptador.SelectCommand.Parameters.AddWithValue("@P_NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
      adaptador.SelectCommand.Parameters.AddWithValue("@TIPO_FORMA_EMISION_IFG1", mTiposGeneral.TiposFormaEmisionFacturaENUM.Factura_impresa_RG_1415)
      adaptador.SelectCommand.Parameters.AddWithValue("@TIPO_FORMA_EMISION_IFG2", mTiposGeneral.TiposFormaEmisionFacturaENUM.Internet_RG_1702)

      dtREGISTROS.Rows.Clear()
      adaptador.Fill(dtREGISTROS)
      ' Setting the key before binding makes every later Fill on this table merge rows that share
      ' a NUMERO_LOCAL and REGISTRO instead of adding duplicates.
      dtREGISTROS.PrimaryKey = {dtREGISTROS.Columns("NUMERO_LOCAL"), dtREGISTROS.Columns("REGISTRO")}

      bsRegistros.DataSource = dtREGISTROS
      ' The display is re-sorted by REGISTRO alone, so the query's date-based ORDER BY only fixes
      ' the fill order.
      bsRegistros.Sort = "REGISTRO"

      ' With generation off, only the columns defined on the grid are shown.
      dg.AutoGenerateColumns = False
      dg.DataSource = bsRegistros

      TOTALIZA()
    End Using
    TOTALIZA()
  End Sub

  Private Sub frmHerramientas_recuperar_tique_fiscal_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
    WindowState = FormWindowState.Maximized
  End Sub

  Private Sub TOTALIZA()
    ' Counts grid rows, so after a text filter it reports only the rows still visible.
    RegistrosToolStripStatusLabel.Text = dg.Rows.Count.ToString()
  End Sub

  Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton.Click
    Close()
  End Sub

  Private Sub RecuperarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles RecuperarToolStripButton1.Click
    If IsNothing(dg.CurrentRow) Then
      oMessageBox.MostrarError("Seleccione un registro.", "HERRAMIENTAS > VENTAS > COLA DE FACTURAS > Recuperar", "", Nothing)
      Exit Sub
    End If

    Dim mNUMERO_LOCAL As Byte, mREGISTRO As Integer, mTIPO_COMPROBANTE As Short, mNUMERO1 As Integer, mNUMERO2 As Integer
    mNUMERO_LOCAL = CType(dg.CurrentRow.Cells(dgcNumero_local.Name).Value, Byte)
    mREGISTRO = CType(dg.CurrentRow.Cells(dgcRegistro.Name).Value, Integer)

    ' The checks run in a fixed order: the entry must not be deleted, the receipt must not already
    ' be registered, and on a nonzero local it must still be flagged for archiving.
    If oCOLA_VENTAS_FACTURAS.SELECT_BORRADO(mNUMERO_LOCAL, mREGISTRO) Then
      oMessageBox.MostrarError("El registro de cola de factura no está disponible.", "HERRAMIENTAS > VENTAS > COLA DE FACTURAS > Recuperar", "", Nothing)
      Exit Sub
    End If

    mTIPO_COMPROBANTE = oCOLA_VENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(mNUMERO_LOCAL, mREGISTRO)
    mNUMERO1 = oCOLA_VENTAS_FACTURAS.SELECT_NUMERO1(mNUMERO_LOCAL, mREGISTRO)
    mNUMERO2 = oCOLA_VENTAS_FACTURAS.SELECT_NUMERO2(mNUMERO_LOCAL, mREGISTRO)

    If oVENTAS_FACTURAS.EXISTE(mTIPO_COMPROBANTE, mNUMERO1, mNUMERO2) Then
      oMessageBox.MostrarError("El comprobante ya estaba registrado y no es necesario la recuperación.", "HERRAMIENTAS > VENTAS > COLA DE FACTURAS > Recuperar", "", Nothing)
      Exit Sub
    End If

    If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 AndAlso oCOLA_VENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(mNUMERO_LOCAL, mREGISTRO) = False Then
      oMessageBox.MostrarError("El registro ya fue transmitido y la recuperación deberá realizarse el servidor central.", "HERRAMIENTAS > VENTAS > COLA DE FACTURAS > Recuperar", "", Nothing)
      Exit Sub
    End If

    ' The dialog receives only the queue key and reports its outcome through OPCION.
    With frmHerramientas_recuperar_tique_fiscal_grabar
      .PARAMETRO_NUMERO_LOCAL_COLA_VENTAS_FACTURAS = mNUMERO_LOCAL
      .PARAMETRO_REGISTRO_COLA_VENTAS_FACTURAS = mREGISTRO
      .ShowDialog()
      If .OPCION = "RECUPERAR" Then
        ' Removing the grid row deletes its DataRow; AcceptChanges then drops it from the table.
        dg.Rows.Remove(dg.CurrentRow)
        dtREGISTROS.AcceptChanges()
        TOTALIZA()
      ' A DESCARTAR outcome leaves the row in the grid.
      ElseIf .OPCION = "DESCARTAR" Then
      End If
      .Dispose()
    End With
  End Sub

  Private Sub ComoToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ComoToolStripButton1.Click
    With frmWebBrowserComoTrabaja
      .PARAMETRO_ARCHIVO_TXT = "http://ayudas.example/ayudas/gt/como trabaja/frmHerramientas_recuperar_tique_fiscal.txt"
      .ShowDialog()
      .Dispose()
    End With
  End Sub

  Private Sub BorrarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripButton1.Click

    ' Stops only when there is neither a current row nor any selection.
    If dg.CurrentRow Is Nothing And dg.SelectedRows.Count = 0 Then
      oMessageBox.MostrarError("Seleccione uno o más comprobantes.", "MOVIMIENTOS > VENTAS > COLA DE FACTURAS > Borrar", "", Nothing)
      Exit Sub
    End If

    ' With no explicit selection the current row is selected, so the count shown below is at least
    ' 1.
    If dg.SelectedRows.Count = 0 Then dg.CurrentRow.Selected = True
    ' The question defaults to No, so pressing Enter cancels.
    If oMessageBox.MostrarPregunta("Ha seleccionado descartar " & dg.SelectedRows.Count & " comprobantes." & vbNewLine & vbNewLine & _
                                   "Está seguro que el comprobanto no fue registrado en la impresora fiscal ?", _
                                   "HERRAMIENTAS > VENTAS > COLA DE FACTURAS > Borrar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

    ' The count is taken before the loop because each iteration removes a row from SelectedRows.
    Dim mCANTIDAD As Integer = dg.SelectedRows.Count, mCONTADOR As Integer = 0
    Me.Cursor = Cursors.WaitCursor
    For I = 1 To mCANTIDAD

      Dim mNUMERO_LOCAL As Byte, mREGISTRO As Integer
      ' Index 0 is always read because the previously processed row has already been removed from
      ' the selection.
      mNUMERO_LOCAL = CType(dg.SelectedRows(0).Cells(dgcNumero_local.Name).Value, Byte)
      mREGISTRO = CType(dg.SelectedRows(0).Cells(dgcRegistro.Name).Value, Integer)

      ' Stops at the first entry already marked deleted. Entries processed before it stay
      ' committed and out of the grid, and later ones are left untouched.
      If oCOLA_VENTAS_FACTURAS.SELECT_BORRADO(mNUMERO_LOCAL, mREGISTRO) Then
        oMessageBox.MostrarError("El registro ya estaba borrado.", "MOVIMIENTOS > VENTAS > COLA DE FACTURAS > Borrar", "", Nothing)
        Me.Cursor = Cursors.Default
        Exit Sub
      End If

      ' Each entry gets its own connection and transaction, so a stop partway leaves earlier
      ' updates committed.
      Using mCONEXION As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
        mCONEXION.Open()
        Dim mTRANSACCION As SqlClient.SqlTransaction
        mTRANSACCION = mCONEXION.BeginTransaction

        oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_TRUE(mTRANSACCION, mNUMERO_LOCAL, mREGISTRO, mTiposGeneral.TiposEstadoColaENUM.descartado_sin_imprimir)

        mTRANSACCION.Commit()
      End Using
      ' mCONTADOR counts only committed entries and feeds the closing message.
      mCONTADOR += 1
      dg.Rows.Remove(dg.SelectedRows(0))
    Next

    Me.Cursor = Cursors.Default
    dtREGISTROS.AcceptChanges()
    TOTALIZA()
    oMessageBox.MostrarInformacion(mCONTADOR.ToString & " registros han sido eliminados.", "HERRAMIENTAS > VENTAS > COLA DE FACTURAS > Borrar")

  End Sub

  Private Sub BuscarToolStripDropDownButton_Click(sender As System.Object, e As System.EventArgs) Handles BuscarToolStripDropDownButton.Click
    With frmBuscar_cola_ventas_factura1
      .ShowDialog()
      If .CANCELADO = False Then
        dtREGISTROS.Rows.Clear()
        ' The search form supplies the rest of the WHERE clause. Unlike the initial load, there is
        ' no BORRADO or archive condition here, so deleted entries can be listed and then
        ' undeleted.
        Dim mSQL As String = oCOLA_VENTAS_FACTURAS.SQL & " WHERE COLA_VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
         "(COLA_VENTAS_FACTURAS.TIPO_FORMA_EMISION = @TIPO_FORMA_EMISION_IFG1 OR COLA_VENTAS_FACTURAS.TIPO_FORMA_EMISION = @TIPO_FORMA_EMISION_IFG2) AND " & .SQL_WHERE
        Using mADAPTADOR As New SqlClient.SqlDataAdapter(mSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
          mADAPTADOR.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
          mADAPTADOR.SelectCommand.Parameters.AddWithValue("@TIPO_FORMA_EMISION_IFG1", mTiposGeneral.TiposFormaEmisionFacturaENUM.Factura_impresa_RG_1415)
          mADAPTADOR.SelectCommand.Parameters.AddWithValue("@TIPO_FORMA_EMISION_IFG2", mTiposGeneral.TiposFormaEmisionFacturaENUM.Internet_RG_1702)

          dtREGISTROS.Rows.Clear()
          ' The primary key set in the constructor still applies to this table.
          mADAPTADOR.Fill(dtREGISTROS)
          TOTALIZA()
          If dg.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
          End If
        End Using
      End If
      .Dispose()
    End With
  End Sub

  Private Sub txtBuscar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBuscar.TextChanged
    ' Wildcard and quote characters are bracketed or doubled so they match literally. Each space
    ' starts another LIKE term, so typing "ab cd" gives TEXTO_BUSCAR LIKE '%ab%' AND TEXTO_BUSCAR
    ' LIKE '%cd%', matching rows that contain both pieces in any order.
    Dim cadBuscar As String = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]").Replace(" ", "%' AND TEXTO_BUSCAR LIKE '%") & "%'"
    bsRegistros.Filter = cadBuscar
    TOTALIZA()
  End Sub

  Private Sub txtBuscar_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
    KeyPressed(e, mTiposGeneral.KeyPressedENUM.SoloLetrasYNumeros)
  End Sub

  Private Sub AnularBorradoToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles AnularBorradoToolStripButton1.Click

    If dg.CurrentRow Is Nothing And dg.SelectedRows.Count = 0 Then
      oMessageBox.MostrarError("Seleccione uno o más comprobantes.", "MOVIMIENTOS > VENTAS > FACTURACION > Anular borrar", "", Nothing)
      Exit Sub
    End If

    ' As in the delete handler, the current row stands in when nothing is selected.
    If dg.SelectedRows.Count = 0 Then dg.CurrentRow.Selected = True
    If oMessageBox.MostrarPregunta("Está seguro que desea anular el borrado borrar de " & dg.SelectedRows.Count & " registros ?", "HERRAMIENTAS > VENTAS > RECUPERACION DE CAE > Anular borrar", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then
      Exit Sub
    End If

    ' The count is captured before the loop for the same reason as in the delete handler.
    Dim mCANTIDAD As Integer = dg.SelectedRows.Count, mCONTADOR As Integer = 0
    Me.Cursor = Cursors.WaitCursor

    For I = 1 To mCANTIDAD

      Dim mNUMERO_LOCAL As Byte, mREGISTRO As Integer
      mNUMERO_LOCAL = CType(dg.SelectedRows(0).Cells(dgcNumero_local.Name).Value, Byte)
      mREGISTRO = CType(dg.SelectedRows(0).Cells(dgcRegistro.Name).Value, Integer)

      ' This is the reverse of the delete check: it stops at the first selected entry that is not
      ' marked deleted.
      If oCOLA_VENTAS_FACTURAS.SELECT_BORRADO(mNUMERO_LOCAL, mREGISTRO) = False Then
        oMessageBox.MostrarError("El registro no estaba borrado.", "MOVIMIENTOS > VENTAS > COLA DE FACTURAS > Borrar", "", Nothing)
        Me.Cursor = Cursors.Default
        Exit Sub
      End If

      Dim mTIPO_COMPROBANTE As Short, mNUMERO1 As Integer, mNUMERO2 As Integer, mFECHA As DateTime
      mTIPO_COMPROBANTE = oCOLA_VENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(mNUMERO_LOCAL, mREGISTRO)
      mNUMERO1 = oCOLA_VENTAS_FACTURAS.SELECT_NUMERO1(mNUMERO_LOCAL, mREGISTRO)
      mNUMERO2 = oCOLA_VENTAS_FACTURAS.SELECT_NUMERO2(mNUMERO_LOCAL, mREGISTRO)
      ' The queue entry's date supplies the year for the existence check below.
      mFECHA = oCOLA_VENTAS_FACTURAS.SELECT_FECHA(mNUMERO_LOCAL, mREGISTRO)
      ' An entry whose receipt is already registered cannot be undeleted.
      If oVENTAS_FACTURAS.EXISTE(mTIPO_COMPROBANTE, mNUMERO1, mNUMERO2, mFECHA.Year) Then
        oMessageBox.MostrarError("El registro ya está en la tabla de comprobantes y no puede cambiar a No borrado.", "MOVIMIENTOS > VENTAS > COLA DE FACTURAS > Borrar", "", Nothing)
        Me.Cursor = Cursors.Default
        Exit Sub
      End If

      Using mCONEXION As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
        mCONEXION.Open()
        Dim mTRANSACCION As SqlClient.SqlTransaction
        mTRANSACCION = mCONEXION.BeginTransaction

        ' Clears the deleted mark for this single entry inside its own transaction.
        oCOLA_VENTAS_FACTURAS.UPDATE_BORRADO_FALSE(mTRANSACCION, mNUMERO_LOCAL, mREGISTRO, mTiposGeneral.TiposEstadoColaENUM.descartado_sin_imprimir)

        mTRANSACCION.Commit()
      End Using
      mCONTADOR += 1
      dg.Rows.Remove(dg.SelectedRows(0))

      ' The entry is fetched again by its full key so the grid shows it with its updated state
      ' instead of the stale row just removed.
      Using mADAPTADOR As New SqlClient.SqlDataAdapter(oCOLA_VENTAS_FACTURAS.SQL & " 
            WHERE 
            COLA_VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND
            COLA_VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND 
            COLA_VENTAS_FACTURAS.REGISTRO = @REGISTRO 
            ", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
        mADAPTADOR.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        mADAPTADOR.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mNUMERO_LOCAL)
        mADAPTADOR.SelectCommand.Parameters.AddWithValue("@REGISTRO", mREGISTRO)

        Dim dt As New DataTable
        mADAPTADOR.Fill(dt)
        ' Takes the first row returned, which the key query expects to be the only one.
        dtREGISTROS.ImportRow(dt.Rows(0))
      End Using
    Next

    ' Commits both the removed rows and the imported rows in the table at once.
    dtREGISTROS.AcceptChanges()
    Me.Cursor = Cursors.Default
    TOTALIZA()
    oMessageBox.MostrarInformacion(mCONTADOR.ToString & " registros han sido cambiados a No borrados.", "HERRAMIENTAS > VENTAS > RECUPERACION DE CAE > Borrar")

  End Sub
End Class
