Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

Public Class Class_StringSchluessel

#Region "Prozeduren"

    Public Function verschluesseln(ByVal mystring As String, ByVal pw As String) As String
        Dim objRijndaelManaged As New RijndaelManaged()
        Dim objMD5CryptoServiceProvider As New MD5CryptoServiceProvider()

        ' encoding von pw als Grundlage für key erstellen
        Dim byteTemp() As Byte = objMD5CryptoServiceProvider.ComputeHash(System.Text.Encoding.UTF8.GetBytes(pw))
        objMD5CryptoServiceProvider.Clear()

        ' byteTemp als key verwenden
        objRijndaelManaged.Key = byteTemp

        ' -- initialisierungsvektor (iv) erstellen und
        objRijndaelManaged.GenerateIV()
        Dim byteIV() As Byte = objRijndaelManaged.IV
        Dim objMemoryStream As New MemoryStream()
        ' IV separat schreiben
        objMemoryStream.Write(byteIV, 0, byteIV.Length)
        Dim objCryptoStream As New CryptoStream(objMemoryStream, objRijndaelManaged.CreateEncryptor(), CryptoStreamMode.Write)

        ' -- Daten eincodieren und schreiben
        Dim byteInData() As Byte = System.Text.Encoding.UTF8.GetBytes(mystring)
        objCryptoStream.Write(byteInData, 0, byteInData.Length)
        objCryptoStream.FlushFinalBlock()
        Dim byteEncodedData() As Byte = objMemoryStream.ToArray()

        ' -- eincodiertes array in einen base64 string umwandeln
        Dim outTemp As String = Convert.ToBase64String(byteEncodedData)

        ' -- Datenstrom und stream schliessen/freigeben, und algo löschen
        objCryptoStream.Close()
        objRijndaelManaged.Clear()

        ' Sicherheitshalber das temporäre Objekt - gefüllt mit dem Klartext - löschen
        mystring = ""

        Return outTemp
    End Function

    Public Function entschluesseln(ByVal mystring As String, ByVal pw As String) As String

        Dim output As String
        Dim objRijndaelManaged As New RijndaelManaged
        Dim intIVSize As Integer = 16
        Dim objMD5CryptoServiceProvider As New MD5CryptoServiceProvider

        ' key erstellen
        Dim byteTemp() As Byte = objMD5CryptoServiceProvider.ComputeHash(System.Text.Encoding.UTF8.GetBytes(pw))

        Try

            objMD5CryptoServiceProvider.Clear()

            ' byteTemp als key nehmen
            Dim byteInData() As Byte = Convert.FromBase64String(mystring)

            Dim objMemoryStream As New MemoryStream(byteInData)

            ' einen Puffer erstellen und als iv vom anfang des inputs lesen
            Dim byteIV(intIVSize - 1) As Byte

            ' von stream iv lesen
            objMemoryStream.Read(byteIV, 0, intIVSize)

            objRijndaelManaged.IV = byteIV
            objRijndaelManaged.Key = byteTemp

            Dim objCryptoStream As New CryptoStream(objMemoryStream, objRijndaelManaged.CreateDecryptor(), CryptoStreamMode.Read)

            ' Puffer für entschlüsselte daten ereugen
            Dim byteOutputData(CInt(objMemoryStream.Length - intIVSize)) As Byte

            Dim intLength As Integer = objCryptoStream.Read(byteOutputData, 0, byteOutputData.Length)
            output = Encoding.UTF8.GetString(byteOutputData, 0, intLength)

            objCryptoStream.Close()

            objRijndaelManaged.Clear()

            Return output

            ' Fehlerbehandlung
        Catch ex As Exception
            Return ""
        End Try


    End Function

#End Region

End Class
