Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Imports Ionic.Utils.Zip
Public Class TextCompressor
#Region "VARIABLE DECLARATIONS"
    Private strFileToEncrypt As String
    Private strFileToDecrypt As String
    Private fsInput As System.IO.FileStream
    Private fsOutput As System.IO.FileStream
#End Region
#Region "KEY GENERATION"
    Private Function CreateKey(ByVal strPassword As String) As Byte()
        'convert key to 256 bit hashed key 
        Dim chrData() As Char = strPassword.ToCharArray
        Dim intLength As Integer = chrData.GetUpperBound(0)
        Dim bytDataToHash(intLength) As Byte
        For i As Integer = 0 To chrData.GetUpperBound(0)
            bytDataToHash(i) = CByte(Asc(chrData(i)))
        Next
        Dim SHA512 As New System.Security.Cryptography.SHA512Managed
        Dim bytResult As Byte() = SHA512.ComputeHash(bytDataToHash)
        Dim bytKey(31) As Byte
        For i As Integer = 0 To 31
            bytKey(i) = bytResult(i)
        Next
        Return bytKey  'return 256 bit key 
    End Function
    Private Function CreateIV(ByVal strPassword As String) As Byte()
        'convert key to 128 bit hashed IV 
        Dim chrData() As Char = strPassword.ToCharArray
        Dim intLength As Integer = chrData.GetUpperBound(0)
        Dim bytDataToHash(intLength) As Byte
        For i As Integer = 0 To chrData.GetUpperBound(0)
            bytDataToHash(i) = CByte(Asc(chrData(i)))
        Next
        Dim SHA512 As New System.Security.Cryptography.SHA512Managed
        Dim bytResult As Byte() = SHA512.ComputeHash(bytDataToHash)
        Dim bytIV(15) As Byte
        For i As Integer = 32 To 47
            bytIV(i - 32) = bytResult(i)
        Next
        Return bytIV
    End Function
