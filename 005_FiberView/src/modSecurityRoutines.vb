Option Explicit On

Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic

Module modSecurityRoutines
#Region "UsageDataRetrieval"
    'This class encrypts and decrypts activation data for delivery to the customer.
    'It is also used on the PC to decrypt a provided file and put it into the registry
    Public Class TripleDES

        Private key() As Byte = System.Text.Encoding.ASCII.GetBytes("REPLACE-WITH-24-BYTE-KEY")
        Private iv() As Byte = {65, 110, 68, 26, 69, 178, 200, 219}

        Public Function Encrypt(ByVal plainText As String) As Byte()
            Dim des As TripleDESCryptoServiceProvider
            Dim memStream As MemoryStream
            Dim cryptStream As CryptoStream
            Dim encryptor As ICryptoTransform
            Dim UTF8Encoder As UTF8Encoding = New UTF8Encoding()
            Dim inputInBytes As Byte()
            Dim outputEncrypted As Byte()

            inputInBytes = UTF8Encoder.GetBytes(plainText)
            des = New TripleDESCryptoServiceProvider()
            encryptor = des.CreateEncryptor(key, iv)
            memStream = New MemoryStream()
            cryptStream = New CryptoStream(memStream, encryptor, CryptoStreamMode.Write)
            cryptStream.Write(inputInBytes, 0, inputInBytes.Length)
            cryptStream.FlushFinalBlock()
            memStream.Position = 0
            outputEncrypted = New Byte(CInt(memStream.Length - 1)) {}
            memStream.Read(outputEncrypted, 0, CInt(memStream.Length))
            cryptStream.Close()
            Return outputEncrypted
        End Function

        Public Function Decrypt(ByVal inputInBytes() As Byte) As String
            Dim memStream As MemoryStream
            Dim cryptStream As CryptoStream
            Dim decryptor As ICryptoTransform
            Dim outputInBytes As Byte()
            Dim UTF8Decoder As UTF8Encoding = New UTF8Encoding()
            Dim des As TripleDESCryptoServiceProvider = New TripleDESCryptoServiceProvider()

            decryptor = des.CreateDecryptor(key, iv)
            memStream = New MemoryStream()
            cryptStream = New CryptoStream(memStream, decryptor, CryptoStreamMode.Write)
            cryptStream.Write(inputInBytes, 0, inputInBytes.Length)
            cryptStream.FlushFinalBlock()
            memStream.Position = 0
            outputInBytes = New Byte(CInt(memStream.Length - 1)) {}
            memStream.Read(outputInBytes, 0, CInt(memStream.Length))
            cryptStream.Close()
            Return UTF8Decoder.GetString(outputInBytes)
        End Function

    End Class

    'This is all the data that goes into the file that is given to the customer to load into their system
    <Serializable()> _
    Public Class SecurityData

        Public Property strSystem() As String
            Get
                Return m_strSystem
            End Get
            Set(ByVal Value As String)
                m_strSystem = Value
            End Set
        End Property
        Private m_strSystem As String

        Public Property strType() As String
            Get
                Return m_strType
            End Get
            Set(ByVal value As String)
                m_strType = value
            End Set
        End Property
        Private m_strType As String

        Public Property strUses() As String
            Get
                Return m_strUses
            End Get
            Set(ByVal value As String)
                m_strUses = value
            End Set
        End Property
        Private m_strUses As String

        Public Property strUsed() As String
            Get
                Return m_strUsed
            End Get
            Set(ByVal value As String)
                m_strUsed = value
            End Set
        End Property
        Private m_strUsed As String


        Public Property strDays() As String
            Get
                Return m_strDays
            End Get
            Set(ByVal value As String)
                m_strDays = value
            End Set
        End Property
        Private m_strDays As String

        Private Sub Class_Initialize_Renamed()
        End Sub

        Public Sub New()
            Class_Initialize_Renamed()
        End Sub

    End Class

    'Only allows the security data type to be read back from the settings file
    Private Class SecurityDataBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
            If typeName = GetType(SecurityData).FullName Then Return GetType(SecurityData)
            Throw New System.Runtime.Serialization.SerializationException("Unexpected type in security data: " & typeName)
        End Function
    End Class
