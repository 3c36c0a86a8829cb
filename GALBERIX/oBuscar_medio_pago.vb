''' <summary>
''' Opens frmBuscar_medios_pago modally with a default CODIGO, keeps the picked code in the module's
''' shared CODIGO (0 when cancelled), then activates the GLOBAL_CURRENT_PROCESS_ID window.
''' </summary>
Module oBuscar_medio_pago

	Public CODIGO As Int16

	Public Function Buscar(Optional ByVal codigo_predeterminado As Short = 0) As Int16
		With frmBuscar_medios_pago
			.CODIGO = codigo_predeterminado
			.ShowDialog()

			If Not .CANCELADO Then
				CODIGO = .CODIGO
			Else
				' Nothing for Int16 is 0, so a cancel returns 0.
				CODIGO = Nothing
			End If

			.Dispose()
		End With

		AppActivate(GLOBAL_CURRENT_PROCESS_ID)
		Return CODIGO
	End Function

End Module
