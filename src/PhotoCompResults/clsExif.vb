Option Compare Text
Imports System.Drawing.Imaging
Imports System.Runtime.Serialization
Imports System.Text

''' <summary>
''' Writes the entry's details into the EXIF data of an image being published: each value set here
''' is written to the bitmap at once, so it goes out with the next Save. The entrant is the Artist,
''' the title the ImageDescription, and the medium, class, score and award make up the comment
''' (XPComment).
''' </summary>
Public Class clsExif
    Private Const tagImageDescription As Integer = &H10E
    Private Const tagArtist As Integer = &H13B
    Private Const tagXPComment As Integer = &H9C9C
    Private Const typeASCII As Short = 2
    Private Const typeByte As Short = 1

    Private ReadOnly bmp As Bitmap
    Private _MediumName As String = ""
    Private _ClassName As String = ""
    Private _score As Integer = 0
    Private _Award As String = ""

    Public Sub New(image As Bitmap)
        bmp = image
    End Sub

    Public WriteOnly Property Entrant As String
        Set(value As String)
            setTag(tagArtist, typeASCII, Encoding.ASCII.GetBytes(value & vbNullChar))
        End Set
    End Property
    Public WriteOnly Property title As String
        Set(value As String)
            setTag(tagImageDescription, typeASCII, Encoding.ASCII.GetBytes(value & vbNullChar))
        End Set
    End Property
    Public WriteOnly Property MediumName As String
        Set(value As String)
            _MediumName = value
            setComment()
        End Set
    End Property
    Public WriteOnly Property ClassName As String
        Set(value As String)
            _ClassName = value
            setComment()
        End Set
    End Property
    Public WriteOnly Property score As Integer
        Set(value As Integer)
            _score = value
            setComment()
        End Set
    End Property
    Public WriteOnly Property Award As String
        Set(value As String)
            _Award = value
            setComment()
        End Set
    End Property

    ''' <summary>
    ''' For example "Prints, Open: score 18, Gold medal"; a zero score and an empty award are left out.
    ''' </summary>
    Private Sub setComment()
        Dim comment As String = _MediumName & ", " & _ClassName
        If _score > 0 Then comment &= ": score " & _score
        If _Award <> "" Then comment &= IIf(_score > 0, ", ", ": ") & _Award
        ' XP tags hold UTF-16 text ending in a null character.
        setTag(tagXPComment, typeByte, Encoding.Unicode.GetBytes(comment & vbNullChar))
    End Sub

    Private Sub setTag(id As Integer, type As Short, value As Byte())
        ' PropertyItem has no public constructor, so a blank one is filled in.
        Dim item As PropertyItem = CType(FormatterServices.GetUninitializedObject(GetType(PropertyItem)), PropertyItem)
        item.Id = id
        item.Type = type
        item.Len = value.Length
        item.Value = value
        bmp.SetPropertyItem(item)
    End Sub
End Class
