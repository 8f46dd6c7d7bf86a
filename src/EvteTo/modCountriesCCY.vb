' Holds the country tables used to build selection lists, choose a currency and look up countries
' by code, plus a language picker pair and a renamer for PSA imports. Four private lists are
' filled the first time they are read and then reused: six UK regions, a United Kingdom group, the
' EuroList group and all other countries. allCountries joins them. For a display list it also
' reorders them by settings on currComp, while getCountryData, getCCY and findCountryByCode all
' search the plain join. Option Compare Text makes each = and Select Case string test here
' case-insensitive, but it does not change String.Replace or Array.IndexOf.
Option Compare Text

Module modCountriesCCY
    Friend Const cLitAllCountries As String = "Default country"

#Region "countries"

    ''' <summary>
    ''' Cache for the region entries. Like the other three caches it starts empty and is filled only
    ''' by its property getter, so reading the backing field before the property has run gives an
    ''' empty list.
    ''' </summary>
    Private _GBList As New List(Of clsCountry)
    Public ReadOnly Property GBList() As List(Of clsCountry)
        Get
            ' Lazy fill: the list is built only while it is empty, so the first read populates it
            ' and later reads return the same List instance. A caller that adds to or removes from
            ' the returned list changes it for everyone; a caller that clears it causes a rebuild
            ' on the next read.
            If _GBList.Count = 0 Then
                With _GBList
                    ' Only these region entries and the UKList entries are built with True as the
                    ' fourth argument.
                    .Add(New clsCountry("England", "GB", 44, True, False))
                    .Add(New clsCountry("Scotland", "GB", 44, True, False))
                    .Add(New clsCountry("Wales", "GB", 44, True, False))
                    .Add(New clsCountry("Northern Ireland", "GB", 44, True, False))
                    .Add(New clsCountry("Channel Islands", "GB", 44, True, False))
                    .Add(New clsCountry("Isle of Man", "GB", 44, True, False))
                End With
            End If
            Return (_GBList)
        End Get
    End Property

    Private _UKList As New List(Of clsCountry)
    Public ReadOnly Property UKList() As List(Of clsCountry)
        Get
            ' Alternative UK grouping: one United Kingdom entry, plus Channel Islands and Isle of
            ' Man as separate objects from the GBList ones. allCountries adds GBList or UKList to
            ' a list, never both, so those two names appear once in any list it returns.
            If _UKList.Count = 0 Then
                With _UKList
                    .Add(New clsCountry("United Kingdom", "GB", 44, True, False))
                    .Add(New clsCountry("Channel Islands", "GB", 44, True, False))
                    .Add(New clsCountry("Isle of Man", "GB", 44, True, False))
                End With
            End If
            Return (_UKList)
        End Get
    End Property

    ''' <summary>
    ''' Every entry here, and no entry in the other lists, passes True as the fifth argument. In the
    ''' plain join this group sits between GBList and otherCountryList.
    ''' </summary>
    Private _EuroList As New List(Of clsCountry)
    Public ReadOnly Property EuroList() As List(Of clsCountry)
        Get
            If _EuroList.Count = 0 Then
                With _EuroList
                    .Add(New clsCountry("Andorra", "AD", 376, False, True))
                    .Add(New clsCountry("Austria", "AT", 43, False, True))
                    .Add(New clsCountry("Belgium", "BE", 32, False, True))
                    .Add(New clsCountry("Cyprus", "CY", 357, False, True))
                    .Add(New clsCountry("Estonia", "EE", 372, False, True))
                    .Add(New clsCountry("Finland", "FI", 358, False, True))
                    .Add(New clsCountry("France", "FR", 33, False, True))
                    .Add(New clsCountry("Germany", "DE", 49, False, True))
                    .Add(New clsCountry("Greece", "GR", 30, False, True))
                    .Add(New clsCountry("Ireland", "IE", 353, False, True))
                    .Add(New clsCountry("Italy", "IT", 39, False, True))
                    .Add(New clsCountry("Kosovo", "XK", 281, False, True))
                    .Add(New clsCountry("Luxembourg", "LU", 352, False, True))
                    .Add(New clsCountry("Malta", "MT", 356, False, True))
                    .Add(New clsCountry("Monaco", "MC", 377, False, True))
                    .Add(New clsCountry("Netherlands", "NL", 31, False, True))
                    .Add(New clsCountry("Portugal", "PT", 351, False, True))
                    .Add(New clsCountry("San Marino", "SM", 378, False, True))
                    .Add(New clsCountry("Slovakia", "SK", 421, False, True))
                    .Add(New clsCountry("Slovenia", "SI", 386, False, True))
                    .Add(New clsCountry("Spain", "ES", 34, False, True))
                    .Add(New clsCountry("Vatican City", "VA", 39, False, True))
                End With
            End If
            Return (_EuroList)
        End Get
    End Property

    Private _otherCountryList As New List(Of clsCountry)
    Public ReadOnly Property otherCountryList() As List(Of clsCountry)
        Get
            ' Filled the same lazy way as the lists above. Some names share a code, so a code
            ' lookup returns whichever entry comes first in the joined order.
            If _otherCountryList.Count = 0 Then
                With _otherCountryList
                    .Add(New clsCountry("Afghanistan", "AF", 93, False, False))
                    .Add(New clsCountry("Albania", "AL", 355, False, False))
                    .Add(New clsCountry("Algeria", "DZ", 213, False, False))
                    .Add(New clsCountry("American Samoa", "AS", 1684, False, False))
                    .Add(New clsCountry("Angola", "AO", 244, False, False))
                    .Add(New clsCountry("Anguilla", "AI", 1264, False, False))
                    .Add(New clsCountry("Antarctica", "AQ", 672, False, False))
                    .Add(New clsCountry("Antigua and Barbuda", "AG", 1268, False, False))
                    .Add(New clsCountry("Argentina", "AR", 54, False, False))
                    .Add(New clsCountry("Armenia", "AM", 374, False, False))
                    .Add(New clsCountry("Aruba", "AW", 297, False, False))
                    .Add(New clsCountry("Ascension Island", "SH", 247, False, False))
                    .Add(New clsCountry("Australia", "AU", 61, False, False))
                    .Add(New clsCountry("Azerbaijan", "AZ", 994, False, False))
                    .Add(New clsCountry("Bahamas", "BS", 1242, False, False))
                    .Add(New clsCountry("Bahrain", "BH", 973, False, False))
                    .Add(New clsCountry("Bangladesh", "BD", 880, False, False))
                    .Add(New clsCountry("Barbados", "BB", 1246, False, False))
                    .Add(New clsCountry("Belarus", "BY", 375, False, False))
                    .Add(New clsCountry("Belize", "BZ", 501, False, False))
                    .Add(New clsCountry("Benin", "BJ", 229, False, False))
                    .Add(New clsCountry("Bermuda", "BM", 1441, False, False))
                    .Add(New clsCountry("Bhutan", "BT", 975, False, False))
                    .Add(New clsCountry("Bolivia", "BO", 591, False, False))
                    .Add(New clsCountry("Bosnia and Herzegovina", "BA", 387, False, False))
                    .Add(New clsCountry("Botswana", "BW", 267, False, False))
                    .Add(New clsCountry("Bouvet Island", "BV", 0, False, False))
                    .Add(New clsCountry("Brazil", "BR", 55, False, False))
                    .Add(New clsCountry("British Indian Ocean territory", "IO", 0, False, False))
                    .Add(New clsCountry("Brunei Darussalam", "BN", 673, False, False))
                    .Add(New clsCountry("Bulgaria", "BG", 359, False, False))
                    .Add(New clsCountry("Burkina Faso", "BF", 226, False, False))
                    .Add(New clsCountry("Burundi", "BI", 257, False, False))
                    .Add(New clsCountry("Cambodia", "KH", 855, False, False))
                    .Add(New clsCountry("Cameroon", "CM", 237, False, False))
                    .Add(New clsCountry("Canada", "CA", 1, False, False))
                    .Add(New clsCountry("Cape Verde", "CV", 238, False, False))
                    .Add(New clsCountry("Cayman Islands", "KY", 1345, False, False))
                    .Add(New clsCountry("Central African Republic", "CF", 236, False, False))
                    .Add(New clsCountry("Chad", "TD", 235, False, False))
                    .Add(New clsCountry("Chile", "CL", 56, False, False))
                    .Add(New clsCountry("China", "CN", 86, False, False))
                    .Add(New clsCountry("Christmas Island", "CX", 61, False, False))
                    .Add(New clsCountry("Cocos (Keeling) Islands", "CC", 61, False, False))
                    .Add(New clsCountry("Colombia", "CO", 57, False, False))
                    .Add(New clsCountry("Comoros", "KM", 269, False, False))
                    .Add(New clsCountry("Congo", "CG", 242, False, False))
                    .Add(New clsCountry("Congo, Democratic Republic", "CD", 243, False, False))
                    .Add(New clsCountry("Cook Islands", "CK", 682, False, False))
                    .Add(New clsCountry("Costa Rica", "CR", 506, False, False))
                    .Add(New clsCountry("Cote d'Ivoire (Ivory Coast)", "CI", 225, False, False))
                    .Add(New clsCountry("Croatia (Hrvatska)", "HR", 385, False, False))
                    .Add(New clsCountry("Cuba", "CU", 53, False, False))
                    .Add(New clsCountry("Czech Republic", "CZ", 420, False, False))
                    .Add(New clsCountry("Denmark", "DK", 45, False, False))
                    .Add(New clsCountry("Djibouti", "DJ", 253, False, False))
                    .Add(New clsCountry("Dominica", "DM", 1767, False, False))
                    .Add(New clsCountry("Dominican Republic", "DO", 1809, False, False))
                    .Add(New clsCountry("East Timor", "", 670, False, False))
                    .Add(New clsCountry("Ecuador", "EC", 593, False, False))
                    .Add(New clsCountry("Egypt", "EG", 20, False, False))
                    .Add(New clsCountry("El Salvador", "SV", 503, False, False))
                    .Add(New clsCountry("Equatorial Guinea", "GQ", 240, False, False))
                    .Add(New clsCountry("Eritrea", "ER", 291, False, False))
                    .Add(New clsCountry("Ethiopia", "ET", 251, False, False))
                    .Add(New clsCountry("Falkland Islands", "FK", 500, False, False))
                    .Add(New clsCountry("Faroe Islands", "FO", 298, False, False))
                    .Add(New clsCountry("Fiji", "FJ", 679, False, False))
                    .Add(New clsCountry("French Guiana", "GF", 594, False, False))
                    .Add(New clsCountry("French Polynesia", "PF", 689, False, False))
                    .Add(New clsCountry("French Southern Territories", "TF", 0, False, False))
                    .Add(New clsCountry("Gabon", "GA", 241, False, False))
                    .Add(New clsCountry("Gambia", "GM", 220, False, False))
                    .Add(New clsCountry("Georgia", "GE", 995, False, False))
                    .Add(New clsCountry("Ghana", "GH", 233, False, False))
                    .Add(New clsCountry("Gibraltar", "GI", 350, False, False))
                    .Add(New clsCountry("Greenland", "GL", 299, False, False))
                    .Add(New clsCountry("Grenada", "GD", 1473, False, False))
                    .Add(New clsCountry("Guadeloupe", "GP", 590, False, False))
                    .Add(New clsCountry("Guam", "GU", 1671, False, False))
                    .Add(New clsCountry("Guatemala", "GT", 502, False, False))
                    .Add(New clsCountry("Guinea", "GN", 224, False, False))
                    .Add(New clsCountry("Guinea-Bissau", "GW", 245, False, False))
                    .Add(New clsCountry("Guyana", "GY", 592, False, False))
                    .Add(New clsCountry("Haiti", "HT", 509, False, False))
                    .Add(New clsCountry("Heard and McDonald Islands", "HM", 0, False, False))
                    .Add(New clsCountry("Honduras", "HN", 504, False, False))
                    .Add(New clsCountry("Hong Kong", "HK", 852, False, False))
                    .Add(New clsCountry("Hungary", "HU", 36, False, False))
                    .Add(New clsCountry("Iceland", "IS", 354, False, False))
                    .Add(New clsCountry("India", "IN", 91, False, False))
                    .Add(New clsCountry("Indonesia", "ID", 62, False, False))
                    .Add(New clsCountry("Iran", "IR", 98, False, False))
                    .Add(New clsCountry("Iraq", "IQ", 964, False, False))
                    .Add(New clsCountry("Israel", "IL", 972, False, False))
                    .Add(New clsCountry("Jamaica", "JM", 1876, False, False))
                    .Add(New clsCountry("Japan", "JP", 81, False, False))
                    .Add(New clsCountry("Jordan", "JO", 962, False, False))
                    .Add(New clsCountry("Kazakhstan", "KZ", 7, False, False))
                    .Add(New clsCountry("Kenya", "KE", 254, False, False))
                    .Add(New clsCountry("Kiribati", "KI", 686, False, False))
                    ' Both this entry and North Korea carry KP, as do Korea (South) and South
                    ' Korea with KR. A display list shows both spellings, and
                    ' findCountryByCode("KP") returns this entry because it comes first.
                    .Add(New clsCountry("Korea (North)", "KP", 850, False, False))
                    .Add(New clsCountry("Korea (South)", "KR", 82, False, False))
                    .Add(New clsCountry("Kuwait", "KW", 965, False, False))
                    .Add(New clsCountry("Kyrgyzstan", "KG", 996, False, False))
                    .Add(New clsCountry("Lao People's Democratic Republic", "LA", 856, False, False))
                    .Add(New clsCountry("Latvia", "LV", 371, False, False))
                    .Add(New clsCountry("Lebanon", "LB", 961, False, False))
                    .Add(New clsCountry("Lesotho", "LS", 266, False, False))
                    .Add(New clsCountry("Liberia", "LR", 231, False, False))
                    .Add(New clsCountry("Libyan Arab Jamahiriya", "LY", 218, False, False))
                    .Add(New clsCountry("Liechtenstein", "LI", 423, False, False))
                    .Add(New clsCountry("Lithuania", "LT", 370, False, False))
                    .Add(New clsCountry("Macao", "MO", 853, False, False))
                    ' Shares MK with North Macedonia further down, so a code lookup for MK returns
                    ' this longer name.
                    .Add(New clsCountry("Macedonia, Former Yugoslav Republic Of", "MK", 389, False, False))
                    .Add(New clsCountry("Madagascar", "MG", 261, False, False))
                    .Add(New clsCountry("Malawi", "MW", 265, False, False))
                    .Add(New clsCountry("Malaysia", "MY", 60, False, False))
                    .Add(New clsCountry("Maldives", "MV", 960, False, False))
                    .Add(New clsCountry("Mali", "ML", 223, False, False))
                    .Add(New clsCountry("Marshall Islands", "MH", 692, False, False))
                    .Add(New clsCountry("Martinique", "MQ", 596, False, False))
                    .Add(New clsCountry("Mauritania", "MR", 222, False, False))
                    .Add(New clsCountry("Mauritius", "MU", 230, False, False))
                    .Add(New clsCountry("Mayotte", "YT", 262, False, False))
                    .Add(New clsCountry("Mexico", "MX", 52, False, False))
                    .Add(New clsCountry("Micronesia", "FM", 691, False, False))
                    .Add(New clsCountry("Moldova", "MD", 373, False, False))
                    .Add(New clsCountry("Mongolia", "MN", 976, False, False))
                    .Add(New clsCountry("Montenegro", "ME", 382, False, False))
                    .Add(New clsCountry("Montserrat", "MS", 1664, False, False))
                    .Add(New clsCountry("Morocco", "MA", 212, False, False))
                    .Add(New clsCountry("Mozambique", "MZ", 258, False, False))
                    .Add(New clsCountry("Myanmar", "MM", 95, False, False))
                    .Add(New clsCountry("Namibia", "NA", 264, False, False))
                    .Add(New clsCountry("Nauru", "NR", 674, False, False))
                    .Add(New clsCountry("Nepal", "NP", 977, False, False))
                    .Add(New clsCountry("Netherlands Antilles", "AN", 599, False, False))
                    .Add(New clsCountry("New Caledonia", "NC", 687, False, False))
                    .Add(New clsCountry("New Zealand", "NZ", 64, False, False))
                    .Add(New clsCountry("Nicaragua", "NI", 505, False, False))
                    .Add(New clsCountry("Niger", "NE", 227, False, False))
                    .Add(New clsCountry("Nigeria", "NG", 234, False, False))
                    .Add(New clsCountry("Niue", "NU", 683, False, False))
                    .Add(New clsCountry("Norfolk Island", "NF", 672, False, False))
                    .Add(New clsCountry("Northern Mariana Islands", "MP", 1670, False, False))
                    .Add(New clsCountry("North Korea", "KP", 850, False, False))
                    .Add(New clsCountry("Norway", "NO", 47, False, False))
                    .Add(New clsCountry("North Macedonia", "MK", 389, False, False))
                    .Add(New clsCountry("Oman", "OM", 968, False, False))
                    .Add(New clsCountry("Pakistan", "PK", 92, False, False))
                    .Add(New clsCountry("Palau", "PW", 680, False, False))
                    .Add(New clsCountry("Palestinian Territories", "PS", 970, False, False))
                    .Add(New clsCountry("Panama", "PA", 507, False, False))
                    .Add(New clsCountry("Papua New Guinea", "PG", 675, False, False))
                    .Add(New clsCountry("Paraguay", "PY", 595, False, False))
                    .Add(New clsCountry("Peru", "PE", 51, False, False))
                    .Add(New clsCountry("Philippines", "PH", 63, False, False))
                    .Add(New clsCountry("Pitcairn", "PN", 870, False, False))
                    .Add(New clsCountry("Poland", "PL", 48, False, False))
                    .Add(New clsCountry("Puerto Rico", "PR", 1, False, False))
                    .Add(New clsCountry("Qatar", "QA", 974, False, False))
                    .Add(New clsCountry("Reunion", "RE", 262, False, False))
                    .Add(New clsCountry("Romania", "RO", 40, False, False))
                    .Add(New clsCountry("Russian Federation", "RU", 7, False, False))
                    .Add(New clsCountry("Rwanda", "RW", 250, False, False))
                    ' Shares SH with Ascension Island, which comes earlier in the list, so
                    ' findCountryByCode("SH") never returns this entry.
                    .Add(New clsCountry("Saint Helena", "SH", 290, False, False))
                    .Add(New clsCountry("Saint Kitts and Nevis", "KN", 1869, False, False))
                    .Add(New clsCountry("Saint Lucia", "LC", 1758, False, False))
                    .Add(New clsCountry("Saint Pierre and Miquelon", "PM", 508, False, False))
                    .Add(New clsCountry("Saint Vincent and the Grenadines", "VC", 1784, False, False))
                    .Add(New clsCountry("Samoa", "WS", 685, False, False))
                    .Add(New clsCountry("Sao Tome and Principe", "ST", 239, False, False))
                    .Add(New clsCountry("Saudi Arabia", "SA", 966, False, False))
                    .Add(New clsCountry("Senegal", "SN", 221, False, False))
                    .Add(New clsCountry("Serbia", "CS", 381, False, False))
                    .Add(New clsCountry("Seychelles", "SC", 248, False, False))
                    .Add(New clsCountry("Sierra Leone", "SL", 232, False, False))
                    .Add(New clsCountry("Singapore", "SG", 65, False, False))
                    .Add(New clsCountry("Solomon Islands", "SB", 677, False, False))
                    .Add(New clsCountry("Somalia", "SO", 252, False, False))
                    .Add(New clsCountry("South Africa", "ZA", 27, False, False))
                    .Add(New clsCountry("South Korea", "KR", 82, False, False))
                    .Add(New clsCountry("South Georgia and the South Sandwich Islands", "GS", 500, False, False))
                    .Add(New clsCountry("Sri Lanka", "LK", 94, False, False))
                    .Add(New clsCountry("Sudan", "SD", 249, False, False))
                    .Add(New clsCountry("Suriname", "SR", 597, False, False))
                    .Add(New clsCountry("Svalbard and Jan Mayen Islands", "SJ", 4779, False, False))
                    .Add(New clsCountry("Swaziland", "SZ", 268, False, False))
                    .Add(New clsCountry("Sweden", "SE", 46, False, False))
                    .Add(New clsCountry("Switzerland", "CH", 41, False, False))
                    .Add(New clsCountry("Syria", "SY", 963, False, False))
                    .Add(New clsCountry("Taiwan", "TW", 886, False, False))
                    .Add(New clsCountry("Tajikistan", "TJ", 992, False, False))
                    .Add(New clsCountry("Tanzania", "TZ", 255, False, False))
                    .Add(New clsCountry("Thailand", "TH", 66, False, False))
                    .Add(New clsCountry("Togo", "TL", 228, False, False))
                    .Add(New clsCountry("Tokelau", "TK", 690, False, False))
                    .Add(New clsCountry("Tonga", "TO", 676, False, False))
                    .Add(New clsCountry("Trinidad and Tobago", "TT", 1868, False, False))
                    .Add(New clsCountry("Tunisia", "TN", 216, False, False))
                    .Add(New clsCountry("Turkey", "TR", 90, False, False))
                    .Add(New clsCountry("Turkmenistan", "TM", 993, False, False))
                    .Add(New clsCountry("Turks and Caicos Islands", "TC", 1649, False, False))
                    .Add(New clsCountry("Tuvalu", "TV", 688, False, False))
                    .Add(New clsCountry("Uganda", "UG", 256, False, False))
                    .Add(New clsCountry("Ukraine", "UA", 380, False, False))
                    .Add(New clsCountry("United Arab Emirates", "AE", 971, False, False))
                    .Add(New clsCountry("United States", "US", 1, False, False))
                    .Add(New clsCountry("Uruguay", "UY", 598, False, False))
                    .Add(New clsCountry("Uzbekistan", "UZ", 998, False, False))
                    .Add(New clsCountry("Vanuatu", "VU", 678, False, False))
                    .Add(New clsCountry("Venezuela", "VE", 58, False, False))
                    .Add(New clsCountry("Vietnam", "VN", 84, False, False))
                    .Add(New clsCountry("Virgin Islands (British)", "VG", 1284, False, False))
                    .Add(New clsCountry("Virgin Islands (US)", "VI", 1340, False, False))
                    .Add(New clsCountry("Wallis and Futuna Islands", "WF", 681, False, False))
                    .Add(New clsCountry("Western Sahara", "EH", 0, False, False))
                    .Add(New clsCountry("Yemen", "YE", 967, False, False))
                    .Add(New clsCountry("Zambia", "ZM", 260, False, False))
                    .Add(New clsCountry("Zimbabwe", "ZW", 263, False, False))
                End With
            End If
            Return (_otherCountryList)
        End Get
    End Property

    ''' <summary>
    ''' Builds a new list on every call from the three cached lists. Without forDisplay, or when
    ''' there is no current company or it is a template, the result is GBList, EuroList,
    ''' otherCountryList in that order, unsorted, and the single United Kingdom entry is absent.
    ''' Otherwise the result is shaped by the company's HomeCountry, UKasRegions and
    ''' HomeCountryFirst settings.
    ''' </summary>
    Friend ReadOnly Property allCountries(Optional forDisplay As Boolean = False) As List(Of clsCountry)
        Get
            ' Copying into a new List lets callers reorder or trim the result without touching the
            ' caches; the clsCountry objects themselves are still shared.
            Dim clist As New List(Of clsCountry)(GBList)
            clist.AddRange(EuroList)
            clist.AddRange(otherCountryList)
            ' This early return keeps the plain order, and getCountryData and findCountryByCode
            ' take their first-match results from it.
            If Not forDisplay Then Return clist
            If currComp IsNot Nothing AndAlso
               Not currComp.isTemplate Then
                ' The home country is looked up in the plain join with a case-insensitive name
                ' match. A HomeCountry of United Kingdom is therefore not found here and falls to
                ' the replacement below.
                Dim hc As clsCountry = clist.Find(Function(c As clsCountry)
                                                      Return c.name = currComp.HomeCountry
                                                  End Function)
                ' The home entry becomes a newly built United Kingdom object when the name is
                ' unknown, or when it is a UK region but the company shows the UK as one entry.
                ' For example, HomeCountry Wales with UKasRegions False yields this new object
                ' instead of the Wales entry.
                If hc Is Nothing OrElse (hc.isUK And Not currComp.UKasRegions) Then hc = New clsCountry("United Kingdom", "GB", -1, False, False)
                ' The display list is rebuilt from scratch: other countries, then EuroList, then
                ' one of the UK groups, and only then sorted.
                clist = New List(Of clsCountry)(otherCountryList)
                clist.AddRange(EuroList)
                If currComp.UKasRegions Then
                    ' With regions shown, GBList is held back when the home country is a region
                    ' that goes first, because it is prepended as a block after sorting. Adding it
                    ' here as well would list the regions twice.
                    If Not (currComp.HomeCountryFirst And hc.isUK) Then clist.AddRange(GBList)
                Else
                    ' With regions hidden, the United Kingdom group takes the place of the six
                    ' regions.
                    clist.AddRange(UKList)
                End If
                ' List.Sort with no comparer uses clsCountry's own comparison, so the order is
                ' whatever that type defines.
                clist.Sort()
                If currComp.HomeCountryFirst Then
                    ' Worked case: HomeCountry Scotland with regions shown and home first gives
                    ' England, Scotland, Wales, Northern Ireland, Channel Islands, Isle of Man in
                    ' declared order, then the sorted rest. The next two steps then move Scotland
                    ' to the top.
                    If currComp.UKasRegions And hc.isUK Then
                        Dim tc As New List(Of clsCountry)(GBList)
                        tc.AddRange(clist)
                        clist = tc
                    End If
                    ' Remove followed by Insert moves the home entry to index 0. When hc came from
                    ' the lists, Remove finds that same object. When hc is the newly built United
                    ' Kingdom object, whether Remove matches the UKList entry depends on
                    ' clsCountry's equality, and the new object is inserted either way.
                    clist.Remove(hc)
                    clist.Insert(0, hc)
                End If
            End If
            Return clist
        End Get
    End Property

    ''' <summary>
    ''' Declared without an As clause, so the result is an Object holding a Boolean. It is True when
    ''' the name matches any GBList or UKList entry, ignoring case: United Kingdom, Isle of Man and
    ''' scotland are all True, France is False. Unlike allCountries it does not depend on company
    ''' settings.
    ''' </summary>
    Friend ReadOnly Property isUK(country As String)
        Get
            If GBList.Find(Function(tc As clsCountry)
                               Return tc.name = country
                           End Function) IsNot Nothing Then
                Return True
            ElseIf UKList.Find(Function(tc As clsCountry)
                                   Return tc.name = country
                               End Function) IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Searches the plain join by name, ignoring case, and never returns Nothing. An unknown name,
    ''' and United Kingdom itself (which is not in the join), both fall through to the fallback
    ''' below.
    ''' </summary>
    Friend Function getCountryData(country As String) As clsCountry
        Dim c As clsCountry = allCountries().Find(Function(cc As clsCountry)
                                                      Return cc.name = country
                                                  End Function)
        ' The fallback passes -1 as its third argument and is built anew on each miss, so two
        ' misses return two different objects.
        If c Is Nothing Then c = New clsCountry("United Kingdom", "GB", -1, False, False)
        Return c
    End Function

    ''' <summary>
    ''' Chooses a currency symbol for a country. With no current company, or a company with no
    ''' currencies, optClubDefaultCCYsymbol is returned. Otherwise the country's own ccy is used if
    ''' the company has it, and the company's first currency is used if not; an unknown country is
    ''' treated as the United Kingdom fallback entry first.
    ''' </summary>
    Friend Function getCCY(country As String) As String
        If currComp Is Nothing OrElse currComp.CCYList.Count = 0 Then Return optClubDefaultCCYsymbol
        ' Read only after the Count check above, so index 0 always exists here.
        Dim defCCY As String = currComp.CCYList(0).Symbol
        Dim cData As clsCountry = getCountryData(country)
        If cData IsNot Nothing AndAlso
           currComp.hasCCY(cData.ccy) Then Return cData.ccy
        Return defCCY
    End Function

    ''' <summary>
    ''' Returns the first entry whose ppCode matches, ignoring case, in the order GBList, EuroList,
    ''' otherCountryList, or Nothing when none matches. GB therefore gives England, not United
    ''' Kingdom.
    ''' </summary>
    Friend Function findCountryByCode(code As String) As clsCountry
        Return allCountries().Find(Function(c As clsCountry) c.ppCode = code)
    End Function

