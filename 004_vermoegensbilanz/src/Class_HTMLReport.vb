''' <summary>
''' Builds one HTML page in memory by appending strings to a single StringBuilder, then shows it in
''' a modal web browser form. Header must be called first: it writes the doctype, the style sheet
''' and the opening html, head and body tags. Any number of Schreibe, DataTableToHtml and Bild calls
''' then add content. EndeUndZeigeWebBrowser must come last: it closes body and html, hands the
''' whole string to the browser control, shows the dialog and disposes the form. The buffer is never
''' cleared and the form is disposed after being shown, so each instance produces and shows one
''' report. DataTableToHtml reads a column width from the first four characters of each column name
''' and shades rows using the gerade and ungerade classes from the style sheet. Text and attribute
''' values are inserted exactly as passed, without HTML escaping.
''' </summary>
Public Class Class_HTMLReport
    Private MyBuilder As System.Text.StringBuilder
    Private Form As Form_Webbrowser

    Public Sub New()
        Form = New Form_Webbrowser
        MyBuilder = New System.Text.StringBuilder
    End Sub

    Public Sub Schreibe(ByVal s As String)
        MyBuilder.Append(s)
    End Sub

    Public Sub Header(ByVal Title As String)
        MyBuilder.Append("<!DOCTYPE HTML PUBLIC " & """-//W3C//DTD HTML 4.01//EN""" & ">")

        MyBuilder.Append("<html>")

        MyBuilder.Append("<head>")

        MyBuilder.Append("<title>")
        MyBuilder.Append(Title)
        MyBuilder.Append("</title>")
        MyBuilder.Append("<STYLE TYPE=" & """" & "text/css" & """" & ">")
        MyBuilder.Append("body {background-color:#FFFFFF; margin-left:100px; font-family:Arial,Tahoma,Verdana; font-size:14px; line-height:140%; margin-left:20px; }")
        MyBuilder.Append("h1 {color:black; font-size:20px;}")
        MyBuilder.Append("h2 {color:black; font-size:18px;}")
        MyBuilder.Append("h3 {color:black; font-size:16px;}")
        MyBuilder.Append("P.ns {page-break-before: always}")
        MyBuilder.Append(" table { border:1px solid Black; border-collapse:collapse; empty-cells:show; }")
        MyBuilder.Append(" td    { border:1px solid Black; vertical-align:top; overflow:hidden; font-size:12px; }")
        MyBuilder.Append(" .gerade { background: white; }")
        MyBuilder.Append(" .ungerade { background:lightgray; }")
        MyBuilder.Append("</STYLE>")

        MyBuilder.Append("</head>")

        MyBuilder.Append("<body>")
    End Sub

    Public Sub DataTableToHtml(ByVal targetTable As DataTable)
        Dim isAlternatingRow As Boolean = False

        If targetTable Is Nothing Then
            Throw New ArgumentNullException("targetTable")
        End If

        ' Start with a standard table header row.
        MyBuilder.Append("<table cellpadding='2' cellspacing='0'> ")
        ' Start first row for the Header
        MyBuilder.Append("<tr align='left' valign='top'>")
        Dim column As DataColumn
        For Each column In targetTable.Columns
            MyBuilder.Append("<td align='left' valign='top' width='" & Trim(Mid(column.ColumnName, 1, 4)) & "px' style='font-weight:bold;'>")

            MyBuilder.Append(Trim(Mid(column.ColumnName, 5)))
            MyBuilder.Append("</td>")
        Next column

        ' Close first row
        MyBuilder.Append("</tr>")

        Dim row As DataRow
        For Each row In targetTable.Rows
            If isAlternatingRow Then
                MyBuilder.Append("<tr align='left' valign='top' class=" & """" & "gerade" & """" & ">")
            Else
                MyBuilder.Append("<tr align='left' valign='top' class=" & """" & "ungerade" & """" & ">")
            End If


            isAlternatingRow = Not isAlternatingRow

            Dim col As DataColumn
            For Each col In targetTable.Columns

                Select Case col.DataType.Name
                    Case "Boolean"
                        MyBuilder.Append("<td align='left' valign='top'>")
                        If IsDBNull(row(col.ColumnName)) Then
                        ElseIf row(col.ColumnName) = True Then
                            MyBuilder.Append("Ja")
                        Else
                            MyBuilder.Append("Nein")
                        End If
                    Case "Int32", "Int64", "Byte"
                        MyBuilder.Append("<td align='right' valign='top'>")
                        If Not IsDBNull(row(col.ColumnName)) Then MyBuilder.Append(row(col.ColumnName).ToString)
                    Case "Double"
                        MyBuilder.Append("<td align='right' valign='top'>")
                        If Not IsDBNull(row(col.ColumnName)) Then MyBuilder.Append(FormatNumber(row(col.ColumnName)))
                    Case "Decimal"
                        MyBuilder.Append("<td align='right' valign='top'>")
                        If Not IsDBNull(row(col.ColumnName)) Then MyBuilder.Append(FormatNumber(row(col.ColumnName)))
                    Case "Guid"
                        MyBuilder.Append("<td align='left' valign='top'>")
                    Case "DateTime"
                        MyBuilder.Append("<td align='right' valign='top'>")
                        If Not IsDBNull(row(col.ColumnName)) Then MyBuilder.Append(CDate(row(col.ColumnName)).ToShortDateString)
                    Case "String"
                        MyBuilder.Append("<td align='left' valign='top'>")
                        MyBuilder.Append(row(col.ColumnName).ToString)
                    Case ""
                        MyBuilder.Append("<td align='left' valign='top'>")
                        MyBuilder.Append(row(col.ColumnName).ToString)
                    Case Else
                        MyBuilder.Append("<td align='left' valign='top'>")
                        MyBuilder.Append(row(col.ColumnName).ToString)
                End Select
                MyBuilder.Append("</td>")
            Next col

            ' Close the Row
            MyBuilder.Append("</tr>")
        Next row

        ' Close the table.
        MyBuilder.Append("</table>")
    End Sub

    Public Sub Bild(ByVal PfadDatei As String, ByVal sAlign As String, ByVal iWidth As Integer)
        MyBuilder.Append("<img src=" & """" & PfadDatei & """" & " width=" & """" & iWidth.ToString & """" & "  border=" & """" & "0" & """" & " alt=" & """" & """" & " style=" & """" & "margin-left:10px; margin-right:0px; margin-top:10px; margin-bottom:10px;" & """" & " align=" & """" & sAlign & """" & ">")
    End Sub

    Public Sub EndeUndZeigeWebBrowser()

        MyBuilder.Append("</body>")

        ' Add the last tags for html termination
        MyBuilder.Append("</html>")

        Form.WebBrowser1.DocumentText = MyBuilder.ToString
        Form.ShowDialog()
        Form.Dispose()
    End Sub

End Class
