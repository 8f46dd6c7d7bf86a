' Holds the main form's position, which starts at half of maxInt on both axes, along with a
' read-only default.
Option Infer On

Imports VelraRia.clsIxmelix.ToStringExtensionsModule
Imports System.ComponentModel
Imports VelraRia.modCommon

Partial Public Class clsOptions
#Region "App Options"
#Region "Forms"
#Region "Main"
    Public Property place As Point = New Point(maxInt / 2, maxInt / 2) : Public ReadOnly Property plcDefault As Point = New Point(maxInt / 2, maxInt / 2)

#End Region

#End Region

#Region "Other"

#End Region


#End Region

End Class
