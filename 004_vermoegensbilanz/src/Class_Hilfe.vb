' Opens the user manual PDF beside the executable at the page that matches a help key, by starting
' the viewer named in FileName with page arguments.
Option Explicit On
Imports System.Diagnostics.Process
Public Class Class_Hilfe
    Public Shared Sub PDFHilfe(ByVal s As String)
        Try
            Dim myPath As String = My.Application.Info.DirectoryPath & "\Benutzerhandbuch.pdf"
            Dim mySeitenr As Integer = 1 'Benutzerhandbuch-Seite
            ' Only the key lv has a page (27); any other key reports that no help exists and
            ' returns without starting a process.
            Select Case s
                Case "lv"
                    mySeitenr = 27
                Case Else
                    MessageBox.Show("Keine Hilfe vorhanden", "", MessageBoxButtons.OK)
                    Exit Sub
            End Select
            Dim p As System.Diagnostics.Process = New System.Diagnostics.Process
            With p.StartInfo
                ' For lv this builds  /A "page=27=OpenActions" followed by the quoted manual path,
                ' and the quotes keep a path with spaces as one argument.
                .Arguments = (" /A " & """") & "page" & "=" & mySeitenr.ToString & "=" & "OpenActions" & """" & " " & """" & myPath & """"
                .UseShellExecute = True
                .WindowStyle = ProcessWindowStyle.Normal
                .FileName = "AcroRd32.exe"
            End With
            p.Start()
            p.Close()
            p.Dispose()
        Catch ex As Exception
            MessageBox.Show("Hilfe konnte nicht aufgerufen werden")
        End Try
    End Sub
End Class
