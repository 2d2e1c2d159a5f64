Imports System.Text
Imports System
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Security.Cryptography

Friend Class Class_DateiVerschluesseln

    ' The key of the last encryption; decryption needs the same one, also through another instance.
    Private Shared Key As String

#Region "Prozeduren"

    Public Sub ZeroMemory(ByVal addr As IntPtr, ByVal size As Integer)

    End Sub

    Private Function GenerateKey() As String
        ' Create an 8-byte key.

        Dim desCrypto As System.Security.Cryptography.DESCryptoServiceProvider = CType(System.Security.Cryptography.DESCryptoServiceProvider.Create(), System.Security.Cryptography.DESCryptoServiceProvider)

        Return Encoding.ASCII.GetString(desCrypto.Key)

    End Function 'GenerateKey

    Private Sub EncryptFile(ByVal sInputFilename As String, ByVal sOutputFilename As String, ByVal sKey As String)
        Using fsInput As FileStream = New FileStream(sInputFilename, FileMode.Open, FileAccess.Read)
        Dim fsEncrypted As FileStream = New FileStream(sOutputFilename, FileMode.Create, FileAccess.Write)

        Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider

        ' A 64 bit key and IV is required for this provider.
        DES.Key = Encoding.ASCII.GetBytes(sKey)
        DES.IV = Encoding.ASCII.GetBytes(sKey)

        ' Create a DES encryptor from this instance.
        Dim desencrypt As ICryptoTransform = DES.CreateEncryptor()

        ' Create a crypto stream using the fsEncrypted output stream and the 
        ' encryptor.
        Dim cryptostream As CryptoStream = New CryptoStream(fsEncrypted, desencrypt, CryptoStreamMode.Write)

        ' Read unencrypted bytes from the input stream
        ' and write encrypted bytes to the output stream.
        Dim bytearrayinput(fsInput.Length - 1) As Byte
        fsInput.Read(bytearrayinput, 0, bytearrayinput.Length)
        cryptostream.Write(bytearrayinput, 0, bytearrayinput.Length)
        cryptostream.Close()
        End Using
    End Sub 'EncryptFile

    Private Sub DecryptFile(ByVal sInputFilename As String, ByVal sOutputFilename As String, ByVal sKey As String)

        Dim DES As New System.Security.Cryptography.DESCryptoServiceProvider

        'A 64 bit key and IV is required for this provider.
        DES.Key = Encoding.ASCII.GetBytes(sKey)
        DES.IV = Encoding.ASCII.GetBytes(sKey)

        'Create a file stream to read the encrypted file back.
        Using fsread As New FileStream(sInputFilename, FileMode.Open, FileAccess.Read)

        'Create a DES decryptor from the DES instance.
        Dim desdencrypt As ICryptoTransform = DES.CreateDecryptor()
        'Create crypto stream set to read and do a 
        'DES decryption transform on incoming bytes.

        Using cryptostreamDecr As New CryptoStream(fsread, desdencrypt, CryptoStreamMode.Read)

        'Write the contents of the decrypted file.
        Using fsDecrypted As New FileStream(sOutputFilename, FileMode.Create, FileAccess.Write)
            Dim buffer(4095) As Byte
            Dim count As Integer = cryptostreamDecr.Read(buffer, 0, buffer.Length)
            Do While count > 0
                fsDecrypted.Write(buffer, 0, count)
                count = cryptostreamDecr.Read(buffer, 0, buffer.Length)
            Loop
            fsDecrypted.Flush()
        End Using
        End Using
        End Using

    End Sub 'DecryptFile

    Public Sub Datei_verschluesseln(ByVal pfaddatei As String, ByVal pfaddateivers As String)
        Key = GenerateKey()
        Dim hGlobal As GCHandle = GCHandle.Alloc(Key, GCHandleType.Pinned)
        EncryptFile(pfaddatei, pfaddateivers, Key)
        hGlobal.Free()
    End Sub

    Public Sub Datei_entschluesseln(ByVal pfaddateivers As String, ByVal pfaddatei As String)
        Dim hGlobal As GCHandle = GCHandle.Alloc(Key, GCHandleType.Pinned)
        DecryptFile(pfaddateivers, pfaddatei, Key)
        ZeroMemory(hGlobal.AddrOfPinnedObject(), (Key.Length) * 2)
        hGlobal.Free()
    End Sub

#End Region

End Class
