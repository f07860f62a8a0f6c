' Stand-in for the GPIB board, its driver and the instruments on its bus, none of which can be had
' here. It simulates a controller board at primary address 0 and a bus of instruments, each a
' loopback: the last message sent to it is its answer on the next read. The instruments are named
' in the environment variable GPIB_LISTENERS, typed as in the address box ("4" is primary 4, "105"
' is primary 1 with secondary 5), read once; "4 105" when it is unset.
Module GPIB32Funcs
	Public ibsta As Integer 'status of the last call
	Public iberr As Integer 'error code of the last failed call
	Public ibcnt As Integer 'count of the last call

	Private Const ERR As Integer = &H8000 'ibsta: the call failed
	Private Const CMPL As Integer = &H100 'ibsta: the call completed
	Private Const ENOL As Integer = 2 'no listener at the address
	Private Const EABO As Integer = 6 'timeout: nothing to read
	Private Const ETAB As Integer = 20 'result list full
	Private Const MAV As Short = &H10 'status byte: message available
	Private Const BoardPad As Short = 0

	' Each instrument by its bus address, primary + (secondary + 96) * 256, with its waiting
	' answer, Nothing when none. Sorted, so that one primary's secondaries come in bus order.
	Private ReadOnly bus As SortedDictionary(Of Short, String) = ReadListeners()

	Private Function ReadListeners() As SortedDictionary(Of Short, String)
		Dim listeners As New SortedDictionary(Of Short, String)
		Dim typed As String = Environment.GetEnvironmentVariable("GPIB_LISTENERS")
		Dim pad, sad As Integer
		If typed Is Nothing Then typed = "4 105"
		For Each entry As String In typed.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
			If entry.Length > 2 Then 'primary, then two-digit secondary
				pad = CInt(Left(entry, entry.Length - 2))
				sad = CInt(Right(entry, 2)) + 96
			Else
				pad = CInt(entry)
				sad = 0
			End If
			listeners(CShort(pad + sad * 256)) = Nothing
		Next
		Return listeners
	End Function

	Private Sub Fail(ByVal code As Integer)
		ibsta = ERR Or CMPL
		iberr = code
		ibcnt = 0
	End Sub

	' True when an instrument answers at address; else the call fails with ENOL.
	Private Function Present(ByVal address As Short) As Boolean
		If Not bus.ContainsKey(address) Then
			Fail(ENOL)
			Return False
		End If
		ibsta = CMPL
		Return True
	End Function

	Public Sub SendIFC(ByVal board As Short)
		ibsta = CMPL
	End Sub

	Public Sub ibcac(ByVal board As Short, ByVal synchronous As Short)
		ibsta = CMPL
	End Sub

	Public Sub ibsre(ByVal board As Short, ByVal value As Short)
		ibsta = CMPL
	End Sub

	Public Sub ibtmo(ByVal board As Short, ByVal timeout As Short)
		ibsta = CMPL
	End Sub

	' Option 1 asks for the board's primary address.
	Public Sub ibask(ByVal board As Short, ByVal askOption As Short, ByRef value As Short)
		value = BoardPad
		ibsta = CMPL
	End Sub

	Public Sub ibln(ByVal board As Short, ByVal pad As Short, ByVal sad As Short, ByRef listen As Short)
		listen = If(bus.ContainsKey(CShort(pad + sad * 256)), 1, 0)
		ibsta = CMPL
	End Sub

	' Puts into results each instrument at the pads of padlist, up to its -1 entry.
	Public Sub FindLstn(ByVal board As Short, ByVal padlist() As Short, ByVal results() As Short, ByVal limit As Short)
		Dim found As Integer = 0
		Dim i As Integer = 0
		Do While padlist(i) <> -1
			For Each address As Short In bus.Keys
				If (address And &HFF) = padlist(i) Then
					If found = limit Then
						Fail(ETAB)
						ibcnt = found
						Return
					End If
					results(found) = address
					found = found + 1
				End If
			Next
			i = i + 1
		Loop
		ibsta = CMPL
		ibcnt = found
	End Sub

	Public Sub Send(ByVal board As Short, ByVal address As Short, ByVal text As String, ByVal eotmode As Short)
		If Present(address) Then
			bus(address) = text
			ibcnt = Len(text)
		End If
	End Sub

	' The answer overwrites the start of buffer, cut at its length.
	Public Sub Receive(ByVal board As Short, ByVal address As Short, ByRef buffer As String, ByVal termination As Short)
		If Not Present(address) Then Return
		If bus(address) Is Nothing Then
			Fail(EABO)
			Return
		End If
		ibcnt = Math.Min(Len(bus(address)), Len(buffer))
		buffer = Left(bus(address), ibcnt) & Mid(buffer, ibcnt + 1)
		bus(address) = Nothing
	End Sub

	Public Sub ReadStatusByte(ByVal board As Short, ByVal address As Short, ByRef status As Short)
		If Present(address) Then status = If(bus(address) Is Nothing, 0, MAV)
	End Sub

	Public Sub DevClear(ByVal board As Short, ByVal address As Short)
		If Present(address) Then bus(address) = Nothing
	End Sub

	Public Sub Trigger(ByVal board As Short, ByVal address As Short)
		Present(address)
	End Sub
End Module
