Option Strict Off
Option Explicit On

''' <summary>
''' This is the main demo window. Each button wraps one GPIB call and then shows either RetMsg or a
''' result line.
''' </summary>
Friend Class Form1
	Inherits System.Windows.Forms.Form
	Dim SPACE80S As String
	Public Bd As Short ' Board handle
	Public NL As String ' Newline character to enable EOL on writes
	Public Ctlraddr As Short 'controller's address
	Public Device As Short 'device's address (80+)
	Public Er As Short 'Error return code
	Public vtmo As Short ' User-changable timeout value
	''' <summary>
	''' Each VB array bound is the highest index, so these arrays hold 65 and 33 elements.
	''' </summary>
	Private resplist(64) As Short 'max # of addresses is 30
	Private addrlist(32) As Short
	Private Devlist(32) As Short 'Space to return found devices
	Public founddev As Short 'valid address of first device found
	Public FoundFlg As Short 'device found flag
	Public FoundNum As Short 'total number of devices found on bus

	Private Const winPictureBox As Integer = 2016002
	Private Const winCommandButton As Integer = 2007557


	Private Sub cmdCLS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCLS.Click
		Dim cmdata As String
		Dim eotmode As Short

		cmdata = "*CLS"
		txtResults.Text = "" 'clear response window
		txtCmd.Text = "" 'clear command window
		eotmode = 1 'choose CR or LF for termination

		Call Send(Bd, addr, cmdata, eotmode)

		' The &H8000 bit of ibsta marks a failed call. Each handler checks it right after the
		' call, before anything else can change ibsta.
		If ibsta And &H8000I Then
			Call gpiberr("Send error")
			txtError.Text = RetMsg
			txtError.Visible = True
		Else
			txtError.Visible = False
			txtResults.Text = "*CLS sent to device" & Str(Device)
		End If
	End Sub

	Private Sub cmdDevClr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDevClr.Click
		txtCmd.Text = "" 'clear command window
		Call DevClear(Bd, addr)

		If ibsta And &H8000I Then
			Call gpiberr("DevCLr Error") 'print error message and exit
			txtError.Text = RetMsg
			txtError.Visible = True
		Else
			txtError.Visible = False
			txtResults.Text = "Selected Device Clear sent to device" & Str(Device)
		End If
	End Sub

	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		End
	End Sub

	Private Sub cmdFindLstn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFindLstn.Click
		Dim devstr As String
		Dim v As Short
		Dim cnt As Short
		Dim retdevice As Short
		Dim limit As Short
		Dim highbyte As Short
		Dim lastaddr As Short
		Dim reladdr As Short
		Dim firstaddr As Short

		devstr = ""

		txtError.Visible = False
		txtCmd.Text = ""
		limit = 32 'room for 32 devices in Devlist
		firstaddr = 0
		txtResults.Text = "FindLstn: Wait while looking for devices"
		txtResults.Refresh()
		'----------------------------------------------------------------
		'  Search for all listening devices on bus.
		'  If found, print out how many and their addresses.
		'----------------------------------------------------------------
		cnt = 0
		v = 0
		' This walks addresses 0..30 and skips the controller's own address. When Ctlraddr is in
		' that range, exactly 30 entries fill indices 0..29.
		Do While v <= 30
			If Ctlraddr <> v Then
				addrlist(cnt) = v 'Create address list array w/o controller's address
				cnt = cnt + 1
			End If
			v = v + 1
		Loop
		' The -1 at index 30 ends the list that FindLstn reads, right after the 30 collected
		' addresses.
		addrlist(30) = -1 'Set up the entry check to FindLstn

		'-----------------------------------------------------------------
		'Call Findlstn to find ALL listeners on GPIB
		'----------------------------------------------------------------

		Call FindLstn(Bd, addrlist, Devlist, limit) 'Call Findlstn
		If ibsta And &H8000I Then
			If iberr = 20 Then 'ETAB: the list is full, the devices found are still listed
				GoTo Donefind
			End If
			Call gpiberr("FindLstn error") 'print error message and exit
			txtError.Text = RetMsg
			txtError.Visible = True
			GoTo done
		End If

Donefind:
		devstr = "" ' clear string'
		' ibcnt holds the number of listeners FindLstn stored in Devlist, so only that many
		' entries are read.
		For lastaddr = 0 To ibcnt - 1
			'--check if device listed is multiice card w/more than 1 address--
			If Devlist(lastaddr) > 24576 Then
				' The values here are positive, so Int of the quotient yields the high byte.
				highbyte = Int(Devlist(lastaddr) / 256)
				retdevice = Devlist(lastaddr) - highbyte * 256
				' This rebuilds the typed address form. For example, 25857 gives a high byte of
				' 101 and a low byte of 1, so 1*100 + (101 - 96) = 105.
				reladdr = retdevice * 100 + (highbyte - 96)
				devstr = devstr & Str(reladdr) & " " 'create a list of all addresses found
				If lastaddr = 0 Then 'check if first address found and save it
					founddev = reladdr
					firstaddr = Devlist(lastaddr)
					FoundFlg = 1
				End If
				'--if regular address then just store away w/o change--
			Else
				devstr = devstr & Str(Devlist(lastaddr)) & " " 'create a list of all addresses found
				If lastaddr = 0 Then 'check if first address found and save it
					founddev = Devlist(lastaddr)
					firstaddr = Devlist(lastaddr)
					FoundFlg = 1
				End If
			End If
			' FoundNum is reassigned on each pass with the same ibcnt value.
			FoundNum = ibcnt 'store # of devices found
		Next lastaddr
'----------------------------------------------------------------
		' Print out results. If one or more devices found.
		'----------------------------------------------------------------
		Select Case ibcnt
			Case Is > 63
				Call Beep()
				txtError.Text = "Found " & Str(FoundNum) & " devices, check system and retry"
				txtError.Visible = True
				txtResults.Text = "FindLstn: Found" & Str(ibcnt) & " devices at addresses = " & devstr
				txtResults.Text = txtResults.Text & NL & "CAUTION - Not all found devices listed - Check system and retry."
			Case Is > 1
				txtResults.Text = "FindLstn: Found" & Str(ibcnt) & " devices at addresses = " & devstr
				txtResults.Text = txtResults.Text & NL & "Multiple devices found! Enter correct device address and press SET button."
			Case 1
				txtResults.Text = "FindLstn: Found" & Str(ibcnt) & " device at address = " & devstr
			Case 0
				Call Beep()
				txtResults.Text = "FindLstn: No devices found"
				FoundFlg = 0
				founddev = 0
			Case Else
				Call Beep()
				txtResults.Text = "FindLstn: Undetermined results - GPIB32Funcs.ibcnt = " & Str(ibcnt)
				FoundFlg = 0
				founddev = 0
		End Select
		Devlist(ibcnt) = -1 'fix to clear the last list term
done:
		txtAddr.Text = Str(founddev) 'If first found device is not controller's address, set the first found address as the new address.
		' addr takes the packed bus value of the first device, while txtAddr shows its readable
		' form. When no device or an error occurs, firstaddr is still 0.
		addr = firstaddr
	End Sub


	Private Sub cmdIFC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIFC.Click
		txtCmd.Text = "" 'clear command window
		Call SendIFC(Bd)

		If ibsta And &H8000I Then
			Call gpiberr("SendIFC Error")
			txtError.Text = RetMsg
			txtError.Visible = True
		Else
			txtError.Visible = False
			txtResults.Text = "Interface Clear sent"
		End If
	End Sub

	Private Sub cmdInitialize_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdInitialize.Click
		Dim Devch As Short

		' Each step below jumps to InitError on failure. Because of that, the device buttons are
		' enabled only after every step succeeds.
		Call SendIFC(Bd) 'Send Interface Clear
		If ibsta And &H8000I Then
			Call gpiberr("SendIFC error") 'print error message and exit
			txtError.Text = RetMsg
			txtError.Visible = True
			GoTo InitError
		Else
			txtError.Visible = False
		End If

		'Complete the Controller's setup using standard NI-488 GPIB board defaults
		Call ibcac(Bd, 0)
		If ibsta And &H8000I Then
			Call gpiberr("ibcac Error") 'print error message and exit
			txtError.Text = RetMsg
			txtError.Visible = True
			GoTo InitError
		Else
			txtError.Visible = False
		End If


		Devch = 0
		Call ibask(Devch, 1, Ctlraddr) 'Read controller's GPIB address
		If ibsta And &H8000I Then
			Call gpiberr("ibpad error") 'print error message and exit
			txtError.Text = RetMsg
			txtError.Visible = True
			GoTo InitError
		End If

		'Set the Remote Enable line to allow devices on GPIB to come
		'under the control of the controller.
		' A nonzero value asserts Remote Enable so devices accept remote control.
		Call ibsre(Bd, 1) 'control message SRE

		If ibsta And &H8000I Then
			Call gpiberr("ibsre Error") 'print error message and exit
			txtError.Text = RetMsg
			txtError.Visible = True
			GoTo InitError
		End If

		'Set time out value
		vtmo = 12

		Call ibtmo(Bd, vtmo)
		If ibsta And &H8000I Then
			Call gpiberr("ibtmo Error")
			txtError.Text = RetMsg
			txtError.Visible = True
			GoTo InitError
		End If

		cmdFindLstn.Enabled = True
		cmdSpoll.Enabled = True
		cmdDevClr.Enabled = True
		cmdSet.Enabled = True
		cmdRST.Enabled = True
		cmdCLS.Enabled = True
		cmdSend.Enabled = True
		cmdRead.Enabled = True
		cmdIFC.Enabled = True
		cmdFindLstn.Enabled = True
		cmdSpoll.Enabled = True
		cmdDevClr.Enabled = True
		ckAuto.CheckState = System.Windows.Forms.CheckState.Checked

InitError:

	End Sub

	Private Sub cmdRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRead.Click
		Dim rd As String

		' Receive gets a fresh copy of the 80-space buffer. RTrim then removes the padding that
		' the reply did not overwrite.
		rd = SPACE80S

		Call Receive(Bd, addr, rd, 2)

		If ibsta And &H8000I Then
			Call gpiberr("Receive Error") 'print error message and exit
			txtError.Text = RetMsg
			txtError.Visible = True
		Else
			txtError.Visible = False
			txtResults.Text = RTrim(rd)
		End If
	End Sub

	Private Sub cmdRST_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRST.Click
		Dim cmdata As String
		Dim eotmode As Short

		cmdata = "*RST"
		txtResults.Text = "" 'clear response window
		txtCmd.Text = "" 'clear command window
		eotmode = 1 'choose CR or LF for termination

		Call Send(Bd, addr, cmdata, eotmode)

		If ibsta And &H8000I Then
			Call gpiberr("Send error")
			txtError.Text = RetMsg
			txtError.Visible = True
		Else
			txtError.Visible = False
			txtResults.Text = "*RST sent to device" & Str(Device)
		End If
	End Sub

	Private Sub cmdSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSend.Click
		Dim cmdata As String
		Dim eotmode As Short

		cmdata = txtCmd.Text 'Accept as typed
		txtResults.Text = "" 'clear response window
		eotmode = 1 'choose CR or LF for termination

		Call Send(Bd, addr, cmdata, eotmode)

		If ibsta And &H8000I Then
			Call gpiberr("Send error")
			txtError.Text = RetMsg
			txtError.Visible = True
		Else
			txtError.Visible = False
			' An automatic read-back happens only for query commands, meaning those containing
			' "?", and only when Auto Query is checked.
			If (ckAuto.CheckState = System.Windows.Forms.CheckState.Checked) And (InStr(cmdata, "?") <> 0) Then
				' This calls the Read handler directly so the reply replaces the "Send String"
				' text.
				Call cmdRead_Click(cmdRead, New System.EventArgs())
			Else
				txtResults.Text = "Send String => " & cmdata
			End If
		End If
	End Sub

	Private Sub cmdSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSet.Click
		Dim lenaddrstr As Short
		Dim verify As Short
		Dim saddr1, saddr As Short

		txtError.Visible = False
		saddr1 = Val(txtAddr.Text)


		' The controller's own address is rejected before any range parsing.
		If saddr1 <> Ctlraddr Then 'if selected address is controller's address
			FoundFlg = 0 'then just treat as if no device was found
			' A 3- or 4-character entry whose last two digits, the secondary, exceed 30 gets the range error.
			If saddr1 >= 100 And saddr1 <= 3030 And (Len(txtAddr.Text) > 4 Or Val(Strings.Right(txtAddr.Text, 2)) <= 30) Then
				lenaddrstr = Len(txtAddr.Text)
				If lenaddrstr = 3 Then
					saddr = Val(Strings.Left(txtAddr.Text, 1))
					saddr1 = Val(Mid(txtAddr.Text, 2, 2)) + 96
					' A 3-character entry splits as 1 primary digit plus 2 secondary digits, and
					' the secondary gets 96 added. It is then packed as secondary*256 + primary.
					' For example, "105" gives 101*256 + 1 = 25857. A secondary above 30 got the
					' range error, so the largest entry, "3030", gives 126*256 + 30 = 32286, which
					' still fits in a Short.
					addr = saddr1 * 256 + saddr
				ElseIf lenaddrstr = 4 Then
					' A 4-character entry uses 2 primary digits, so "1230" gives 126*256 + 12 =
					' 32268.
					saddr = Val(Strings.Left(txtAddr.Text, 2))
					saddr1 = Val(Mid(txtAddr.Text, 3, 2)) + 96
					addr = saddr1 * 256 + saddr
				Else
					txtError.Text = "Length of address is out of range, reenter"
					txtError.Visible = True
					GoTo SetError
				End If
			ElseIf saddr1 >= 0 And saddr1 <= 30 Then 'Else - try single address
				saddr = Val(txtAddr.Text)
				saddr1 = 0
				addr = saddr
			Else
				Call Beep()
				txtResults.Text = "Device Address outside of 0 to 30 or 100 to 3030 range, please reenter"
				GoTo SetError
			End If
			Device = Val(txtAddr.Text) 'convert to device address
			' ibln leaves verify at 0 when no listener answers at saddr/saddr1.
			Call ibln(Bd, saddr, saddr1, verify) 'test if it is present
			If verify = 0 Then 'device missing from bus
				txtResults.Text = "Device not present at address " & Str(Device) & ".  Check device address and retry"
				Call Beep()
			Else
				' Only the primary part is kept in dev. addr keeps the packed form used by Send,
				' Receive and the other calls.
				dev = saddr
				txtResults.Text = "Device Address => " & Str(Device)
				FoundFlg = 1
			End If
		Else
			Call Beep()
			txtResults.Text = "New Device address same as Controller's address,  please reenter"
		End If
SetError:
		txtCmd.Text = ""
	End Sub


	Private Sub cmdSpoll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSpoll.Click
		Dim res As Short
		txtCmd.Text = "" 'clear command window
		Call ReadStatusByte(Bd, addr, res)

		If ibsta And &H8000I Then
			Call gpiberr("SPoll Error")
			txtError.Text = RetMsg
			txtError.Visible = True
		Else
			txtError.Visible = False
			txtResults.Text = "Serial poll response for device" & Str(Device) & " = " & Str(res)
		End If
	End Sub

	''' <summary>
	''' Device buttons start disabled, and cmdInitialize_Click enables them once the board setup
	''' passes.
	''' </summary>
	Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		NL = Chr(13) & Chr(10) 'Set to point to "new line"
		' SPACE80S is filled here and is copied as the receive buffer on every read.
		SPACE80S = Space(80)


		txtRev.Text = "Revised 05-02-2007"
		txtError.Text = ""
		txtResults.Text = ""

		Bd = 0 'set board handle
		bddev = 0
		Ctlraddr = 0
		dev = 4
		addr = 4
		Device = 4

		txtAddr.Text = CStr(addr)
		cmdInitialize.Enabled = True
		cmdExit.Enabled = True
		cmdSet.Enabled = False
		cmdRST.Enabled = False
		cmdCLS.Enabled = False
		cmdSend.Enabled = False
		cmdRead.Enabled = False
		cmdIFC.Enabled = False
		cmdFindLstn.Enabled = False
		cmdSpoll.Enabled = False
		cmdDevClr.Enabled = False
		ckCR.CheckState = System.Windows.Forms.CheckState.Unchecked
		ckLF.CheckState = System.Windows.Forms.CheckState.Checked
		ckAuto.CheckState = System.Windows.Forms.CheckState.Checked
		txtResults.Enabled = True
		txtError.Enabled = False
	End Sub

	Private Sub txtAddr_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAddr.TextChanged
		' Any edit to the address re-enables Set so the new address can be checked with ibln.
		cmdSet.Enabled = True
	End Sub


	Private Sub cmdTrig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrig.Click
		txtCmd.Text = "" 'clear command window
		Call Trigger(Bd, addr)

		If ibsta And &H8000I Then
			Call gpiberr("DevTrigger Error")
			txtError.Text = RetMsg
			txtError.Visible = True
		Else
			txtError.Visible = False
			txtResults.Text = "Device Trigger (GET) sent to device" & Str(Device)
		End If
	End Sub
End Class
