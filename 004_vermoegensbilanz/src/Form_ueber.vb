Public Class Form_ueber

	Private Sub Form_InfoUeber_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

		lbl_PB.Text = M_Prog.Programmbezeichnung

		lbl_Programm.Text = M_Prog.Programmbezeichnung
		' Only PrFunc.prof gets the plain " Edition" suffix; every other Funktion value is shown
		' as " Personal Edition".
		If M_Prog.Funktion = M_Prog.PrFunc.prof Then
			lbl_Programm.Text &= " Edition"
		Else
			lbl_Programm.Text &= " Personal Edition"
		End If

		lbl_FullVersion.Text = String.Format(My.Application.Info.Version.ToString)

		' A test version names the licensee only when IsSevlockRegistered is set.
		If M_Prog.Testversion Then
			lbl_Name.Text = "Testversion"
			If M_Prog.IsSevlockRegistered Then lbl_Name.Text &= " für " & M_Prog.Lizenznehmer
		Else
			lbl_Name.Text = "Lizenziert für " & M_Prog.Lizenznehmer
		End If
		Label2.Text = "by " & My.Application.Info.Copyright

		Dim l As New Class_Lizenz
		lbl_Name.Text = l.Registrierungstext()
		l = Nothing

	End Sub
	Private Sub LinkLabel_url_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_url.LinkClicked
		Try
			Class_InternetInfo.AmDesktopOeffnen("https://www.elrador.example")
			' Marked visited only after the hand-over succeeded; a failure is passed to
			' Class_Fehler instead.
			LinkLabel_url.LinkVisited = True
		Catch ex As Exception
			Class_Fehler.Fehler(ex)
		End Try
	End Sub
	Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox2.Click
		' Passing Nothing for the event args works because the link handler never reads e.
		LinkLabel_url_LinkClicked(sender, Nothing)
	End Sub
	Private Sub LinkLabel_mail_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_mail.LinkClicked
		Try
			Class_InternetInfo.AmDesktopOeffnen("mailto:info@elrador.example")
			LinkLabel_mail.LinkVisited = True
		Catch ex As Exception
			Class_Fehler.Fehler(ex)
		End Try
	End Sub

	''' <summary>
	''' One handler covers the form background and six labels, so a click on any of them dismisses
	''' the dialog.
	''' </summary>
	Private Sub Form_ueber_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_PB.Click, _
																										 Label2.Click, _
																										 Label16.Click, _
																										 lbl_Programm.Click, _
																										 lbl_FullVersion.Click, _
																										 lbl_Name.Click, _
																										 MyBase.Click
		Me.Close()
	End Sub

End Class
