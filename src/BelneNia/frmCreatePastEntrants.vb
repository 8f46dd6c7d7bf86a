' Imports a list of past entrants from a CSV or text file by letting the user map spreadsheet
' columns onto entrant fields. When the form is shown or a file is browsed to, processFile reads
' the column count and fills every mapping combo box with a blank entry followed by column letters
' A, B, C and so on. Apply then reads every row, turns each one into a clsEntrant and appends it
' to pastEntrantList. Along the way it strips honours out of full names, splits names, asks for
' corrections to email addresses, joins the address lines and derives or confirms a country. The
' hons list is shared state: removeHonours fills it for the current row and Apply clears it before
' each row. Under Option Compare Text, string = and <> comparisons and Select Case ignore case.
Option Compare Text

'Code behind for frmCreatePastEntrants, for the creation of the Past Entrants list from a spreadsheet in CSV format
'https://en.wikipedia.org/wiki/List_of_sovereign_states

Public Class frmCreatePastEntrants

    ''' <summary>
    ''' Holds the height of the title bar and borders, taken as outer height minus client height.
    ''' enableForm adds it when resizing, so it must be measured before the first enableForm call.
    ''' </summary>
    Private pageHeader As Integer = 0 'Window border

    ''' <summary>
    ''' A single dialog reused for every unknown country in every row. Its list is filled once in
    ''' the Shown handler, and its last selection stays in place between prompts.
    ''' </summary>
    Private countryForm As New frmPastEntrantCountry

    ''' <summary>
    ''' Must be assigned by the caller before Apply, because imported entrants are appended to it
    ''' rather than replacing its contents.
    ''' </summary>
    Public Property pastEntrantList As List(Of clsEntrant)

    'Determines if the columns should be pre-assigned (for testing purposes)
    Private _setDefaults As Boolean
    ''' <summary>
    ''' Only processFile reads this, so it must be set before the form is shown to affect the first
    ''' file load.
    ''' </summary>
    Public WriteOnly Property setDefaults As Boolean
        Set(value As Boolean)
            _setDefaults = value
        End Set
    End Property

    ''' <summary>
    ''' pageHeader is computed before enableForm is called, because the resize there depends on it.
    ''' The form stays collapsed until processFile has filled the combo boxes.
    ''' </summary>
    Private Sub frmMain_shown(sender As Object, e As EventArgs) Handles Me.Shown
        pageHeader = Me.Height - Me.DisplayRectangle.Height
        enableForm(False)

        'Add the country list to the form
        addCountries(countryForm.cboCountry)

        'Read the input file and fill the combo boxes
        processFile()
    End Sub

    ''' <summary>
    ''' Cancelling the dialog leaves the current file and mappings as they are. The form collapses
    ''' only once a new file has been chosen.
    ''' </summary>
    Private Sub cmdBrowse_Click(sender As Object, e As EventArgs) Handles cmdBrowse.Click
        With New OpenFileDialog
            .CheckFileExists = True
            ' A single filter entry that shows both .csv and .txt files together.
            .Filter = "*.csv;*.txt|*.csv;*.txt"
            .Title = "Select the .csv file"
            If .ShowDialog = DialogResult.Cancel Then Exit Sub
            enableForm(False)

            txtFilePath.Text = .FileName
            ' The full path also goes into the tooltip so that a long path that is cut off in the
            ' box can still be read.
            ToolTip.SetToolTip(txtFilePath, .FileName)
            processFile()
        End With
    End Sub

    ''' <summary>
    ''' Relies on readCSV writing the number of fields in the first line back through elemCount. On
    ''' a re-load, every mapping combo box is cleared and refilled, so earlier choices are lost.
    ''' </summary>
    Friend Sub processFile()
        Dim elemCount As Integer = 0

        'Read the first line of the input file and count the number of elements
        readCSV(txtFilePath.Text, elemCount, True)

        'Display that on the group box
        grpElements.Text = elemCount & " elements found"

        ' Each ComboBox in the group becomes: index 0 blank (meaning unmapped), then index i
        ' showing column i's letter. For example, three elements give "", A, B, C, and getElem
        ' reads field SelectedIndex - 1.
        For Each ctl As Control In grpElements.Controls
            If TypeOf (ctl) Is ComboBox Then
                Dim cbo As ComboBox = ctl

                'Add the selection options to combo box
                cbo.Items.Clear()
                cbo.Items.Add("")
                For i As Integer = 1 To elemCount
                    cbo.Items.Add(columnName(i))
                Next
            End If
        Next

        'Assign the testing defaults
        If _setDefaults Then
            ' Maps indexes 1 to 12, which are columns A to L, so the file needs at least twelve
            ' elements here. cboFirstName and cboLastName are left unmapped, so names come from
            ' the full-name path.
            cboFullName.SelectedIndex = 1
            cboHons.SelectedIndex = 2
            cboEmail.SelectedIndex = 3
            cboAdd1.SelectedIndex = 4
            cboAdd2.SelectedIndex = 5
            cboAdd3.SelectedIndex = 6
            cboAdd4.SelectedIndex = 7
            cboAdd5.SelectedIndex = 8
            cboCountry.SelectedIndex = 9
            cboPhone.SelectedIndex = 10
            cboLocal.SelectedIndex = 11
            cboLanguage.SelectedIndex = 12
            chkHeader.Checked = True
        End If

        ' Expands the form and enables Apply only after the combo boxes are populated.
        enableForm(True)
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Closes without touching pastEntrantList.
        Close()
    End Sub

    ''' <summary>
    ''' Reset at the start of each Apply and checked after each record. When it is True, the loop
    ''' leaves without removing duplicates, assigning suffixes, resetting progress or closing.
    ''' </summary>
    Private abort As Boolean

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        abort = False
        ' Marks where this import's entrants begin in the list, so cancelling the email prompt can
        ' remove exactly those and keep the earlier ones.
        Dim startCount As Integer = _pastEntrantList.Count
        ' Each row is a list of field strings, so column letter n maps to row(n - 1).
        Dim record As List(Of List(Of String)) = readCSV(txtFilePath.Text, True)
        ' The progress maximum counts every row, the header included, even when the header is
        ' skipped.
        setProgress(pgrBar, record.Count)

        ' When the header box is ticked, row 0 is skipped. IIf returns Object, which is converted
        ' to Integer here.
        Dim start As Integer = IIf(chkHeader.Checked, 1, 0)

        For i As Integer = start To record.Count - 1
            Dim entrant As New clsEntrant(Nothing)
            ' removeHonours adds to hons for each name it cleans, so clearing it here stops one
            ' row's honours leaking into the next.
            hons.Clear()

            With entrant
                Dim email As String
                Dim add As String

                ' A mapped, non-blank full-name column takes priority over the separate first-name
                ' and last-name columns.
                If getElem(record(i), cboFullName) <> "" Then
                    'Name is blank and the extracted object is the full name.
                    'So extract the elements and extract the name and the honours within it.
                    Dim fullName As String = removeHonours(getElem(record(i), cboFullName).Replace("""", "")).Trim
                    ' The split uses the last comma, and the text after it becomes the first name.
                    ' For example, "Smith, John ARPS" is cleaned to "Smith, John", giving LastName
                    ' "Smith" and FirstName "John".
                    Dim pos As Integer = fullName.LastIndexOf(",")

                    If pos > -1 Then
                        'The name is in the form <firstname(s)>, <lastname>
                        '    or <firstname(s)>, <lastname>, <honour>.
                        .FirstName = fullName.Substring(pos + 1).Trim
                        .LastName = fullName.Substring(0, pos).Trim
                    Else
                        ' With no comma, the last space splits the name: "John Paul Jones" gives
                        ' LastName "Jones" and FirstName "John Paul".
                        pos = fullName.LastIndexOf(" ")
                        If pos = -1 Then
                            'There is no space so assume it's only a last name
                            .LastName = fullName
                            .FirstName = ""
                        Else
                            'It could be <firstname(s)> <lastname>
                            .LastName = fullName.Substring(pos).Trim
                            .FirstName = fullName.Substring(0, pos).Trim
                            'But we can't be sure though and it may get corrected later
                        End If
                    End If
                Else
                    'name is split into its components
                    .LastName = getElem(record(i), cboLastName)
                    .FirstName = getElem(record(i), cboFirstName)
                End If

                ' Handles a multi-word last name with no first name. For example, LastName "Mary
                ' Ann Lee" becomes FirstName "Mary Ann" and LastName "Lee".
                If .FirstName = "" AndAlso .LastName.Contains(" ") Then
                    'This catches the records where the last name has come from the firstname/lastname element
                    Dim pos As Integer = .LastName.LastIndexOf(" ")
                    If pos > -1 Then
                        .FirstName = .LastName.Substring(0, pos).Trim
                        .LastName = .LastName.Substring(pos).Trim
                    End If
                End If


                .LastName = formatName(.LastName)
                .FirstName = formatName(.FirstName)

                'If hons is blank then...
                If getElem(record(i), cboHons) <> "" Then
                    ' A non-blank honours column overrides any honours that were found inside the
                    ' name.
                    .Honours = getElem(record(i), cboHons)
                End If

                ' Otherwise the honours are rebuilt from hons in the order removeHonours tests
                ' them, not the order they appear in the name. For example, "Jane Doe, EFIAP,
                ' ARPS" gives "ARPS EFIAP", and the name becomes "Jane Doe". The Contains test
                ' skips any entry already present as a substring.
                If .Honours = "" Then
                    For j As Integer = 0 To hons.Count - 1
                        If Not .Honours.Contains(hons(j)) Then .Honours &= IIf(j > 0, " ", "") & hons(j).ToUpper
                    Next
                End If

                email = getElem(record(i), cboEmail)
                ' Because of Option Compare Text, "NO" and "No" are also treated as no address.
                If email = "no" Then email = ""

                'Check email validity
                Do
                    ' The loop repeats while hasError stays set, so every corrected address is
                    ' checked again before the row continues.
                    If isInvalid(email, "Email address " & email, True, False, False, Nothing, Nothing, Nothing, Nothing, True, False, False, False, True, True) Then
                        ' Cancel returns "" and abandons the whole import without closing, removing
                        ' entrants already added by it. A single space passes that check and
                        ' trims to "", which removes the address.
                        email = InputBox("Correct the email address - enter a space to remove it, cancel to exit",
                                         appTitle, email)
                        If email = "" Then
                            ' Only this run's additions are removed, and the form stays open so
                            ' the user can change the mappings and apply again.
                            _pastEntrantList.RemoveRange(startCount, _pastEntrantList.Count - startCount)
                            setProgress(pgrBar, 0)
                            Exit Sub
                        End If
                        email = email.Trim
                    End If
                Loop While hasError

                ' A blank address leaves the entrant's Email property untouched.
                If email <> "" Then
                    .Email = email
                End If

                ' Mapped, non-blank address lines are joined with "|", and blanks are skipped
                ' without leaving a gap. For example, "1 High St", "" and "Leeds LS1 4AP" give "1
                ' High St|Leeds LS1 4AP".
                add = getElem(record(i), cboAdd1)

                If getElem(record(i), cboAdd2) <> "" Then
                    add &= IIf(add = "", "", "|") & getElem(record(i), cboAdd2)
                End If

                If getElem(record(i), cboAdd3) <> "" Then
                    add &= IIf(add = "", "", "|") & getElem(record(i), cboAdd3)
                End If

                If getElem(record(i), cboAdd4) <> "" Then
                    add &= IIf(add = "", "", "|") & getElem(record(i), cboAdd4)
                End If

                If getElem(record(i), cboAdd5) <> "" Then
                    add &= IIf(add = "", "", "|") & getElem(record(i), cboAdd5)
                End If

                If add.Trim <> "" Then
                    ' One Replace pass collapses doubled separators. Country is set only inside
                    ' this block, so a row with no address gets no country.
                    .Post = add.Replace("||", "|")

                    ' If the country column is blank, the first UK-style postcode found anywhere
                    ' in the joined address supplies the country.
                    Dim ctry As String = getElem(record(i), cboCountry)

                    'Attempt to get the country from the postcode
                    If ctry = "" Then ctry = getCountryFromPostcode(add)

                    'Check that the country valid (if it is)
                    If ctry <> "" AndAlso cboCountry.SelectedIndex > 0 Then
                        ' The check runs only when a country column is mapped, so a country taken
                        ' from a postcode alone is never checked here. Items.Contains uses Equals,
                        ' so the country must match a list entry exactly.
                        If Not countryForm.cboCountry.Items.Contains(ctry) Then
                            With countryForm
                                'The country is not in the list
                                .lblCountry.Text = ctry & " is not in the country table"
                                .lblAddress.Text = add.Replace("|", vbNewLine)
                                countryForm.ShowDialog()
                                ' The modal dialog's selection replaces the unknown name. Because
                                ' the form is reused, whatever was picked last time is still
                                ' selected if the user simply closes it.
                                ctry = countryForm.cboCountry.SelectedItem
                            End With
                        End If
                    End If

                    .Country = ctry
                End If

                If getElem(record(i), cboPhone) <> "" Then
                    .Phone = getElem(record(i), cboPhone)
                End If

                If getElem(record(i), cboLocal) <> "" Then
                    ' Any non-blank text in this column marks the entrant as local, including
                    ' values such as "no".
                    .IsLocalMember = True
                End If

                If getElem(record(i), cboLanguage) <> "" Then
                    .Language = getElem(record(i), cboLanguage)
                End If

                'Add it to the list - if it is valid
                If .LastName <> "" Or email <> "" Then
                    ' A row with neither a last name nor an email is dropped silently, but it
                    ' still advances the progress bar.
                    _pastEntrantList.Add(entrant)
                End If
            End With

            If abort Then Exit Sub
            progress(pgrBar)
        Next

        setProgress(pgrBar, 0)

        ' Both passes run over the whole list, including entrants that were there before this
        ' import. Duplicates are removed before suffixes are assigned.
        removeDuplicates(_pastEntrantList)
        assignSuffixes(_pastEntrantList)

        Close()
    End Sub

    ''' <summary>
    ''' Converts a 1-based column number to spreadsheet letters. Decrementing before each Mod gives
    ''' A to Z without a zero digit. Trace for 28: n = 27 gives "B" and n = 1, then n = 0 gives "A",
    ''' so the result is "AB". For 26 the result is "Z".
    ''' </summary>
    Private Function columnName(n As Integer) As String
        Dim s As String = ""
        Do While n > 0
            n -= 1
            s = Chr(65 + n Mod 26) & s
            n \= 26
        Loop
        Return s
    End Function

    ''' <summary>
    ''' Index 0 (blank) or -1 (no selection) returns an empty string. Index k returns field k-1
    ''' trimmed, so the row needs at least k fields.
    ''' </summary>
    Private Function getElem(ByRef elems As List(Of String), ByRef cbo As ComboBox) As String
        If cbo.SelectedIndex < 1 Then
            Return ""
        Else
            Return elems(cbo.SelectedIndex - 1).Trim
        End If
    End Function

    ''' <summary>
    ''' Collapses the form to the file panel or expands it to show the mapping group, moving the
    ''' buttons panel below whichever is visible.
    ''' </summary>
    Private Sub enableForm(tf As Boolean)
        'Pass false before reading the input file
        'and true afterwards

        If tf Then
            'Show the group box
            grpElements.Visible = True

            'Move the control buttons down
            pnlControl.Top = grpElements.Top + grpElements.Height
            ' The new height is the panel's bottom edge plus pageHeader, so the client area ends
            ' exactly at the buttons.
            Me.Height = pnlControl.Top + pnlControl.Height + pageHeader
        Else
            'Hide the group box
            grpElements.Visible = False
            'Move the control buttons up
            pnlControl.Top = pnlFile.Top + pnlFile.Height
            Me.Height = pnlControl.Top + pnlControl.Height + pageHeader
        End If

        'Disable the apply button until everything's OK
        cmdApply.Enabled = tf
    End Sub

#Region "Honours"
    ''' <summary>
    ''' Upper-case honours stripped from the current row's name. Apply clears it for each row and
    ''' reads it afterwards, and it holds at most four entries.
    ''' </summary>
    Private hons As New List(Of String)
    ''' <summary>
    ''' Dots are removed from the whole name first, so "A.R.P.S." matches "ARPS", though "J. Smith"
    ''' also becomes "J Smith". Longer forms go first because a slash or space is a word boundary:
    ''' EFIAP would match inside "EFIAP/G" and inside "Hon EFIAP", leaving "/G" or "Hon" behind.
    ''' </summary>
    Private Function removeHonours(str As String) As String
        str = str.Replace(".", "")

        'Much trial and error
        'Delete the longest honours notations first

        'Official ranking
        removeHonour(str, "HonEFIAP")
        removeHonour(str, "HonPAGB")
        removeHonour(str, "HonRPS")

        removeHonour(str, "Hon EFIAP")
        removeHonour(str, "Hon PAGB")
        removeHonour(str, "Hon RPS")

        removeHonour(str, "EFIAP/G")
        removeHonour(str, "EFIAP/S")
        removeHonour(str, "EFIAP/B")
        removeHonour(str, "LRPS")
        removeHonour(str, "ARPS")
        removeHonour(str, "FRPS")
        removeHonour(str, "FIPF")

        removeHonour(str, "AFIAP")
        removeHonour(str, "MFIAP")
        removeHonour(str, "EFIAP")
        removeHonour(str, "ESFIAP")

        removeHonour(str, "APAGB")
        removeHonour(str, "CPAGB")
        removeHonour(str, "DPAGB")
        removeHonour(str, "MPAGB")
        removeHonour(str, "MPSA")

        'Grand awards
        removeHonour(str, "LIPF")

        str = str.Trim

        ' Removed honours leave trailing commas behind, for example "Jane Doe, , ", and these are
        ' peeled off one at a time, trimming after each.
        While str.EndsWith(",")
            str = str.Substring(0, str.Length - 1).Trim
        End While

        Return str
    End Function

    ''' <summary>
    ''' Updates str in place through ByRef. Escaping keeps the "/" in forms such as EFIAP/G literal.
    ''' Once four honours are recorded, later matches are still removed from the name but not added.
    ''' The pattern's upper-cased text is what gets recorded, so "Hon RPS" becomes "HON RPS".
    ''' </summary>
    Private Sub removeHonour(ByRef str As String, hon As String)
        ' Whole words only, ignoring case, and removed in whatever case they appear.
        Dim re As New System.Text.RegularExpressions.Regex("\b" & System.Text.RegularExpressions.Regex.Escape(hon) & "\b",
                                                           System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        If re.IsMatch(str) Then
            str = re.Replace(str, "")
            If hons.Count < 4 Then hons.Add(hon.ToUpper)
        End If
    End Sub
#End Region

    Friend Function getCountryFromPostcode(add As String) As String

        ' Matches a UK-style postcode with its space. The class [A-Z-[CIKMOV]] subtracts those
        ' letters from the last two positions, and IgnoreCase lets lower-case text match. Only the
        ' first match in the address is used.
        Dim re As New System.Text.RegularExpressions.Regex("[A-Z]{1,2}[0-9R][0-9A-Z]? [0-9][A-Z-[CIKMOV]]{2}",
                                                           System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Dim m As System.Text.RegularExpressions.Match
        m = re.Match(add)

        ' With no match, Value is an empty string and no country is derived.
        If m.Value <> "" Then
            Return PostCodeCountry(m.Value)
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Classifies by the first one or two letters once spaces are removed. For example, "LS1 4AP"
    ''' becomes "LS14AP", which falls to England. Any other prefix the pattern accepts also becomes
    ''' England.
    ''' </summary>
    Private Function PostCodeCountry(pc As String) As String
        Dim rtn As String = ""
        pc = pc.Replace(" ", "")

        If pc.Length < 5 Then
            rtn = ""
        ElseIf pc.StartsWith("G", StringComparison.OrdinalIgnoreCase) And IsNumeric(pc.Substring(1, 1)) Then
            rtn = "Scotland"
        Else
            ' Option Compare Text makes these cases ignore case, so a lower-case "bt" still gives
            ' Northern Ireland.
            Select Case pc.Substring(0, 2)
                Case "BT"
                    rtn = "Northern Ireland"
                Case "AB", "DD", "DG", "EH", "FK", "HS", "IV", "KA", "KW", "KY", "ML", "PA", "PH", "ZE"
                    rtn = "Scotland"
                Case "CF", "LD", "LL", "NP", "SA", "SY"
                    rtn = "Wales"
                Case "IM"
                    rtn = "Isle of Man"
                Case "GY", "JE"
                    rtn = "Channel Islands"
                Case Else
                    rtn = "England"
            End Select
        End If

        Return rtn
    End Function

    ''' <summary>
    ''' One shared spelling, so the list entry and any code comparing against it stay identical.
    ''' </summary>
    Friend Const cUSA As String = "United States of America"

    ''' <summary>
    ''' Clears and refills the given combo box, so calling it twice does not duplicate entries.
    ''' </summary>
    Friend Sub addCountries(cbo As ComboBox)
        'See clsEntrant
        With cbo
            .Items.Clear()

            ' Every name PostCodeCountry can return appears here, so a derived country passes the
            ' exact-match check in Apply.
            .Items.Add("England")
            .Items.Add("Scotland")
            .Items.Add("Wales")
            .Items.Add("Northern Ireland")
            .Items.Add("Isle of Man")
            .Items.Add("Channel Islands")

            .Items.Add("France")
            .Items.Add("Germany")
            .Items.Add("India")
            .Items.Add("Spain")
            .Items.Add(cUSA)

            ' The rest are alphabetical. Whatever the user picks in countryForm becomes the
            ' entrant's Country exactly as written here.
            .Items.Add("Afghanistan")
            .Items.Add("Albania")
            .Items.Add("Algeria")
            .Items.Add("American Samoa")
            .Items.Add("Andorra")
            .Items.Add("Angola")
            .Items.Add("Anguilla")
            .Items.Add("Antarctica")
            .Items.Add("Antigua and Barbuda")
            .Items.Add("Argentina")
            .Items.Add("Armenia")
            .Items.Add("Aruba")
            .Items.Add("Australia")
            .Items.Add("Austria")
            .Items.Add("Azerbaijan")
            .Items.Add("Bahamas")
            .Items.Add("Bahrain")
            .Items.Add("Bangladesh")
            .Items.Add("Barbados")
            .Items.Add("Belarus")
            .Items.Add("Belgium")
            .Items.Add("Belize")
            .Items.Add("Benin")
            .Items.Add("Bermuda")
            .Items.Add("Bhutan")
            .Items.Add("Bolivia")
            .Items.Add("Bosnia and Herzegovina")
            .Items.Add("Botswana")
            .Items.Add("Bouvet Island")
            .Items.Add("Brazil")
            .Items.Add("British Indian Ocean territory")
            .Items.Add("Brunei Darussalam")
            .Items.Add("Bulgaria")
            .Items.Add("Burkina Faso")
            .Items.Add("Burundi")
            .Items.Add("Cambodia")
            .Items.Add("Cameroon")
            .Items.Add("Canada")
            .Items.Add("Cape Verde")
            .Items.Add("Cayman Islands")
            .Items.Add("Central African Republic")
            .Items.Add("Chad")
            .Items.Add("Chile")
            .Items.Add("China")
            .Items.Add("Christmas Island")
            .Items.Add("Cocos (Keeling) Islands")
            .Items.Add("Colombia")
            .Items.Add("Comoros")
            .Items.Add("Congo")
            .Items.Add("Congo, Democratic Republic")
            .Items.Add("Cook Islands")
            .Items.Add("Costa Rica")
            .Items.Add("Cote d'Ivoire (Ivory Coast)")
            .Items.Add("Croatia (Hrvatska)")
            .Items.Add("Cuba")
            .Items.Add("Cyprus")
            .Items.Add("Czech Republic")
            .Items.Add("Denmark")
            .Items.Add("Djibouti")
            .Items.Add("Dominica")
            .Items.Add("Dominican Republic")
            .Items.Add("East Timor")
            .Items.Add("Ecuador")
            .Items.Add("Egypt")
            .Items.Add("El Salvador")
            .Items.Add("Equatorial Guinea")
            .Items.Add("Eritrea")
            .Items.Add("Estonia")
            .Items.Add("Ethiopia")
            .Items.Add("Falkland Islands")
            .Items.Add("Faroe Islands")
            .Items.Add("Fiji")
            .Items.Add("Finland")
            .Items.Add("French Guiana")
            .Items.Add("French Polynesia")
            .Items.Add("French Southern Territories")
            .Items.Add("Gabon")
            .Items.Add("Gambia")
            .Items.Add("Georgia")
            .Items.Add("Ghana")
            .Items.Add("Gibraltar")
            .Items.Add("Greece")
            .Items.Add("Greenland")
            .Items.Add("Grenada")
            .Items.Add("Guadeloupe")
            .Items.Add("Guam")
            .Items.Add("Guatemala")
            .Items.Add("Guinea")
            .Items.Add("Guinea-Bissau")
            .Items.Add("Guyana")
            .Items.Add("Haiti")
            .Items.Add("Heard and McDonald Islands")
            .Items.Add("Honduras")
            .Items.Add("Hong Kong")
            .Items.Add("Hungary")
            .Items.Add("Iceland")
            .Items.Add("Indonesia")
            .Items.Add("Iran")
            .Items.Add("Iraq")
            .Items.Add("Ireland")
            .Items.Add("Israel")
            .Items.Add("Italy")
            .Items.Add("Jamaica")
            .Items.Add("Japan")
            .Items.Add("Jordan")
            .Items.Add("Kazakhstan")
            .Items.Add("Kenya")
            .Items.Add("Kiribati")
            .Items.Add("Korea (north)")
            .Items.Add("Korea (south)")
            .Items.Add("Kuwait")
            .Items.Add("Kyrgyzstan")
            .Items.Add("Lao People's Democratic Republic")
            .Items.Add("Latvia")
            .Items.Add("Lebanon")
            .Items.Add("Lesotho")
            .Items.Add("Liberia")
            .Items.Add("Libyan Arab Jamahiriya")
            .Items.Add("Liechtenstein")
            .Items.Add("Lithuania")
            .Items.Add("Luxembourg")
            .Items.Add("Macao")
            .Items.Add("Macedonia, Former Yugoslav Republic Of")
            .Items.Add("Madagascar")
            .Items.Add("Malawi")
            .Items.Add("Malaysia")
            .Items.Add("Maldives")
            .Items.Add("Mali")
            .Items.Add("Malta")
            .Items.Add("Marshall Islands")
            .Items.Add("Martinique")
            .Items.Add("Mauritania")
            .Items.Add("Mauritius")
            .Items.Add("Mayotte")
            .Items.Add("Mexico")
            .Items.Add("Micronesia")
            .Items.Add("Moldova")
            .Items.Add("Monaco")
            .Items.Add("Mongolia")
            .Items.Add("Montserrat")
            .Items.Add("Morocco")
            .Items.Add("Mozambique")
            .Items.Add("Myanmar")
            .Items.Add("Namibia")
            .Items.Add("Nauru")
            .Items.Add("Nepal")
            .Items.Add("Netherlands")
            .Items.Add("Netherlands Antilles")
            .Items.Add("New Caledonia")
            .Items.Add("New Zealand")
            .Items.Add("Nicaragua")
            .Items.Add("Niger")
            .Items.Add("Nigeria")
            .Items.Add("Niue")
            .Items.Add("Norfolk Island")
            .Items.Add("Northern Mariana Islands")
            .Items.Add("Norway")
            .Items.Add("Oman")
            .Items.Add("Pakistan")
            .Items.Add("Palau")
            .Items.Add("Palestinian Territories")
            .Items.Add("Panama")
            .Items.Add("Papua New Guinea")
            .Items.Add("Paraguay")
            .Items.Add("Peru")
            .Items.Add("Philippines")
            .Items.Add("Pitcairn")
            .Items.Add("Poland")
            .Items.Add("Portugal")
            .Items.Add("Puerto Rico")
            .Items.Add("Qatar")
            .Items.Add("Reunion")
            .Items.Add("Romania")
            .Items.Add("Russian Federation")
            .Items.Add("Rwanda")
            .Items.Add("Saint Helena")
            .Items.Add("Saint Kitts and Nevis")
            .Items.Add("Saint Lucia")
            .Items.Add("Saint Pierre and Miquelon")
            .Items.Add("Saint Vincent and the Grenadines")
            .Items.Add("Samoa")
            .Items.Add("San Marino")
            .Items.Add("Sao Tome and Principe")
            .Items.Add("Saudi Arabia")
            .Items.Add("Senegal")
            .Items.Add("Serbia and Montenegro")
            .Items.Add("Seychelles")
            .Items.Add("Sierra Leone")
            .Items.Add("Singapore")
            .Items.Add("Slovakia")
            .Items.Add("Slovenia")
            .Items.Add("Solomon Islands")
            .Items.Add("Somalia")
            .Items.Add("South Africa")
            .Items.Add("South Georgia and the South Sandwich Islands")
            .Items.Add("Sri Lanka")
            .Items.Add("Sudan")
            .Items.Add("Suriname")
            .Items.Add("Svalbard and Jan Mayen Islands")
            .Items.Add("Swaziland")
            .Items.Add("Sweden")
            .Items.Add("Switzerland")
            .Items.Add("Syria")
            .Items.Add("Taiwan")
            .Items.Add("Tajikistan")
            .Items.Add("Tanzania")
            .Items.Add("Thailand")
            .Items.Add("Togo")
            .Items.Add("Tokelau")
            .Items.Add("Tonga")
            .Items.Add("Trinidad and Tobago")
            .Items.Add("Tunisia")
            .Items.Add("Turkey")
            .Items.Add("Turkmenistan")
            .Items.Add("Turks and Caicos Islands")
            .Items.Add("Tuvalu")
            .Items.Add("Uganda")
            .Items.Add("Ukraine")
            .Items.Add("United Arab Emirates")
            .Items.Add("Uruguay")
            .Items.Add("Uzbekistan")
            .Items.Add("Vanuatu")
            .Items.Add("Vatican City")
            .Items.Add("Venezuela")
            .Items.Add("Vietnam")
            .Items.Add("Virgin Islands (British)")
            .Items.Add("Virgin Islands (US)")
            .Items.Add("Wallis and Futuna Islands")
            .Items.Add("Western Sahara")
            .Items.Add("Yemen")
            .Items.Add("Zaire")
            .Items.Add("Zambia")
            .Items.Add("Zimbabwe")
        End With
    End Sub

End Class
