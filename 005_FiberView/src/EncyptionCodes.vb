Imports System
Imports System.Text
Imports System.Security.Cryptography
Imports System.IO

Public Class EncyptionCodes

    Private IV() As Byte = New System.Text.ASCIIEncoding().GetBytes(clsLaserSpec.strSerialNumber & "redPOWER".Substring(0, 8 - clsLaserSpec.strSerialNumber.Length))
    Private key As Byte()
    Private features() As String = {"calOff", "factor", "monOff", "simmer", "dPOWER"}
    Dim systemOnExtendedTime As Int32
    Dim errorMessage As String

    Public Function ReadErrorMessage() As String
        Return errorMessage
    End Function

    Public Function GenerateNewCodeRequest(ByVal featureStr As String) As String

        Dim return_code As String

        Try
            key = New System.Text.ASCIIEncoding().GetBytes("UNLOCK_KEY_PREFIX_" & featureStr)

            Dim encryptedData As Byte() = EncryptTextToMemory(douSystemOnTime.ToString & "A" & clsLaserSpec.strSerialNumber.ToString, key, IV)

            return_code = ByteArrayToString(encryptedData)
        Catch
            return_code = "A request code could not be generated!"
        End Try

        Return return_code

    End Function
    Public Function EncryptTextToMemory(ByVal Data As String, ByVal Key() As Byte, ByVal IV() As Byte) As Byte()
        Try
            ' Create a MemoryStream.
            Dim mStream As New MemoryStream()

            ' Create a CryptoStream using the MemoryStream 
            ' and the passed key and initialization vector (IV).
            Dim cStream As New CryptoStream(mStream, New TripleDESCryptoServiceProvider().CreateEncryptor(Key, IV), CryptoStreamMode.Write)

            ' Convert the passed string to a byte array.
            Dim toEncrypt() As Byte = New ASCIIEncoding().GetBytes(Data)

            ' Write the byte array to the crypto stream and flush it.
            cStream.Write(toEncrypt, 0, toEncrypt.Length)
            cStream.FlushFinalBlock()

            ' Get an array of bytes from the 
            ' MemoryStream that holds the 
            ' encrypted data.
            Dim ret() As Byte = mStream.ToArray()

            ' Close the streams.
            cStream.Close()
            mStream.Close()

            ' Return the encrypted buffer.
            Return ret

        Catch cse As CryptographicException
            Console.WriteLine("A Cryptographic error occurred: {0}", cse.Message)
            Return Nothing
        End Try

    End Function

    ' Decrypts some text from memory to a string.
    Public Function DecryptTextFromMemory(ByVal EncryptedData() As Byte, ByVal Key() As Byte, ByVal IV() As Byte) As String
        Try
            ' Create a new MemoryStream using the passed 
            ' array of encrypted data.
            Dim msDecrypt As New MemoryStream(EncryptedData)

            ' Create a CryptoStream using the MemoryStream 
            ' and the passed key and initialization vector (IV).
            Dim csDecrypt As New CryptoStream(msDecrypt, New TripleDESCryptoServiceProvider().CreateDecryptor(Key, IV), CryptoStreamMode.Read)

            ' Create buffer to hold the decrypted data.
            Dim fromEncrypt(EncryptedData.Length - 1) As Byte

            ' Read the decrypted data out of the crypto stream
            ' and place it into the temporary buffer.
            csDecrypt.Read(fromEncrypt, 0, fromEncrypt.Length)

            ' Convert the buffer into a string and return it.
            Return New ASCIIEncoding().GetString(fromEncrypt)

        Catch cse As CryptographicException
            errorMessage = "A Cryptographic error occurred: {0}" & cse.Message
            Return Nothing
        End Try

    End Function

    Function ValidateUnlockCode(ByVal unlockCode As String) As Boolean

        Try
            Dim strData As String
            Dim EncryptedData As Byte()
            Dim DataDecoded As Boolean
            Dim errorStr As String()

            EncryptedData = StringToByteArray(unlockCode)

            If EncryptedData.Length > 0 Then

            Else
                errorMessage = "The code is not a valid code"
                Return False
            End If


            strData = DecryptTextFromMemory(EncryptedData, key, IV).Replace(vbNullChar, String.Empty)

            If strData = "" Then
                errorMessage = "The code is not a valid code"
            End If

            DataDecoded = False
            errorStr = New String() {"", ""}
            If strData.Contains("A") Then
                errorStr = strData.Split("A"c)
                If errorStr.Length = 2 Then
                    DataDecoded = IsNumeric(errorStr(0)) And IsNumeric(errorStr(1))
                End If
            Else
                DataDecoded = False
            End If

            If Not DataDecoded Then
                errorMessage = "The code is not valid for this laser. Check the serial number."
                Return False
            End If

            systemOnExtendedTime = Convert.ToInt32(errorStr(0))

            If (clsLaserSpec.strSerialNumber = errorStr(1)) Then
                If HasUnlockExpired() Then
                    errorMessage = "The unlock code has expired"
                    Return False
                End If
            Else
                errorMessage = "The code is not valid for this laser"
                Return False
            End If

            Return True


        Catch ex As Exception
            errorMessage = "Validate Unlock Code has failed. Has the correct unlock code been entered for this feature?"
            Return False
        End Try

    End Function

    Function GetExtendedTime() As Int32

        Return systemOnExtendedTime

    End Function

    Public Function ByteArrayToString(ByVal ba As Byte()) As String

        Try

            Dim hex As New StringBuilder(ba.Length * 2)
            For Each b As Byte In ba
                hex.AppendFormat("{0:x2}", b)
            Next
            Return hex.ToString()

        Catch

            Return ""

        End Try
    End Function

    Public Function StringToByteArray(ByVal hex As String) As Byte()

        Dim len As Integer
        Dim return_bytes As Byte()

        Try
            len = CInt(hex.Length / 2)
            Dim arr(len - 1) As Byte
            For i As Integer = 0 To hex.Length - 1 Step 2
                arr(CInt(i / 2)) = Convert.ToByte(hex.Substring(i, 2), 16)
            Next
            return_bytes = arr

        Catch

            ReDim return_bytes(-1)

        End Try

        Return return_bytes

    End Function

    Public Function HasUnlockExpired() As Boolean

        If Convert.ToInt32(douSystemOnTime) >= systemOnExtendedTime Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
