Imports System.IO
Imports System.Security.Cryptography
Imports System.Text


Module modEncryption

    '##############################################################################################
#Region "  DES Encryption/Decryption  "
    'Converter used to build the key and initialization vector byte arrays.
    Private ByteConverter As ASCIIEncoding = New ASCIIEncoding
    'DES Secret Key, used in encrypting and decrypting.  Has to be a ByteArray expected of the 
    'CryptoServicesProvider.
    Private mCSPKey As Byte() = ByteConverter.GetBytes("B0f3c7N9")
    'DES Initialization Vector, used in encrypting and decrypting.  
    Private mCSPIV As Byte() = ByteConverter.GetBytes("vp1WQb5x")
    'CryptoServiceProvider.
    Private mCSP As SymmetricAlgorithm

    Public Function DESEncryptString(ByVal strData As String) As String
        Dim strReturn As String = ""

        Try
            'Set the CSP object (default to DES)  
            mCSP = SetEnc(False)

            'Set the key and initialization vector for the CryptoServiceProvider.
            mCSP.Key = mCSPKey
            mCSP.IV = mCSPIV

            Dim bytesToBeEncrypted As Byte()
            Dim cStream As CryptoStream

            'Create an ICryptoTransform that can be used to encrypt data.
            Dim ct As ICryptoTransform = mCSP.CreateEncryptor(mCSP.Key, mCSP.IV)

            'Create the byte array to hold information and then encrypt it.
            bytesToBeEncrypted = Encoding.UTF8.GetBytes(strData)

            ' Create the output stream and write encrypted data.
            Dim mStream As New MemoryStream
            cStream = New CryptoStream(mStream, ct, CryptoStreamMode.Write)
            cStream.Write(bytesToBeEncrypted, 0, bytesToBeEncrypted.Length)
            cStream.FlushFinalBlock()
            cStream.Close()

            strReturn = Convert.ToBase64String(mStream.ToArray)
        Catch ex As Exception
            'do nothing
        End Try

        Return strReturn
    End Function

    Public Function DESDecryptString(ByVal strData As String) As String
        Dim strReturn As String = ""

        Try
            'Set the CSP object (default to DES)  
            mCSP = SetEnc(False)

            'Set the key and initialization vector for the CryptoServiceProvider.
            mCSP.Key = mCSPKey
            mCSP.IV = mCSPIV

            Dim bytesToBeEncrypted As Byte()
            Dim cStream As CryptoStream

            'Create an ICryptoTransform that can be used to decrypt data.
            Dim ct As ICryptoTransform = mCSP.CreateDecryptor(mCSP.Key, mCSP.IV)


            'Create the byte array to hold information and then decrypt it.
            bytesToBeEncrypted = Convert.FromBase64String(strData)


            ' Create the output stream and write decrypted data.
            Dim mStream As New MemoryStream
            cStream = New CryptoStream(mStream, ct, CryptoStreamMode.Write)
            cStream.Write(bytesToBeEncrypted, 0, bytesToBeEncrypted.Length)
            cStream.FlushFinalBlock()
            cStream.Close()


            strReturn = Encoding.UTF8.GetString(mStream.ToArray)
        Catch ex As Exception
            'do nothing
        End Try

        Return strReturn
    End Function

    Private Function SetEnc(ByVal blnTripleDES As Boolean) As SymmetricAlgorithm
        Try
            If blnTripleDES = False Then
                Return New DESCryptoServiceProvider
            Else
                Return New TripleDESCryptoServiceProvider
            End If
        Catch ex As Exception
            Return New DESCryptoServiceProvider

        End Try
    End Function

#End Region
    '##############################################################################################

    'RSA key pair, kept in a named key container so that RSADecrypt uses the key RSAEncrypt used.
    Private mRSAParameters As CspParameters = New CspParameters With {.KeyContainerName = "ExcellaWedge"}

    Public Function RSAEncrypt(ByVal strData As String) As String
        Try

            Dim ByteConverter As ASCIIEncoding = New ASCIIEncoding
            Dim BytesToEncrypt As Byte() = ByteConverter.GetBytes(strData)

            Dim TextEncrypted As Byte()
            Dim RSA As New RSACryptoServiceProvider(mRSAParameters)
            TextEncrypted = RSA.Encrypt(BytesToEncrypt, False)

            RSAEncrypt = Convert.ToBase64String(TextEncrypted)
        Catch ex As Exception
            'nothing
        End Try

        Return RSAEncrypt
    End Function

    Public Function RSADecrypt(ByVal strData As String) As String
        Try
            Dim ByteConverter As ASCIIEncoding = New ASCIIEncoding
            Dim BytesToDecrypt As Byte() = Convert.FromBase64String(strData)

            Dim TextDecrypted As Byte()
            Dim RSA As New RSACryptoServiceProvider(mRSAParameters)
            TextDecrypted = RSA.Decrypt(BytesToDecrypt, False)

            RSADecrypt = ByteConverter.GetString(TextDecrypted)
        Catch ex As Exception
            'nothing
        End Try

        Return RSADecrypt

    End Function

End Module
