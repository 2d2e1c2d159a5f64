' Creates a new, empty Jet database file at a path chosen in a save dialog, and returns the ADODB
' connection the ADOX catalog opened on it. The password comes either from mDBPassword after the
' password dialog returns OK, or from DBPassword. Cancelling the save or password dialog returns
' Nothing. Error messages carry the connection string with any password masked.
Option Explicit On 

Imports ADOX
Imports ADODB
Partial Public Class Class_ADOX
    Public Function CreateJetDB(Optional ByVal Owner As Form = Nothing, Optional ByVal FileName As String = "", _
                       Optional ByVal DBPassword As String = "", Optional ByVal PwDialog As Boolean = False, _
           Optional ByVal Version As JetEngineVersion = JetEngineVersion.JET4X) As ADODB.Connection

        Dim cnn As ADODB.Connection = Nothing
        Dim cat As ADOX.Catalog
        Dim dlg As SaveFileDialog
        Dim ConnectionString As String = ""
        Dim DummyCnnStr As String = ""
        Dim Dirname As String
        Dim DBFile As String
        Dim newDBPassword As String

        Try
            If FileName.Length < 1 Then
                dlg = New System.Windows.Forms.SaveFileDialog()
                With dlg
                    .CheckPathExists = True
                    .DefaultExt = ".mdb"
                    .Filter = "Access-DB (*.mdb)|*.mdb|All files (*.*)|*.*"
                    .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                    ' The dialog starts in the ZALVIVEX subfolder of the common application data
                    ' folder only if that folder already exists.
                    If .InitialDirectory.Length > 0 Then
                        Dirname = AddDirSep(.InitialDirectory) & "ZALVIVEX"
                        If Dir(Dirname, FileAttribute.Directory).Length > 0 Then
                            .InitialDirectory = Dirname
                        End If
                    End If
                    .OverwritePrompt = True
                    .Title = "Neue DB-Datei speichern unter ..."
                    ' Cancellation is detected by FileName staying empty, not by the dialog's
                    ' result.
                    .ShowDialog(Owner)
                    If .FileName.Length > 0 Then
                        DBFile = .FileName
                    Else
                        DBFile = ""
                    End If
                    If DBFile.Length > 0 Then
                        If PwDialog Then
                            If ShowPwDialog(mOwnerForm) = Windows.Forms.DialogResult.OK Then
                                newDBPassword = mDBPassword
                            Else
                                CreateJetDB = Nothing
                                ' Exit Try skips creation; the function then returns cnn, which is
                                ' still Nothing.
                                Exit Try
                            End If
                        Else
                            newDBPassword = DBPassword
                        End If
                        cat = New ADOX.Catalog
                        ' Version is concatenated as its number, so the default JET4X writes
                        ' Engine Type=5.
                        ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & .FileName & _
                                                               "; Jet OLEDB:Engine Type=" & Version & "; Mode=" & 12
                        ' DummyCnnStr is the version used in error messages: the same as the real
                        ' string, except that the password is replaced by asterisks.
                        DummyCnnStr = ConnectionString
                        If Len(newDBPassword) > 0 Then
                            ConnectionString = ConnectionString & "; Jet OLEDB:Database Password="
                            DummyCnnStr = ConnectionString & "*****"
                            ConnectionString = ConnectionString & newDBPassword
                        End If
                        cat.Create(ConnectionString)
                        ' Create leaves the catalog connected to the new file, and that connection
                        ' is handed back to the caller.
                        cnn = CType(cat.ActiveConnection, ADODB.Connection)
                    Else
                        CreateJetDB = Nothing
                        Exit Try
                    End If
                End With
            End If
        Catch exp As Exception
            exp.Source = exp.Source & vbCrLf & "ConnectionString: " & DummyCnnStr
            Throw exp
        End Try
        CreateJetDB = cnn

    End Function

End Class
