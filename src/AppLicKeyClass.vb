Public Class AppLicKeyClass
    Public ValidDate As Date   'Yyyymmdd e.g. 20091231
    Public LicenceType As Byte     '0 Trial, 1 Free, 2 fully paid
    Public VersionSwitch As Integer
    Public Switch1 As Byte     'Currently indicate the edition (company ,personal)
    Public Switch2 As Byte
    Public Switch3 As Byte
    Public Switch4 As Byte

    Private Const KeyChars As String = "123456789ABCDEFGHJKLMNPQRSTUWXYZ"   'the alphabet of ToByteArrayFromBase32Str
    Private Const KeyLen As Integer = 31     'characters, giving 19 bytes
    Private Const DataLen As Integer = 11   'bytes of licence data, followed by the check bytes
    Private Const CheckLen As Integer = 8

    'Validation ------------------------------------------------------------------------------------

    ''' <summary>
    ''' Decodes LicKey (31 characters of the key alphabet, dashes and spaces ignored, any case) into
    ''' 19 bytes: 0-3 the valid date as a yyyymmdd integer, 4 the licence type, 5-6 the version
    ''' switch, 7-10 Switch1-4 (all least significant byte first), 11-18 the first 8 bytes of
    ''' HMAC-SHA256 keyed with Salt over the holder's name and bytes 0-10. The fields are filled
    ''' only when the check bytes match; any other key returns False.
    ''' </summary>
    Public Function ValidateLicence(ByVal Salt As String, ByVal LicHolder As String, ByVal LicKey As String) As Boolean

        If LicHolder Is Nothing OrElse LicHolder = "" OrElse LicKey Is Nothing Then Return False

        Dim Key As String = UCase(Replace(Replace(LicKey, "-", ""), " ", ""))
        If Len(Key) <> KeyLen Then Return False
        For i As Integer = 1 To Len(Key)
            If InStr(KeyChars, Mid(Key, i, 1), CompareMethod.Binary) = 0 Then Return False
        Next

        Dim b() As Byte = ToByteArrayFromBase32Str(Key)
        If b.Length <> DataLen + CheckLen Then Return False

        'check bytes: bound to the salt and the holder
        Dim Msg() As Byte = System.Text.Encoding.UTF8.GetBytes(LicHolder)
        ReDim Preserve Msg(Msg.Length + DataLen - 1)
        Array.Copy(b, 0, Msg, Msg.Length - DataLen, DataLen)
        Dim Hash() As Byte
        Using h As New System.Security.Cryptography.HMACSHA256(System.Text.Encoding.UTF8.GetBytes(Salt))
            Hash = h.ComputeHash(Msg)
        End Using
        Dim Diff As Integer = 0
        For i As Integer = 0 To CheckLen - 1
            Diff = Diff Or (Hash(i) Xor b(DataLen + i))
        Next
        If Diff <> 0 Then Return False

        Dim DateInt As Long = b(0) + b(1) * 256L + b(2) * 65536L + b(3) * 16777216L
        If DateInt > 99991231 Then Return False
        Dim d As Date
        Try
            d = ToDateTime(CInt(DateInt))
        Catch ex As ArgumentOutOfRangeException
            Return False
        End Try

        ValidDate = d
        LicenceType = b(4)
        VersionSwitch = b(5) + b(6) * 256
        Switch1 = b(7)
        Switch2 = b(8)
        Switch3 = b(9)
        Switch4 = b(10)
        Return True

    End Function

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
