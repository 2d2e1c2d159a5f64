Imports System.Data.OleDb

''' <summary>
''' Anmeldung in Mehrbenutzer-Lizenzen: Benutzer wählen und sein Kennwort eingeben. Nach OK stehen
''' Name, ID und Rechte des Benutzers in den Feldern; jnstdpw meldet, dass noch das
''' Start-Kennwort "user" gilt.
''' </summary>
Public Class Form_PW_Userwahl

    ''' <summary>
    ''' Shows a sign-in list of the users not marked deleted and checks the chosen user's password.
    ''' Load fills DT and the combo box in the same order, so the combo index also selects the
    ''' DataTable row. OK compares the normalized input with the decrypted stored password. On a
    ''' match it fills the public fields and sets Result to OK before closing. On a mismatch the
    ''' form stays open; Cancel leaves Result at Abbruch.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Friend UserName As String = ""
    Friend UserVorname As String = ""
    Friend ID_User As Guid = Guid.Empty
    Friend jnAdmin As Boolean = False
    Friend jnBetreuer As Boolean = False
    Friend jnChef As Boolean = False
    Friend jnstdpw As Boolean = False

    Private DT As New DataTable

    Private Sub Form_PW_Userwahl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim cmd As New OleDbCommand("SELECT ID, txt_Name, txt_Vorname, jn__Admin, byt_Rechte, jn__jnChef, txt_pw FROM Benutzer WHERE jn__geloescht = false ORDER BY txt_Name, txt_Vorname", M_Prog.oDB.Conn)
            Dim DA As New OleDbDataAdapter(cmd)
            DA.Fill(DT)
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_PW_Userwahl > Benutzer lesen")
        Finally
            ' The connection is closed whether or not the fill succeeded. After a failure, DT
            ' stays empty and so does the list.
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try
        For Each row As DataRow In DT.Rows
            ' Items are added in DT row order, which but_OK_Click depends on when it indexes
            ' DT.Rows with SelectedIndex.
            com_User.Items.Add(Trim(AusDB(row("txt_Vorname"), 5) & " " & AusDB(row("txt_Name"), 5)))
        Next
        If com_User.Items.Count > 0 Then com_User.SelectedIndex = 0
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        If com_User.SelectedIndex < 0 Then Exit Sub
        Dim row As DataRow = DT.Rows(com_User.SelectedIndex)

        ' Kennwörter werden wie in Form_PW_User_Aendern klein und ohne Leerzeichen verschlüsselt.
        Dim sPW As String = txt_PW.Text.ToLower.Replace(" ", "")
        Dim sGespeichert As String = ""
        Dim cSS As New Class_StringSchluessel
        Dim cBN As New Class_Benutzer
        Try
            If Not IsDBNull(row("txt_pw")) AndAlso row("txt_pw").ToString <> "" Then
                sGespeichert = cSS.entschluesseln(row("txt_pw").ToString, cBN.GetSparbuch)
            End If
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_PW_Userwahl > Kennwort")
            sGespeichert = Nothing
        End Try

        If sGespeichert Is Nothing OrElse sPW <> sGespeichert Then
            MessageBox.Show("Das Kennwort ist falsch.", "Anmeldung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txt_PW.Text = ""
            txt_PW.Focus()
            Exit Sub
        End If

        ID_User = CType(row("ID"), Guid)
        UserName = AusDB(row("txt_Name"), 5)
        UserVorname = AusDB(row("txt_Vorname"), 5)
        ' A missing rights value becomes 255.
        Dim Rechte As Integer = IIf(IsDBNull(row("byt_Rechte")), 255, row("byt_Rechte"))
        ' Administrator rights set both jnAdmin and jnBetreuer; Betraachter sets only jnBetreuer.
        jnAdmin = (Rechte = eBRechte.eAdministrator Or Rechte = eBRechte.eAdministrator2)
        jnBetreuer = (Rechte = eBRechte.eBetraachter Or Rechte = eBRechte.eAdministrator)
        jnChef = Not IsDBNull(row("jn__jnChef")) AndAlso CBool(row("jn__jnChef"))
        ' The comparison uses the normalized input, so "User" or "us er" also count as the start
        ' password.
        jnstdpw = (sPW = "user")
        Result = M_Prog.eAenderArt.OK
        Me.Close()
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch
        Me.Close()
    End Sub

End Class
