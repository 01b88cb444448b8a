''' <summary>
''' The settings dialog: how a letter is sent (Method) and what sends it (Input). OK stores both
''' under MainForm's key; closing it any other way stores nothing.
''' </summary>
Public Class Setup

	Private Const RegKey As String = "SOFTWARE\solmeza\uniKode for Greek\"

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		' Show the stored settings, read as MainForm reads them
		uiRadSendIt.Checked = Registre.RegValue_Read(RegRoot.HKLM, RegKey, "Method") = "Send-It"
		uiRadCopyPaste.Checked = Not uiRadSendIt.Checked
		uiRadClick.Checked = Registre.RegValue_Read(RegRoot.HKLM, RegKey, "Input") = "Click"
		uiRadRollOver.Checked = Not uiRadClick.Checked
	End Sub

	Private Sub uiButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiButOK.Click
		Registre.RegValue_Set(RegRoot.HKLM, RegKey, "Method", IIf(uiRadSendIt.Checked, "Send-It", "Copy-Paste"))
		Registre.RegValue_Set(RegRoot.HKLM, RegKey, "Input", IIf(uiRadClick.Checked, "Click", "Roll-Over"))
		Me.Close()
	End Sub

End Class
