''' <summary>
''' Encodes text by XOR-ing each character's code with an integer key and writing the result as four
''' hex digits, and decodes by reading the digits back four at a time. Dates pass through this
''' coding in their yyyyMMdd form, and the board serial is read from Linux's sysfs, or given as an
''' empty string when that read fails.
''' </summary>
Module Encryption

    'Each character becomes four upper-case hex digits, so a text box that upper-cases keeps it readable.
    Private Function Encrypt(ByVal Text As String, ByVal Key As Integer) As String
        Dim Result As String = ""
        For Each C As Char In Text
            ' Key 11 turns 'A' (hex 41) into 4A, which is padded to 004A; a code above FFFF would
            ' take more than four digits.
            Result &= Hex(AscW(C) Xor Key).PadLeft(4, "0"c)
        Next
        Return Result
    End Function

    Public Function Decrypt(ByVal Text As String, Optional ByVal Key As Integer = 11) As String
        Dim Result As String = ""
        For i As Integer = 0 To Text.Length - 4 Step 4
            Result &= ChrW(Convert.ToInt32(Text.Substring(i, 4), 16) Xor Key)
        Next
        Return Result
    End Function

    Public Function MakePassword(ByVal Text As String, ByVal Key As Integer) As String
        Return Encrypt(Text, Key)
    End Function

    Public Function EncryptDate(ByVal Value As Date, ByVal Key As Integer) As String
        Return Encrypt(Format(Value, "yyyyMMdd"), Key)
    End Function

    Public Function DecryptDate(ByVal Text As String, ByVal Key As Integer) As Date
        Return Date.ParseExact(Decrypt(Text, Key), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Function SystemMotherBoardSerialNumber() As String
        Try
            Return IO.File.ReadAllText("/sys/class/dmi/id/board_serial").Trim()
        Catch
            Return ""
        End Try
    End Function
End Module