#End Region
#Region "COMPRESS FILES"
    Public Function CompressFile(ByVal strFileName As String, ByVal strDestPath As String, ByVal strKey As String) As Boolean
        Dim arrFileName As String() = strFileName.Split("\")
        Dim mStrFileName As String = arrFileName(arrFileName.Length - 1).Split(".")(0)
        strDestPath &= "\" & mStrFileName
        strDestPath &= ".dat"
        Dim bytKey() As Byte = CreateKey(strKey)
        Dim bytIV() As Byte = CreateIV(strKey)
        strFileToEncrypt = strFileName
        Return EncryptOrDecryptFile(strFileToEncrypt, strDestPath, bytKey, bytIV, CryptoAction.ActionEncrypt, strKey)
    End Function
#End Region
#Region "DECOMPRESS FILES"
    Public Function DecompressFile(ByVal strFileName As String) As Boolean
        CreateDirctories(strFileName)
        Dim mstrFileName As String = ""
        Dim mstrKey As String = ""
        ' The target may be a Windows path or, for "[Temp]" on Mono, a path with "/" separators.
        Dim arrTargetPath As String() = strFileName.Split("\"c, "/"c)
        mstrFileName = Application.StartupPath & "\EVVENIX Files\" & arrTargetPath(arrTargetPath.Length - 1).Split(".")(0) & ".dat"

        mstrKey = mstrFileName.Replace(".dat", ".jar")
        mstrKey = My.Computer.FileSystem.ReadAllText(mstrKey)
        mstrKey = DecompressText(mstrKey, "TEXT_KEY_PLACEHOLDER")
        Dim bytKey() As Byte = CreateKey(mstrKey)
        Dim bytIV() As Byte = CreateIV(mstrKey)
        strFileToDecrypt = strFileName
        Return EncryptOrDecryptFile(mstrFileName, strFileName, bytKey, bytIV, CryptoAction.ActionDecrypt, mstrKey)
    End Function
#End Region
#Region "COMPRESS TEXT"
    Public Function CompressText(ByVal vstrTextToBeEncrypted As String, ByVal vstrEncryptionKey As String) As String
        'takes a string parameter value and encrypts it using an encryption key 
        'return an encrypted version of the string
        If vstrTextToBeEncrypted.Trim = "" Then
            Return ""
        End If
        Dim bytValue() As Byte
        Dim bytKey() As Byte
        Dim bytEncryptedString() As Byte
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim objMemoryStream As New MemoryStream
        Dim objCryptoStream As CryptoStream
        Dim objRijndaelManaged As RijndaelManaged
        'strips out any null characters then encodes the string 
        vstrTextToBeEncrypted = StripNullCharacters(vstrTextToBeEncrypted)
        bytValue = Encoding.UTF8.GetBytes(vstrTextToBeEncrypted.ToCharArray)
        intLength = Len(vstrEncryptionKey)
        'if the length is more then 32 characters the truncate to 32 characters 
        If intLength >= 32 Then
            vstrEncryptionKey = Strings.Left(vstrEncryptionKey, 32)
        Else
            'if the encryption key is less then 32 characters the pad the remainder of the string with the X symbol untill 
            'it is 32 characters long 
            intLength = Len(vstrEncryptionKey)
            intRemaining = 32 - intLength
            vstrEncryptionKey = vstrEncryptionKey & StrDup(intRemaining, "X")
        End If
        bytKey = Encoding.UTF8.GetBytes(vstrEncryptionKey.ToCharArray)
        objRijndaelManaged = New RijndaelManaged
        'create encryptor and encrypt the data 
        Try
            objCryptoStream = New CryptoStream(objMemoryStream, _
                                               objRijndaelManaged.CreateEncryptor(bytKey, bytIV), _
                                               CryptoStreamMode.Write)

            objCryptoStream.Write(bytValue, 0, bytValue.Length)
            objCryptoStream.FlushFinalBlock()
            bytEncryptedString = objMemoryStream.ToArray
            objMemoryStream.Close()
            objCryptoStream.Close()
        Catch
        End Try
        'return encrypted string 
        Return Convert.ToBase64String(bytEncryptedString)
    End Function
#End Region
#Region "DECOMPRESS TEXT"
    Public Function DecompressText(ByVal vstrStringToBeDecrypted As String, ByVal vstrDecryptionKey As String) As String
        'takes an encrypted string and the decryption key and returns the decrypted string 
        Dim bytIV() As Byte = {121, 241, 10, 1, 132, 74, 11, 39, 255, 91, 45, 78, 14, 211, 22, 62}
        Dim bytTemp() As Byte
        Dim bytKey() As Byte
        Dim bytDecryptedString() As Byte
        Dim intLength As Integer
        Dim intRemaining As Integer
        Dim objMemoryStream As MemoryStream
        Dim objCryptoStream As CryptoStream
        Dim objRijndaelManaged As New RijndaelManaged
        Dim strReturnString As String = String.Empty
        'convert data to be decrypted to a byte array 
        Try
            bytTemp = Convert.FromBase64String(vstrStringToBeDecrypted)
        Catch ex As Exception
            'the input was not a valid base-64 string
            Return vstrStringToBeDecrypted
        End Try
        'if the length of the key is more then the limit then truncate the string
        intLength = Len(vstrDecryptionKey)
        If intLength >= 32 Then
            vstrDecryptionKey = Strings.Left(vstrDecryptionKey, 32)
        Else
            'if the  key is less then 32 then pad it with characters to force it to be 32 characters long 
            intLength = Len(vstrDecryptionKey)
            intRemaining = 32 - intLength
            vstrDecryptionKey = vstrDecryptionKey & StrDup(intRemaining, "X")
        End If
        bytKey = Encoding.UTF8.GetBytes(vstrDecryptionKey.ToCharArray)
        ReDim bytDecryptedString((bytTemp.Length))
        objMemoryStream = New MemoryStream(bytTemp)
        'create the decryptor and decrypt the information 
        Try
            objCryptoStream = New CryptoStream(objMemoryStream, _
                                                      objRijndaelManaged.CreateDecryptor(bytKey, bytIV), _
                                                     CryptoStreamMode.Read)
            objCryptoStream.Read(bytDecryptedString, 0, bytDecryptedString.Length)
            objCryptoStream.FlushFinalBlock()
            objMemoryStream.Close()
            objCryptoStream.Close()
        Catch
        End Try
        'return the string, and strip out the nulls 
        Return StripNullCharacters(Encoding.UTF8.GetString(bytDecryptedString))
    End Function
#End Region
#Region "ENCRYPT OR DECRYPT FILE"
    Private Function EncryptOrDecryptFile(strInputFile As String, strOutputFile As String, bytKey As Byte(), bytIV As Byte(), Direction As CryptoAction, strKey As String) As Boolean
        Try
            fsInput = New FileStream(strInputFile, FileMode.Open, FileAccess.Read)
            fsOutput = New FileStream(strOutputFile, FileMode.OpenOrCreate, FileAccess.Write)
            fsOutput.SetLength(0)
            'create variables to work with the data in byte array 
            Dim byteBuffer(4096) As Byte ' holds a block of bytes for processing 
            Dim intBytesRead As Integer ' number of bytes currently store in the buffer
            Dim lngBytesProcessed As Long = 0 ' running count of bytes processed
            Dim lngFileLength As Long = fsInput.Length ' the length of the file to encrypt 
            'create variables to write to the crypto stream 
            Dim objCryptoStream As CryptoStream
            ' Set up the encryption objects 
            Dim objRijndaelManaged As New RijndaelManaged
            ' Read in the input file, then encrypt or decrypt
            ' it out to the ouput file
            Select Case Direction
                Case CryptoAction.ActionEncrypt
                    objCryptoStream = New CryptoStream(fsOutput, objRijndaelManaged.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)
                Case CryptoAction.ActionDecrypt
                    objCryptoStream = New CryptoStream(fsOutput, objRijndaelManaged.CreateDecryptor(bytKey, bytIV), CryptoStreamMode.Write)
            End Select
            While lngBytesProcessed < lngFileLength
                intBytesRead = fsInput.Read(byteBuffer, 0, 4096)
                objCryptoStream.Write(byteBuffer, 0, intBytesRead)
                lngBytesProcessed = lngBytesProcessed + CLng(intBytesRead)
            End While
            ' Close up the files
            objCryptoStream.Close()
            fsInput.Close()
            fsOutput.Close()
            Dim bStrSym As String = Chr(13) & Chr(10)

            If Direction = CryptoAction.ActionEncrypt Then
                My.Computer.FileSystem.WriteAllText(strOutputFile.Replace(".dat", ".jar"), CompressText(strKey, "TEXT_KEY_PLACEHOLDER"), False)
                Return True
            End If


            Return True
        Catch ex As Exception

            If Not IsNothing(fsInput) Then
                fsInput.Close()
            End If
            If Not IsNothing(fsOutput) Then
                fsOutput.Close()
            End If
            Return False
        End Try
    End Function
#End Region
#Region "Generate Random Key"
    Public Function GenerateDataKey() As String
        Dim intID As Integer
        Dim intVal As Integer
        Dim intIdLength As Integer
        intIdLength = NextSecureNumber(5, 10)
        For intID = 0 To intIdLength
            intVal = NextSecureNumber(65, 91)
            GenerateDataKey &= Chr(intVal)

            intVal = NextSecureNumber(97, 123)
            GenerateDataKey &= Chr(intVal)


            intVal = NextSecureNumber(49, 58)
            GenerateDataKey &= Chr(intVal)

        Next

        Return GenerateDataKey
    End Function
    Private Shared Function NextSecureNumber(ByVal intMinValue As Integer, ByVal intMaxValue As Integer) As Integer
        Dim bytBuffer(3) As Byte
        Using objRng As RandomNumberGenerator = RandomNumberGenerator.Create()
            objRng.GetBytes(bytBuffer)
        End Using
        Return intMinValue + CInt(BitConverter.ToUInt32(bytBuffer, 0) Mod CUInt(intMaxValue - intMinValue))
    End Function
#End Region
    Private Function StripNullCharacters(ByVal vstrStringWithNulls As String) As String
        Dim intPosition As Integer = 1
        Dim strReturnValue As String = vstrStringWithNulls
        While intPosition > 0
            intPosition = InStr(intPosition, vstrStringWithNulls, Chr(0))
            If intPosition > 0 Then
                strReturnValue = Left$(strReturnValue, intPosition - 1) & Right$(strReturnValue, Len(strReturnValue) - intPosition)
            End If
            If intPosition > strReturnValue.Length Then
                Exit While
            End If
        End While
        Return strReturnValue
    End Function
    Private Enum CryptoAction
        ActionEncrypt = 1
        ActionDecrypt = 2
    End Enum
    Private Shared Function MakeItString(ByVal dsData As DataSet, ByVal strKey As String) As DataSet
        Dim dsReturn As New DataSet
        For Each DT As DataTable In dsData.Tables
            dsReturn.Tables.Add(DT.TableName)
            For Each DC As DataColumn In DT.Columns
                Dim DCReturn As New DataColumn(DC.ColumnName, GetType(System.String))
                dsReturn.Tables(DT.TableName).Columns.Add(DCReturn)
            Next
        Next
        For Each DT As DataTable In dsData.Tables
            For Each DR As DataRow In DT.Rows
                Dim RWReturn As DataRow = dsReturn.Tables(DT.TableName).NewRow
                For Each DC As DataColumn In DT.Columns
                    RWReturn(DC.ColumnName) = DR(DC.ColumnName)
                Next
                dsReturn.Tables(DT.TableName).Rows.Add(RWReturn)
            Next
        Next
        Return dsReturn
    End Function
    Private Sub CreateDirctories(ByVal strFileName As String)
        Dim arrFilePath As String() = strFileName.Split("\"c, "/"c)
        Dim mstrDirectory As String = ""
        For i1 As Integer = 0 To arrFilePath.Length - 2
            mstrDirectory &= arrFilePath(i1)
            If Not i1 = arrFilePath.Length - 2 Then
                mstrDirectory &= "\"
            End If
        Next
        My.Computer.FileSystem.CreateDirectory(mstrDirectory)
    End Sub
    Public Shared Function CompressDirectory(ByVal DirectoryName As String, ByVal DestinationFile As String, ByVal strDirectoryNameAs As String, ByVal intPrtID As Integer, Optional ByVal strPassword As String = "") As Boolean
        Dim bolReturn As Boolean = True
        Try
            Using zip As ZipFile = New ZipFile
                Dim strComment As String = "AnswersFiles-QA001" & vbCrLf & _
                                           GlobalDeclarations.objGlobalCandidate.CAN_Name & vbCrLf & _
                                            "Part ID: " & intPrtID & vbCrLf & _
                                            Now
                zip.Encoding = System.Text.Encoding.UTF8
                If strPassword <> "" Then
                    zip.Password = strPassword
                End If
                zip.AddDirectory(DirectoryName, strDirectoryNameAs)
                zip.Comment = strComment
                If DestinationFile.Trim.ToLower.EndsWith(".zip") Then
                    DestinationFile = DestinationFile.Remove(DestinationFile.Length - 4, 4)
                End If
                zip.Save(DestinationFile & ".zip")
            End Using
        Catch ex As Exception
            bolReturn = False
        End Try
        Return bolReturn
    End Function
    Public Shared Function Decompress(ByVal strFilePath As String, ByVal strDistination As String, Optional strPassword As String = "") As Boolean
        Dim bolReturn As Boolean = True
        Try
            Using zip As ZipFile = New ZipFile(strFilePath)
                zip.Encoding = System.Text.Encoding.UTF8
                If strPassword <> "" Then
                    zip.Password = strPassword
                End If
                zip.ExtractAll(strDistination)
            End Using
            My.Computer.FileSystem.DeleteFile(strFilePath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)
        Catch ex As Exception
            bolReturn = False
        End Try
        Return bolReturn
    End Function
End Class
