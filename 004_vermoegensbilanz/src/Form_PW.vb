' Password dialog that stores the user's choice in Result and hides instead of closing, so the
' form and its text stay readable after it returns.
Option Explicit On 
Partial Public Class Form_PW
    Inherits System.Windows.Forms.Form

    Friend Result As M_Prog.eAenderArt

    Public Sub New()
        MyBase.New()
        ' Defaults to Abbruch, so closing the window without either button counts as a cancel.
        Result = M_Prog.eAenderArt.Abbruch
        InitializeComponent()
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Result = M_Prog.eAenderArt.OK
        Me.Hide()
    End Sub
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
    End Sub

    Private Sub chk_BoxKWS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_BoxKWS.CheckedChanged
        ' A checked box shows the password as plain text.
        Me.txt_Password.UseSystemPasswordChar = Not chk_BoxKWS.Checked
    End Sub

End Class