#End Region
#Region "languages"
    ''' <summary>
    ''' Fills a list-style control with five language names and, when an entrant is given, selects
    ''' the one matching ent.Language. cbo is typed Object, so Items, SelectedIndex and SelectedItem
    ''' are bound late, and a control without them fails only at run time.
    ''' </summary>
    Friend Sub setLanguages(cbo As Object, Optional ent As clsEntrant = Nothing)
        cbo.Items.Clear()
        cbo.Items.Add("English")
        cbo.Items.Add("French")
        cbo.Items.Add("German")
        cbo.Items.Add("Spanish")
        cbo.Items.Add("Turkish")
        If ent IsNot Nothing Then
            ' The code array must stay in the same order as the items added above, because the
            ' index found in it is used as the item index. Array.IndexOf compares exactly, so fr
            ' selects French, but FR or an unlisted code gives -1, which leaves nothing selected
            ' on a WinForms ComboBox.
            cbo.SelectedIndex = Array.IndexOf({"en", "fr", "de", "es", "tr"}, ent.Language)
        End If
        Return
    End Sub

    ''' <summary>
    ''' The inverse of setLanguages: maps the selected item text back to a two-letter code. Option
    ''' Compare Text makes the match case-insensitive, and English, no selection or any unlisted
    ''' text all give en.
    ''' </summary>
    Friend Function languageCode(cbo As Object) As String
        Select Case cbo.SelectedItem
            Case "French" : Return "fr"
            Case "German" : Return "de"
            Case "Spanish" : Return "es"
            Case "Turkish" : Return "tr"
            Case Else : Return "en"
        End Select
    End Function
