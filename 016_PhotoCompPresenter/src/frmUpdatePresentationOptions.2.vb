Partial Public Class frmUpdatePresentationOptions
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim logoChanged As Boolean = False
    Dim blackScreenDataChanged As Boolean = False
    Dim inProcess As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skip managed cleanup when called from the finalizer; components is Nothing if the
        ' designer created none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
