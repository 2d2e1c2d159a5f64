Imports System.IO
Imports System.Security.Cryptography


Public Class Class_Verschluesseln

    ''' <summary>
    ''' StreamWriter encodes sData as UTF-8 into memory. DPAPI at LocalMachine scope then protects
    ''' the bytes, and sFile is overwritten. Any account on this machine can decrypt the file, but
    ''' no other machine can.
    ''' </summary>
    Public Sub EncryptData(ByVal sData As String, ByVal sFile As String)
        Dim ms As New MemoryStream
        Dim sw As New StreamWriter(ms)
        sw.Write(sData)
        sw.Close()
        sw = Nothing
        Dim cryptData() As Byte
        cryptData = System.Security.Cryptography.ProtectedData.Protect(ms.ToArray, Nothing, DataProtectionScope.LocalMachine)
        My.Computer.FileSystem.WriteAllBytes(sFile, cryptData, False)
    End Sub

    ''' <summary>
    ''' Reverses EncryptData. Unprotect throws a CryptographicException for data protected on a
    ''' different machine.
    ''' </summary>
    Public Function DecryptData(ByVal sFile As String) As String
        Dim encryptedData() As Byte = My.Computer.FileSystem.ReadAllBytes(sFile)

        encryptedData = System.Security.Cryptography.ProtectedData.Unprotect(encryptedData, Nothing, DataProtectionScope.LocalMachine)

        Dim ms As New MemoryStream(encryptedData)
        Dim sr As New StreamReader(ms)

        Return sr.ReadToEnd()
    End Function


End Class
