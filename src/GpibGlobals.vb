''' <summary>
''' Values that the demo window shares with its GPIB calls, and the error line that each failed
''' call leaves in RetMsg.
''' </summary>
Module GpibGlobals
	Public addr As Short 'current device's bus address: primary + (secondary + 96) * 256
	Public dev As Short 'device's primary address
	Public bddev As Short 'board's device handle
	Public RetMsg As String 'error line shown in txtError

	''' <summary>
	''' Builds RetMsg from msg and the driver's status after the failed call.
	''' </summary>
	Public Sub gpiberr(ByVal msg As String)
		RetMsg = msg & "  ibsta = &H" & Hex(ibsta) & "  iberr = " & iberr & "  ibcnt = " & ibcnt
	End Sub
End Module
