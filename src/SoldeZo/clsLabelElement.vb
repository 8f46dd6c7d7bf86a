' Each label element holds one block of text that is drawn on the shared print graphics at a
' position that moves down the label. printText splits the text into lines and hands each one to
' setText, which shrinks the font until the line fits the print width. It then places the line
' centred, left-aligned or padded for right alignment, and moves the y position down by one line.
Option Compare Text
Public Class clsLabelElement : Inherits clsLabelElementBase : Implements IComparable(Of clsLabelElement)
    Property Text As String
    Property er As clsEntry

    ReadOnly Property font As Font
        Get
            Dim baseF As Font = modPrintingSupport.baseFont
            ' Windows substitutes a default font for an unknown family name, so a name mismatch on
            ' a test font shows the family is not installed; the element's FontFamily is then
            ' permanently switched to Times New Roman.
            If FontFamily <> "" Then
                Using f As New Font(FontFamily, 12)
                    If f.Name <> FontFamily Then
                        FontFamily = "Times New Roman"
                    End If
                End Using
            End If
            Dim fontfam As FontFamily = If(FontFamily = "", baseF.FontFamily, New FontFamily(FontFamily))
            ' A FontSize of 0 means the base print font's size is used.
            Dim size As Integer = IIf(FontSize = 0, baseF.Size, FontSize)
            Return New Font(fontfam, size, FontStyle, GraphicsUnit.Point)
        End Get
    End Property

    Friend Sub printText(ByRef ypos As Single, printerSpec As clsLabelPrinterSpec)

        Dim lines() As String = Nothing

        ' CRLF breaks take priority; "|" is treated as a line separator only when the text has no
        ' CRLF.
        If _Text.Contains(vbCrLf) Then
            lines = _Text.Split(New String() {vbCrLf}, StringSplitOptions.None)
        ElseIf _Text.Contains("|") Then
            lines = _Text.Split("|")
        End If
        If lines IsNot Nothing Then
            For Each line In lines
                setText(line, ypos, printerSpec)
            Next
        Else
            setText(_Text, ypos, printerSpec)
        End If
    End Sub

    Private Sub setText(lineText As String, ByRef yPos As Single, printerSpec As clsLabelPrinterSpec)
        Dim x As Integer = Left

        Dim f As Font = font
        Dim fz As Integer = f.Size
        Dim w As Integer = IIf(IsCentered, printAreaWidth, printAreaWidth - Left)
        ' The font shrinks one point at a time while the line is too wide; the loop stops once fz
        ' drops below 6, so the smallest size is 5 points.
        While ppea.Graphics.MeasureString(lineText, f).Width > w And fz >= 6
            fz -= 1
            Dim shrunk As New Font(f.FontFamily, fz, FontStyle, GraphicsUnit.Point)
            f.Dispose()
            f = shrunk
        End While
        Dim sf As New StringFormat
        If IsCentered Then
            x = printAreaWidth / 2
            sf.Alignment = StringAlignment.Center
        Else
            ' Padding the left edge by the width of the missing "9" characters lines up numbers on
            ' the right. Example: AlignMax 5 and text "12" shift x by the width of "999", capped
            ' at 10 characters.
            If AlignMax > 0 And AlignMax > lineText.Length Then
                Dim padding As String = "9999999999"
                x += ppea.Graphics.MeasureString(padding.Substring(0, Math.Min(AlignMax - lineText.Length, padding.Length)), f).Width
            End If
        End If

        ppea.Graphics.DrawString(lineText, f, Brushes.Black, x, yPos, sf)

        ' The next line starts 1.2 font heights lower, measured at the final, possibly shrunken,
        ' font size.
        yPos += f.GetHeight(ppea.Graphics) * 1.2       ' line spacing
        f.Dispose()
    End Sub
    Sub New(Optional parent As Object = Nothing)
        MyBase.New(parent)
    End Sub

    Function SortKey() As Object
        Return Name
    End Function
    Overrides Function toString() As String
        Return SortKey()
    End Function

    Function CompareTo(other As clsLabelElement) As Integer Implements IComparable(Of clsLabelElement).CompareTo
        Return If(SortKey() = other.SortKey(), 0, IIf(other.SortKey() > SortKey(), -1, 1))
    End Function
End Class
