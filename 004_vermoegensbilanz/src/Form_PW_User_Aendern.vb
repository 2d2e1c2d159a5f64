' Lets the signed-in user set or clear their own password. On load it shows the user's name and
' roles, and the checkbox toggles masking of both entry boxes. OK checks that both entries match,
' normalises the text and runs it through cSS.verschluesseln. It then writes the result to that
' user's Benutzer row and records the outcome in Result before closing.
Imports System.Data.OleDb
Public Class Form_PW_User_Aendern

  ''' <summary>
  ''' Starts as Abbruch, so any close other than a successful update reports cancel to the caller.
  ''' </summary>
  Friend Result As eAenderArt = eAenderArt.Abbruch

  Private Sub Form_PW_User_Aendern_Load( _
      ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles MyBase.Load

    Label2.Text = "Benutzerkennwort für " & vbNewLine & _
                  ActiveUserVorname & " " & _
                  ActiveUserName & vbNewLine
    If ActiveAdmin Then Label2.Text &= " Administrator"
    If ActiveBetreuer Then Label2.Text &= " Betreuer"
    If ActiveChef Then Label2.Text &= " Chef"


  End Sub

  Private Sub chk_BoxKWS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_BoxKWS.CheckedChanged
    txt_PW1.UseSystemPasswordChar = Not (chk_BoxKWS.Checked)
    txt_PW2.UseSystemPasswordChar = Not (chk_BoxKWS.Checked)
  End Sub

  Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
    Result = eAenderArt.Abbruch
  End Sub

  Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click

    ' A mismatch clears both boxes and keeps the form open for another try.
    If txt_PW1.Text <> txt_PW2.Text Then
      MessageBox.Show("Erfasste Passwörter sind nicht identisch", "", MessageBoxButtons.OK, MessageBoxIcon.Error)
      txt_PW1.Text = ""
      txt_PW2.Text = ""
      Exit Sub
    End If

    Dim sPW As String
    ' Lowercases and removes every space, so "Ab C" is stored as "abc" and an all-space entry
    ' counts as empty.
    sPW = txt_PW1.Text.ToLower.Replace(" ", "")
    If sPW = "" Then
      If MessageBox.Show("Es wurde kein Passwort erfasst." & _
                         vbNewLine & vbNewLine & "Soll es gelöscht werden?", _
                         "Passwort ändern", _
                         MessageBoxButtons.YesNo, _
                         MessageBoxIcon.Exclamation) = DialogResult.No Then Exit Sub
    End If

    Dim sPW_VERSCHL As String = ""
    Dim cSS As New Class_StringSchluessel
    Dim cBN As New Class_Benutzer
    sPW_VERSCHL = cSS.verschluesseln(sPW, cBN.GetSparbuch)

    ' The limit applies to the transformed text, not to what was typed.
    If sPW_VERSCHL.Length > 255 Then
      ' PW ist zu lang
      MessageBox.Show("Passwort ist zu lang. Das Programm kann das Passwort nicht speichern." & vbNewLine & _
                      "Erfassen Sie ein etwas kürzeres Passwort.", "Kennwort ändern", _
                      MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub
    End If


    Dim sql_update As String = "UPDATE Benutzer SET txt_pw = @pw WHERE ID = @ID"
    Dim SQLcmd As New OleDbCommand(sql_update, oDB.Conn)

    ' OleDb binds parameters by position, so they must be added in the order they appear in the
    ' SQL.
    With SQLcmd.Parameters
      .Add("@pw", OleDbType.VarChar).Value = sPW_VERSCHL
      .Add("@ID", OleDbType.Guid).Value = ActiveBenutzerID
    End With

    ' The Finally closes the connection even if ExecuteNonQuery throws; the form then stays open.
    oDB.Conn.Open()
    Try
      Dim Anzahl As Integer = SQLcmd.ExecuteNonQuery()
      ' Zero rows means no Benutzer row has ActiveBenutzerID.
      If Anzahl > 0 Then
        MessageBox.Show("Neues Passwort gespeichert")
        Result = eAenderArt.OK
      Else
        MessageBox.Show("Neues Passwort wurde NICHT gespeichert")
        Result = eAenderArt.Abbruch
      End If
    Finally
      oDB.Conn.Close()
    End Try

    cBN = Nothing
    cSS = Nothing

    Close()

  End Sub

End Class
