Option Compare Text

Partial Module modSupportedFields

    ''' <summary>
    ''' Describes the Spanish optional-question setting. Every get function in this module answers
    ''' the same one-letter codes: N name, V current value, F data type, P sample, T table, H
    ''' heading, E description.
    ''' </summary>
    Private Function getInterestText_es(ByVal type As String, Optional source As Object = Nothing) As String
        ' Option Compare Text makes these Case labels case-insensitive, so "v" selects the value
        ' just as "V" does.
        Select Case type
            ' The name returned for "N" equals the currComp property read under "V". Keep them in
            ' step if the property is renamed.
            Case "N" 'name
                getInterestText_es = "InterestText_es"

            Case "V" 'value
                ' The type code passed to getFieldValue must match the one returned for "F" below,
                ' so the value is formatted as the declared type. Change both together.
                getInterestText_es = getFieldValue(currComp.InterestText_es, "ST")

            Case "F" 'type
                getInterestText_es = "ST"

            Case "P" 'sample
                ' For text settings the sample is simply the setting name.
                getInterestText_es = "InterestText_es"

            Case "T" 'table
                ' Table codes are set per setting and do not follow the language suffix.
                ' Offer3Text returns "X" while Offer3Text_de returns "E", so copy the code of the
                ' setting being described, not a neighbour's.
                getInterestText_es = "X"

            Case "H" 'heading
                getInterestText_es = "Interest Text _es"

            Case "E" 'description
                getInterestText_es = "Text for the optional question on the last page of web entry - in Spanish"

            ' Any other code gives an empty string instead of raising an error. An unknown code
            ' therefore looks the same to a caller as a setting with nothing to say.
            Case Else
                getInterestText_es = ""
        End Select
    End Function

    Private Function getInterestText_tr(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getInterestText_tr = "InterestText_tr"

            Case "V" 'value
                getInterestText_tr = getFieldValue(currComp.InterestText_tr, "ST")

            Case "F" 'type
                getInterestText_tr = "ST"

            Case "P" 'sample
                getInterestText_tr = "InterestText_tr"

            Case "T" 'table
                getInterestText_tr = "X"

            Case "H" 'heading
                getInterestText_tr = "Interest Text _tr"

            Case "E" 'description
                getInterestText_tr = "Text for the optional question on the last page of web entry - in Turkish"

            Case Else
                getInterestText_tr = ""
        End Select
    End Function

    ''' <summary>
    ''' English text of the first offer; the language variants below carry a two-letter suffix in
    ''' their names.
    ''' </summary>
    Private Function getOffer1Text(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer1Text = "Offer1Text"

            Case "V" 'value
                getOffer1Text = getFieldValue(currComp.Offer1Text, "ST")

            Case "F" 'type
                getOffer1Text = "ST"

            Case "P" 'sample
                getOffer1Text = "Offer1Text"

            Case "T" 'table
                getOffer1Text = "E"

            Case "H" 'heading
                getOffer1Text = "Offer 1 Text"

            Case "E" 'description
                getOffer1Text = "Text for the optional first offer for purchase during web entry - in English"

            Case Else
                getOffer1Text = ""
        End Select
    End Function

    ''' <summary>
    ''' German variant of the first offer. The heading is the same as the English one; only the
    ''' name, value, sample and description carry the language.
    ''' </summary>
    Private Function getOffer1Text_de(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer1Text_de = "Offer1Text_de"

            Case "V" 'value
                getOffer1Text_de = getFieldValue(currComp.Offer1Text_de, "ST")

            Case "F" 'type
                getOffer1Text_de = "ST"

            Case "P" 'sample
                getOffer1Text_de = "Offer1Text_de"

            Case "T" 'table
                getOffer1Text_de = "X"

            Case "H" 'heading
                getOffer1Text_de = "Offer 1 Text"

            Case "E" 'description
                getOffer1Text_de = "Text for the optional first offer for purchase during web entry - in German"

            Case Else
                getOffer1Text_de = ""
        End Select
    End Function

    Private Function getOffer1Text_fr(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer1Text_fr = "Offer1Text_fr"

            Case "V" 'value
                getOffer1Text_fr = getFieldValue(currComp.Offer1Text_fr, "ST")

            Case "F" 'type
                getOffer1Text_fr = "ST"

            Case "P" 'sample
                getOffer1Text_fr = "Offer1Text_fr"

            Case "T" 'table
                getOffer1Text_fr = "X"

            Case "H" 'heading
                getOffer1Text_fr = "Offer 1 Text"

            Case "E" 'description
                getOffer1Text_fr = "Text for the optional first offer for purchase during web entry - in French"

            Case Else
                getOffer1Text_fr = ""
        End Select
    End Function

    Private Function getOffer1Text_it(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer1Text_it = "Offer1Text_it"

            Case "V" 'value
                getOffer1Text_it = getFieldValue(currComp.Offer1Text_it, "ST")

            Case "F" 'type
                getOffer1Text_it = "ST"

            Case "P" 'sample
                getOffer1Text_it = "Offer1Text_it"

            Case "T" 'table
                getOffer1Text_it = "X"

            Case "H" 'heading
                getOffer1Text_it = "Offer 1 Text"

            Case "E" 'description
                getOffer1Text_it = "Text for the optional first offer for purchase during web entry - in Italian"

            Case Else
                getOffer1Text_it = ""
        End Select
    End Function

    Private Function getOffer1Text_es(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer1Text_es = "Offer1Text_es"

            Case "V" 'value
                getOffer1Text_es = getFieldValue(currComp.Offer1Text_es, "ST")

            Case "F" 'type
                getOffer1Text_es = "ST"

            Case "P" 'sample
                getOffer1Text_es = "Offer1Text_es"

            Case "T" 'table
                getOffer1Text_es = "X"

            Case "H" 'heading
                getOffer1Text_es = "Offer 1 Text"

            Case "E" 'description
                getOffer1Text_es = "Text for the optional first offer for purchase during web entry - in Spanish"

            Case Else
                getOffer1Text_es = ""
        End Select
    End Function

    Private Function getOffer1Text_tr(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer1Text_tr = "Offer1Text_tr"

            Case "V" 'value
                getOffer1Text_tr = getFieldValue(currComp.Offer1Text_tr, "ST")

            Case "F" 'type
                getOffer1Text_tr = "ST"

            Case "P" 'sample
                getOffer1Text_tr = "Offer1Text_tr"

            Case "T" 'table
                getOffer1Text_tr = "X"

            Case "H" 'heading
                getOffer1Text_tr = "Offer 1 Text"

            Case "E" 'description
                getOffer1Text_tr = "Text for the optional first offer for purchase during web entry - in Turkish"

            Case Else
                getOffer1Text_tr = ""
        End Select
    End Function

    ''' <summary>
    ''' English text of the second offer. Its table code is "E", like Offer1Text.
    ''' </summary>
    Private Function getOffer2Text(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer2Text = "Offer2Text"

            Case "V" 'value
                getOffer2Text = getFieldValue(currComp.Offer2Text, "ST")

            Case "F" 'type
                getOffer2Text = "ST"

            Case "P" 'sample
                getOffer2Text = "Offer2Text"

            Case "T" 'table
                getOffer2Text = "E"

            Case "H" 'heading
                getOffer2Text = "Offer 2 Text"

            Case "E" 'description
                getOffer2Text = "Text for the optional second offer for purchase during web entry - in English"

            Case Else
                getOffer2Text = ""
        End Select
    End Function

    Private Function getOffer2Text_de(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer2Text_de = "Offer2Text_de"

            Case "V" 'value
                getOffer2Text_de = getFieldValue(currComp.Offer2Text_de, "ST")

            Case "F" 'type
                getOffer2Text_de = "ST"

            Case "P" 'sample
                getOffer2Text_de = "Offer2Text_de"

            Case "T" 'table
                getOffer2Text_de = "X"

            Case "H" 'heading
                getOffer2Text_de = "Offer 2 Text"

            Case "E" 'description
                getOffer2Text_de = "Text for the optional second offer for purchase during web entry - in German"

            Case Else
                getOffer2Text_de = ""
        End Select
    End Function

    Private Function getOffer2Text_fr(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer2Text_fr = "Offer2Text_fr"

            Case "V" 'value
                getOffer2Text_fr = getFieldValue(currComp.Offer2Text_fr, "ST")

            Case "F" 'type
                getOffer2Text_fr = "ST"

            Case "P" 'sample
                getOffer2Text_fr = "Offer2Text_fr"

            Case "T" 'table
                getOffer2Text_fr = "X"

            Case "H" 'heading
                getOffer2Text_fr = "Offer 2 Text"

            Case "E" 'description
                getOffer2Text_fr = "Text for the optional second offer for purchase during web entry - in French"

            Case Else
                getOffer2Text_fr = ""
        End Select
    End Function

    Private Function getOffer2Text_it(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer2Text_it = "Offer2Text_it"

            Case "V" 'value
                getOffer2Text_it = getFieldValue(currComp.Offer2Text_it, "ST")

            Case "F" 'type
                getOffer2Text_it = "ST"

            Case "P" 'sample
                getOffer2Text_it = "Offer2Text_it"

            Case "T" 'table
                getOffer2Text_it = "X"

            Case "H" 'heading
                getOffer2Text_it = "Offer 2 Text"

            Case "E" 'description
                getOffer2Text_it = "Text for the optional second offer for purchase during web entry - in Italian"

            Case Else
                getOffer2Text_it = ""
        End Select
    End Function

    Private Function getOffer2Text_es(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer2Text_es = "Offer2Text_es"

            Case "V" 'value
                getOffer2Text_es = getFieldValue(currComp.Offer2Text_es, "ST")

            Case "F" 'type
                getOffer2Text_es = "ST"

            Case "P" 'sample
                getOffer2Text_es = "Offer2Text_es"

            Case "T" 'table
                getOffer2Text_es = "X"

            Case "H" 'heading
                getOffer2Text_es = "Offer 2 Text"

            Case "E" 'description
                getOffer2Text_es = "Text for the optional second offer for purchase during web entry - in Spanish"

            Case Else
                getOffer2Text_es = ""
        End Select
    End Function

    Private Function getOffer2Text_tr(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer2Text_tr = "Offer2Text_tr"

            Case "V" 'value
                getOffer2Text_tr = getFieldValue(currComp.Offer2Text_tr, "ST")

            Case "F" 'type
                getOffer2Text_tr = "ST"

            Case "P" 'sample
                getOffer2Text_tr = "Offer2Text_tr"

            Case "T" 'table
                getOffer2Text_tr = "X"

            Case "H" 'heading
                getOffer2Text_tr = "Offer 2 Text"

            Case "E" 'description
                getOffer2Text_tr = "Text for the optional second offer for purchase during web entry - in Turkish"

            Case Else
                getOffer2Text_tr = ""
        End Select
    End Function

    ''' <summary>
    ''' English text of the third offer. Its table code is "X", unlike the first two offers.
    ''' </summary>
    Private Function getOffer3Text(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer3Text = "Offer3Text"

            Case "V" 'value
                getOffer3Text = getFieldValue(currComp.Offer3Text, "ST")

            Case "F" 'type
                getOffer3Text = "ST"

            Case "P" 'sample
                getOffer3Text = "Offer3Text"

            Case "T" 'table
                getOffer3Text = "X"

            Case "H" 'heading
                getOffer3Text = "Offer 3 Text"

            Case "E" 'description
                getOffer3Text = "Text for the optional third offer for purchase during web entry - in English"

            Case Else
                getOffer3Text = ""
        End Select
    End Function

    Private Function getOffer3Text_de(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer3Text_de = "Offer3Text_de"

            Case "V" 'value
                getOffer3Text_de = getFieldValue(currComp.Offer3Text_de, "ST")

            Case "F" 'type
                getOffer3Text_de = "ST"

            Case "P" 'sample
                getOffer3Text_de = "Offer3Text_de"

            Case "T" 'table
                getOffer3Text_de = "E"

            Case "H" 'heading
                getOffer3Text_de = "Offer 3 Text"

            Case "E" 'description
                getOffer3Text_de = "Text for the optional third offer for purchase during web entry - in German"

            Case Else
                getOffer3Text_de = ""
        End Select
    End Function

    Private Function getOffer3Text_fr(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer3Text_fr = "Offer3Text_fr"

            Case "V" 'value
                getOffer3Text_fr = getFieldValue(currComp.Offer3Text_fr, "ST")

            Case "F" 'type
                getOffer3Text_fr = "ST"

            Case "P" 'sample
                getOffer3Text_fr = "Offer3Text_fr"

            Case "T" 'table
                getOffer3Text_fr = "X"

            Case "H" 'heading
                getOffer3Text_fr = "Offer 3 Text"

            Case "E" 'description
                getOffer3Text_fr = "Text for the optional third offer for purchase during web entry - in French"

            Case Else
                getOffer3Text_fr = ""
        End Select
    End Function

    Private Function getOffer3Text_it(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer3Text_it = "Offer3Text_it"

            Case "V" 'value
                getOffer3Text_it = getFieldValue(currComp.Offer3Text_it, "ST")

            Case "F" 'type
                getOffer3Text_it = "ST"

            Case "P" 'sample
                getOffer3Text_it = "Offer3Text_it"

            Case "T" 'table
                getOffer3Text_it = "X"

            Case "H" 'heading
                getOffer3Text_it = "Offer 3 Text"

            Case "E" 'description
                getOffer3Text_it = "Text for the optional third offer for purchase during web entry - in Italian"

            Case Else
                getOffer3Text_it = ""
        End Select
    End Function

    Private Function getOffer3Text_es(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer3Text_es = "Offer3Text_es"

            Case "V" 'value
                getOffer3Text_es = getFieldValue(currComp.Offer3Text_es, "ST")

            Case "F" 'type
                getOffer3Text_es = "ST"

            Case "P" 'sample
                getOffer3Text_es = "Offer3Text_es"

            Case "T" 'table
                getOffer3Text_es = "X"

            Case "H" 'heading
                getOffer3Text_es = "Offer 3 Text"

            Case "E" 'description
                getOffer3Text_es = "Text for the optional third offer for purchase during web entry - in Spanish"

            Case Else
                getOffer3Text_es = ""
        End Select
    End Function

    Private Function getOffer3Text_tr(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getOffer3Text_tr = "Offer3Text_tr"

            Case "V" 'value
                getOffer3Text_tr = getFieldValue(currComp.Offer3Text_tr, "ST")

            Case "F" 'type
                getOffer3Text_tr = "ST"

            Case "P" 'sample
                getOffer3Text_tr = "Offer3Text_tr"

            Case "T" 'table
                getOffer3Text_tr = "X"

            Case "H" 'heading
                getOffer3Text_tr = "Offer 3 Text"

            Case "E" 'description
                getOffer3Text_tr = "Text for the optional third offer for purchase during web entry - in Turkish"

            Case Else
                getOffer3Text_tr = ""
        End Select
    End Function

    ''' <summary>
    ''' Integer count; the sample "9999" shows room for up to four digits. For example, with a
    ''' threshold of 5, a group of 5 or more entrants qualifies.
    ''' </summary>
    Private Function getGroupFeeThreshold(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getGroupFeeThreshold = "GroupFeeThreshold"

            Case "V" 'value
                getGroupFeeThreshold = getFieldValue(currComp.GroupFeeThreshold, "IN")

            Case "F" 'type
                getGroupFeeThreshold = "IN"

            Case "P" 'sample
                getGroupFeeThreshold = "9999"

            Case "T" 'table
                getGroupFeeThreshold = "E"

            Case "H" 'heading
                getGroupFeeThreshold = "Group Fee Threshold"

            Case "E" 'description
                ' The trailing space is part of the returned description text.
                getGroupFeeThreshold = "The minimum number of entrants in a group to qualify for a fee discount "

            Case Else
                getGroupFeeThreshold = ""
        End Select
    End Function

    ''' <summary>
    ''' Held as a percentage rather than a fraction, with the "SI" type used for both value and type
    ''' code. For example, 12.5 means 12.5% off, so a fee of 40.00 becomes 35.00. The sample "99.99"
    ''' allows two decimals.
    ''' </summary>
    Private Function getGroupFeeDiscount(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getGroupFeeDiscount = "GroupFeeDiscount"

            Case "V" 'value
                getGroupFeeDiscount = getFieldValue(currComp.GroupFeeDiscount, "SI")

            Case "F" 'type
                getGroupFeeDiscount = "SI"

            Case "P" 'sample
                getGroupFeeDiscount = "99.99"

            Case "T" 'table
                getGroupFeeDiscount = "E"

            Case "H" 'heading
                getGroupFeeDiscount = "Group Fee Discount"

            Case "E" 'description
                getGroupFeeDiscount = "The fee discount percentage for quaifying groups"

            Case Else
                getGroupFeeDiscount = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean setting. Its sample is whatever _trueValue holds, not a fixed literal.
    ''' </summary>
    Private Function getGroupExcludeMember(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getGroupExcludeMember = "GroupExcludeMember"

            Case "V" 'value
                getGroupExcludeMember = getFieldValue(currComp.GroupExcludeMember, "BO")

            Case "F" 'type
                getGroupExcludeMember = "BO"

            Case "P" 'sample
                ' This is Nothing if _trueValue has not been assigned.
                getGroupExcludeMember = _trueValue

            Case "T" 'table
                getGroupExcludeMember = "X"

            Case "H" 'heading
                getGroupExcludeMember = "Group Exclude Member"

            Case "E" 'description
                getGroupExcludeMember = "If True exclude members of your organisation from qualifying for a group discount"

            Case Else
                getGroupExcludeMember = ""
        End Select
    End Function

    ''' <summary>
    ''' Theme is stored as plain text. As with the offer and question texts, the sample is the
    ''' setting name itself.
    ''' </summary>
    Private Function getTheme(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getTheme = "Theme"

            Case "V" 'value
                getTheme = getFieldValue(currComp.Theme, "ST")

            Case "F" 'type
                getTheme = "ST"

            Case "P" 'sample
                getTheme = "Theme"

            Case "T" 'table
                getTheme = "X"

            Case "H" 'heading
                getTheme = "Theme"

            Case "E" 'description
                getTheme = "The web colour scheme etc"

            Case Else
                getTheme = ""
        End Select
    End Function

    ''' <summary>
    ''' Integer setting whose description gives the permitted range as zero to four. The
    ''' single-digit sample fits that width.
    ''' </summary>
    Private Function getMaxHonours(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getMaxHonours = "MaxHonours"

            Case "V" 'value
                getMaxHonours = getFieldValue(currComp.MaxHonours, "IN")

            Case "F" 'type
                getMaxHonours = "IN"

            Case "P" 'sample
                getMaxHonours = "9"

            Case "T" 'table
                getMaxHonours = "X"

            Case "H" 'heading
                getMaxHonours = "Max Honours"

            Case "E" 'description
                ' The "|" is returned as part of the description string.
                getMaxHonours = "The maximum number of photographic honours that an entrant can enter on the web|zero to four"

            Case Else
                getMaxHonours = ""
        End Select
    End Function

    ''' <summary>
    ''' Boolean setting. Its sample comes from _falseValue, the opposite default to
    ''' GroupExcludeMember's sample.
    ''' </summary>
    Private Function getPayByPayPal(ByVal type As String, Optional source As Object = Nothing) As String
        Select Case type
            Case "N" 'name
                getPayByPayPal = "PayByPayPal"

            Case "V" 'value
                getPayByPayPal = getFieldValue(currComp.PayByPayPal, "BO")

            Case "F" 'type
                getPayByPayPal = "BO"

            Case "P" 'sample
                getPayByPayPal = _falseValue

            Case "T" 'table
                getPayByPayPal = "E"

            Case "H" 'heading
                getPayByPayPal = "Pay by PayPal"

            Case "E" 'description
                getPayByPayPal = "True if entrants can pay using PayPal"

            Case Else
                getPayByPayPal = ""
        End Select
    End Function

End Module
