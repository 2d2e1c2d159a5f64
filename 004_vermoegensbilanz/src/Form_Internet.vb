''' <summary>
''' Seite im Hauptfenster für die Internet-Angebote zum Programm (Homepage, Start-Infos, Support,
''' Spar-Ideen, ...). Die Seiten stehen auf der Programm-Homepage und öffnen im Browser; das
''' Handbuch ist die Hilfedatei des Programms.
''' </summary>
Public Class Form_Internet

    Public Sub New()
        InitializeComponent()
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
    End Sub

    Public Sub Aufruf(ByVal sArt As String)
        ' Both "handbuch" and "webhelp" give the manual heading, and any unknown key is shown as
        ' the heading text itself.
        Select Case sArt
            Case "elrador" : lbl_Uebs.Text = "Homepage"
            Case "startinfos" : lbl_Uebs.Text = "Start-Informationen"
            Case "aktuelle_infos" : lbl_Uebs.Text = "Aktuelle Informationen"
            Case "support" : lbl_Uebs.Text = "Support"
            Case "sparideen" : lbl_Uebs.Text = "Spar-Ideen"
            Case "handbuch", "webhelp" : lbl_Uebs.Text = "Benutzerhandbuch"
            Case Else : lbl_Uebs.Text = sArt
        End Select

        ' Only the two manual keys replace the intro text and link to the help file; every other
        ' key links to the program URL and keeps the designed text.
        If sArt = "handbuch" Or sArt = "webhelp" Then
            lbl_Text.Text = "Das Benutzerhandbuch ist die Hilfe des Programms:"
            LinkLabel_Adresse.Text = M_Prog.HilfePfad
        Else
            LinkLabel_Adresse.Text = M_Prog.ProgrammURL
        End If
        Me.Show()
    End Sub

    Private Sub LinkLabel_Adresse_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_Adresse.LinkClicked
        Try
            ' The action is chosen by comparing the link text with HilfePfad, so the link text
            ' must stay exactly that path for the help file to open.
            If LinkLabel_Adresse.Text = M_Prog.HilfePfad Then
                Help.ShowHelp(Me, M_Prog.HilfePfad)
            Else
                Class_InternetInfo.AmDesktopOeffnen(LinkLabel_Adresse.Text)
            End If
        Catch ex As Exception
            ' Any exception, from the help call as well, shows this same browser message.
            MessageBox.Show("Möglicherweise ist kein Browser installiert.", "Aufruf nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
