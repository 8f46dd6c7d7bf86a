' Converts a competition's legacy fee settings into its newer fee structures. The constructor
' empties the target lists, gives up with a message when there is no medium or the first medium
' has no class, then finds the general fee group "AA" and the home group "AA" plus the club's
' country code. It then runs the steps in a fixed order: currencies come first because copyFees
' sizes every copy by the converted currency list. When pClearOld is set, the legacy sources are
' wiped afterwards. Option Compare Text makes the name and empty-string comparisons
' case-insensitive.
Option Compare Text

Partial Friend Class clsConvertFees
    Dim comp As clsCompetition
    Dim exFG As clsFeeGroup
    Dim exFGHome As clsFeeGroup
    Friend Sub New(pComp As clsCompetition, Optional pClearOld As Boolean = True)
        comp = pComp

        With comp
            ' This runs before the validity check, so an aborted conversion still leaves the new
            ' fee lists empty rather than partly filled.
            clearNew()

            If .MediumList.Count = 0 OrElse .MediumList(0).ClassList.Count = 0 Then
                MsgBox("Unable to convert fees -  missing medium or class")
                Exit Sub
            End If

            Dim cCode As String = getCountryData(optClubHomeCountry).ppCode

            ' Either group may be absent; offers checks each for Nothing and leaves the matching
            ' fee unset.
            exFG = .FeeGroupList.Find(Function(f) f.Name = "AA")
            exFGHome = .FeeGroupList.Find(Function(f) f.Name = "AA" & cCode)

            ccy()
            exhibitionFees(cCode)
            offers()
            otherFees()
            groupDiscount()

            .PayByPayPal = comp.PPAccount <> ""

            If pClearOld Then clearOld()


        End With


    End Sub

    Private Sub ccy()
        With comp
            ' The legacy currency collections are 1-based, so i tracks the position of s and pairs
            ' each symbol with the code at the same position; CCYCodes needs at least as many
            ' items as CCYSymbols.
            Dim i As Integer = 1
            For Each s As String In comp.CCYSymbols
                .CCYList.Add(New clsCCY(Nothing))
                With .CCYList(.CCYList.Count - 1)
                    .Symbol = comp.CCYSymbols(i)
                    .Code = comp.CCYCodes(i)
                End With
                i += 1
            Next

        End With
    End Sub
    Private Sub offers()
        With comp
            ' Slots with empty English text are skipped, so offers 1 and 3 without 2 give two
            ' entries.
            For i As Integer = 1 To 3
                Dim ot As String = .getProperty("Offer" & i & "Text")
                If ot <> "" Then
                    .OfferList.Add(New clsOffer(comp))
                    With .OfferList(.OfferList.Count - 1)
                        .Text = ot
                        .Text_de = comp.getProperty("Offer" & i & "Text_de")
                        .Text_fr = comp.getProperty("Offer" & i & "Text_fr")
                        .Text_tr = comp.getProperty("Offer" & i & "Text_tr")

                        Dim col As New Collection
                        If exFG IsNot Nothing Then
                            exFG.getProperty("FeeOffer" & i, col)
                            copyFees(col, .Fee)
                        End If

                        If exFGHome IsNot Nothing Then
                            exFGHome.getProperty("FeeOffer" & i, col)
                            copyFees(col, .FeeHome)
                        End If

                    End With
                End If
            Next
        End With


    End Sub
    Private Sub groupDiscount()
        With comp
            ' A zero or negative threshold means no discount; otherwise the single entry is index
            ' 0 because clearNew emptied the list.
            If .GroupFeeThreshold > 0 Then
                .GroupFeeList.Add(New clsGroupFee(Nothing))
                With .GroupFeeList(0)
                    .Threshold = comp.GroupFeeThreshold
                    .Limit = comp.GroupFeeLimit
                    .Discount = comp.GroupFeeDiscount
                End With
            End If
        End With


    End Sub

    ''' <summary>
    ''' Copies by position, only up to the converted currency count: with three currencies and two
    ''' source amounts, positions 1 and 2 are set and position 3 is left as it was.
    ''' </summary>
    Private Sub copyFees(fromcol As Collection, ByRef toCol As Collection)
        For c As Integer = 1 To comp.CCYList.Count
            If c <= fromcol.Count Then
                toCol.setItem(c, fromcol(c))
            End If
        Next

    End Sub

    Private Sub clearNew()
        With comp
            .FeeFirst.Clear()
            .FeeClass.Clear()
            .FeeMin.Clear()
            .FeeMax.Clear()
            .FeeSupplement.Clear()
            .FeePrintAny.Clear()
            .FeePrintOne.Clear()
            .FeePrintAnyHome.Clear()
            .FeePrintOneHome.Clear()
            .CCYList.Clear()
            .OfferList.Clear()
            .GroupFeeList.Clear()

        End With
    End Sub

    ''' <summary>
    ''' After this the legacy sources are empty, so a second conversion would find nothing to read.
    ''' </summary>
    Private Sub clearOld()
        With comp
            .CCYSymbols.Clear()
            .CCYCodes.Clear()

            .FeeGroupList.Clear()
            For Each m In .MediumList
                m.FeeGroupList.Clear()
                For Each c In m.ClassList
                    c.FeeGroupList.Clear()
                Next
            Next

            For i As Integer = 1 To 3
                comp.setProperty("Offer" & i & "Text", "")
                comp.setProperty("Offer" & i & "Text_de", "")
                comp.setProperty("Offer" & i & "Text_fr", "")
                comp.setProperty("Offer" & i & "Text_tr", "")
            Next
            .GroupFeeThreshold = 0
            .GroupFeeLimit = 0
            .GroupFeeDiscount = 0
        End With
    End Sub


End Class
