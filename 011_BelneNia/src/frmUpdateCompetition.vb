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

    ''' <summary>
    ''' The fee text boxes of each currency column n (1 to 3) and the competition's fee list each
    ''' fills: for example txtFirstCCY2 holds FeeFirst(2).
    ''' </summary>
    Private ReadOnly feeBoxes As String(,) = {{"txtFirstCCY", "FeeFirst"}, {"txtAddCCY", "FeeClass"}, {"txtMinCCY", "FeeMin"},
        {"txtMaxCCY", "FeeMax"}, {"txtSupCCY", "FeeSupplement"}, {"txtOnePAllCCY", "FeePrintOne"}, {"txtAllPAllCCY", "FeePrintAny"},
        {"txtOnePHomeCCY", "FeePrintOneHome"}, {"txtAllPHomeCCY", "FeePrintAnyHome"}}

    Private Sub setToolTips()
        With ToolTip
            .SetToolTip(cmdRename, setCompOrEx("Change the short name of the competition"))
            .SetToolTip(cmdChangeDescription, setCompOrEx("Change the description or rules of the competition"))
            .SetToolTip(cmdBrowseLogo, "Choose the logo shown with the competition")
            .SetToolTip(cmdBrowseImageFolder, "Choose the folder that holds the image files")
            .SetToolTip(dgvMedia, "Double click a medium to update it and its classes")
            .SetToolTip(cmdSummary, "Show a summary of the awards")
            .SetToolTip(cmdApply, setCompOrEx("Save the changes to the competition"))
            .SetToolTip(cmdCancel, "Discard the changes")
        End With
    End Sub

    ''' <summary>
    ''' One row per medium of the competition, in MediumList order, with the medium in its Tag.
    ''' </summary>
    Private Sub setDGVmedia()
        dgvMedia.Rows.Clear()
        For Each med As clsMedium In currComp.MediumList
            Dim row As Integer = dgvMedia.Rows.Add(med.Name, String.Join(", ", med.ClassList.Select(Function(c) c.Name)))
            dgvMedia.Rows(row).Tag = med
        Next
    End Sub

    ''' <summary>
    ''' Fills the fees tab: up to three currencies, the fees in each, the offers' fees, the fee
    ''' basis, the discounts and the ways to pay.
    ''' </summary>
    Private Sub LoadFees()
        With currComp
            For n As Integer = 1 To Math.Min(3, .CCYList.Count)
                Me.findControl("txtCCYs" & n).Text = .CCYList(n - 1).Symbol
                Me.findControl("txtCCYc" & n).Text = .CCYList(n - 1).Code
                For f As Integer = 0 To feeBoxes.GetUpperBound(0)
                    Dim fees As Collection = .getProperty(feeBoxes(f, 1))
                    If n <= fees.Count Then Me.findControl(feeBoxes(f, 0) & n).Text = fees(n)
                Next
                For o As Integer = 1 To Math.Min(3, .OfferList.Count)
                    If n <= .OfferList(o - 1).Fee.Count Then Me.findControl("txtOff" & o & "AllCCY" & n).Text = .OfferList(o - 1).Fee(n)
                    If n <= .OfferList(o - 1).FeeHome.Count Then Me.findControl("txtOff" & o & "HomeCCY" & n).Text = .OfferList(o - 1).FeeHome(n)
                Next
            Next
            For o As Integer = 1 To Math.Min(3, .OfferList.Count)
                Me.findControl("lblOffer" & o & "Text").Text = .OfferList(o - 1).Text
            Next
            btnFeeBasisEntry.Checked = .FeePerEntry
            btnFeeBasisClass.Checked = Not .FeePerEntry
            If .MemberDiscount > 0 Then txtMemberDiscount.Text = .MemberDiscount
            If .AgeDiscount > 0 Then txtAgeDiscount.Text = .AgeDiscount
            chkPayByCC.Checked = .PayByCC
            chkPayByPayPal.Checked = .PayByPayPal
            chkPayByCash.Checked = .PayByCash
            chkPayByOther.Checked = .PayByOther
        End With
    End Sub

    ''' <summary>
    ''' Heads each fee column with its currency symbol.
    ''' </summary>
    Private Sub feesShown()
        If Not appIsExhibition Then Exit Sub
        For n As Integer = 1 To 3
            For Each lbl In {"lblFeeHomeCCY", "lblFeeAllCCY"}
                Me.findControl(lbl & n).Text = Me.findControl("txtCCYs" & n).Text.Trim
            Next
        Next
    End Sub

    ''' <summary>
    ''' Checks and stores the fees tab. A currency needs a symbol and a code, every fee must be a
    ''' number and the discounts percentages. Returns False, storing nothing, on an error.
    ''' </summary>
    Private Function gatherAllFees() As Boolean
        Dim bad As Boolean = False
        Dim ccyCount As Integer = 0
        For n As Integer = 1 To 3
            Dim symbol As String = Me.findControl("txtCCYs" & n).Text.Trim
            If symbol = "" Then Exit For
            bad = isInvalid(Me.findControl("txtCCYc" & n).Text, "The currency code for " & symbol, True, False, False, Nothing, Nothing, Nothing, Nothing, False, False, False, False, False, False) Or bad
            For f As Integer = 0 To feeBoxes.GetUpperBound(0)
                bad = isInvalid(Me.findControl(feeBoxes(f, 0) & n).Text, "A fee in " & symbol, True, False, False, 0, Nothing, Nothing, Nothing, False, False, False, False, True, False) Or bad
            Next
            ccyCount = n
        Next
        bad = isInvalid(txtMemberDiscount.Text, "The member's discount", True, False, False, 0, 100, Nothing, Nothing, False, False, False, False, True, False) Or bad
        bad = isInvalid(txtAgeDiscount.Text, "The young person's discount", True, False, False, 0, 100, Nothing, Nothing, False, False, False, False, True, False) Or bad
        If bad Then Return False

        With currComp
            .CCYList.Clear()
            For n As Integer = 1 To ccyCount
                .CCYList.Add(New clsCCY(Nothing) With {.Symbol = Me.findControl("txtCCYs" & n).Text.Trim, .Code = Me.findControl("txtCCYc" & n).Text.Trim.ToUpper})
            Next
            For f As Integer = 0 To feeBoxes.GetUpperBound(0)
                Dim fees As Collection = .getProperty(feeBoxes(f, 1))
                fees.Clear()
                For n As Integer = 1 To ccyCount
                    fees.Add(Me.findControl(feeBoxes(f, 0) & n).Text.Trim)
                Next
            Next
            For o As Integer = 1 To Math.Min(3, .OfferList.Count)
                .OfferList(o - 1).Fee.Clear()
                .OfferList(o - 1).FeeHome.Clear()
                For n As Integer = 1 To ccyCount
                    .OfferList(o - 1).Fee.Add(Me.findControl("txtOff" & o & "AllCCY" & n).Text.Trim)
                    .OfferList(o - 1).FeeHome.Add(Me.findControl("txtOff" & o & "HomeCCY" & n).Text.Trim)
                Next
            Next
            .FeePerEntry = btnFeeBasisEntry.Checked
            .MemberDiscount = parseSng(txtMemberDiscount.Text)
            .AgeDiscount = parseSng(txtAgeDiscount.Text)
            .PayByCC = chkPayByCC.Checked
            .PayByPayPal = chkPayByPayPal.Checked
            .PayByCash = chkPayByCash.Checked
            .PayByOther = chkPayByOther.Checked
        End With
        Return True
    End Function

    ''' <summary>
    ''' Checks and stores the web tab: the competition's query address, the countries' order and
    ''' the download/backup folder. Returns False when the address is not valid.
    ''' </summary>
    Private Function gatherWeb() As Boolean
        If isInvalid(txtQueryEmail.Text, "The email address for queries", True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, False, False) Then Return False
        ' The organisation's own address on the entry server is the default, so it is not stored.
        currComp.QueryEmail = IIf(txtQueryEmail.Text = optOrgID & "@" & optPCSServer, "", txtQueryEmail.Text)
        currComp.HomeCountryFirst = chkHomeFirst.Checked
        currComp.UKasRegions = chkRegions.Checked
        optDownloadBackupFolder = txtDownloadBackup.Text.Trim
        Return True
    End Function

    ''' <summary>
    ''' FIAP and PSA patronage are kept as soon as they are ticked.
    ''' </summary>
    Private Sub chkFIAPPSA_CheckedChanged(sender As Object, e As EventArgs)
        currComp.IsFIAP = chkIsFIAP.Checked
        currComp.IsPSA = chkIsPSA.Checked
    End Sub

    ''' <summary>
    ''' Judging via the web needs the images left on the web.
    ''' </summary>
    Private Sub chkJudgeViaWeb_CheckedChanged(sender As Object, e As EventArgs)
        If chkJudgeViaWeb.Checked Then chkWebJudging.Checked = True
    End Sub

    ''' <summary>
    ''' Entries close no later than the competition date.
    ''' </summary>
    Private Sub calComp_ValueChanged(sender As Object, e As EventArgs)
        If calClose.Value > calComp.Value Then calClose.Value = calComp.Value
    End Sub

End Class
