Namespace KeyFrame_Greek

	''' <summary>
	''' The Greek keyboard: a key for each letter, in the look of the form's own keys. A click raises
	''' KeyPressed, or in roll-over mode a hover raises RollOver; Symbol then holds the letter.
	''' </summary>
	Public Class KeyFrame_Greek
		Inherits System.Windows.Forms.UserControl

		' A row of keys between spaces: two rows across the whole width, and the accented letters
		' left of the form's Capslock, beside its own keys.
		Private Const Letters As String = "αβγδεζηθικλμν ξοπρσςτυφχψω άέήίόύώϊϋΐΰ"

		Private mCapslock As Boolean
		Private mLastKey As Label

		Public Event KeyPressed()
		Public Event RollOver()

		Public Property RollOverSensitive As Boolean

		Public Sub New()
			MyBase.New()
			Dim aRows() As String = Letters.Split(" "c)
			For aRow As Integer = 0 To aRows.Length - 1
				Dim aWidth As Integer = IIf(aRow < 2, 796, 440) \ aRows(aRow).Length
				For i As Integer = 0 To aRows(aRow).Length - 1
					Dim aKey As New Label
					aKey.BackColor = Color.LemonChiffon
					aKey.BorderStyle = BorderStyle.FixedSingle
					aKey.Font = New Font("Microsoft Sans Serif", 14.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
					aKey.Location = New Point(2 + i * aWidth, 2 + aRow * 42)
					aKey.Size = New Size(aWidth - 2, 40)
					aKey.Tag = CStr(aRows(aRow).Chars(i))
					aKey.Text = aKey.Tag
					aKey.TextAlign = ContentAlignment.MiddleCenter
					AddHandler aKey.Click, AddressOf Key_Click
					AddHandler aKey.MouseHover, AddressOf Key_MouseHover
					AddHandler aKey.MouseDown, AddressOf Key_MouseDown
					AddHandler aKey.MouseUp, AddressOf Key_MouseUp
					AddHandler aKey.MouseLeave, AddressOf Key_MouseUp
					Me.Controls.Add(aKey)
				Next
			Next
		End Sub

		''' <summary>
		''' True shows capitals on the keys and makes Symbol a capital.
		''' </summary>
		Public Property Capslock() As Boolean
			Get
				Return mCapslock
			End Get
			Set(ByVal Value As Boolean)
				mCapslock = Value
				' The Greek culture capitalises the final sigma too (ς → Σ)
				For Each aKey As Control In Me.Controls
					If mCapslock Then aKey.Text = CStr(aKey.Tag).ToUpper(Globalization.CultureInfo.GetCultureInfo("el-GR")) Else aKey.Text = aKey.Tag
				Next
			End Set
		End Property

		''' <summary>
		''' The letter of the key last clicked or hovered, in the current case.
		''' </summary>
		Public ReadOnly Property Symbol() As String
			Get
				Return mLastKey.Text
			End Get
		End Property

		Private Sub Key_Click(ByVal sender As Object, ByVal e As EventArgs)
			If RollOverSensitive = False Then
				mLastKey = sender
				RaiseEvent KeyPressed()
			End If
		End Sub

		Private Sub Key_MouseHover(ByVal sender As Object, ByVal e As EventArgs)
			If RollOverSensitive Then
				sender.BackColor = Color.Azure
				mLastKey = sender
				RaiseEvent RollOver()
			End If
		End Sub

		Private Sub Key_MouseDown(ByVal sender As Object, ByVal e As EventArgs)
			sender.BackColor = Color.Azure
		End Sub

		Private Sub Key_MouseUp(ByVal sender As Object, ByVal e As EventArgs)
			sender.BackColor = Color.LemonChiffon
		End Sub

	End Class

End Namespace
