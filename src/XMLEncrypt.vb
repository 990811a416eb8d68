' Encrypts every element with a given tag name in an XML file, and decrypts all EncryptedData
' elements back, saving over the same file. Each public file method builds a RijndaelManaged
' instance from the same fixed key, loads the document with whitespace kept, passes it to the
' private overload that does the work, then clears the algorithm and saves. No key information is
' written into the document, so decryption works only with the same key bytes.
Imports System
Imports System.Xml
Imports System.Text
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml

Public Class XMLEncrypt

    Public Shared Sub EncryptFile(ByVal filePath As String, ByVal rootNodeName As String)
        EncryptNodes(filePath, rootNodeName)
    End Sub

    Public Shared Sub DecryptFile(ByVal filePath As String)
        DecryptNodes(filePath)
    End Sub

#Region "加密解密匹配的所有节点"
    Public Shared Sub EncryptNodes(ByVal fileName As String, ByVal nodeName As String)
        Dim alg As New RijndaelManaged() '建立加密新实例 
        ' Encoding.Unicode gives two bytes per character, so the key has 16 bits per character of
        ' the string; 8 characters give 16 bytes, a 128-bit key. DecryptNodes must build the same
        ' bytes.
        Dim key As Byte() = System.Text.Encoding.Unicode.GetBytes("PLACEHOLDER_KEY1") '密钥可改变
        alg.Key = key

        Dim Doc As New XmlDocument()
        Doc.PreserveWhitespace = True '保留空白
        Doc.Load(fileName)

        EncryptNodes(Doc, nodeName, alg)

        If Not (alg Is Nothing) Then
            alg.Clear()
        End If
        Doc.Save(fileName)
    End Sub

    Public Shared Sub DecryptNodes(ByVal fileName As String)
        Dim alg As New RijndaelManaged()
        Dim key As Byte() = System.Text.Encoding.Unicode.GetBytes("PLACEHOLDER_KEY1")
        alg.Key = key

        Dim Doc As New XmlDocument()
        Doc.PreserveWhitespace = True
        Doc.Load(fileName)

        DecryptNodes(Doc, alg)

        If Not (alg Is Nothing) Then
            alg.Clear()
        End If
        Doc.Save(fileName)
    End Sub

    Private Shared Sub EncryptNodes(ByVal Doc As XmlDocument, ByVal nodeName As String, ByVal Key As SymmetricAlgorithm)
        Dim elements As XmlNodeList = Doc.GetElementsByTagName(nodeName)

        Dim eXml As New EncryptedXml()

        Dim i As Integer
        ' GetElementsByTagName returns a live list, and ReplaceElement takes each element out of
        ' it, so walking from the last index down keeps the remaining indexes valid; with nested
        ' matches the inner one comes later in the list and is encrypted first, ending up inside
        ' the outer one's ciphertext.
        For i = elements.Count - 1 To 0 Step -1
            Dim element As XmlElement = TryCast(elements(i), XmlElement)

            ' 是否是元素节点的判断加不加均可
            Dim encryptedElement As Byte() = eXml.EncryptData(element, Key, False)

            ' Create an EncryptedData object and populate it
            ' 使用EncryptedData类用其数据覆盖原来的 
            Dim edElement As New EncryptedData()
            edElement.Type = EncryptedXml.XmlEncElementUrl

            Dim encryptionMethod As String = Nothing

            ' Determine which algorithm is being used
            ' 判断对称加密所用算法
            If TypeOf Key Is TripleDES Then
                encryptionMethod = EncryptedXml.XmlEncTripleDESUrl
            ElseIf TypeOf Key Is DES Then
                encryptionMethod = EncryptedXml.XmlEncDESUrl
            End If
            '通过key属性的KeySize属性值判断所用的对称加密算法是An-Rijndael或Rijndael
            If TypeOf Key Is Rijndael Then
                ' Assigning Key also sets KeySize, so the URI follows the key's byte length: 16,
                ' 24 or 32 bytes give AES-128, AES-192 or AES-256.
                Select Case Key.KeySize
                    Case 128
                        encryptionMethod = EncryptedXml.XmlEncAES128Url
                        Exit Select
                    Case 192
                        encryptionMethod = EncryptedXml.XmlEncAES192Url
                        Exit Select
                    Case 256
                        encryptionMethod = EncryptedXml.XmlEncAES256Url
                        Exit Select
                End Select
            End If

            edElement.EncryptionMethod = New EncryptionMethod(encryptionMethod)

            edElement.CipherData.CipherValue = encryptedElement

            ' With content False the whole element, tags included, is replaced by the
            ' EncryptedData element, matching the element type URI set above.
            EncryptedXml.ReplaceElement(element, edElement, False)

        Next
    End Sub

    Private Shared Sub DecryptNodes(ByVal Doc As XmlDocument, ByVal Alg As SymmetricAlgorithm)
        ' Matches elements by the qualified name "EncryptedData". The loop repeats until none are
        ' left, so nested ones that appear after their outer one is decrypted are handled too.
        Dim encryptedElements As XmlNodeList = Doc.GetElementsByTagName("EncryptedData")

        Dim i As Integer

        Do While encryptedElements.Count > 0
            i = encryptedElements.Count - 1
            Dim ed As New EncryptedData()
            Dim element As XmlElement = TryCast(encryptedElements(i), XmlElement)

            ed.LoadXml(element)

            Dim eXml As New EncryptedXml()
            Dim rgbOutput As Byte() = eXml.DecryptData(ed, Alg)

            ' ReplaceData parses the decrypted bytes as XML and puts them where the EncryptedData
            ' element was, which also removes it from the live list, so Count shrinks and the loop
            ' ends.
            eXml.ReplaceData(element, rgbOutput)
        Loop
    End Sub

    #End Region
End Class