#End Region

#Region "UsageDataManagement"
    Dim BrandString As New FiberViewClassLib.clsBrandingStrings

    'Simple string encryption for writing to the local PC
    Public Class StringSecurity

        Private lbtVector() As Byte = {240, 3, 45, 29, 0, 76, 173, 59}
        Private lscryptoKey As [String] = "REPLACE-WITH-STRING-KEY"

        Public Function psDecrypt(ByVal sQueryString As String) As String
            Dim lbtBuffer() As Byte
            Dim loDES As New TripleDESCryptoServiceProvider
            Dim loMD5 As New MD5CryptoServiceProvider
            Dim lsDecrypted As String = String.Empty

            Try
                lbtBuffer = Convert.FromBase64String(sQueryString)
                loDES.Key = loMD5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(lscryptoKey))
                loDES.IV = lbtVector
                lsDecrypted = System.Text.Encoding.ASCII.GetString(loDES.CreateDecryptor().TransformFinalBlock(lbtBuffer, 0, lbtBuffer.Length))
            Catch ex As Exception
            Finally
                loDES.Clear()
                loMD5.Clear()
                loDES = Nothing
                loMD5 = Nothing
            End Try
            Return lsDecrypted
        End Function

        Public Function psEncrypt(ByVal sInputVal As String) As String
            Dim lodes As New TripleDESCryptoServiceProvider
            Dim lomd5 As New MD5CryptoServiceProvider
            Dim lbtBuffer() As Byte
            Dim lsEncrypted As String = ""

            Try
                lbtBuffer = System.Text.Encoding.ASCII.GetBytes(sInputVal)
                lodes.Key = lomd5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(lscryptoKey))
                lodes.IV = lbtVector
                sInputVal = Convert.ToBase64String(lodes.CreateEncryptor().TransformFinalBlock(lbtBuffer, 0, lbtBuffer.Length))
                lsEncrypted = sInputVal
            Catch ex As System.Security.Cryptography.CryptographicException
            Catch ex As FormatException
            Catch ex As Exception
            Finally
                lodes.Clear()
                lomd5.Clear()
                lodes = Nothing
                lomd5 = Nothing
            End Try

            Return lsEncrypted

        End Function

    End Class

#End Region

