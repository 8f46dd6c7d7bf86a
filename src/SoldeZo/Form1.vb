''' <summary>
''' Empty form. Construction only runs the designer setup.
''' </summary>
Public Class Form1

	Public Sub New()

		' This call is required by the Windows Form Designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.

	End Sub

End Class
