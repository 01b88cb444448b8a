' An on-screen keyboard form that never takes focus; it sends the symbol chosen on aKeyFrame, or a
' caption of its punctuation and control labels, into whichever window was in front. Each symbol
' goes through SendText, which types it with SendKeys or pastes it via the clipboard and a
' synthetic Ctrl+V, depending on the stored "Method" setting. On load, RegistryStuff writes
' default settings under HKLM the first time, then RegVariables loads them into MethodSendIt and
' aKeyFrame. The Setup dialog and the Capslock label change those settings, and the form re-reads
' or rewrites them each time.
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility

Public Class MainForm

#Region " Window Styles"
	Private Const WS_EX_NOACTIVATE As Integer = &H8000000
	Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
		Get
			Dim oCP As System.Windows.Forms.CreateParams
			oCP = MyBase.CreateParams
			' Adding WS_EX_NOACTIVATE keeps clicks on the form from activating it, so the window
			' being typed into keeps the keyboard focus.
			oCP.ExStyle = oCP.ExStyle Or WS_EX_NOACTIVATE
			Return oCP
		End Get
	End Property
#End Region

#Region " Dont Move Me"
	''' <summary>
	''' The field order must match the native Win32 RECT (left, top, right, bottom) because
	''' PtrToStructure copies the fields in sequence.
	''' </summary>
	Private Structure RECT
		Public Left As Integer
		Public Top As Integer
		Public Right As Integer
		Public Bottom As Integer
	End Structure

	Private Const WM_MOVING As Int32 = &H216
	Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
		' For WM_MOVING, lParam points at the proposed drag rectangle, and the form moves itself
		' to that rectangle's top-left corner before default processing runs.
		If m.Msg = WM_MOVING Then
			Dim Rc As RECT
			Rc = DirectCast(Marshal.PtrToStructure(m.LParam, GetType(RECT)), RECT)
			Me.Location = New Point(Rc.Left, Rc.Top)
		End If
		MyBase.WndProc(m)
	End Sub
#End Region

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
	End Sub

#Region " SendKeys functionality etc "

	'----------- Send Keys functions --------------------------------

	Private Declare Function BringWindowToTop Lib "user32" (ByVal hWnd As Integer) As Integer
	Private Declare Function GetForegroundWindow Lib "user32" () As Integer
	Private Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As Integer) As Integer
	Public Declare Function keybd_event Lib "user32" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As Integer) As Integer

	Private Const KEYEVENTF_KEYUP As Integer = &H2
	Private Const VK_CONTROL As Integer = &H11
	Private Const VK_V As Integer = &H56

	''' <summary>
	''' Replaced by RegVariables at load; any stored "Method" other than "Send-It" switches to
	''' clipboard pasting.
	''' </summary>
	Private MethodSendIt As Boolean = True
	''' <summary>
	''' Last foreground window seen that is not this form; it stays zero until the mouse first moves
	''' over the form.
	''' </summary>
	Private PriorHwnd As Integer

#End Region

	<STAThread()> Shared Sub Main()
		Application.Run(New MainForm)
	End Sub