#Region "Validation"
    Private objSecurityData, objTempSecurityData As New modSecurityRoutines.SecurityData
    Private objStringSecurity As New modSecurityRoutines.StringSecurity

    Private Declare Function GetVolumeSerialNumber Lib "kernel32.dll" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Long, _
    ByVal lpVolumeSerialNumber As Long, ByVal lpMaximumComponentLength As Long, ByVal lpFileSystemFlags As Long, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Long) As Long

    Public factoryRun As Boolean = False

    Public macIdMatch As String = String.Empty

    Private Function GiveAccessIfFactoryRun() As Boolean
        'Check to see if the application is running on a factory install computer.
        'The encrypted file "Power Access.bin" lists the network adapter addresses of the computers
        'that will not be locked down when the software is installed.
        'This allows FiberView to be run without entering an activation code for installation
        'and testing purposes

        Dim tripleDesKey As Byte() = System.Text.Encoding.ASCII.GetBytes("REPLACE-WITH-24-BYTE-KEY")
        Dim tripleDesIV As Byte() = New Byte(7) {65, 110, 68, 26, 69, 178, 200, 219}

        'By default the factoryRun is set false
        factoryRun = False

        Dim registryFileStream As FileStream = Nothing
        Dim registryFileAndPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\Power Access.bin"
        Dim factoryRegistryPath As String = "\\fileserver.example\storage\technology group\engineering\users\jdoe\FiberView Access\Power Access.bin"

        Try
            'Open the power access file for reading
            If (File.Exists(factoryRegistryPath)) Then
                'try this for use when active directory group policy has been applied
                registryFileStream = New FileStream(factoryRegistryPath, FileMode.OpenOrCreate, FileAccess.Read)
            Else
            End If

            If IsNothing(registryFileStream) Then Return factoryRun

            Dim crStream As CryptoStream = Nothing
            Dim srDecrypt As StreamReader = Nothing

            Dim des As TripleDESCryptoServiceProvider = New TripleDESCryptoServiceProvider()

            des.Key = tripleDesKey
            des.IV = tripleDesIV

            'Decrypt the file
            crStream = New CryptoStream(registryFileStream, des.CreateDecryptor(), CryptoStreamMode.Read)
            srDecrypt = New StreamReader(crStream)

            'Read the list of authorized adapter addresses
            Dim decryptedRegistryKey As String = srDecrypt.ReadToEnd

            Dim currentMacId As String

            Dim networkinfo As System.Net.NetworkInformation.NetworkInterface() = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()

            For Each nic As System.Net.NetworkInformation.NetworkInterface In networkinfo

                currentMacId = nic.GetPhysicalAddress.ToString

                If decryptedRegistryKey.Replace("-", "").Contains(currentMacId) And currentMacId <> "" Then
                    factoryRun = True
                    macIdMatch = currentMacId
                End If

            Next

        Catch ex As Exception
        End Try
        Return factoryRun


    End Function


    'Returns True if the stored key is the correct key
    Function CheckSavedKey(ByVal strType As String) As Boolean
        Dim strTempInstallDate As String
        Dim strActivationKey As String
        Dim strEncrypt, strEncrypt1 As String
        strEncrypt = ""
        strEncrypt1 = ""
        CheckSavedKey = False


        If modAppDefs.booSimulatorOn = True Then
            factoryRun = True
            Return True
        End If
        Dim objTemp As Object
        Dim lngPosition As Long
        Dim iCount As Integer

        objTemp = VolumeSerialNumber("C:\")
        'Retrieve the saved activation codes
        If My.Computer.Registry.GetValue(BrandString.CurrentUserSecurityKey & strType, "SavedKey", Nothing) Is Nothing Then My.Computer.Registry.SetValue(BrandString.CurrentUserSecurityKey & strType, "SavedKey", "")
        strActivationKey = My.Computer.Registry.GetValue(BrandString.CurrentUserSecurityKey & strType, "SavedKey", "")
        If My.Computer.Registry.GetValue(BrandString.CurrentUserSecurityKey & strType, "SavedInstallDate", Nothing) Is Nothing Then My.Computer.Registry.SetValue(BrandString.CurrentUserSecurityKey & strType, "SavedInstallDate", "")
        strTempInstallDate = My.Computer.Registry.GetValue(BrandString.CurrentUserSecurityKey & strType, "SavedInstallDate", "")

        If strActivationKey <> "" And strTempInstallDate <> "" Then
            For lngPosition = 0 To Len(strActivationKey) / 2 - 1
                strEncrypt = strEncrypt & Chr(CInt(Mid(strActivationKey, lngPosition * 2 + 1, 2)))
            Next lngPosition

            For lngPosition = 1 To Len(strEncrypt)
                If iCount < Len(objTemp) Then
                    iCount = iCount + 1
                Else
                    iCount = 1
                End If
                strEncrypt1 = strEncrypt1 & Chr(((Asc(Mid(strEncrypt, lngPosition, 1)) - 64) Xor (Asc(Mid(objTemp, iCount, 1)) - 64)) + 64)
            Next lngPosition

            CheckSavedKey = CheckValidKey(strTempInstallDate, strEncrypt1)
        End If
    End Function

    'Check to see if this machine is allowed to run FiberView
    Function CheckKeyValidity(ByVal strType As String) As Boolean
        CheckKeyValidity = False  'Assume invalid
        'This checks if the current PC is flagged to use the unlimited full version

        If factoryRun = True Then
            Return factoryRun
        End If

        'Get the required data from the local PC
        GetSecurityData(strType)

        'If unrestricted then all is Ok
        Select Case objSecurityData.strType
            'If unrestricted then all is Ok
            Case "Unrestricted"
                CheckKeyValidity = True

                'If limited by number of uses then check the number of uses left
            Case "Uses"
                'Increment the use count
                objSecurityData.strUsed = (CInt(objSecurityData.strUsed) + 1).ToString
                'Save the updated use count
                SaveSecurityData(strType)
                'Check the value
                If Val(objSecurityData.strUsed) > Val(objSecurityData.strUses) Then
                    CheckKeyValidity = False
                Else
                    CheckKeyValidity = True
                End If

                'If limited by number of days then check the number of days left
            Case "Days"
                CheckKeyValidity = Not CheckUsagePeriod(Val(objSecurityData.strDays), strType)

        End Select

    End Function

    Private Function CheckUsagePeriod(ByVal intDaysAllowed As Integer, ByVal strType As String) As Boolean
        Dim strReferenceDate As String = ""
        Dim strTodaysDate As String = ""
        Dim intDaysLeft As Integer
        Dim strReferenceCheckDate As String = ""
        Dim strTodaysCheckDate As String = ""
        Dim lngDateDiff As Long

        CheckUsagePeriod = True

        'Read the reference values from the registry
        If My.Computer.Registry.GetValue(BrandString.CurrentUserSecurityKey & strType, "ReferenceKey", Nothing) Is Nothing Then My.Computer.Registry.SetValue(BrandString.CurrentUserSecurityKey & strType, "ReferenceKey", "")
        strReferenceDate = My.Computer.Registry.GetValue(BrandString.CurrentUserSecurityKey & strType, "ReferenceKey", "")
        'If the reference date is not there then install is new or has a new activation key and an entry needs to be created
        If My.Computer.Registry.GetValue(BrandString.CurrentUserSecurityKey & strType, "ComparisonKey", Nothing) Is Nothing Then My.Computer.Registry.SetValue(BrandString.CurrentUserSecurityKey & strType, "ComparisonKey", "")
        'Todays date is used for a comparison to determine if the date was ran backwards to extend access.
        strTodaysCheckDate = My.Computer.Registry.GetValue(BrandString.CurrentUserSecurityKey & strType, "ComparisonKey", "")
        strTodaysCheckDate = DecryptDate(strTodaysCheckDate)

        If strReferenceDate = "" Or strTodaysCheckDate = "" Then
            'Use an existing file's date info
            '(Someone has just upgraded so put the reference date from one of the existing files)

            Dim fileSysO As Scripting.FileSystemObject
            Dim fileSysFolder As Scripting.Folder
            fileSysO = CreateObject("Scripting.FileSystemObject")
            fileSysFolder = fileSysO.GetFolder(strApplicationFileFolder)

            lngDateDiff = DateDiff("d", fileSysFolder.DateCreated, Date.Today)
            If lngDateDiff >= intDaysAllowed Then
                intDaysLeft = 0  'Invalid
                CheckUsagePeriod = True
            Else
                intDaysLeft = CInt(intDaysAllowed - lngDateDiff) 'Time left
                CheckUsagePeriod = False     'Still valid
            End If

            'Set the reference date
            strReferenceDate = EncryptDate(Format(fileSysFolder.DateCreated, "dd\/MM\/yy"))
            My.Computer.Registry.SetValue(BrandString.CurrentUserSecurityKey & strType, "ReferenceKey", strReferenceDate)
            strReferenceDate = EncryptDate(Date.Today.ToShortDateString)

            'Use today date as a comparison date
            My.Computer.Registry.SetValue(BrandString.CurrentUserSecurityKey & strType, "ComparisonKey", strReferenceDate)

            fileSysFolder = Nothing
            fileSysO = Nothing
        Else
            'Decrypt the date
            strTodaysDate = DecryptDate(strReferenceDate)
            'Convert the date to the correct format 
            strTodaysDate = DateSerial(Val(Mid(strTodaysDate, 7, 2)), Val(Mid(strTodaysDate, 4, 2)), Val(Mid(strTodaysDate, 1, 2)))
            'Convert the date to the correct format 
            strTodaysCheckDate = DateSerial(Val(Mid(strTodaysCheckDate, 7, 2)), Val(Mid(strTodaysCheckDate, 4, 2)), Val(Mid(strTodaysCheckDate, 1, 2)))

            'Check to see if the date has been tampered with
            lngDateDiff = DateDiff("d", strTodaysDate, Date.Today)
            If lngDateDiff < 0 Then
                CheckUsagePeriod = True 'Invalid because the current date is before the initial days start set
            Else
                lngDateDiff = DateDiff("d", strTodaysCheckDate, Date.Today)
                If lngDateDiff < 0 Then
                    CheckUsagePeriod = True 'Invalid because the current date is before the last date 
                Else
                    'Check to see if expired
                    lngDateDiff = DateDiff("d", strTodaysDate, Date.Today)
                    If lngDateDiff < intDaysAllowed Then
                        'Time left but not expired so update the comparison key
                        intDaysLeft = CInt(intDaysAllowed - lngDateDiff) 'Time left
                        CheckUsagePeriod = False     'Still valid
                        'Set the new compare date
                        strReferenceDate = EncryptDate(Date.Today.ToShortDateString)
                        My.Computer.Registry.SetValue(BrandString.CurrentUserSecurityKey & strType, "ComparisonKey", strReferenceDate)

                    Else
                        intDaysLeft = 0  'Invalid
                        CheckUsagePeriod = True
                    End If
                End If
            End If
        End If
    End Function

    'Checks whether the activated feature may be used with the given laser
    Public Function CheckOkToUseFeatureWithThisLaser(ByVal strLaserSerialNumber As String, ByVal strType As String) As Object
        Dim booOkToUse As Boolean = False
        GetSecurityData(strType)
        If objSecurityData.strSystem <> "Unrestricted" Then
            If objSecurityData.strSystem = strLaserSerialNumber Then
                booOkToUse = True
            Else
                booOkToUse = False
            End If
        Else
            booOkToUse = True
        End If
        Return booOkToUse
    End Function

    'Returns the serial number of specified Drive
    'Return is 0 if there is no drive mounted on that path
    Function VolumeSerialNumber(ByVal RootPath As String) As String
        'Lets vars for the API call
        Dim VolumeName As String = String.Empty ' Not used but needed for the call
        Dim VolumeNameSize As Long
        Dim VSNumber As Long
        Dim MaxFileNameLength As Long
        Dim FileSystemFlags As Long
        Dim FileSystemType As String = String.Empty ' Not used but needed for the call
        Dim FileSystemNameSize As Long
        Dim RtnValue As Long
        Dim SerialNumberReturn As String

        VolumeName = String.Empty
        VolumeNameSize = 0
        VSNumber = 0
        MaxFileNameLength = 0
        FileSystemFlags = 0
        FileSystemType = String.Empty
        FileSystemNameSize = 0

        'Call the API
        RtnValue = GetVolumeSerialNumber(RootPath, VolumeName, VolumeNameSize, _
         VSNumber, MaxFileNameLength, FileSystemFlags, FileSystemType, FileSystemNameSize)

        If RtnValue Then
            'If the API stuff worked format the output
            SerialNumberReturn = Format(Hex(VSNumber), "00000000")
            VolumeSerialNumber = Left(SerialNumberReturn, 4) & "-" & Right(SerialNumberReturn, 4)
        Else
            'If the API fails return zero's
            VolumeSerialNumber = "0000-0000"
        End If

    End Function

    Function EncryptDate(ByVal sEncryptionString As Object) As String
        Dim lngPosition As Long
        Dim iCount As Integer
        Dim objTemp As String
        objTemp = VolumeSerialNumber("C:\")
        EncryptDate = ""
        iCount = 0

        For lngPosition = 1 To Len(sEncryptionString)
            If iCount < Len(objTemp) Then
                iCount = iCount + 1
            Else
                iCount = 1
            End If
            EncryptDate = EncryptDate & ((Asc(Mid(sEncryptionString, lngPosition, 1)) - 64) Xor (Asc(Mid(objTemp, iCount, 1)) - 64)) + 64
        Next lngPosition
    End Function

    Function DecryptDate(ByVal sDecryptionString As Object) As String
        Dim lngPosition As Long
        Dim iCount As Integer
        Dim objTemp As Object
        Dim strTempDecryption As String

        DecryptDate = ""
        strTempDecryption = ""
        iCount = 0
        objTemp = VolumeSerialNumber("C:\")

        'Convert temp string of hex into characters
        For lngPosition = 0 To Len(sDecryptionString) / 2 - 1
            strTempDecryption = strTempDecryption & Chr(CInt(Mid(sDecryptionString, lngPosition * 2 + 1, 2)))
        Next lngPosition
        For lngPosition = 1 To Len(strTempDecryption)
            If iCount < Len(objTemp) Then
                iCount = iCount + 1
            Else
                iCount = 1
            End If
            DecryptDate = DecryptDate & Chr(((Asc(Mid(strTempDecryption, lngPosition, 1)) - 64) Xor (Asc(Mid(objTemp, iCount, 1)) - 64)) + 64)
        Next lngPosition
    End Function

    Function CheckValidKey(ByVal sActivationDate As String, ByVal sEncryption As String) As Boolean
        Dim lngPosition As Long
        Dim iCount As Integer
        Dim objTemp As String
        Dim strTempDecryption As String = ""
        Dim strDecryptKey As String = ""
        Dim booValidKey As Boolean = False
        objTemp = "PLACEHOLDERKEY"
        iCount = 0

        'Convert temp string of hex into characters
        For lngPosition = 0 To Len(sEncryption) / 2 - 1
            strTempDecryption = strTempDecryption & Chr(CInt(Mid(sEncryption, lngPosition * 2 + 1, 2)))
        Next lngPosition
        'Decrypt the characters settting var
        For lngPosition = 1 To Len(strTempDecryption)
            If iCount < Len(objTemp) Then
                iCount = iCount + 1
            Else
                iCount = 1
            End If
            strDecryptKey = strDecryptKey & Chr(((Asc(Mid(strTempDecryption, lngPosition, 1)) - 64) Xor (Asc(Mid(objTemp, iCount, 1)) - 64)) + 64)
        Next lngPosition
        'Compare
        If strDecryptKey = sActivationDate Then booValidKey = True

        Return booValidKey
    End Function

    Sub EncryptKey(ByVal sEncryptionString As String, ByVal strType As String)
        Dim lngPosition As Long
        Dim iCount As Integer
        Dim objTemp As String
        Dim strTempKeyString As String = String.Empty
        objTemp = VolumeSerialNumber("C:\")
        iCount = 0

        For lngPosition = 1 To Len(sEncryptionString)
            If iCount < Len(objTemp) Then
                iCount = iCount + 1
            Else
                iCount = 1
            End If
            strTempKeyString = strTempKeyString & ((Asc(Mid(sEncryptionString, lngPosition, 1)) - 64) Xor (Asc(Mid(objTemp, iCount, 1)) - 64)) + 64
        Next lngPosition
        'Store in the correct final Format
        My.Computer.Registry.SetValue(BrandString.CurrentUserSecurityKey & strType, "SavedKey", strTempKeyString)
        My.Computer.Registry.SetValue(BrandString.CurrentUserSecurityKey & strType, "SavedInstallDate", Date.Today.ToShortDateString)

    End Sub
#End Region

#Region "ActivationKeyFileRetrieval"
    Private m_booTrialPeriodTimedOut As Boolean = True

    Public Property booTrialPeriodTimedOut() As Boolean
        Get
            Return m_booTrialPeriodTimedOut
        End Get
        Set(ByVal value As Boolean)
            m_booTrialPeriodTimedOut = value
        End Set
    End Property

    'Checks the desktop for a properly named file
    Function UnpackEncryptedUsageDataFile(ByVal strFilename As String, ByVal strType As String) As Boolean
        Dim strFileAndPath As String
        Dim strDesktopPath As String
        UnpackEncryptedUsageDataFile = False

        strDesktopPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        strFileAndPath = strDesktopPath & "\" & strFilename & ".txt"
        Dim ovrCheckFileExists As New IO.FileInfo(strFileAndPath)

        If ovrCheckFileExists.Exists Then
            'Try to interpret it
            RetrieveEncyptedData(strDesktopPath & "\" & strFilename & ".txt", strType)
            Kill(strDesktopPath & "\" & strFilename & ".txt")

            UnpackEncryptedUsageDataFile = True
        Else
            'Information file not found
            UnpackEncryptedUsageDataFile = False
            Do Until MessageBox.Show(My.Resources.FiberViewResource.rs_modSecurityRoutines_Correct_Activation_File_not_found_on_Desktop_, My.Resources.FiberViewResource.rs_modSecurityRoutines_File_Missing, MessageBoxButtons.OK, MessageBoxIcon.Information) = DialogResult.OK
            Loop
        End If

    End Function

    Private Sub RetrieveEncyptedData(ByVal strFileNameAndPath As String, ByVal strType As String)
        Dim TripDES As New TripleDES()
        Dim btBytes As Byte()
        Dim str As String
        Dim foFileStream As FileStream
        Dim strTempReferenceDate As String = ""

        str = ""
        foFileStream = New FileStream(strFileNameAndPath, FileMode.Open)
        btBytes = New Byte(CInt(foFileStream.Length - 1)) {}

        ' Read the whole file into the buffer.
        Dim totalBytesToRead As Integer = CInt(foFileStream.Length)
        Dim totalBytesCopied As Integer = 0

        While totalBytesToRead > 0
            ' Read may return anything from 0 to totalBytesToRead.
            Dim bytesRead As Integer = foFileStream.Read(btBytes, totalBytesCopied, totalBytesToRead)
            If bytesRead = 0 Then
                Exit While
            End If
            totalBytesCopied += bytesRead
            totalBytesToRead -= bytesRead
        End While

        totalBytesToRead = btBytes.Length
        str = TripDES.Decrypt(btBytes)
        foFileStream.Close()
        'Split into array of strings
        Dim ls_Array() As String
        Dim iLoop As Integer
        ls_Array = str.Split(CChar(Environment.NewLine))
        For iLoop = 0 To UBound(ls_Array) - 1
            ls_Array(iLoop) = System.Text.RegularExpressions.Regex.Replace(ls_Array(iLoop), "[^\w-]+", "")
        Next

        ' Write the serial data into the regisrty
        'Typical is
        'D8-D3-85-FA-DC-02
        'Days
        '5

        'D8-D3-85-FA-DC-02
        'Uses
        '25

        ' Write the properly formatted data into the registry
        Select Case ls_Array(0)
            Case "Unrestricted"
                objSecurityData.strSystem = "Unrestricted"
            Case Else
                objSecurityData.strSystem = ls_Array(0)
        End Select

        objSecurityData.strType = ls_Array(1)
        Select Case objSecurityData.strType
            Case "Uses"
                strTempReferenceDate = ls_Array(2)
                objSecurityData.strUses = strTempReferenceDate 'same as number used
                objSecurityData.strUsed = "0"
            Case "Days"
                strTempReferenceDate = ls_Array(2)
                objSecurityData.strDays = strTempReferenceDate  'Only if section has a day limitation
                objSecurityData.strUsed = "0"
                'Save a new reference date
                'Set the reference date for the first time
                If My.Computer.Registry.GetValue(BrandString.CurrentUserSecurityKey & strType, "ReferenceKey", Nothing) Is Nothing Then My.Computer.Registry.SetValue(BrandString.CurrentUserSecurityKey & strType, "ReferenceKey", "")
                str = EncryptDate(Date.Today.ToShortDateString)
                My.Computer.Registry.SetValue(BrandString.CurrentUserSecurityKey & strType, "ReferenceKey", str)
                If My.Computer.Registry.GetValue(BrandString.CurrentUserSecurityKey & strType, "ComparisonKey", Nothing) Is Nothing Then My.Computer.Registry.SetValue(BrandString.CurrentUserSecurityKey & strType, "ComparisonKey", "")
                str = EncryptDate(Date.Today.ToShortDateString)
                My.Computer.Registry.SetValue(BrandString.CurrentUserSecurityKey & strType, "ComparisonKey", str)

        End Select

        'Now save the information local to the computer
        SaveSecurityData(strType)

    End Sub
#End Region

#Region "SupervisorActivation"
    'Removes security data stored in registry for the specific section
    Sub SearchAndDestroyAllActivationKeyData(ByVal strType As String)
        Dim strFilename As String = ""
        Select Case strType
            Case "PCal"
                strFilename = "\PCSettings.pd"
        End Select

        Try
            My.Computer.Registry.CurrentUser.DeleteSubKeyTree(BrandString.SecuritySubKey & strType)
        Catch ex As Exception
            'Nothing to delete do no harm
        End Try

        Try
            'Delete activation data on computer
            Kill(strApplicationFileFolder & strFilename)
        Catch ex As Exception
            'Nothing to delete do no harm
        End Try
    End Sub

    'Encrypts the security data and saves it to the local settings file
    Sub SaveSecurityData(ByVal strType As String)
        Dim strFileName As String = ""
        Select Case strType
            Case "PCal"
                strFileName = "\PCSettings.pd"
        End Select

        Dim fsOut As New FileStream(strApplicationFileFolder & strFileName, FileMode.OpenOrCreate)
        Dim b As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter

        objTempSecurityData.strSystem = objStringSecurity.psEncrypt(objSecurityData.strSystem)
        objTempSecurityData.strDays = objStringSecurity.psEncrypt(objSecurityData.strDays)
        objTempSecurityData.strType = objStringSecurity.psEncrypt(objSecurityData.strType)
        objTempSecurityData.strUsed = objStringSecurity.psEncrypt(objSecurityData.strUsed)
        objTempSecurityData.strUses = objStringSecurity.psEncrypt(objSecurityData.strUses)

        b.Serialize(fsOut, objTempSecurityData)
        fsOut.Close()
    End Sub

    'Reads serialized data to acquire the local security data saved in the settings file
    Private Sub GetSecurityData(ByVal strType As String)
        Dim strFileName As String = ""
        Select Case strType
            Case "PCal"
                strFileName = "\PCSettings.pd"
        End Select

        Dim fsOut = New FileStream(strApplicationFileFolder & strFileName, FileMode.OpenOrCreate)
        Dim b As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        b.Binder = New SecurityDataBinder()

        Try
            objTempSecurityData = DirectCast(b.Deserialize(fsOut), SecurityData)
        Catch ex As Exception

        End Try
        fsOut.close()


        'Decrypt
        objSecurityData.strSystem = objStringSecurity.psDecrypt(objTempSecurityData.strSystem)
        objSecurityData.strDays = objStringSecurity.psDecrypt(objTempSecurityData.strDays)
        objSecurityData.strType = objStringSecurity.psDecrypt(objTempSecurityData.strType)
        objSecurityData.strUsed = objStringSecurity.psDecrypt(objTempSecurityData.strUsed)
        objSecurityData.strUses = objStringSecurity.psDecrypt(objTempSecurityData.strUses)

    End Sub
#End Region

End Module
