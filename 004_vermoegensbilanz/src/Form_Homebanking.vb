''' <summary>
''' Seite "Homebanking" im Konto- und Depotdialog: Internetadresse und Zugangsdaten der Bank; der
''' Dialog übernimmt sie beim Speichern aus txt_URL_HB, txt_user und txt_kennwort.
''' </summary>
Public Class Form_Homebanking

    Public Sub New(ByVal URL As String, ByVal User As String, ByVal Kennwort As String)
        InitializeComponent()
        txt_URL_HB.Text = URL
        txt_user.Text = User
        txt_kennwort.Text = Kennwort
    End Sub

    ''' <summary>
    ''' Zeigt den Hinweis zur Seite wieder an (bei jedem erneuten Aufruf der Seite).
    ''' </summary>
    Public Sub Starthinweis()
        lbl_Hinweis.Visible = True
        txt_URL_HB.Focus()
    End Sub

    Private Sub but_Homebanking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Homebanking.Click
        Dim Adresse As String = Trim(txt_URL_HB.Text)
        If Adresse = "" Then
            MessageBox.Show("Bitte erfassen Sie die Internetadresse Ihres Homebankings.", "Homebanking", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If Not Adresse.StartsWith("http://") And Not Adresse.StartsWith("https://") Then Adresse = "https://" & Adresse
        Try
            Class_InternetInfo.AmDesktopOeffnen(Adresse)
        Catch ex As Exception
            MessageBox.Show("Möglicherweise ist kein Browser installiert.", "Aufruf nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
