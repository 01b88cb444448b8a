<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The jobs of uniKode for Greek, each through MainForm as Main creates it, with the settings of a
''' finished first run. What the stand-ins in ../stubs were asked for is read back: SendKeys from
''' standard output, the browser from the file that IEXPLORE_LOG names, user32 from its own calls.
''' </summary>
Public Class MainFormTests
	Implements IDisposable

	''' <summary>
	''' The same key Setup stores under; the constructor deletes its whole tree, so each test starts
	''' from only the settings it stores, and the assembly line above runs tests one at a time
	''' because they share this key and the console.
	''' </summary>
	Private Const RegKey As String = "SOFTWARE\solmeza\uniKode for Greek\"
	Private Declare Function GetForegroundWindow Lib "user32" () As Integer
	Private Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As Integer) As Integer

	''' <summary>
	''' Console.SetOut in the constructor sends every SendKeys line here, so SentKeys reads back
	''' what each test typed, in order.
	''' </summary>
	Private ReadOnly Sent As New IO.StringWriter
	''' <summary>
	''' GetTempFileName creates the file empty, so Pages can read it before any page has been asked
	''' for.
	''' </summary>
	Private ReadOnly Browsed As String = IO.Path.GetTempFileName()
	''' <summary>
	''' Every form Start shows is kept here and disposed in Dispose.
	''' </summary>
	Private ReadOnly Started As New List(Of Form)

	Public Sub New()
		' The False argument lets this pass when the key is not there yet.
		Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(RegKey, False)
		' With Installation-1.00 stored, MainForm skips its first-run path;
		' FirstRunStoresDefaultsAndThanksOnce deletes the key again to reach that path.
		Store("Installation-1.00", "True", "Method", "Send-It", "Input", "Click")
		Environment.SetEnvironmentVariable("IEXPLORE_LOG", Browsed)
		Console.SetOut(Sent)
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		For Each aForm As Form In Started
			aForm.Dispose()
		Next
		' Gives the console a real standard output again, flushing each write, since Sent goes
		' away with this instance.
		Console.SetOut(New IO.StreamWriter(Console.OpenStandardOutput()) With {.AutoFlush = True})
		IO.File.Delete(Browsed)
	End Sub

	' Stores the settings given as name, value pairs
	Private Shared Sub Store(ByVal ParamArray Settings() As String)
		' Settings are read as name, value pairs; an empty array stores nothing, which is how
		' Start() keeps the defaults from the constructor.
		For i As Integer = 0 To Settings.Length - 1 Step 2
			Registre.RegValue_Set(RegRoot.HKLM, RegKey, Settings(i), Settings(i + 1))
		Next
	End Sub

	' Stores the settings given, then starts MainForm
	Private Function Start(ByVal ParamArray Settings() As String) As MainForm
		' Settings are stored before the form is created, so MainForm starts with them.
		Store(Settings)
		Dim aForm As New MainForm
		aForm.Show()
		Started.Add(aForm)
		Return aForm
	End Function

	' Raises a control's event as the mouse would, through its protected On... method
	Private Shared Sub Raise(ByVal aControl As Control, ByVal OnEvent As String, Optional ByVal e As EventArgs = Nothing)
		' When e is omitted, a left-button single click at (4, 4) is passed; hover, leave and
		' activation calls pass EventArgs.Empty instead.
		aControl.GetType().GetMethod(OnEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(aControl, New Object() {If(e, New MouseEventArgs(MouseButtons.Left, 1, 4, 4, 0))})
	End Sub

	Private Shared Function Key(ByVal aForm As MainForm, ByVal Letter As String) As Control
		' Matches on the current Text, so with Capslock on, "Σ" finds the first such key, σ, ahead
		' of ς.
		Return aForm.aKeyFrame.Controls.Cast(Of Control)().First(Function(c) c.Text = Letter)
	End Function

	Private Function SentKeys() As String()
		' RemoveEmptyEntries drops only the final empty piece; the space key's line "SendKeys:  "
		' is not empty and stays.
		Return Sent.ToString().Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
	End Function

	' The addresses that the browser was asked to open, once Count of them have come or 3 s have passed
	Private Function Pages(ByVal Count As Integer) As String()
		Dim aLines() As String = {}
		' Polls up to 30 times, 100 ms apart, about 3 s in all; if fewer lines have come, it
		' returns what it has and the caller's assertion fails.
		For aTry As Integer = 1 To 30
			aLines = IO.File.ReadAllLines(Browsed)
			If aLines.Length >= Count Then Exit For
			Threading.Thread.Sleep(100)
		Next
		Return aLines
	End Function

	<Fact>
	Public Sub StartShowsTheGreekKeysAndTheIcon()
		Dim aForm As MainForm = Start()
		Assert.True(aForm.Visible)
		' Concatenating the keys' Text in the order they were added gives the letter rows without
		' the spaces that split them.
		Assert.Equal("αβγδεζηθικλμνξοπρσςτυφχψωάέήίόύώϊϋΐΰ", String.Concat(aForm.aKeyFrame.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
		Assert.Equal(16, aForm.Icon.Width)
	End Sub

	<Fact>
	Public Sub FirstRunStoresDefaultsAndThanksOnce()
		Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree(RegKey, False)
		Start()
		Assert.Equal("True", Registre.RegValue_Read(RegRoot.HKLM, RegKey, "Installation-1.00"))
		Assert.Equal("Send-It", Registre.RegValue_Read(RegRoot.HKLM, RegKey, "Method"))
		Assert.Equal("Click", Registre.RegValue_Read(RegRoot.HKLM, RegKey, "Input"))
		Assert.Equal(New String() {"http://solmeza.example/greek/thankyou_unikode_greek.html"}, Pages(1))
		Start()
		' Waits the full 3 s for a second page that must not come, then finds only the first.
		Assert.Single(Pages(2))
	End Sub

	<Fact>
	Public Sub ClickOnAGreekKeySendsItsLetterInTheCurrentCase()
		Dim aForm As MainForm = Start()
		Dim aAlpha As Control = Key(aForm, "α")
		Raise(aAlpha, "OnClick")
		Raise(aForm.uiLblCapslock, "OnClick")
		Raise(aAlpha, "OnClick")
		' After Capslock, ά shows as Ά, so it is found by its capital.
		Raise(Key(aForm, "Σ"), "OnClick")
		Raise(Key(aForm, "Ά"), "OnClick")
		Assert.Equal(New String() {"SendKeys: α", "SendKeys: Α", "SendKeys: Σ", "SendKeys: Ά"}, SentKeys())
		' The Greek culture capitalises both σ and ς, so two keys show Σ.
		Assert.Equal(2, aForm.aKeyFrame.Controls.Cast(Of Control)().Count(Function(c) c.Text = "Σ"))
	End Sub

	<Fact>
	Public Sub CopyPastePutsTheLetterOnTheClipboardAndSendsNoKeys()
		Dim aForm As MainForm = Start("Method", "Copy-Paste")
		Raise(Key(aForm, "ω"), "OnClick")
		Assert.Equal("ω", Clipboard.GetText())
		Assert.Empty(SentKeys())
	End Sub

	<Fact>
	Public Sub RollOverSendsOnHoverAndNotOnClick()
		Dim aForm As MainForm = Start("Input", "Roll-Over")
		Dim aBeta As Control = Key(aForm, "β")
		' In roll-over mode the hover itself sends β and lights the key; the clicks below must
		' send nothing.
		Raise(aBeta, "OnMouseHover", EventArgs.Empty)
		Assert.Equal(Color.Azure, aBeta.BackColor)
		Raise(aForm.uiLblQuestion, "OnMouseHover", EventArgs.Empty)
		Raise(aBeta, "OnClick")
		Raise(aForm.uiLblQuestion, "OnClick")
		Assert.Equal(New String() {"SendKeys: β", "SendKeys: ?"}, SentKeys())
	End Sub

	<Fact>
	Public Sub TheFormsOwnKeysSendTheirCodesAndLightWhilePressed()
		Dim aForm As MainForm = Start()
		For Each aKey As Label In New Label() {aForm.uiLblButEnter, aForm.uiLblButSpace, aForm.uiLblButBack, aForm.uiLblKomaDot}
			Raise(aKey, "OnMouseDown")
			Assert.Equal(Color.Azure, aKey.BackColor)
			Raise(aKey, "OnMouseUp")
			Raise(aKey, "OnClick")
			Assert.Equal(Color.LemonChiffon, aKey.BackColor)
		Next
		Raise(aForm.uiLblDot, "OnMouseDown")
		' MouseLeave is wired like MouseUp, so leaving a pressed key unlights it without a click,
		' and "." is never sent.
		Raise(aForm.uiLblDot, "OnMouseLeave", EventArgs.Empty)
		Assert.Equal(Color.LemonChiffon, aForm.uiLblDot.BackColor)
		Assert.Equal(New String() {"SendKeys: {Enter}", "SendKeys:  ", "SendKeys: {BackSpace}", "SendKeys: ;"}, SentKeys())
	End Sub

	<Fact>
	Public Sub CapslockTogglesIsStoredAndComesBack()
		Dim aForm As MainForm = Start()
		Assert.False(aForm.aKeyFrame.Capslock)
		Raise(aForm.uiLblCapslock, "OnClick")
		' The stored text is lowercase "true", and the next form reads it back.
		Assert.Equal("true", Registre.RegValue_Read(RegRoot.HKLM, RegKey, "Capslock"))
		Assert.Equal(Color.Moccasin, aForm.uiLblCapslock.BackColor)
		Dim aNext As MainForm = Start()
		Assert.True(aNext.aKeyFrame.Capslock)
		Assert.Equal(Color.Moccasin, aNext.uiLblCapslock.BackColor)
		Raise(aNext.uiLblCapslock, "OnClick")
		Assert.Equal("false", Registre.RegValue_Read(RegRoot.HKLM, RegKey, "Capslock"))
		Assert.Equal(Color.PapayaWhip, aNext.uiLblCapslock.BackColor)
		Assert.Equal("α", Key(aNext, "α").Text)
	End Sub

	<Fact>
	Public Sub SetupStoresItsChoicesOnOKOnlyAndTheyTakeEffect()
		Dim aForm As MainForm = Start()
		Dim aOK As Boolean
		' Clicking uiLblSetup opens Setup and Raise returns only once it closes, so this timer's
		' tick, run while the dialog is up, fills in the dialog and closes it.
		Dim aTimer As New Timer With {.Interval = 200}
		AddHandler aTimer.Tick, Sub()
			aTimer.Stop()
			Dim aSetup As Setup = Application.OpenForms.OfType(Of Setup)().Single()
			aSetup.uiRadCopyPaste.Checked = True
			aSetup.uiRadRollOver.Checked = True
			' aOK is shared with the lambda: the first pass closes without OK, so nothing is
			' stored and RollOverSensitive stays False.
			If aOK Then aSetup.uiButOK.PerformClick() Else aSetup.Close()
		End Sub
		aTimer.Start()
		Raise(aForm.uiLblSetup, "OnClick")
		Assert.Equal("Send-It", Registre.RegValue_Read(RegRoot.HKLM, RegKey, "Method"))
		Assert.False(aForm.aKeyFrame.RollOverSensitive)
		aOK = True
		aTimer.Start()
		Raise(aForm.uiLblSetup, "OnClick")
		Assert.Equal("Copy-Paste", Registre.RegValue_Read(RegRoot.HKLM, RegKey, "Method"))
		Assert.Equal("Roll-Over", Registre.RegValue_Read(RegRoot.HKLM, RegKey, "Input"))
		Assert.True(aForm.aKeyFrame.RollOverSensitive)
		aTimer.Dispose()
	End Sub

	<Fact>
	Public Sub LinksOpenTheirPagesInTheBrowser()
		Dim aForm As MainForm = Start()
		Dim aLinks() As LinkLabel = {aForm.uiLblVersion, aForm.uiLinkLabel_TV, aForm.uiLinkLabel_Radio}
		For i As Integer = 0 To aLinks.Length - 1
			Raise(aLinks(i), "OnLinkClicked", New LinkLabelLinkClickedEventArgs(aLinks(i).Links(0)))
			' Each page comes before the next link is clicked, so the pages stay in order
			Pages(i + 1)
		Next
		Assert.Equal(New String() {"http://solmeza.example/greek/index.html", "http://solmeza.example/greek/greek_tv.html", "http://solmeza.example/greek/greek_radio.html"}, Pages(3))
	End Sub

	<Fact>
	Public Sub ActivationHandsTheForegroundBackToTheWindowUnderIt()
		Dim aForm As MainForm = Start()
		' 42 becomes foreground before the first mouse move; the second move happens while the
		' form itself is foreground.
		SetForegroundWindow(42)
		Raise(aForm.uiLblVersion, "OnMouseMove")
		SetForegroundWindow(aForm.Handle.ToInt32)
		Raise(aForm.uiLblVersion, "OnMouseMove")
		Raise(aForm, "OnActivated", EventArgs.Empty)
		' Activation is expected to hand the foreground to 42, not keep it on the form.
		Assert.Equal(42, GetForegroundWindow())
	End Sub

	<Fact>
	Public Sub DragKeepsTheFormUnderTheMouse()
		Dim aForm As MainForm = Start()
		' 16 bytes hold the rectangle's four Integers.
		Dim aRect As IntPtr = Runtime.InteropServices.Marshal.AllocHGlobal(16)
		Runtime.InteropServices.Marshal.Copy(New Integer() {120, 80, 916, 230}, 0, aRect, 4)
		Dim aMessage As Message = Message.Create(aForm.Handle, &H216, IntPtr.Zero, aRect)
		' WndProc is protected, so it is reached through reflection with the message &H216
		' carrying the rectangle.
		GetType(MainForm).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(aForm, New Object() {aMessage})
		Runtime.InteropServices.Marshal.FreeHGlobal(aRect)
		' The form is expected at the rectangle's first two integers, 120 and 80.
		Assert.Equal(New Point(120, 80), aForm.Location)
	End Sub

End Class
