Imports System.Text
Imports System.Security.Cryptography

Public Class Class_RTF

    Private Form As Form_RTF
    Private MyBuilder As StringBuilder

#Region "Konstruktoren"

    Public Sub New()
        Form = New Form_RTF
        MyBuilder = New StringBuilder
    End Sub

#End Region

#Region "Prozeduren"

    ''' <summary>
    ''' Replacements are plain substring matches applied in this order. Umlauts become \'xx hex
    ''' escapes in code page 1252, matching \ansicpg1252 in the header.
    ''' </summary>
    Public Sub Schreibe(ByVal s As String) 'HTML-Tags in RTF-Tags umsetzen
        s = s.Replace("<b>", "\b ")
        s = s.Replace("</b>", "\b0 ")
        s = s.Replace("<i>", "\i ")
        s = s.Replace("</i>", "\i0 ")
        s = s.Replace("<u>", "\ul ")
        s = s.Replace("</u>", "\ulnone ")
        s = s.Replace("<br>", "\par" & vbCrLf)
        s = s.Replace("<tab>", "\tab ")
        s = s.Replace("ä", "\'e4")
        s = s.Replace("ö", "\'f6")
        s = s.Replace("ü", "\'fc")
        s = s.Replace("Ä", "\'c4")
        s = s.Replace("Ü", "\'dc")
        s = s.Replace("Ö", "\'d6")

        ' <ul> resets the paragraph and defines a bullet with a hanging indent (-284 and 568
        ' twips). Each <li> writes the bullet and </li> ends its paragraph. </ul> resets
        ' formatting again.
        s = s.Replace("<ul>", "\pard{\pntext\f1\'B7\tab}{\*\pn\pnlvlblt\pnf1\pnindent0{\pntxtb\'B7}}\fi-284\li568 ")
        s = s.Replace("<li>", "{\pntext\f1\'B7\tab}")
        s = s.Replace("</li>", "\par ")
        s = s.Replace("</ul>", "\pard\par ")

        ' RTF font sizes are in half-points, so <12> becomes \fs24, which is 12 pt.
        s = s.Replace("<7>", "\fs14 " & vbCrLf)
        s = s.Replace("<8>", "\fs16 " & vbCrLf)
        s = s.Replace("<9>", "\fs18 " & vbCrLf)
        s = s.Replace("<10>", "\fs20 " & vbCrLf)
        s = s.Replace("<11>", "\fs22 " & vbCrLf)
        s = s.Replace("<12>", "\fs24 " & vbCrLf)
        s = s.Replace("<13>", "\fs26 " & vbCrLf)
        s = s.Replace("<14>", "\fs28 " & vbCrLf)
        s = s.Replace("<15>", "\fs30 " & vbCrLf)
        s = s.Replace("<16>", "\fs32 " & vbCrLf)
        s = s.Replace("<17>", "\fs34 " & vbCrLf)
        s = s.Replace("<18>", "\fs36 " & vbCrLf)
        s = s.Replace("<19>", "\fs38 " & vbCrLf)
        s = s.Replace("<20>", "\fs40 " & vbCrLf)

        MyBuilder.Append(s)
    End Sub

    Public Sub Header()
        MyBuilder.Append("{\rtf1\ansi\ansicpg1252\deff0\deflang1031{\fonttbl{\f0\fswiss\fprq2\fcharset0 Arial;}{\f1\fswiss\fcharset0 Arial;}}")
        MyBuilder.Append("{\*\generator Msftedit 5.41.15.1515;}\viewkind4\uc1\pard\f0\fs18")
    End Sub

    ''' <summary>
    ''' Abstand is appended to \tx as a tab stop position in twips, so 1440 yields \tx1440, one inch
    ''' from the left margin.
    ''' </summary>
    Public Sub HeaderMitTab(ByVal Abstand As Integer)
        MyBuilder.Append("{\rtf1\ansi\ansicpg1252\deff0\deflang1031{\fonttbl{\f0\fswiss\fprq2\fcharset0 Arial;}{\f1\fswiss\fcharset0 Arial;}}")
        MyBuilder.Append("{\*\generator Msftedit 5.41.15.1515;}\viewkind4\uc1\pard\tx")
        MyBuilder.Append(Abstand.ToString)
        MyBuilder.Append("\f0\fs18")
    End Sub

    Public Function Ende() As String
        MyBuilder.Append("\f1\par}")
        Return MyBuilder.ToString
    End Function

    ''' <summary>
    ''' Closes the document the same way Ende does and shows it modally in the form's RichTextBox.
    ''' The form is disposed afterwards, so this works only once per instance.
    ''' </summary>
    Public Sub EndeUndZeigeWebBrowser_TEST()
        MyBuilder.Append("\f1\par}")
        Form.RichTextBox1.Rtf = MyBuilder.ToString
        Form.ShowDialog()
        Form.Dispose()
    End Sub

#End Region

End Class