#Region " Code for KeyFrame stuff"

	Private Sub uiLblVersion_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles uiLblVersion.LinkClicked
		Process.Start("iexplore.exe", "http://solmeza.example/greek/index.html")
	End Sub

	Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		RegistryStuff()
	End Sub

	Private Sub RegistryStuff()
		'deal with the registry and all those settings
		Dim aString As String
		aString = Registre.RegValue_Read(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for Greek\", "Installation-1.00")
		' A missing value or anything except "True" counts as a first run, so the defaults are
		' written again.
		If aString <> "True" Then
			' Set the Registre
			Registre.RegValue_Set(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for Greek\", "Installation-1.00", "True")
			Registre.RegValue_Set(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for Greek\", "Method", "Send-It")
			Registre.RegValue_Set(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for Greek\", "Input", "Click")
			Process.Start("iexplore.exe", "http://solmeza.example/greek/thankyou_unikode_greek.html")
		End If
		' Setup the variables
		RegVariables()
	End Sub

	''' <summary>
	''' Every comparison here is exact and case-sensitive; Capslock is on only for the lowercase
	''' "true" that Capslockage writes, and any Input value except "Click" turns on rollover mode.
	''' </summary>
	Private Sub RegVariables()
		' Read Method Variables
		If Registre.RegValue_Read(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for Greek\", "Method") <> "Send-It" Then
			MethodSendIt = False
		Else
			MethodSendIt = True
		End If
		' Read Input Variables
		If Registre.RegValue_Read(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for Greek\", "Input") <> "Click" Then
			aKeyFrame.RollOverSensitive = True
		Else
			aKeyFrame.RollOverSensitive = False
		End If
		' Setup and Read Capslock
		If Registre.RegValue_Read(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for Greek\", "Capslock") = "true" Then
			aKeyFrame.Capslock = True
			Me.uiLblCapslock.BackColor = Color.Moccasin
		Else
			aKeyFrame.Capslock = False
			Me.uiLblCapslock.BackColor = Color.PapayaWhip
		End If
	End Sub

	Private Sub GetPriorHwnd(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uiLblVersion.MouseMove, MyBase.MouseMove
		' this function is to find the Window in front and keep a Handle to it for future use.
		Dim aHwnd As Integer = GetForegroundWindow()
		' The form never activates, so the foreground window here is still the target; zero and
		' this form's own handle are ignored.
		If aHwnd <> 0 And aHwnd <> Me.Handle.ToInt32 Then PriorHwnd = aHwnd
	End Sub

	Private Sub uiLbl_Click( _
			ByVal sender As System.Object, _
			ByVal e As System.EventArgs) _
			Handles _
				uiLblDot.Click, uiLblKoma.Click, uiLblKomaDot.Click, uiLblQuestion.Click, _
					uiLbl2Dot.Click, uiDotExclam.Click, _
					uiLblButEnter.Click, uiLblButBack.Click, uiLblButSpace.Click

		' In rollover mode, sending happens on hover instead, so a click sends nothing and no key
		' is sent twice.
		If aKeyFrame.RollOverSensitive = False Then MySendKey(sender.text)

	End Sub

	Private Sub NewButt_MouseDown( _
				ByVal sender As System.Object, _
				ByVal e As System.Windows.Forms.MouseEventArgs) _
		Handles uiDotExclam.MouseDown, uiLblButEnter.MouseDown, _
		uiLblButBack.MouseDown, uiLblButSpace.MouseDown, uiLblKoma.MouseDown, uiLblDot.MouseDown, _
		uiLblQuestion.MouseDown, uiLblKomaDot.MouseDown, _
		uiLbl2Dot.MouseDown
		' Press highlight; MouseUp and MouseLeave restore the idle colour.
		sender.BackColor = Color.Azure
	End Sub

	Private Sub NewButt_MouseUp( _
				ByVal sender As System.Object, _
				ByVal e As System.Windows.Forms.MouseEventArgs) _
		Handles uiDotExclam.MouseUp, uiLblButEnter.MouseUp, _
		uiLblButBack.MouseUp, uiLblButSpace.MouseUp, uiLblKoma.MouseUp, uiLblDot.MouseUp, _
		uiLblQuestion.MouseUp, uiLblKomaDot.MouseUp, _
		uiLbl2Dot.MouseUp
		sender.BackColor = Color.LemonChiffon
	End Sub

	Private Sub NewButt_MouseLeave( _
			ByVal sender As System.Object, _
			ByVal e As System.EventArgs) _
	Handles uiDotExclam.MouseLeave, uiLblButEnter.MouseLeave, _
		uiLblButBack.MouseLeave, uiLblButSpace.MouseLeave, uiLblKoma.MouseLeave, uiLblDot.MouseLeave, _
		uiLblQuestion.MouseLeave, uiLblKomaDot.MouseLeave, _
		uiLbl2Dot.MouseLeave

		sender.BackColor = Color.LemonChiffon
	End Sub

	Private Sub NewButt_MouseHover( _
			ByVal sender As System.Object, _
			ByVal e As System.EventArgs) _
			Handles uiDotExclam.MouseHover, uiLblButEnter.MouseHover, _
			uiLblButBack.MouseHover, uiLblButSpace.MouseHover, uiLblKoma.MouseHover, uiLblDot.MouseHover, _
			uiLblQuestion.MouseHover, uiLblKomaDot.MouseHover, _
			uiLbl2Dot.MouseHover
		' In rollover mode, hovering both highlights the label and sends its caption, e.g. "Space"
		' goes out as " ".
		If aKeyFrame.RollOverSensitive Then
			sender.BackColor = Color.Azure
			MySendKey(sender.text)
		End If
	End Sub

	''' <summary>
	''' Maps the three control captions to SendKeys notation, e.g. "Back" becomes "{BackSpace}"; any
	''' other text is passed through unchanged.
	''' </summary>
	Private Sub MySendKey(ByVal Text As String)
		Select Case Text
			Case "Enter" : Text = "{Enter}"
			Case "Space" : Text = " "
			Case "Back" : Text = "{BackSpace}"
		End Select
		VB6.SendKeys(Text)
	End Sub

#End Region

#Region "Send Code"

	Private Sub letinfront()
		' Gives the foreground back to the remembered window; it runs whenever the form gets
		' activated.
		SetForegroundWindow(PriorHwnd)
		Call BringWindowToTop(PriorHwnd)
	End Sub

	''' <summary>
	''' In paste mode, the three control captions still go through SendKeys, because pasting them
	''' would insert the words themselves rather than the key.
	''' </summary>
	Private Sub SendText(ByVal Text As String)
		' this is for XP and down with all the Deltron Charmap etc say 
		If MethodSendIt Then
			MySendKey(Text)
		Else
			' only do it if it is NOT the linguistic tools
			Select Case Text
				Case "Enter", "Space", "Back"
					MySendKey(Text)
				Case Else
					SendByCopyPaste(Text)
			End Select
		End If
	End Sub

	''' <summary>
	''' Overwrites the clipboard contents, then presses Ctrl, presses V and releases both, so Ctrl
	''' is held when V goes down.
	''' </summary>
	Private Sub SendByCopyPaste(ByVal Text As String)
		' Copy the text to the windows clipboard and Paste it back to the control
		' Doesnt really matter what Control as it works with any software :)
		Clipboard.SetDataObject(Text)
		keybd_event(VK_CONTROL, 0, 0&, 0&)
		keybd_event(VK_V, 0, 0&, 0&)
		keybd_event(VK_CONTROL, 0, KEYEVENTF_KEYUP, 0&)
		keybd_event(VK_V, 0, KEYEVENTF_KEYUP, 0&)
	End Sub

#End Region

	''' <summary>
	''' Clicking and rolling over a key both route the chosen symbol through SendText.
	''' </summary>
	Private Sub KeyFrame_KeyPressed() Handles aKeyFrame.KeyPressed
		SendText(aKeyFrame.Symbol)
	End Sub

	Private Sub uiLblSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiLblSetup.Click
		Dim aSetup As New Setup
		' ShowDialog blocks until Setup closes, so RegVariables afterwards picks up whatever the
		' dialog stored.
		aSetup.ShowDialog()
		aSetup.Dispose()
		RegVariables()
	End Sub

	Private Sub MainForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
		letinfront()
	End Sub

#Region " Bindings associated code "

	Private Sub KeyFrame_RollOver() Handles aKeyFrame.RollOver
		SendText(aKeyFrame.Symbol)
	End Sub

	Private Sub uiLinkLabel_TV_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles uiLinkLabel_TV.LinkClicked
		Process.Start("iexplore.exe", "http://solmeza.example/greek/greek_tv.html")
	End Sub

	Private Sub uiLinkLabel_Radio_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles uiLinkLabel_Radio.LinkClicked
		Process.Start("iexplore.exe", "http://solmeza.example/greek/greek_radio.html")
	End Sub

#End Region

#Region " Capslock "

	Private Sub uiLblCapslock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiLblCapslock.Click
		Capslockage()
	End Sub

	Private Sub Capslockage()
		' Flips the state, saves it as the lowercase string that RegVariables tests, and uses the
		' same colours: Moccasin for on, PapayaWhip for off.
		aKeyFrame.Capslock = Not aKeyFrame.Capslock
		Registre.RegValue_Set(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for Greek\", "Capslock", IIf(aKeyFrame.Capslock, "true", "false"))
		If aKeyFrame.Capslock Then
			Me.uiLblCapslock.BackColor = Color.Moccasin
		Else
			Me.uiLblCapslock.BackColor = Color.PapayaWhip
		End If
	End Sub

	Private Sub uiLblCapslock_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiLblCapslock.MouseHover
		' In rollover mode, each hover event toggles Capslock again.
		If aKeyFrame.RollOverSensitive Then Capslockage()
	End Sub

#End Region

End Class
