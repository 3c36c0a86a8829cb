' Opens the benefit selection form modally with a preselected value and converts the code in the
' chosen row's second column to the benefit type. It returns 0 on cancel and also keeps the result
' in the shared field.
Imports Fenix_Datos_GT
Public Class oBuscar_tipo_beneficio_dcto_567_2019
    Public Shared TIPO_BENEFICIO_DCTO_5672019 As Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019
    Public Shared Function Buscar(ByVal predeterminado As Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019) As Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019
        With frmBuscar_tipo_beneficio_dcto_567_2019
            .TIPO_BENEFICIO_DCTO_567_2019 = predeterminado
            .ShowDialog()
            If .CANCELADO = False Then
                TIPO_BENEFICIO_DCTO_5672019 = CInt(.lv.SelectedItems(0).SubItems(1).Text)
            Else
                TIPO_BENEFICIO_DCTO_5672019 = 0
            End If
            ' Disposing lets the next call get a fresh default instance of the form.
            .Dispose()
        End With

#If Not _MyType = "Console" Then
        AppActivate(Module1.GLOBAL_CURRENT_PROCESS_ID)
#End If

        Return TIPO_BENEFICIO_DCTO_5672019
    End Function
End Class
