Imports System.IO
Imports FluentFTP
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmUpdateCompetition
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdStatusFTPTest As Windows.Forms.Button
    Friend WithEvents pnlStatusURL As Windows.Forms.Panel
    Friend WithEvents cmdStatusURLCopy As Windows.Forms.Button
    Friend WithEvents lblStatusPage As Windows.Forms.Label
    Friend WithEvents cmdStatusReset As Windows.Forms.Button
    Friend WithEvents cmdEBFees As Windows.Forms.Button
    Friend WithEvents Label6 As Windows.Forms.Label

    ''' <summary>
    ''' Class-level Dim fields are Private and start at their type defaults. This one is False until
    ''' set, so the dates count as not changeable until then.
    ''' </summary>
    Dim dateChangeOK As Boolean                     'changes are allowed to teh dates when creating a competition, but not when it is running
    ''' <summary>
    ''' Starts at 0 before any location has been stored.
    ''' </summary>
    Dim groupDiscountCmdLoc As Integer              'last location of the group discount button on the screen
    ''' <summary>
    ''' Nothing until an instance is assigned. A form opened with Show is disposed when it is
    ''' closed, so a kept instance needs an IsDisposed check before it is shown again.
    ''' </summary>
    Dim checkFeesForm As frmCheckFees               'instance of the fee-checking form
    ''' <summary>
    ''' Nothing until assigned, so calling a member such as Length or Trim on it before then raises
    ''' NullReferenceException.
    ''' </summary>
    Dim statusURL As String                         'base URI for status page
    ''' <summary>
    ''' Starts False and stays so until it is set, so no new logo counts as chosen by default.
    ''' </summary>
    Dim logoChanged As Boolean                      'becomes true if a new logo file is selected

End Class
