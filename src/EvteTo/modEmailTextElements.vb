' Looks up email text fragments by key in the current language and fills in their placeholders.
' getEmailText takes the language from the current entrant, and getTextFor takes a language code
' from the caller. Both turn the code into a column of textElem through getNdx and then call
' getTextbyLang. Option Compare Text makes the key and language-code matches ignore case.
Option Compare Text
Module modEmailTextElements
    ''' <summary>
    ''' Position k in this list maps to column k+1 of textElem, because column 0 holds the lookup
    ''' key.
    ''' </summary>
    Dim lc() As String = {"En", "Fr", "De", "Tr"}
    Dim textElem(,) As String = {
       {"Salut", "Dear %name", "Cher %name", "Sehr geehrter %name", "Sevgili %name"} _
     , {"Scores", "Your scores were:", "Vos scores étaient :", "Ihr Punktestand ist:", "Puanlarınız:"} _
     , {"Scored", "scored %mark", "à marqué %mark", "hat %mark Punkte erreicht", "için puanınız %mark"} _
     , {"Accepted", "and was accepted", "et a été accepté", "und wurde angenommen", "ve acceptance aldı"} _
     , {"Accepted2", "and were accepted", "et ont été acceptés", "und wurden akzeptiert", ", acceptance aldı"} _
     , {"AcceptMark", "acceptance mark %mark", "le seuil d'admissibilité est %mark", "Erforderliche Punkte: %mark", "Acceptance sınırı %mark"} _
     , {"Disqualified", "was disqualified", "a été disqualifié", "wurde disqualifiziert", "yarışmadan çıkarıldı"} _
     , {"WasAwarded", " was awarded a %awd", " a été accordé un %awd", " wurde ausgezeichnet mit %awd", " %awd ödülünü aldı"} _
     , {"NatureQual", "This is an authentic wildlife image", "Ceci est une image authentique de la faune", "Dies ist ein authentisches Wildlife-Bild", "Bu gerçek bir vahşi yaşam görüntüsüdür"} _
     , {"EntrantAward", "You were awarded a %awd", "Vous a attribué la %awd", "Sie wurden die %awd ausgezeichnet", "%awd ödülü aldınız"} _
     , {"Unsubscribe", "<p>If you do not want to receive future reminders about exhibitions organised by %org, please click <a href='http://contest-mail.example/unsubscribe.aspx?%orgID|%comp|%ID' target='blank'>here</a></p>", "<p>Si vous ne souhaitez pas recevoir de futurs rappels sur les expositions organisées par %org, veuillez cliquer <a href='http://contest-mail.example/unsubscribe.aspx?%orgID|%comp|%ID' target='blank'>ici</a></p>", "<p>Wenn Sie keine zukünftigen Erinnerungen an von %org organisierte Ausstellungen erhalten möchten, klicken Sie bitte <a href='http://contest-mail.example/unsubscribe.aspx?%orgID|%comp|%ID' target='blank'>hier</a></p>", "<p>%org tarafından düzenlenecek gelecekteki sergiler hakkında hatırlatma almak istemiyorsanız, lütfen <a href='http://contest-mail.example/unsubscribe.aspx?%orgID|%comp|%ID' target='blank'>tıklayın</a></p>"} _
    }
    Friend Function getEmailText(ref As String, ParamArray params() As String) As String
        Dim langNdx = 1
        ' The English column (1) is used when the option forces English or no entrant is current;
        ' otherwise the entrant's language decides.
        If Not optEmailUseEnglish AndAlso currEntrant IsNot Nothing Then
            langNdx = getNdx(currEntrant.Language)
        End If
        Return getTextbyLang(ref, langNdx, params)
    End Function
    Friend Function getTextFor(ref As String, lang As String, ParamArray params() As String) As String
        Return getTextbyLang(ref, getNdx(lang), params)
    End Function
    Private Function getTextbyLang(ref As String, ndx As Integer, ParamArray params() As String) As String
        'find entry
        For k = 0 To textElem.GetUpperBound(0)
            ' The first row whose key matches wins; an unknown key falls through to the
            ' empty-string return.
            If textElem(k, 0) = ref Then
                Dim txt = textElem(k, ndx)
                If txt = "" Then txt = textElem(k, 1) 'if not in language use english
                ' params holds placeholder/value pairs, so ("%mark", "12") turns "scored %mark"
                ' into "scored 12"; Replace matches case exactly, despite Option Compare Text.
                For i = 0 To params.Length - 1 Step 2
                    txt = txt.Replace(params(i), params(i + 1))
                Next
                Return txt
            End If
        Next
        Return ""
    End Function
    Private Function getNdx(lang As String) As Integer
        ' Nothing or an unrecognised code gives 1, the English column, while "fr" matches "Fr" and
        ' gives 2.
        If lang Is Nothing Then Return 1
        For k = 0 To lc.Length - 1
            If lc(k) = lang Then Return k + 1
        Next
        Return 1
    End Function
End Module
