' Makes program access depend on a hardware key when the licence type is "HARDKEY". For any other
' licence type, the key is never consulted. VerificarConexionHARDKey repeats the connection check
' until the key reports status "00000", showing frmErrorHARDKey after each failure. The
' LeerOpcional functions each read one numbered optional slot from the key. The OPCIONAL functions
' require that slot to read 1 and also require the matching module flag in
' oGT_MODULOS_HABILITADOS.
Imports Fenix_Datos_GT
Imports Fenix_Driver_HARDKey_GT

Module mHARDKeyGT
    Public Function VerificarConexionHARDKey() As Boolean
        ' Returns True on every path: with a key it loops until connected, and a cancel ends the
        ' process instead of returning.
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            Do
                mHARDKEY.HARDKeyVerificarConexion()
                ' "00000" is the only status treated as connected; any other value opens the error
                ' dialog.
                If mHARDKEY.HARDKeyEstado = "00000" Then
                    Exit Do
                Else
                    With frmErrorHARDKey
                        .ShowDialog()
                        ' End stops the whole application at once. On Retry the form is disposed
                        ' and the loop checks the key again.
                        If .CANCELADO = True Then
                            End
                        End If
                        .Dispose()
                    End With
                End If
            Loop
            Return True
        Else '*** Si no es llave, entonces retorno como si estuviera conectado ***
            Return True
        End If
    End Function

    Function LeerOpcionalSTOCKHARDKey() As Short
        Dim RET As Short

        '*** PARA LA OPCION STOCK LA HARDKEY DEBE ESTAR SIEMPRE CONECTADA
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            ' Slot 3 holds the stock option. The status is tested after the read, so a failed read
            ' becomes Short.MinValue. That never equals 1, so OPCIONAL_STOCK returns False.
            RET = oHARDKEY.LeerOpcionalHARDKEY(3)
            If mHARDKEY.HARDKeyEstado <> "00000" Then
                RET = Short.MinValue
            End If
        Else
            ' Non-key licences get 1, the value the OPCIONAL functions treat as enabled.
            RET = 1
        End If

        Return RET

    End Function

    Function LeerOpcionalTESORERIAHARDKey() As Short
        Dim RET As Short

        '*** PARA LA OPCION TESORERIA LA HARDKEY DEBE ESTAR SIEMPRE CONECTADA
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            ' Slot 4 holds treasury; the failure handling is the same as for slot 3.
            RET = oHARDKEY.LeerOpcionalHARDKEY(4)
            If mHARDKEY.HARDKeyEstado <> "00000" Then
                RET = Short.MinValue
            End If
        Else
            RET = 1
        End If

        Return RET

    End Function
    Function LeerOpcionalCOMPRASHARDKey() As Short
        Dim RET As Short

        '*** PARA LA OPCION COMPRAS LA HARDKEY DEBE ESTAR SIEMPRE CONECTADA
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            ' Slot 5 holds purchases.
            RET = oHARDKEY.LeerOpcionalHARDKEY(5)
            If mHARDKEY.HARDKeyEstado <> "00000" Then
                RET = Short.MinValue
            End If
        Else
            RET = 1
        End If

        Return RET

    End Function

    Function LeerOpcionalYERBA_MATEHARDKey() As Short
        Dim RET As Short

        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            ' Slot 6 holds yerba mate, with the same Short.MinValue result on a bad status.
            RET = oHARDKEY.LeerOpcionalHARDKEY(6)
            If mHARDKEY.HARDKeyEstado <> "00000" Then
                RET = Short.MinValue
            End If
        Else
            RET = 1
        End If

        Return RET

    End Function

    Function LeerOpcionalCONTABILIDADHARDKey() As Short
        Dim RET As Short

        '*** PARA LA OPCION CONTABILIDAD LA HARDKEY DEBE ESTAR SIEMPRE CONECTADA
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            ' Slot 7 holds accounting.
            RET = oHARDKEY.LeerOpcionalHARDKEY(7)
            If mHARDKEY.HARDKeyEstado <> "00000" Then
                RET = Short.MinValue
            End If
        Else
            RET = 1
        End If

        Return RET

    End Function
    Function LeerOpcionalCOSTOSKey() As Short
        Dim RET As Short

        '*** PARA LA OPCION COSTOS LA HARDKEY DEBE ESTAR SIEMPRE CONECTADA
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            ' Slot 8 holds costs.
            RET = oHARDKEY.LeerOpcionalHARDKEY(8)
            If mHARDKEY.HARDKeyEstado <> "00000" Then
                RET = Short.MinValue
            End If
        Else
            RET = 1
        End If

        Return RET

    End Function


    Function OPCIONAL_COMPRAS() As Boolean
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            ' And evaluates both sides, so the key is read even when the module flag is False.
            ' Example: a slot value of 0 or Short.MinValue gives False whatever the flag says.
            Return (LeerOpcionalCOMPRASHARDKey() = 1) And oGT_MODULOS_HABILITADOS.COMPRAS
        Else
            ' Without a key, only the module flag decides.
            Return oGT_MODULOS_HABILITADOS.COMPRAS
        End If
    End Function

    Function OPCIONAL_TESORERIA() As Boolean
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            Return (LeerOpcionalTESORERIAHARDKey() = 1) And oGT_MODULOS_HABILITADOS.TESORERIA
        Else
            Return oGT_MODULOS_HABILITADOS.TESORERIA
        End If
    End Function

    Function OPCIONAL_STOCK() As Boolean
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            Return (LeerOpcionalSTOCKHARDKey() = 1) And oGT_MODULOS_HABILITADOS.STOCK
        Else
            Return oGT_MODULOS_HABILITADOS.STOCK
        End If
    End Function

    Function OPCOINAL_YERBA_MATE() As Boolean
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            ' Uses slot 6 through LeerOpcionalYERBA_MATEHARDKey.
            Return (LeerOpcionalYERBA_MATEHARDKey() = 1) And oGT_MODULOS_HABILITADOS.YERBA_MATE
        Else
            Return oGT_MODULOS_HABILITADOS.YERBA_MATE
        End If
    End Function

    Function OPCIONAL_CONTABILIDAD() As Boolean
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            Return (LeerOpcionalCONTABILIDADHARDKey() = 1) And oGT_MODULOS_HABILITADOS.CONTABILIDAD
        Else
            Return oGT_MODULOS_HABILITADOS.CONTABILIDAD
        End If
    End Function

    Function OPCIONAL_COSTOS() As Boolean
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            ' Uses slot 8 through LeerOpcionalCOSTOSKey.
            Return (LeerOpcionalCOSTOSKey() = 1) And oGT_MODULOS_HABILITADOS.COSTOS
        Else
            Return oGT_MODULOS_HABILITADOS.COSTOS
        End If
    End Function

End Module
