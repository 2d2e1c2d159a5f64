' Shows and edits the database folder setting kept under section "Pfade", key "DBPfad", of
' vermoegensbilanz.ini. When the form is shown it builds the application folder MyAnwPfad, which
' holds the ini file and is also the default database folder, then fills both labels. The browse
' and delete buttons rewrite the key, and the Explorer buttons open whatever the labels show.
' MyAnwPfad is only set in the Shown handler, so the button handlers rely on that handler having
' run first.
Imports System.IO
Public Class Form1
    Dim MyAnwPfad As String = ""
    Private Sub Form1_shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            Dim ret As String
            Dim Datei As Class_Datei
            Dim MyProfile As DirectoryInfo = New DirectoryInfo(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData)
            ' Three levels up from the per-user application data folder, which the library extends
            ' with company, product and version folders; if fewer parents exist, Parent returns
            ' Nothing and the Catch reports the error.
            MyAnwPfad = MyProfile.Parent.Parent.Parent.FullName
            MyAnwPfad = Path.Combine(MyAnwPfad, "elrador")
            MyAnwPfad = Path.Combine(MyAnwPfad, "Vermoegensbilanz")
            Datei = New Class_Datei
            'Die Werte aus der Ini-Datei auslesen
            ret = Datei.INIRead(Path.Combine(MyAnwPfad, "vermoegensbilanz.ini"), "Pfade", "DBPfad", "")
            ' A missing key and an empty value both fall back to the application folder.
            If IsNothing(ret) Then
                lbl_PfadDatenbank.Text = MyAnwPfad
            ElseIf ret = "" Then
                lbl_PfadDatenbank.Text = MyAnwPfad
            Else
                lbl_PfadDatenbank.Text = ret

            End If
            Datei = Nothing
            lbl_AnwPfad.Text = MyAnwPfad
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub But_PfadDatenbank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_PfadDatenbank.Click
        Dim MyFolder As New FolderBrowserDialog
        Dim Datei As String
        ' The dialog opens at the folder currently shown, whether it came from the ini file or the
        ' fallback.
        MyFolder.RootFolder = Environment.SpecialFolder.Desktop
        If lbl_PfadDatenbank.Text <> "" Then
            MyFolder.SelectedPath = lbl_PfadDatenbank.Text
        End If
        If MyFolder.ShowDialog = Windows.Forms.DialogResult.OK Then
            Datei = MyFolder.SelectedPath
            ' The stored path always ends in a backslash, e.g. C:\Daten becomes C:\Daten\.
            If Datei.EndsWith("\") = False Then
                Datei = Datei + "\"
            End If
            Try
                Dim Fic As New Class_Datei
                Fic.INIWrite(Path.Combine(MyAnwPfad, "vermoegensbilanz.ini"), "Pfade", "DBPfad", Datei)
                ' The label changes only after the write succeeds.
                lbl_PfadDatenbank.Text = Datei
                Fic = Nothing


            Catch ex As UnauthorizedAccessException
                MessageBox.Show(ex.Message & vbCrLf & "Fehler beim Speichern. Möglicherweise besitzen Sie keine Administratorenrechte.")
            Catch ex As Exception
                MessageBox.Show(ex.Message & vbCrLf & "Fehler beim Speichern.")
            End Try


        End If


    End Sub

    Private Sub but_PfadLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PfadLoeschen.Click
        Try
            Dim Fic As New Class_Datei
            ' An empty value makes the Shown handler fall back to MyAnwPfad on the next start.
            Fic.INIWrite(Path.Combine(MyAnwPfad, "vermoegensbilanz.ini"), "Pfade", "DBPfad", "")
            lbl_PfadDatenbank.Text = MyAnwPfad
        Catch ex As UnauthorizedAccessException
            MessageBox.Show(ex.Message & vbCrLf & "Fehler beim Speichern. Möglicherweise besitzen Sie keine Administratorenrechte.")
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "Fehler beim Speichern.")
        End Try
    End Sub

    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        Me.Close()
    End Sub

    Private Sub but_imExplorerOeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_imExplorerOeffnen.Click
        ' Quotes are stripped so the path stays one quoted argument to explorer.
        Shell("explorer """ & lbl_PfadDatenbank.Text.Replace("""", "") & """", AppWinStyle.NormalFocus)
    End Sub

    Private Sub but_AnwPfadOeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AnwPfadOeffnen.Click
        Shell("explorer """ & lbl_AnwPfad.Text.Replace("""", "") & """", AppWinStyle.NormalFocus)
    End Sub
End Class
