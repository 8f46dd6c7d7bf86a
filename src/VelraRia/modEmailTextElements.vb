' Looks up email phrases by key in a translation table and fills in their placeholders.
' getEmailText chooses the language from the current entrant unless the English option is set.
' getTextFor takes an explicit language code. Both pass through getTextbyLang, which finds the row
' whose first column matches the key and applies replacement pairs. Option Compare Text makes key
' and language matches case-insensitive.
Option Compare Text
Option Infer On
Imports VelraRia.modApplicationSpecific_Options

Module modEmailTextElements
    ''' <summary>
    ''' Code i maps to table column i + 1, so adding a language needs both a code here and a new
    ''' column in every row.
    ''' </summary>
    Dim lc() As String = {"En", "Fr", "De", "Tr"}
    ''' <summary>
    ''' Column 0 is the lookup key; columns 1 to 4 hold English, French, German and Turkish, in the
    ''' order of lc.
    ''' </summary>
    Dim textElem(,) As String = {
         {"Salut", "Dear %name", "Cher %name", "Sehr geehrter %name", "Sevgili %name"},
         {"Scores", "Your scores were:", "Vos scores étaient :", "Ihr Punktestand ist:", "Puanlarınız:"},
         {"Scored", "scored %mark", "à marqué %mark", "hat %mark Punkte erreicht", "için puanınız %mark"},
         {"Accepted", "and was accepted", "et a été accepté", "und wurde angenommen", "ve acceptance aldı"},
         {"Accepted2", "and were accepted", "et ont été acceptés", "und wurden akzeptiert", ", acceptance aldı"},
         {"AcceptMark", "acceptance mark %mark", "le seuil d'admissibilité est %mark", "Erforderliche Punkte: %mark", "Acceptance sınırı %mark"},
         {"Disqualified", "was disqualified", "a été disqualifié", "wurde disqualifiziert", "yarışmadan çıkarıldı"},
         {"WasAwarded", " was awarded a %awd", " a été accordé un %awd", " wurde ausgezeichnet mit %awd", " %awd ödülünü aldı"},
         {"NatureQual", "This is an authentic wildlife image", "Ceci est une image authentique de la faune", "Dies ist ein authentisches Wildlife-Bild", "Bu gerçek bir vahşi yaşam görüntüsüdür"},
         {"EntrantAward", "You were awarded a %awd", "Vous a attribué la %awd", "Sie wurden die %awd ausgezeichnet", "%awd ödülü aldınız"},
         {"Unsubscribe",
         "<p>If you do not want to receive future reminders about exhibitions organised by %org, please click <a href='http://mailing-service.example/unsubscribe.aspx?%orgID|%comp|%ID' target='blank'>here</a></p>",
         "<p>Si vous ne souhaitez pas recevoir de futurs rappels sur les expositions organisées par %org, veuillez cliquer <a href='http://mailing-service.example/unsubscribe.aspx?%orgID|%comp|%ID' target='blank'>ici</a></p>",
         "<p>Wenn Sie keine zukünftigen Erinnerungen an von %org organisierte Ausstellungen erhalten möchten, klicken Sie bitte <a href='http://mailing-service.example/unsubscribe.aspx?%orgID|%comp|%ID' target='blank'>hier</a></p>",
         "<p>%org tarafından düzenlenecek gelecekteki sergiler hakkında hatırlatma almak istemiyorsanız, lütfen <a href='http://mailing-service.example/unsubscribe.aspx?%orgID|%comp|%ID' target='blank'>tıklayın</a></p>"
         }}

    Friend Function getEmailText(ByVal ref As String, ParamArray params() As String) As String
        Dim ndx As Integer = 1
        ' English is used when the option is set or when no entrant is current.
        If Not optEmailUseEnglish AndAlso currEntrant IsNot Nothing Then ndx = getNdx(currEntrant.Language)
        Return getTextbyLang(ref, ndx, params)
    End Function

    Friend Function getTextFor(ByVal ref As String, lang As String, ParamArray params() As String) As String
        Return getTextbyLang(ref, getNdx(lang), params)
    End Function

    Private Function getTextbyLang(ByVal ref As String, ndx As Integer, ParamArray params() As String) As String
        For i As Integer = 0 To textElem.GetUpperBound(0)
            If textElem(i, 0) = ref Then
                Dim s As String = textElem(i, ndx)
                ' An empty translation falls back to the English text.
                If s = "" Then s = textElem(i, 1)
                ' params come in placeholder/value pairs and are applied in order. For example,
                ' ("Scored", "%mark", "12") gives "scored 12". Because Replace runs sequentially,
                ' "%orgID" must be passed before "%org", or "%org" would consume its prefix.
                For p As Integer = 0 To params.Length - 1 Step 2
                    s = s.Replace(params(p), params(p + 1))
                Next
                Return s
            End If
        Next
        ' An unknown key yields an empty string.
        Return ""
    End Function

    ''' <summary>
    ''' Returns 1, the English column, when lang is Nothing or isn't in lc.
    ''' </summary>
    Private Function getNdx(lang As String) As Integer
        If lang Is Nothing Then Return 1
        For i As Integer = 0 To lc.Length - 1
            ' "fr" matches "Fr" under Option Compare Text.
            If lc(i) = lang Then Return i + 1
        Next
        Return 1
    End Function
End Module
