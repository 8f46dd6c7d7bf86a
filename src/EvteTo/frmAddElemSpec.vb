' Dialog that lists each field in currUEelemType's dictionary that passes toShow with "A", showing
' each one by its "N" invocation. Clicking a field creates a clsUEelement named after it, appends
' it to currUEelemType.UEelementList, exposes it through elem and closes with OK.
Option Strict On
Option Explicit On

Class frmAddElemSpec

	Private _elem As clsUEelement
	'
	Public ReadOnly Property elem As clsUEelement
		Get
			Return _elem
		End Get
	End Property
	''' <summary>
	''' Kept parallel to lstFields.Items, so a list index finds its field.
	''' </summary>
	Dim fields As New List(Of locateField)

	'
	Private Sub frmAddElemSpec_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		Me.Text = appTitle & "- Add an exported field"

		For Each fld As locateField In currUEelemType.dict.Values
			If toShow(fld, "A") Then
				fields.Add(fld)
				lstFields.Items.Add(fld.Invoke("N"c, Nothing))
			End If
		Next


	End Sub

	Private Sub frmAddElemSpec_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
		resizeToList(Me, 0)
	End Sub

	Private Sub lstFields_Click(sender As Object, e As EventArgs) Handles lstFields.Click
		If lstFields.SelectedIndex < 0 Then Return
		_elem = New clsUEelement(Nothing)
		_elem.Name = CStr(fields(lstFields.SelectedIndex).Invoke("N"c, Nothing))

		currUEelemType.UEelementList.Add(_elem)

		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub

End Class
