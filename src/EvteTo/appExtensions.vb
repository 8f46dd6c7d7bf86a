''' <summary>
''' Extension helpers for strings, VB Collections, reflection property access and finding form
''' controls by name. String helpers split text into lines or replace text case-insensitively
''' through a ByRef argument. The Collection helper rebuilds a collection to replace one item. The
''' control helpers search a control's whole child tree and show a message box when a name is
''' missing.
''' </summary>
Module appExtensions
    ''' <summary>
    ''' Splits a String into Lines eliminating possible null entries 
    ''' </summary>
    ''' <param name="aString">A String to be split into lines</param>
    ''' <returns>A List of Strings</returns>
    <Runtime.CompilerServices.Extension()>
    Public Function linesToList(ByVal aString As String, Optional removeNull As Boolean = True) As List(Of String)
        Dim msg As New List(Of String)(aString.linesToArray(removeNull))

        Return msg
    End Function
    ''' <summary>
    ''' Splits a String into Lines eliminating possible null entries 
    ''' </summary>
    ''' <param name="aString">A String to be split into lines</param>
    ''' <returns>An array of Strings</returns>
    <Runtime.CompilerServices.Extension()>
    Public Function linesToArray(ByVal aString As String, Optional removeNull As Boolean = True) As String()
        ' IIf returns Object, so the chosen option is converted back. With removeNull True blank
        ' lines are dropped, so "a", blank, "b" gives two lines, not three.
        Dim delimiter As StringSplitOptions = IIf(removeNull, StringSplitOptions.RemoveEmptyEntries, StringSplitOptions.None)

        Dim msgAry As String()

        ' When any vbCr is present, vbLf is removed and vbCr is the separator, so "a" vbCrLf "b"
        ' becomes "a" vbCr "b" and splits into "a" and "b". Otherwise vbCr is stripped and vbLf
        ' splits.
        If aString.Contains(vbCr) Then
            msgAry = aString.Replace(vbLf, "").Split(New String() {vbCr}, delimiter)
        Else
            msgAry = aString.Replace(vbCr, "").Split(New String() {vbLf}, delimiter)
        End If

        Return msgAry
    End Function
    <Runtime.CompilerServices.Extension()>
    Friend Function replaceInString(ByRef aString As String, toFind As String, replacement As String, Optional all As Boolean = True, Optional startAt As Integer = 0) As Boolean
        'doesn't work on ReadOnly Strings

        replaceInString = False
        ' ndx moves past each inserted replacement, so a replacement containing toFind is not
        ' matched again. For example, "aXbx" with x replaced by yy gives "ayybyy", ndx goes to 3
        ' then 6, and the loop ends because 6 is not below the length.
        Dim ndx As Integer = startAt
        Do While ndx < aString.Length
            ndx = aString.IndexOf(toFind, ndx, StringComparison.InvariantCultureIgnoreCase)
            If ndx > -1 Then
                aString = aString.Substring(0, ndx) & replacement & aString.Substring(ndx + toFind.Length)
                ndx = ndx + replacement.Length
                replaceInString = True
            End If
            If ndx = -1 Or Not all Then Exit Do

        Loop

    End Function
    <Runtime.CompilerServices.Extension()>
    Sub setItem(ByRef aCollection As Collection, ndx As Integer, value As Object)
        ' Collections are 1-based and items are re-added without keys. For example, (a,b,c) with
        ' ndx 2 and value x gives (a,x,c) in a new collection assigned to the caller's variable.
        Dim newCollection As New Collection
        ' replace the item at position 'ndx' with 'value', keeping all the other items in place

        For i = 1 To ndx - 1
            newCollection.Add(aCollection(i))
        Next
        newCollection.Add(value)
        For i = ndx + 1 To aCollection.Count
            newCollection.Add(aCollection(i))
        Next
        aCollection = newCollection

    End Sub
    <Runtime.CompilerServices.Extension()>
    Function getProperty(cls As Object, name As String) As Object
        Return cls.GetType().GetProperty(name).GetValue(cls)
    End Function
    <Runtime.CompilerServices.Extension()>
    Sub getProperty(cls As Object, name As String, ByRef retVal As Object)
        ' The runtime type of the value already in retVal selects which property of that name is
        ' read.
        retVal = cls.GetType().GetProperty(name, retVal.GetType()).GetValue(cls)
    End Sub
    <Runtime.CompilerServices.Extension()>
    Public Sub setProperty(cls As Object, name As String, value As Object)
        Dim pi As Reflection.PropertyInfo = cls.GetType().GetProperty(name)
        ' Convert.ChangeType first converts the value to the property's declared type, so "5" can
        ' set an Integer property.
        pi.SetValue(cls, Convert.ChangeType(value, pi.PropertyType), Nothing)
    End Sub
    <Runtime.CompilerServices.Extension()>
    Friend Function findControl(aCtl As Windows.Forms.Control, name As String) As Windows.Forms.Control
        ' Searches all nested children and takes the first match. setText and getText search the
        ' same way, and getText trims the text it returns.
        Dim ctls = aCtl.Controls.Find(name, True)

        If ctls.Length > 0 Then
            findControl = ctls(0)
        Else
            MsgBox("Missing " & name)
            findControl = Nothing
        End If

    End Function
    Friend Sub setText(aCtl As Windows.Forms.Control, name As String, value As String)
        Dim ctls = aCtl.Controls.Find(name, True)

        If ctls.Length > 0 Then
            ctls(0).Text = value
        Else
            MsgBox("Missing " & name)
        End If

    End Sub

    Friend Function getText(aCtl As Windows.Forms.Control, name As String) As String
        Dim ctls = aCtl.Controls.Find(name, True)

        If ctls.Length > 0 Then
            getText = ctls(0).Text.Trim
        Else
            MsgBox("Missing " & name)
            getText = Nothing

        End If

    End Function

End Module
