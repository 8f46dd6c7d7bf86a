Option Compare Text

Partial Module modSupportedFields

    ''' <summary>
    ''' Each field function answers one attribute of a single exportable field, chosen by type: N
    ''' column name, V current competition value, F data format, P sample value, T length class, H
    ''' display heading. Every field in this module follows the same six-case layout.
    ''' </summary>
    Private Function getInterestText_de(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        ' Under Option Compare Text these Select Case string matches ignore case, so "n" selects
        ' the same branch as "N".
        Select Case type
            Case "N"
                Return "InterestText_de"
            Case "V"
                ' The format code passed to getFieldValue must match the one returned for F, so
                ' the exported value and the declared format agree.
                Return getFieldValue(currComp.InterestText_de, "ST")
            Case "F"
                Return "ST"
            Case "P"
                ' For ST fields the sample value is the column name itself.
                Return "InterestText_de"
            Case "T"
                Return "X"
            Case "H"
                ' The heading is the column name with a space before each capital, digit run and
                ' underscore. For example, InterestText_de becomes "Interest Text _de".
                Return "Interest Text _de"
            ' An unrecognised type code yields an empty string rather than an error, so callers
            ' cannot tell a bad code from an empty attribute.
            Case Else
                Return ""
        End Select
    End Function
    Private Function getInterestText_fr(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "InterestText_fr"
            Case "V"
                Return getFieldValue(currComp.InterestText_fr, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "InterestText_fr"
            Case "T"
                Return "X"
            Case "H"
                Return "Interest Text _fr"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getInterestText_it(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "InterestText_it"
            Case "V"
                Return getFieldValue(currComp.InterestText_it, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "InterestText_it"
            Case "T"
                Return "X"
            Case "H"
                Return "Interest Text _it"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getInterestText_es(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "InterestText_es"
            Case "V"
                Return getFieldValue(currComp.InterestText_es, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "InterestText_es"
            Case "T"
                Return "X"
            Case "H"
                Return "Interest Text _es"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' The base (unsuffixed) offer text has no language suffix, unlike the _de, _fr, _it and _es
    ''' variants that follow.
    ''' </summary>
    Private Function getOffer1Text(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer1Text"
            Case "V"
                Return getFieldValue(currComp.Offer1Text, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer1Text"
            Case "T"
                ' Length class here is "E". The language variants of this field use "X".
                Return "E"
            Case "H"
                Return "Offer 1 Text"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getOffer1Text_de(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer1Text_de"
            Case "V"
                Return getFieldValue(currComp.Offer1Text_de, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer1Text_de"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 1 Text _de"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getOffer1Text_fr(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer1Text_fr"
            Case "V"
                Return getFieldValue(currComp.Offer1Text_fr, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer1Text_fr"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 1 Text _fr"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getOffer1Text_it(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer1Text_it"
            Case "V"
                Return getFieldValue(currComp.Offer1Text_it, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer1Text_it"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 1 Text _it"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getOffer1Text_es(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer1Text_es"
            Case "V"
                Return getFieldValue(currComp.Offer1Text_es, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer1Text_es"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 1 Text _es"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getOffer2Text(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer2Text"
            Case "V"
                Return getFieldValue(currComp.Offer2Text, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer2Text"
            Case "T"
                ' Same length class as Offer1Text.
                Return "E"
            Case "H"
                Return "Offer 2 Text"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getOffer2Text_de(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer2Text_de"
            Case "V"
                Return getFieldValue(currComp.Offer2Text_de, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer2Text_de"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 2 Text _de"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getOffer2Text_fr(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer2Text_fr"
            Case "V"
                Return getFieldValue(currComp.Offer2Text_fr, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer2Text_fr"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 2 Text _fr"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getOffer2Text_it(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer2Text_it"
            Case "V"
                Return getFieldValue(currComp.Offer2Text_it, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer2Text_it"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 2 Text _it"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getOffer2Text_es(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer2Text_es"
            Case "V"
                Return getFieldValue(currComp.Offer2Text_es, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer2Text_es"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 2 Text _es"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getOffer3Text(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer3Text"
            Case "V"
                Return getFieldValue(currComp.Offer3Text, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer3Text"
            Case "T"
                ' Unlike Offer1Text and Offer2Text, this unsuffixed offer text uses length class
                ' "X".
                Return "X"
            Case "H"
                Return "Offer 3 Text"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getOffer3Text_de(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer3Text_de"
            Case "V"
                Return getFieldValue(currComp.Offer3Text_de, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer3Text_de"
            Case "T"
                ' Among the Offer3Text language variants, only this one uses "E".
                Return "E"
            Case "H"
                Return "Offer 3 Text _de"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getOffer3Text_fr(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer3Text_fr"
            Case "V"
                Return getFieldValue(currComp.Offer3Text_fr, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer3Text_fr"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 3 Text _fr"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getOffer3Text_it(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer3Text_it"
            Case "V"
                Return getFieldValue(currComp.Offer3Text_it, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer3Text_it"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 3 Text _it"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getOffer3Text_es(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Offer3Text_es"
            Case "V"
                Return getFieldValue(currComp.Offer3Text_es, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Offer3Text_es"
            Case "T"
                Return "X"
            Case "H"
                Return "Offer 3 Text _es"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getGroupFeeThreshold(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "GroupFeeThreshold"
            Case "V"
                ' The value is read as an IN value, so the "IN" code here and under F must change
                ' together if the field's type changes.
                Return getFieldValue(currComp.GroupFeeThreshold, "IN")
            Case "F"
                Return "IN"
            Case "P"
                ' A four-digit sample is used for every IN field in this module.
                Return "9999"
            Case "T"
                Return "E"
            Case "H"
                Return "Group Fee Threshold"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getGroupFeeDiscount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "GroupFeeDiscount"
            Case "V"
                ' This is the only SI field here, and its sample below has a decimal point.
                Return getFieldValue(currComp.GroupFeeDiscount, "SI")
            Case "F"
                Return "SI"
            Case "P"
                ' The sample carries two decimals, so it shows the expected shape of the exported
                ' number rather than a real discount.
                Return "99.99"
            Case "T"
                Return "E"
            Case "H"
                Return "Group Fee Discount"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getGroupExcludeMember(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "GroupExcludeMember"
            Case "V"
                ' BO values go through getFieldValue with "BO", the same code returned for F.
                Return getFieldValue(currComp.GroupExcludeMember, "BO")
            Case "F"
                Return "BO"
            Case "P"
                ' The sample is whatever _trueValue holds when this is called, not a fixed
                ' literal.
                Return _trueValue
            Case "T"
                Return "X"
            Case "H"
                Return "Group Exclude Member"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getTheme(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "Theme"
            Case "V"
                Return getFieldValue(currComp.Theme, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "Theme"
            Case "T"
                Return "X"
            Case "H"
                Return "Theme"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getMaxHonours(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "MaxHonours"
            Case "V"
                Return getFieldValue(currComp.MaxHonours, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "X"
            Case "H"
                Return "Max Honours"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getMaxTextLength(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "MaxTextLength"
            Case "V"
                Return getFieldValue(currComp.MaxTextLength, "IN")
            Case "F"
                Return "IN"
            Case "P"
                Return "9999"
            Case "T"
                Return "X"
            Case "H"
                Return "Max Text Length"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getPayByPayPal(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PayByPayPal"
            Case "V"
                Return getFieldValue(currComp.PayByPayPal, "BO")
            Case "F"
                Return "BO"
            Case "P"
                ' The PayByPayPal and PayByOther samples use _falseValue, while PayByCash and
                ' GroupExcludeMember use _trueValue.
                Return _falseValue
            Case "T"
                Return "E"
            Case "H"
                Return "Pay By Pay Pal"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getPayByCash(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PayByCash"
            Case "V"
                Return getFieldValue(currComp.PayByCash, "BO")
            Case "F"
                Return "BO"
            Case "P"
                Return _trueValue
            Case "T"
                Return "E"
            Case "H"
                Return "Pay By Cash"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getPayByOther(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PayByOther"
            Case "V"
                Return getFieldValue(currComp.PayByOther, "BO")
            Case "F"
                Return "BO"
            Case "P"
                Return _falseValue
            Case "T"
                Return "E"
            Case "H"
                Return "Pay By Other"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getPPAccount(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PPAccount"
            Case "V"
                Return getFieldValue(currComp.PPAccount, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "PPAccount"
            Case "T"
                Return "X"
            Case "H"
                ' Each capital letter starts a new word in the heading, so PPAccount becomes "P P
                ' Account".
                Return "P P Account"
            Case Else
                Return ""
        End Select
    End Function
    Private Function getPPReceiver(ByVal type As String, Optional ByVal source As Object = Nothing) As String
        Select Case type
            Case "N"
                Return "PPReceiver"
            Case "V"
                Return getFieldValue(currComp.PPReceiver, "ST")
            Case "F"
                Return "ST"
            Case "P"
                Return "PPReceiver"
            Case "T"
                Return "X"
            Case "H"
                ' Same capital-splitting rule as PPAccount: PPReceiver becomes "P P Receiver".
                Return "P P Receiver"
            Case Else
                Return ""
        End Select
    End Function
End Module
