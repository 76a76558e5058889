Public Class AppLicKeyClass
    Public ValidDate As Date   'Yyyymmdd e.g. 20091231
    Public LicenceType As Byte     '0 Trial, 1 Free, 2 fully paid
    Public VersionSwitch As Integer
    Public Switch1 As Byte     'Currently indicate the edition (company ,personal)
    Public Switch2 As Byte
    Public Switch3 As Byte
    Public Switch4 As Byte

    'Common codes ----------------------------------------------------------------------------------

    Private Function ToByteArrayFromBase32Str(ByVal Base32Str As String) As Byte()

        Dim i, j As Integer
        Dim k As Byte
        Dim AscVal As Byte
        Dim ByteArray() As Byte
        Dim StrLen, BitLen, ByteLen, BitLenNeeded As Integer
        Dim BitArray() As Boolean
        Dim bv() As Byte
        Dim RetBytes() As Byte

        ' Each character carries 5 bits and leftover bits that do not fill a whole byte are
        ' dropped, e.g. 10 characters give 50 bits, so 6 bytes and 2 bits unused.
        StrLen = Len(Base32Str) 'each character is representative of 5 bits
        BitLen = StrLen * 5
        ByteLen = Int(BitLen / 8)
        BitLenNeeded = ByteLen * 8

        ReDim bv(4)
        For i = 0 To 4  'bits
            bv(i) = 2 ^ i
        Next


        ReDim ByteArray(StrLen - 1)
        For i = 0 To StrLen - 1 'decoded to integer for each char
            ' The lookup ignores case, and the position minus one is the 5-bit value 0 to 31.
            AscVal = InStr("123456789ABCDEFGHJKLMNPQRSTUWXYZ", Mid(Base32Str, i + 1, 1), vbTextCompare) - 1
            ByteArray(i) = AscVal
        Next

        ReDim BitArray(BitLenNeeded - 1)
        For i = 0 To StrLen - 1     'Loop for each character
            For j = 0 To 4 'Loop for each bit and trying to save time by assigning the value of more bitarray than needed
                Dim v As Integer
                v = i * 5 + j
                If v > BitLenNeeded - 1 Then Exit For
                ' Bit j of the character value goes to bit i*5+j, least significant bit first.
                BitArray(v) = CBool(bv(j) And ByteArray(i))
            Next j
        Next i

        ReDim RetBytes(ByteLen - 1)
        For i = 0 To ByteLen - 1
            Dim tik As Integer
            tik = i * 8
            k = 0
            For j = 0 To 7  'bits
                ' Bit i*8+j becomes bit j of byte i, so bytes are rebuilt least significant bit
                ' first.
                k = k + Convert.ToByte(BitArray(i * 8 + j)) * 2 ^ j
            Next
            RetBytes(i) = k
        Next
        Return RetBytes
    End Function


    ''' <summary>
    ''' The input is a yyyymmdd integer, e.g. 20091231 gives year 2009, month 200912-200900=12 and
    ''' day 20091231-20090000-1200=31.
    ''' </summary>
    Private Function ToDateTime(ByVal DateInt As Integer) As Date
        Dim yr, mth, dy As Integer
        yr = Int(DateInt / 10000)
        mth = Int(DateInt / 100) - (yr * 100)
        dy = DateInt - yr * 10000 - mth * 100
        Dim d As New Date(yr, mth, dy)
        Return d

    End Function
End Class
