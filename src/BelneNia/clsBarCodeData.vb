Class clsBarCodeData
    Public Property isOK As Boolean = False
    Public Property isID As Boolean = False
    Public Property mediumIndex As Integer = 0
    Public Property classIndex As Integer = 0
    Public ReadOnly Property entryNo() As Integer
        Get
            Return IDseq
        End Get
    End Property
    Public ReadOnly Property seqNo() As Integer
        Get
            Return IDseq
        End Get
    End Property
    Private IDseq As Integer = 0


    Public Sub New(bcData As String)
        Dim decNum As Long = base36ToDec(bcData)
        ' Decimal digits: 0 ID flag, 1-4 day count, 5 medium, 6-7 class, 8-10 sequence; shorter
        ' numbers are padded with leading zeros to 11 digits.
        Dim bcStr = decNum.ToString.PadLeft(11, "0"c)
        isID = bcStr.Substring(0, 1) = 1
        ' Day count must match the competition date's offset from the base date; 31 days gives "0031".
        If bcStr.Substring(1, 4) = CInt((currComp.CompDate - #1/1/2021#).TotalDays) Then
            isOK = True

            mediumIndex = bcStr.Substring(5, 1)
            classIndex = bcStr.Substring(6, 2)
            IDseq = bcStr.Substring(8, 3)
        End If
        bcStr = Nothing
    End Sub
End Class
