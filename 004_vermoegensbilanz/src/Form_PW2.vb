''' <summary>
''' Dialog that asks for a new password twice and accepts it only if both entries match, are not
''' blank and meet a minimum length. The constructor's Art value sets the length limits and the
''' caption. Both buttons set Result and hide the form, so the caller can read Result and the
''' entered text from the instance afterwards.
''' </summary>
Public Class Form_PW2
    ''' <summary>
    ''' Starts as Abbruch, so closing the window without pressing OK still reports a cancel.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Private Art As Byte
    Private maxlang As Integer
    Private minlang As Integer = 1
    Public Sub New(ByVal Art_1AccessDB_2DS As Byte)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        Art = Art_1AccessDB_2DS
        ' Any Art other than 1 or 2 leaves maxlang at 0 and minlang at 1. A TextBox MaxLength of 0
        ' means no length limit.
        If Art = 1 Then
            maxlang = 9
            minlang = 1
            Me.Text = "Neues Zugangs-Kennwort (Datenbank-Kennwort)"
        End If
        If Art = 2 Then
            maxlang = 20
            minlang = 5
            Me.Text = "Kennwort für den Datenbankexport"
        End If
        ' For Art 2 this shows "mind. 5, max. 20 Stellen".
        Me.LabelLaenge.Text = "mind. " & minlang.ToString & ", max. " & maxlang.ToString & " Stellen"

        txt_PW1.MaxLength = maxlang
        txt_PW2.MaxLength = maxlang
    End Sub
    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
    End Sub
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        'nachsehen, ob sich die beiden Eintragungen gleichen:
        If txt_PW1.Text <> txt_PW2.Text Then
            System.Windows.Forms.MessageBox.Show("Die Eingaben stimmen nicht überein." & ControlChars.CrLf & _
                   "Bitte wiederholen Sie die Eingabe.", "", System.Windows.Forms.MessageBoxButtons.OK, _
                   System.Windows.Forms.MessageBoxIcon.Error)
            txt_PW1.Text = ""
            txt_PW2.Text = ""
            txt_PW1.Focus()
            Exit Sub
        End If
        'nachsehen ob es wieder nur Leerzeichen sind
        If Trim(txt_PW1.Text) = "" Then
            System.Windows.Forms.MessageBox.Show("Leere Passwörter oder nur Leerzeichen sind nicht erlaubt." & ControlChars.CrLf & _
                   "Bitte wiederholen Sie die Eingabe.", "", System.Windows.Forms.MessageBoxButtons.OK, _
                   System.Windows.Forms.MessageBoxIcon.Warning)
            txt_PW1.Text = ""
            txt_PW2.Text = ""
            txt_PW1.Focus()
            Exit Sub
        End If
        'nachsehen, ob die Länge mindestens minlang ist:
        If txt_PW1.Text.Length < minlang Then
            ' Every failed check clears both boxes and puts the focus back on the first one, so
            ' the user always types both entries again.
            System.Windows.Forms.MessageBox.Show("Passwort muss mindestens " & minlang.ToString & " Stellen lang sein." & ControlChars.CrLf & _
                   "Bitte wiederholen Sie die Eingabe.", "", System.Windows.Forms.MessageBoxButtons.OK, _
                   System.Windows.Forms.MessageBoxIcon.Warning)
            txt_PW1.Text = ""
            txt_PW2.Text = ""
            txt_PW1.Focus()
            Exit Sub
        End If
        Result = M_Prog.eAenderArt.OK
        Me.Hide()
    End Sub
    Private Sub chk_BoxKWS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_BoxKWS.CheckedChanged
        ' When the box is checked, both fields show plain text; when it is unchecked, they show
        ' the system mask character.
        txt_PW1.UseSystemPasswordChar = Not chk_BoxKWS.Checked
        txt_PW2.UseSystemPasswordChar = Not chk_BoxKWS.Checked
    End Sub
End Class
