Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

''' <summary>
''' Encrypts and decrypts strings with AES (Rijndael) in CBC mode and returns the ciphertext as
''' Base64. The key is derived from a passphrase and salt through Rfc2898DeriveBytes (PBKDF2).
''' String_Cipher calls both directions with one fixed set of salt, IV, iteration count and key
''' size, and uses pDriveSerial as the passphrase, so its output decrypts only where pDriveSerial
''' holds the same value. The module also reads the volume serial of the drive the program started
''' from and the first usable MAC address. Failures come back as "-1" (an empty string for the MAC
''' address) instead of as exceptions.
''' </summary>
Module mod_G_AES256

    '/*******************************************************************************
    '   기능: 문자열을 암호화 한다.
    ' 인풋: str       - 문자열
    '   리턴: 정상 - 암호화 문자열, 비정상 '-1'
    ' *******************************************************************************/
    Public Function pfAES_Encrypt(ByVal sPlainText As String, ByVal sPasswordPhrase As String, ByVal sSaltValue As String, ByVal sHashAlgorithm As String, ByVal iPasswordIterations As Integer, ByVal sInitialVector As String, ByVal iKeySize As Integer) As String
        Try
            ' CreateEncryptor needs IV bytes equal to the 128-bit default block size, which is 16
            ' ASCII bytes; any other length throws and the function returns "-1".
            Dim InitialVectorBytes As Byte() = Encoding.ASCII.GetBytes(sInitialVector)
            Dim SaltValueBytes As Byte() = Encoding.ASCII.GetBytes(sSaltValue)

            Dim objPlainTextBytes As Byte() = Encoding.UTF8.GetBytes(sPlainText)

            ' This constructor derives the key with HMAC-SHA1; decryption must use the same
            ' passphrase, salt and iteration count to reach the same key.
            Dim objPassword As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(sPasswordPhrase, SaltValueBytes, iPasswordIterations)

            ' Division here is floating point before the conversion, so 256 gives 32 key bytes
            ' (AES-256); a size Rijndael rejects makes CreateEncryptor throw.
            Dim objKeyBytes As Byte() = objPassword.GetBytes(CType((iKeySize / 8), Integer))
            Dim objSymmetricKey As RijndaelManaged = New RijndaelManaged
            ' Padding stays at the PKCS7 default, so the output grows to the next multiple of 16:
            ' a 5-byte UTF-8 input yields 16 bytes, which is 24 Base64 characters.
            objSymmetricKey.Mode = CipherMode.CBC
            Dim objEncryptor As ICryptoTransform = objSymmetricKey.CreateEncryptor(objKeyBytes, InitialVectorBytes)

            Dim objMemoryStream As MemoryStream = New MemoryStream
            Dim objCryptoStream As CryptoStream = New CryptoStream(objMemoryStream, objEncryptor, CryptoStreamMode.Write)

            objCryptoStream.Write(objPlainTextBytes, 0, objPlainTextBytes.Length)

            ' Writes the padded final block; reading the memory stream before this would miss the
            ' last block.
            objCryptoStream.FlushFinalBlock()

            Dim objCipherTextBytes As Byte() = objMemoryStream.ToArray

            objMemoryStream.Close()
            objCryptoStream.Close()

            ' Base64 lets the binary ciphertext be held and passed as an ordinary string.
            Dim sCipherText As String = Convert.ToBase64String(objCipherTextBytes)

            Return sCipherText
        Catch ex As Exception
            Return "-1"
        End Try
    End Function

    '/*******************************************************************************
    '   기능: 문자열을 복호화 한다.
    ' 인풋: str       - 문자열
    '   리턴: 정상 - 복호화 문자열, 비정상 '-1'
    ' *******************************************************************************/
    Function pfAES_Decrypt(ByVal sCipherText As String, ByVal sPasswordPhrase As String, ByVal sSaltValue As String, ByVal sHashAlgorithm As String, ByVal iPasswordIterations As Integer, ByVal sInitialVector As String, ByVal iKeySize As Integer) As String
        Try
            Dim InitialVectorBytes As Byte() = Encoding.ASCII.GetBytes(sInitialVector)
            Dim SaltValueBytes As Byte() = Encoding.ASCII.GetBytes(sSaltValue)

            ' Malformed Base64 throws here and the caller gets "-1".
            Dim objCipherTextBytes As Byte() = Convert.FromBase64String(sCipherText)

            Dim objPassword As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(sPasswordPhrase, SaltValueBytes, iPasswordIterations)

            ' A wrong passphrase, salt, iteration count or key size gives a different key, which
            ' usually fails the padding check and returns "-1".
            Dim objKeyBytes As Byte() = objPassword.GetBytes(CType((iKeySize / 8), Int32))

            Dim objSymmetricKey As RijndaelManaged = New RijndaelManaged
            objSymmetricKey.Mode = CipherMode.CBC
            Dim objDecryptor As ICryptoTransform = objSymmetricKey.CreateDecryptor(objKeyBytes, InitialVectorBytes)

            Dim objMemoryStream As MemoryStream = New MemoryStream(objCipherTextBytes)
            Dim objCryptoStream As CryptoStream = New CryptoStream(objMemoryStream, objDecryptor, CryptoStreamMode.Read)
            ' VB array bounds are inclusive, so this holds Length + 1 bytes; plaintext is never
            ' longer than its padded ciphertext.
            Dim objPlainTextBytes As Byte() = New Byte(objCipherTextBytes.Length) {}
            Dim iReadCount As Integer = objCryptoStream.Read(objPlainTextBytes, 0, objPlainTextBytes.Length)

            objMemoryStream.Close()
            objCryptoStream.Close()
            ' Only the iReadCount bytes the stream produced are decoded, so trailing zeros in the
            ' buffer are ignored.
            Dim sPlainText As String = Encoding.UTF8.GetString(objPlainTextBytes, 0, iReadCount)

            Return sPlainText
        Catch ex As Exception
            Return "-1"
        End Try
    End Function

    ''' <summary>
    ''' Gets the drive of the startup folder through a late-bound Scripting.FileSystemObject COM
    ''' object and returns its volume serial as hexadecimal text.
    ''' </summary>
    Public Function GetDriveSerialNumber() As String
        Dim MyDevice As Object
        Dim Fs As Object

        Fs = CreateObject("Scripting.FileSystemObject")
        MyDevice = Fs.GetDrive(Fs.GetDriveName(System.Windows.Forms.Application.StartupPath))
        Dim hdVolumeId As Integer
        Try
            With MyDevice
                If .IsReady Then
                    hdVolumeId = .SerialNumber
                Else
                    hdVolumeId = -1
                End If
            End With

            ' "X2" gives uppercase hex with at least two digits, so the not-ready value -1 becomes
            ' "FFFFFFFF", which differs from the "-1" returned on an exception.
            Return hdVolumeId.ToString("X2")
        Catch ex As Exception
            Return "-1"
        End Try

    End Function

    '/*******************************************************************************
    '   기능: MAC ADDRESS 취득
    ' 인풋: 없음
    '   리턴: 정상 - MAC ADDRESS, 비정상 빈 문자열
    ' *******************************************************************************/
    Public Function getMacAddress() As String
        Try
            Dim nics() As System.Net.NetworkInformation.NetworkInterface = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            Dim nic As System.Net.NetworkInformation.NetworkInterface
            Dim macAddress As String = String.Empty

            ' Takes the first interface in the order GetAllNetworkInterfaces returns them, so the
            ' result can change if that order changes; it stays empty when no interface qualifies.
            For Each nic In nics
                Select Case nic.NetworkInterfaceType
                    Case Net.NetworkInformation.NetworkInterfaceType.Loopback, Net.NetworkInformation.NetworkInterfaceType.Ppp, Net.NetworkInformation.NetworkInterfaceType.Tunnel
                        ' NOP
                    Case Else
                        ' PhysicalAddress.ToString gives hex digits with no separators; an empty
                        ' address and the one literal value are skipped.
                        If nic.GetPhysicalAddress.ToString <> String.Empty And nic.GetPhysicalAddress.ToString <> "00000000000000E0" Then
                            macAddress = nic.GetPhysicalAddress.ToString
                            Exit For
                        End If
                End Select
            Next

            Return macAddress
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Encrypts when vEncryptFlag is True and decrypts by default; errors pass through as "-1".
    ''' </summary>
    Public Function String_Cipher(ByVal sCipherText As String, Optional ByVal vEncryptFlag As Boolean = False) As String
        Dim tStr As String
        Dim tSalt As String
        Dim tIntVector As String

        tStr = pDriveSerial
        tSalt = "SALT_PLACEHOLDER"
        tIntVector = "IV_PLACEHOLDER16"

        If vEncryptFlag = True Then
            ' Both branches pass the same salt, IV, 50 iterations and 256-bit size, so decryption
            ' reverses encryption only when pDriveSerial is unchanged.
            String_Cipher = mod_G_AES256.pfAES_Encrypt(sCipherText, tStr, tSalt, "SHA1", 50, tIntVector, 256)
        Else
            String_Cipher = mod_G_AES256.pfAES_Decrypt(sCipherText, tStr, tSalt, "SHA1", 50, tIntVector, 256)
        End If

    End Function

End Module
