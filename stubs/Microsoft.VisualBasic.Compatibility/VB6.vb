' Stand-in for VB6.SendKeys of the VB6 compatibility library (Microsoft.VisualBasic.Compatibility),
' which is not to be had off Windows: it types nothing and writes one line a call to standard output
' naming the keys it would type.
Public Module VB6

	Public Sub SendKeys(ByVal Keys As String, Optional ByVal Wait As Boolean = False)
		Console.WriteLine("SendKeys: " & Keys)
	End Sub

End Module