#End Region
#Region "PSA import functions"
    ''' <summary>
    ''' Rewrites a country name from this module's spelling to the spelling the PSA import uses,
    ''' applying each Replace in turn; a name with no matching rule passes through unchanged.
    ''' </summary>
    Friend Function getPSACountry(name As String) As String
        ' String.Replace matches substrings case-sensitively and is not affected by Option Compare
        ' Text, and the order of the rules matters: United States of America is handled before
        ' United States, or it would become USA of America. Because matches are substrings, a name
        ' already in target form can change again: Pitcairn Islands becomes Pitcairn Islands
        ' Islands, and Micronesia Federated States gains a second suffix.
        Return name.Replace("United States of America", "USA") _
            .Replace("United States", "USA") _
            .Replace("Serbia & Montenegro", "Serbia") _
            .Replace("Brunei Darussalam", "Brunei") _
            .Replace("Cocos (Keeling) Islands", "Cocos Islands") _
            .Replace("Croatia (Hrvatska)", "Croatia") _
            .Replace("Congo, Democratic Republic", "Democratic Republic of the Congo") _
            .Replace("Guadeloupe", "Guadalupe") _
            .Replace("Cote d'Ivoire (Ivory Coast)", "Ivory Coast") _
            .Replace("Channel Islands", "Jersey") _
            .Replace("Lao People's Democratic Republic", "Laos") _
            .Replace("Libyan Arab Jamahiriya", "Libya") _
            .Replace("Macao", "Macau") _
            .Replace("Micronesia", "Micronesia Federated States") _
            .Replace("Palestinian Territories", "Palestine") _
            .Replace("Pitcairn", "Pitcairn Islands") _
            .Replace("South Georgia and the South Sandwich Islands", "South Georgia") _
            .Replace("Svalbard and Jan Mayen Islands", "Svalvard and Jan Mayen") _
            .Replace("Virgin Islands (US)", "US Virgin Islands") _
            .Replace("Virgin Islands (British)", "British Virgin Islands") _
            .Replace("Vatican City", "Vatican") _
            .Replace("Wallis and Futuna Islands", "Wallis and Futuna") _
            .Replace("Korea (South)", "South Korea")
    End Function
#End Region

End Module
