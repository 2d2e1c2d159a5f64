Option Explicit On
Imports System.IO

''' <summary>
''' Dateihilfen zu Class_Datei.
''' </summary>
Module Class_Datei1

    ''' <summary>Hebt den Schreibschutz einer Datei auf.</summary>
    Public Sub RemoveWriteProtection(ByVal PfadDatei As String)
        If Not File.Exists(PfadDatei) Then Exit Sub
        Dim fi As New FileInfo(PfadDatei)
        If fi.IsReadOnly Then fi.IsReadOnly = False
    End Sub

End Module
