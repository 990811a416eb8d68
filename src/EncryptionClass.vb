Imports System.Security.Cryptography
Imports System.IO
Imports System.Text


''' <summary>
''' Wraps DES encryption. The parameterised constructor validates and pads the key and IV through
''' SetEncryptionKey and stores them through CheckEncryptionKey and CheckEncryptionIV. It then runs
''' one operation, whose result lands in EncryptionString or DecryptionString.
''' </summary>
Public Class EncryptionClass
    ''' <summary>
    ''' Set only through CheckEncryptionKey, which leaves it Nothing unless it is given exactly 8
    ''' bytes, the DES key size.
    ''' </summary>
    Private M_ByteKey As Byte()                 '演算法的秘密金鑰
    Private M_ByteIV As Byte()                  '用於對稱演算法的初始向量
    Private M_StringKey As String               '存儲中間元素的金鑰
    Private M_StringIV As String                '存儲中間元素的偏移量
    Private M_String As String                  '業務類傳遞輸入值
    Private M_EncryptionString As String        '內容加密後的字符串值
    Private M_DecryptionString As String        '內容解密後的字符串值
    Private Enum OperateFlag                    '定義使用常量
        ENC = 1
        DEC = 0
    End Enum
    Public Sub New()

    End Sub
    ''' <summary>
    ''' pInt 1 encrypts pStrValue and 0 decrypts it; any other value only shows a message. Callers
    ''' read the outcome from EncryptionString or DecryptionString, which stay Nothing when
    ''' validation or the cipher fails.
    ''' </summary>
    Public Sub New(ByVal pStrValue As String, ByVal pKey As String, ByVal pIV As String, ByVal pInt As Integer)
        '參數為1：加密  參數為0:解密
        If (1 = pInt) Then
            M_StringKey = pKey
            M_StringIV = pIV
            M_String = pStrValue   '需要加密或解密的字符串
            ' A False result has already shown its own message, so the constructor just stops with
            ' no result set.
            If SetEncryptionKey(M_StringKey, M_StringIV) = False Then
                Exit Sub
            End If
            '大家也可以把密鑰寫死在這裡，不傳參數，這樣在調用的時候，只需要傳入需要加密的字符串就可以了

            If (CheckEncryptionKey IsNot Nothing And CheckEncryptionIV IsNot Nothing) Then
                '調用加密方法，並傳入三個參數，目標字符串，密鑰，偏移量
                If SymmetricEncryptionString(M_String, CheckEncryptionKey, CheckEncryptionIV) <> True Then
                    MsgBox("加密失败")
                End If
            End If
        ElseIf (0 = pInt) Then
            M_StringKey = pKey
            M_StringIV = pIV
            M_String = pStrValue   '需要加密或解密的字符串
            If SetEncryptionKey(M_StringKey, M_StringIV) = False Then
                Exit Sub
            End If

            ' Guards against a key or IV that the property setters stored as Nothing because it
            ' was not 8 bytes long.
            If (CheckEncryptionKey IsNot Nothing And CheckEncryptionIV IsNot Nothing) Then
                '調用解密方法，同樣傳入三個參數，目標字符串，密鑰，偏移量
                If SymmetricDecryptionString(M_String, CheckEncryptionKey, CheckEncryptionIV) <> True Then
                    MsgBox("加密失败")
                End If
            End If
        Else
            MsgBox("参数错误:1加密；0解密。", MsgBoxStyle.OkOnly, "Information")
        End If
    End Sub
    ''' <summary>
    ''' 對稱加密方法
    ''' </summary>
    ''' <param name="pStrValue">待加密的字符串</param>
    ''' <param name="pKey">密鑰</param>
    ''' <param name="pIV">偏移量</param>
    ''' <returns></returns>
    Public Function SymmetricEncryptionString(ByVal pStrValue As String, ByVal pKey As Byte(), ByVal pIV As Byte()) As Boolean
        Dim requestBytes As Byte()                          '存儲待加密的字符串
        Dim stream As CryptoStream
        Dim transform As ICryptoTransform
        Dim mstream As MemoryStream
        Dim mAlgorithm As SymmetricAlgorithm                '定義一個SymmetricAlgorithm類對象用於存儲DES加密對象
        ' Uses DES with the SymmetricAlgorithm defaults of CBC mode and PKCS7 padding. Decrypting
        ' must use the same key, IV and defaults.
        mAlgorithm = New DESCryptoServiceProvider()
        Try
            mAlgorithm.Key = pKey                          '讀取密鑰
            mAlgorithm.IV = pIV                            '讀取偏移量
            transform = mAlgorithm.CreateEncryptor(mAlgorithm.Key, mAlgorithm.IV)  '創建加密對象
            ' UTF-8 lets non-ASCII text round-trip, because SymmetricDecryptionString decodes with
            ' the same encoding.
            requestBytes = Encoding.UTF8.GetBytes(pStrValue)                       '讀取字符串到byte數組
            mstream = New MemoryStream()                                           '創建內存流對象
            stream = New CryptoStream(mstream, transform, CryptoStreamMode.Write)  '創建加密輸出流對象
            stream.Write(requestBytes, 0, requestBytes.Length)                     '執行寫入程序進行加密並寫入到內存流中
            ' Writes the padded final block; without it the last partial block would be missing
            ' from mstream. For example, 5 input bytes give 8 cipher bytes and 12 Base64
            ' characters, while 8 input bytes give 16 cipher bytes and 24 characters.
            stream.FlushFinalBlock()
            '加密完成，使用System.Convert.ToBase64String將二進制數據轉化為ASCII編碼字符串 
            EncryptionString = System.Convert.ToBase64String(mstream.ToArray())                    '讀取內存流中的目標字符串應用於穿透值中，供業務層使用
            stream.Close()
            Return True
        Catch ex As Exception
            ' Any exception returns False and leaves EncryptionString as it was.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 對稱解密方法
    ''' </summary>
    ''' <param name="pStrValue">待解密字符串</param>
    ''' <param name="pKey">密鑰</param>
    ''' <param name="pIV">偏移量</param>
    ''' <returns></returns>
    Public Function SymmetricDecryptionString(ByVal pStrValue As String, ByVal pKey As Byte(), ByVal pIV As Byte()) As Boolean
        Dim requestBytes As Byte()                          '存儲加密後的字符串
        Dim stream As CryptoStream
        Dim transform As ICryptoTransform
        Dim mAlgorithm As SymmetricAlgorithm                 '定義一個SymmetricAlgorithm類對象用於存儲DES加密對象
        Dim mstream As MemoryStream

        mAlgorithm = New DESCryptoServiceProvider()
        Try
            mAlgorithm.Key = pKey                           '讀取密鑰
            mAlgorithm.IV = pIV
            transform = mAlgorithm.CreateDecryptor(mAlgorithm.Key, mAlgorithm.IV)   '創建解密對象
            ' Input that is not valid Base64 throws here and ends in False.
            requestBytes = Convert.FromBase64String(pStrValue)                      '將ACII字符串轉成二進制數據
            mstream = New MemoryStream()                                            '創建內存流對象
            stream = New CryptoStream(mstream, transform, CryptoStreamMode.Write)   '創建解密輸出流對象

            stream.Write(requestBytes, 0, requestBytes.Length)  '執行寫入內存流
            ' Removes the padding. A wrong key or IV typically fails the padding check here, so
            ' the call returns False instead of producing text.
            stream.FlushFinalBlock()
            stream.Close()

            ' MemoryStream.ToArray still returns the data after the CryptoStream has closed the
            ' underlying stream.
            DecryptionString = Encoding.UTF8.GetString(mstream.ToArray)             '讀取內存流中的目標字符串應用於穿透值中，供業務層使用
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 檢查密鑰和偏反量的正確性
    ''' </summary>
    ''' <returns></returns>
    Public Function SetEncryptionKey(ByVal pStrKey As String, ByVal pStrIV As String) As Boolean
        ' Accepts 1 to 8 ASCII letters or digits for each of the key and the IV. Anything else
        ' shows a message and returns False without changing the stored key or IV.
        Dim pByteKey As Byte()                   '存儲加密密鑰
        Dim pByteIV As Byte()                    '存儲加密偏移量
        Dim i As Integer
        Dim j As Integer

        '檢查密鑰的合法性
        If pStrKey.Length > 8 Or pStrIV.Length > 8 _
            Or pStrKey.Length = 0 Or pStrIV.Length = 0 _
            Or Not System.Text.RegularExpressions.Regex.IsMatch(pStrKey, "^[A-Za-z0-9]+$") _
            Or Not System.Text.RegularExpressions.Regex.IsMatch(pStrIV, "^[A-Za-z0-9]+$") Then
            MsgBox("输入的密钥或偏移量错误!")
            Return False
        End If
        If pStrKey.Length <> 8 Then
            ' Pads with the loop counter's digits up to 8 characters. For example, key "abc" loops
            ' i from 0 to 4 and becomes "abc01234".
            For i = 0 To 8 - pStrKey.Length - 1
                pStrKey = pStrKey & i.ToString
            Next
        End If
        If pStrIV.Length <> 8 Then
            For j = 0 To 8 - pStrIV.Length - 1
                pStrIV = pStrIV & j.ToString
            Next
        End If
        ' The regex limits input to ASCII, so UTF-8 gives one byte per character, 8 bytes in
        ' total.
        pByteKey = System.Text.Encoding.UTF8.GetBytes(pStrKey) '建立滿足條件的密鑰
        pByteIV = System.Text.Encoding.UTF8.GetBytes(pStrIV)   '建立滿足條件的偏移量

        CheckEncryptionKey = pByteKey   '檢查密鑰的正確性
        CheckEncryptionIV = pByteIV     '檢查偏移量的準確性

        Return True
    End Function

    ''' <summary>
    ''' 密鑰，必須為數字和字母組成，長度為8位，更多節資料參照對稱加密算法的密鑰規則
    ''' </summary>
    Public Property CheckEncryptionKey() As Byte()
        Get
            Return (M_ByteKey)
        End Get
        Set(ByVal value() As Byte)
            ' DES needs an 8-byte value. A wrong length shows a message and stores Nothing, which
            ' the constructor checks before running the cipher.
            If value.Length <> 8 Then
                MsgBox("密钥错误")
                M_ByteKey = Nothing
            Else
                M_ByteKey = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 必須為數字和字母組成，長度為8位
    ''' </summary>
    Public Property CheckEncryptionIV() As Byte()
        Get
            Return M_ByteIV
        End Get
        Set(ByVal value() As Byte)
            If value.Length <> 8 Then
                MsgBox("偏移量错误")
                M_ByteIV = Nothing
            Else
                M_ByteIV = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 加密後的字符串
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EncryptionString() As String
        Get
            ' Holds Base64 text set by SymmetricEncryptionString; it keeps the last successful
            ' result.
            Return M_EncryptionString
        End Get
        Set(ByVal Value As String)
            M_EncryptionString = Value
        End Set
    End Property

    ''' <summary>
    ''' 解密後的字符串
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DecryptionString() As String
        Get
            ' Holds plain text set by SymmetricDecryptionString after a successful decryption.
            Return M_DecryptionString
        End Get
        Set(ByVal Value As String)
            M_DecryptionString = Value
        End Set
    End Property
End Class
