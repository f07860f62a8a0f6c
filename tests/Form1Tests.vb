Imports System.Windows.Forms

' The stand-in bus keeps its state for the whole run: the tests run one at a time, and a test that
' needs an empty instrument clears it first.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the demo window as a user does, on the stand-in's default bus (instruments at 4 and 105).
''' </summary>
Public Class Form1Tests
	''' <summary>
	''' Shows the form without initializing the board, so each test starts with only the controls
	''' enabled at startup.
	''' </summary>
	Private Function Shown() As Form1
		Dim form As New Form1()
		form.Show()
		Return form
	End Function

	Private Function Initialized() As Form1
		Dim form As Form1 = Shown()
		form.cmdInitialize.PerformClick()
		Return form
	End Function

	' The buttons that start disabled and that Initialize enables.
	Private Function DeviceButtons(ByVal form As Form1) As Button()
		' The same nine buttons are checked disabled after Shown and enabled after Initialized;
		' adding a button that Initialize enables means adding it here too.
		Return {form.cmdSet, form.cmdRST, form.cmdCLS, form.cmdSend, form.cmdRead, form.cmdIFC, form.cmdFindLstn, form.cmdSpoll, form.cmdDevClr}
	End Function

	Private Sub SetAddress(ByVal form As Form1, ByVal typed As String)
		form.txtAddr.Text = typed
		form.cmdSet.PerformClick()
	End Sub

	Private Sub SendCommand(ByVal form As Form1, ByVal command As String)
		form.txtCmd.Text = command
		form.cmdSend.PerformClick()
	End Sub

	<Fact>
	Public Sub StartShowsRevisionAddressAndOnlyInitializeTriggerExit()
		Using form As Form1 = Shown()
			Assert.Equal("Revised 05-02-2007", form.txtRev.Text)
			Assert.Equal("4", form.txtAddr.Text)
			Assert.True(form.cmdInitialize.Enabled And form.cmdTrig.Enabled And form.cmdExit.Enabled)
			For Each button As Button In DeviceButtons(form)
				Assert.False(button.Enabled, button.Name)
			Next
			Assert.True(form.ckLF.Checked And form.ckAuto.Checked)
			Assert.False(form.ckCR.Checked)
		End Using
	End Sub

	<Fact>
	Public Sub InitializeEnablesTheDeviceButtons()
		Using form As Form1 = Initialized()
			For Each button As Button In DeviceButtons(form)
				Assert.True(button.Enabled, button.Name)
			Next
			Assert.False(form.txtError.Visible)
		End Using
	End Sub

	<Fact>
	Public Sub SetChecksThatAnInstrumentAnswers()
		Using form As Form1 = Initialized()
			SetAddress(form, "105")
			Assert.Equal("Device Address =>  105", form.txtResults.Text)
			form.cmdRST.PerformClick()
			Assert.Equal("*RST sent to device 105", form.txtResults.Text)
		End Using
	End Sub

	<Fact>
	Public Sub SetAddressFormsAndRejections()
		Using form As Form1 = Shown()
			form.txtAddr.Text = "5"
			Assert.True(form.cmdSet.Enabled)
			form.cmdInitialize.PerformClick()
			SetAddress(form, "4")
			Assert.Equal("Device Address =>  4", form.txtResults.Text)
			' Four digits: two of primary, two of secondary.
			SetAddress(form, "0105")
			Assert.Equal("Device Address =>  105", form.txtResults.Text)
			form.cmdCLS.PerformClick()
			Assert.Equal("*CLS sent to device 105", form.txtResults.Text)
			' 1005 parses to primary 10, secondary 5, a valid range but with no instrument there,
			' so it fails presence rather than range.
			SetAddress(form, "1005")
			Assert.StartsWith("Device not present at address  1005", form.txtResults.Text)
			SetAddress(form, "7")
			Assert.StartsWith("Device not present at address  7", form.txtResults.Text)
			SetAddress(form, "0")
			Assert.StartsWith("New Device address same as Controller's address", form.txtResults.Text)
			SetAddress(form, "31")
			Assert.StartsWith("Device Address outside of 0 to 30 or 100 to 3030 range", form.txtResults.Text)
			' A secondary above 30.
			SetAddress(form, "199")
			Assert.StartsWith("Device Address outside of 0 to 30 or 100 to 3030 range", form.txtResults.Text)
			SetAddress(form, "3031")
			Assert.StartsWith("Device Address outside of 0 to 30 or 100 to 3030 range", form.txtResults.Text)
			SetAddress(form, "01050")
			Assert.True(form.txtError.Visible)
			Assert.Equal("Length of address is out of range, reenter", form.txtError.Text)
		End Using
	End Sub

	<Fact>
	Public Sub FindLstnListsBothFormsInBusOrderAndTakesTheFirst()
		Using form As Form1 = Initialized()
			form.cmdFindLstn.PerformClick()
			Dim lines() As String = form.txtResults.Text.Split(New String() {vbCrLf}, StringSplitOptions.None)
			' FindLstn loops over padlist in its outer loop, so the result order follows the order
			' of pads in padlist rather than the sorted key order. 105 is found under pad 1 (25857
			' And &HFF = 1) before 4 is found under pad 4.
			Assert.Equal("FindLstn: Found 2 devices at addresses =  105  4 ", lines(0))
			Assert.StartsWith("Multiple devices found!", lines(1))
			Assert.Equal(" 105", form.txtAddr.Text)
			' 105 packs as 1 + (5 + 96) * 256 = 25857, which still fits in a Short.
			Assert.Equal(CShort(1 + (5 + 96) * 256), addr)
			Assert.False(form.txtError.Visible)
		End Using
	End Sub

	' The jobs whose button sends one bus message and shows its result line.
	<Theory>
	<InlineData("cmdIFC", "Interface Clear sent")>
	<InlineData("cmdTrig", "Device Trigger (GET) sent to device 4")>
	<InlineData("cmdRST", "*RST sent to device 4")>
	<InlineData("cmdCLS", "*CLS sent to device 4")>
	Public Sub OneMessageButtonShowsItsResult(ByVal buttonName As String, ByVal expected As String)
		Using form As Form1 = Initialized()
			' Controls.Find searches nested containers too; indexing (0) throws if no control has
			' that name.
			CType(form.Controls.Find(buttonName, True)(0), Button).PerformClick()
			Assert.Equal(expected, form.txtResults.Text)
			Assert.False(form.txtError.Visible)
		End Using
	End Sub

	<Fact>
	Public Sub DeviceClearDropsTheWaitingReply()
		Using form As Form1 = Initialized()
			' The instrument is a loopback, so sending MEAS leaves MEAS as its waiting answer
			' until a read or clear.
			SendCommand(form, "MEAS")
			form.cmdDevClr.PerformClick()
			Assert.Equal("Selected Device Clear sent to device 4", form.txtResults.Text)
			form.cmdRead.PerformClick()
			Assert.True(form.txtError.Visible)
			' Receive finds no waiting answer after the clear and fails with EABO: ibsta = &H8000
			' Or &H100 = &H8100, iberr = 6, ibcnt = 0.
			Assert.Equal("Receive Error  ibsta = &H8100  iberr = 6  ibcnt = 0", form.txtError.Text)
		End Using
	End Sub

	<Fact>
	Public Sub SerialPollShowsMessageAvailable()
		Using form As Form1 = Initialized()
			' The bus keeps answers from earlier tests, so the clear is needed for the first poll
			' to read 0.
			form.cmdDevClr.PerformClick()
			form.cmdSpoll.PerformClick()
			Assert.Equal("Serial poll response for device 4 =  0", form.txtResults.Text)
			SendCommand(form, "MEAS")
			form.cmdSpoll.PerformClick()
			' A waiting answer sets MAV, &H10, shown as 16.
			Assert.Equal("Serial poll response for device 4 =  16", form.txtResults.Text)
		End Using
	End Sub

	<Fact>
	Public Sub SendTypedCommand()
		Using form As Form1 = Initialized()
			SendCommand(form, "VOLT 5")
			Assert.Equal("Send String => VOLT 5", form.txtResults.Text)
		End Using
	End Sub

	<Fact>
	Public Sub AutoQueryReadsBackOnlyAQuery()
		Using form As Form1 = Initialized()
			' With auto-query checked, a command ending in ? is read back at once, and the
			' loopback returns the query text itself.
			SendCommand(form, "VOLT?")
			Assert.Equal("VOLT?", form.txtResults.Text)
			form.ckAuto.Checked = False
			SendCommand(form, "CURR?")
			Assert.Equal("Send String => CURR?", form.txtResults.Text)
		End Using
	End Sub

	<Fact>
	Public Sub ReadShowsTheReply()
		Using form As Form1 = Initialized()
			SendCommand(form, "VOLT 5")
			form.cmdRead.PerformClick()
			Assert.Equal("VOLT 5", form.txtResults.Text)
			Assert.False(form.txtError.Visible)
		End Using
	End Sub

	<Fact>
	Public Sub AbsentInstrumentShowsTheSendError()
		Using form As Form1 = Initialized()
			SetAddress(form, "7")
			form.cmdRST.PerformClick()
			Assert.True(form.txtError.Visible)
			Assert.StartsWith("Send error", form.txtError.Text)
			' The error text comes from the failed Send at an address not on the bus, which sets
			' iberr to ENOL, 2.
			Assert.Contains("iberr = 2", form.txtError.Text)
		End Using
	End Sub
End Class
