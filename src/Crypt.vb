''' <summary>
''' Reversible character scrambling: Encrypt XORs each character code with the key's characters,
''' cycling through the key, and then, for even lengths only, reverses each half in place. Decrypt
''' undoes the half reversal first, since that step is its own inverse, and then applies the same
''' XOR.
''' </summary>
Public Class Crypt
    Function Encrypt(ByVal PlainStr As String, ByVal key As String) As String
        Dim i As Integer
        Dim PlainBit As String
        Dim keyBit As String
        Dim EncryptStr As String
        EncryptStr = ""
        Dim j As Integer = 1
        For i = 1 To Len(PlainStr)
            PlainBit = Mid(PlainStr, i, 1) '源字符
            keyBit = Mid(key, j, 1)        '密匙
            EncryptStr = EncryptStr & Chr(Asc(PlainBit) Xor Asc(keyBit)) '异或加密
            ' Resets j so the key repeats: with a 3-character key, j runs 1, 2, 3, 1, 2, and so
            ' on.
            If j = Len(key) Then j = 0
            j = j + 1
        Next i
        ' Odd lengths skip this step. For even lengths, "abcd" becomes "badc", and Len / 2 divides
        ' exactly.
        If Len(EncryptStr) Mod 2 = 0 Then
            Dim ee, ff As String
            ee = StrReverse(Left(EncryptStr, Len(EncryptStr) / 2))
            ff = StrReverse(Right(EncryptStr, Len(EncryptStr) / 2))
            EncryptStr = ee & ff
        End If
        Encrypt = EncryptStr
    End Function

    Function Decrypt(ByVal PlainStr As String, ByVal key As String) As String
        Dim i As Integer
        Dim PlainBit As String
        Dim keyBit As String
        Dim EncryptStr As String
        EncryptStr = ""
        Dim j As Integer = 1
        ' Must come before the XOR because Encrypt reversed after XORing. XOR keeps the length, so
        ' this even check agrees with Encrypt's.
        If Len(PlainStr) Mod 2 = 0 Then
            Dim ee, ff As String
            ee = StrReverse(Left(PlainStr, Len(PlainStr) / 2))
            ff = StrReverse(Right(PlainStr, Len(PlainStr) / 2))
            PlainStr = ee & ff
        End If
        For i = 1 To Len(PlainStr)
            PlainBit = Mid(PlainStr, i, 1) '密文字符
            keyBit = Mid(key, j, 1)        '密匙
            EncryptStr = EncryptStr & Chr(Asc(PlainBit) Xor Asc(keyBit)) '异或解密
            If j = Len(key) Then j = 0
            j = j + 1
        Next i
        Decrypt = EncryptStr
    End Function
End Class
