Public Class clsXORCrypt

    Dim mKey As String = ""

    Public WriteOnly Property Key() As String
        Set(ByVal value As String)
            ' Change the XOR key
            mKey = value
        End Set
    End Property

    Public Function Crypt(ByVal Text As String) As String
        Dim sNewText As String
        Dim sCrypted As String
        Dim iTextLen As Integer
        Dim iKeyLen As Integer
        Dim i As Integer
        Dim cText() As Char
        Dim ckey() As Char

        sNewText = ""
        sCrypted = ""
        iTextLen = Len(Text)
        iKeyLen = Len(mKey)

        If iTextLen = 0 Or iKeyLen = 0 Then
            ' Crypt nothing or with no key? impossible!, return the same value
            Crypt = Text
            Exit Function
        End If

        ' Fix the key length and the text length
        Do While Len(sNewText) < iTextLen
            sNewText = sNewText & mKey
        Loop

        cText = Text.ToCharArray
        ckey = sNewText.ToCharArray

        ' Xor each character
        For i = 0 To cText.GetUpperBound(0)
            sCrypted = sCrypted & Chr(Asc(cText(i)) Xor Asc(ckey))
        Next i

        ' Return crypted text
        Crypt = sCrypted
    End Function

End Class
