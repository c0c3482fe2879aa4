Imports System
Imports System.Security.Cryptography
Imports System.IO
Imports VB = Microsoft.VisualBasic

Public Class FileEncryption

    Private strFileToEncrypt As String
    Private strFileToDecrypt As String
    Private strOutputEncrypt As String
    Private strOutputDecrypt As String

    Private fsInput As FileStream
    Private fsOutput As FileStream

    Private Enum Action
        Encrypt = 1
        Decrypt = 2
    End Enum

    Private strPassword As String

    'New
    Public Sub New(Optional ByVal Password As String = "")
        strPassword = Password
    End Sub

    'Encrypt only this file.
    '***NOTE*** the path and the file name MUST be includedin the strFileToEncrypt and strOutputEncrypt strings*****
    'strFileToEncrypt = "C:\Data\MyFileToEncrypt.txt"
    'strOutputEncrypt = "C:\Data\MyEncryptedTextfile.esf"
    '****************************************************
    Public Function Encrypt(ByVal InputFile As String, ByVal OutputFile As String) As Boolean
        Return Encryption(InputFile, OutputFile, strPassword, Action.Encrypt)
    End Function
    Public Function Encrypt(ByVal InputFile As String, ByVal OutputFile As String, ByVal Password As String) As Boolean
        Return Encryption(InputFile, OutputFile, Password, Action.Encrypt)
    End Function

    'Decrypt only this file.
    '***NOTE*** the path and the file name MUST be included in the strFileToDecrypt and strOutputDecrypt strings*****
    'strFileToDecrypt = "C:\Data\MyEncryptedTextfile.esf"
    'strOutputDecrypt = "C:\Data\MyNewTextfile.txt"
    '****************************************************
    Public Function Decrypt(ByVal InputFile As String, ByVal OutputFile As String) As Boolean
        Return Encryption(InputFile, OutputFile, strPassword, Action.Decrypt)
    End Function
    Public Function Decrypt(ByVal InputFile As String, ByVal OutputFile As String, ByVal Password As String) As Boolean
        Return Encryption(InputFile, OutputFile, Password, Action.Decrypt)
    End Function
    Private Function CreateKey(ByVal strPassword As String) As Byte()
        'Convert strPassword to an array and store in chrData.
        Dim chrData() As Char = strPassword.ToCharArray

        'Use intLength to get strPassword size.
        Dim intLength As Integer = chrData.GetUpperBound(0)

        'Declare bytDataToHash and make it the same size as chrData.
        Dim bytDataToHash(intLength) As Byte

        'Use For Next to put a specific size (number of
        'bytes) of strPassword into bytDataToHash.
        For i As Integer = 0 To chrData.GetUpperBound(0)
            bytDataToHash(i) = CByte(Asc(chrData(i)))
        Next

        'This is one implementation of the abstract class SHA512.
        Dim SHA512 As New SHA512Managed()

        'Create a fixed length value from bytDataToHash and put
        'that value in bytResult.
        Dim bytResult As Byte() = SHA512.ComputeHash(bytDataToHash)

        'Keep only the first 32 bytes of bytResult and put them in bytKey.
        Dim bytKey(31) As Byte
        For i As Integer = 0 To 31
            bytKey(i) = bytResult(i)
        Next

        'Return bytKey to the Key property in RijndaelManaged.
        Return bytKey
    End Function

    Private Function CreateIV(ByVal strPassword As String) As Byte()
        'Convert strPassword to an array and store in chrData.
        Dim chrData() As Char = strPassword.ToCharArray

        'Use intLength to get strPassword size.
        Dim intLength As Integer = chrData.GetUpperBound(0)

        'Declare bytDataToHash and make it the same size as chrData.
        Dim bytDataToHash(intLength) As Byte

        'Use For Next to put a specific size (number of
        'bytes) of strPassword into bytDataToHash.
        For i As Integer = 0 To chrData.GetUpperBound(0)
            bytDataToHash(i) = CByte(Asc(chrData(i)))
        Next

        'This is one implementation of the abstract class SHA512.
        Dim SHA512 As New SHA512Managed()

        'Create a fixed length value from bytDataToHash and put
        'that value in bytResult.
        Dim bytResult As Byte() = SHA512.ComputeHash(bytDataToHash)

        'Keep bytes 32 through 47 of bytResult and put them in bytIV.
        Dim bytIV(15) As Byte
        For i As Integer = 32 To 47
            bytIV(i - 32) = bytResult(i)
        Next

        'Return bytIV to the IV property in RijndaelManaged.
        Return bytIV
    End Function
    Private Function Encryption(ByVal strInputFile As String, ByVal strOutputFile As String, ByVal Password As String, ByVal Direction As Action) As Boolean
        'Get key for RijndaelManaged object.
        Dim bytKey() As Byte = CreateKey(Password)

        'Get IV for RijndaelManaged object.
        Dim bytIV() As Byte = CreateIV(Password)

        Try
            fsInput = New FileStream(strInputFile, FileMode.Open, FileAccess.Read)
            fsOutput = New FileStream(strOutputFile, FileMode.OpenOrCreate, FileAccess.Write)
            fsOutput.SetLength(0)
        Catch ex As Exception
            If fsInput IsNot Nothing Then fsInput.Close()
            MessageBox.Show(ex.Message, "File Encryption", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        'Declare a byte array.  BlockSize is in bits so divide by 8
        'to get bytes.  I used 4096 bytes for this example.
        Dim bytBuffer(4096) As Byte
        Dim intBytesRead As Integer = 0
        Dim lngBytesProcessed As Long = 0
        Dim lngFileLength As Long = fsInput.Length

        'Make an instance of RijndaelManaged.
        Dim rjn As New RijndaelManaged()

        Dim cs As CryptoStream

        'Create a crypto stream.
        Select Case Direction
            Case Action.Encrypt
                'Get CryptoStream for encryption.
                cs = New CryptoStream(fsOutput, rjn.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)
            Case Else
                'Get CryptoStream for decryption.
                cs = New CryptoStream(fsOutput, rjn.CreateDecryptor(bytKey, bytIV), CryptoStreamMode.Write)
        End Select

        'Read from the stream 4096 bytes.
        Do While lngBytesProcessed < lngFileLength
            'Read 4096.  Return value is the actual number of 
            'bytes read from the InputStream.
            intBytesRead = fsInput.Read(bytBuffer, 0, 4096)

            'Put bytes into cs.
            cs.Write(bytBuffer, 0, intBytesRead)

            lngBytesProcessed += intBytesRead
        Loop

        Encryption = True

        'Close CryptoStream.
        Try
            cs.Close()
        Catch ex As Exception
            Encryption = False
            MessageBox.Show(ex.Message, strInputFile, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'Close FileStreams.
        fsInput.Close()
        fsOutput.Close()
    End Function
End Class
