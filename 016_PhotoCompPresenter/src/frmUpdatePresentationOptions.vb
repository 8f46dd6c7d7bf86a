<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmUpdatePresentationOptions
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A class-level Dim is Private, and the field stays Nothing until a Collection is assigned to
    ''' it. Microsoft.VisualBasic.Collection indexes from 1, not 0. Its string keys are compared
    ''' without regard to case, and adding an existing key throws an ArgumentException.
    ''' </summary>
    Dim idForms As Collection
    ''' <summary>
    ''' The constant is Private to this form, and its value is substituted wherever it is used.
    ''' String comparison against it is exact, including case, under the default binary comparison.
    ''' </summary>
    Const cNone As String = "None"
End Class
