' Edits one user record in a modal dialog and appends a before/after description of every saved
' change to an encrypted log kept in the intern table. The caller passes an ID and a mode to
' Aufruf, which loads the record through cBenutzer, adjusts the controls for that mode and then
' blocks in ShowDialog. OK, or a confirmed delete, runs Ende, which validates, refuses to delete a
' user still assigned to customers, saves, and then rewrites the log. The log text builds up in
' the shared StringBuilder sB in a fixed order: first DatenLesen, then DatenFromFormToObj, then
' Ende. Result holds the outcome and stays Abbruch unless Ende gets as far as saving.
Imports System.Data.OleDb

''' <summary>
''' 
''' </summary>
''' <remarks></remarks>
Public Class Form_User
   ''' <summary>
   ''' Outcome for the caller, read through get_Result after the dialog hides; it changes from
   ''' Abbruch only after a successful save in Ende.
   ''' </summary>
   Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
   Private AenderArt As M_Prog.eAenderArt
   Private ID As System.Guid
   ''' <summary>
   ''' Form helper whose ControlsSperren, TagToSTE and STEtoTag calls move values between the
   ''' controls and their Tag values and lock controls for read-only modes.
   ''' </summary>
   Private oForm As New Class_Fenster(Me)
   ''' <summary>
   ''' Holds the loaded or new user record between DatenLesen and the save in Ende; it is set to
   ''' Nothing once the dialog finishes or is cancelled.
   ''' </summary>
   Private oBenutzer As New cBenutzer

   ''' <summary>
   ''' Set from the loaded record in DatenLesen; when True, Aufruf blocks deleting, deactivating and
   ''' downgrading to the Betreuer role.
   ''' </summary>
   Private HauptUser As Boolean = False
   ''' <summary>
   ''' Set only by the reset button; it makes DatenFromFormToObj store the start password and log
   ''' the reset.
   ''' </summary>
   Private PWzurueckgesetzt As Boolean = False

#Region " Eigenschaften "

   Friend ReadOnly Property get_Result() As M_Prog.eAenderArt
      Get
         Return Result
      End Get
   End Property

#End Region

   ''' <summary>
   ''' 
   ''' </summary>
   ''' <remarks></remarks>
   Public Sub New()
      ' Dieser Aufruf ist fuer den Designer erforderlich.
      InitializeComponent()
      ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

      Call oForm.FormStarten()

      Me.Text = " Benutzer"

      '### Hauptuser hat viele Berechtigungen, Abfrage hier
      If Lizenz.sevLock_GetUserData(Lizenz.eUserData.UserName) = "MAX MUSTERMANN" Then
         ' When the licence user name equals this fixed value, the combined admin role and the
         ' Chef option are hidden and disabled for the whole session.
         Me.rad_AdminBetreuer.Enabled = False
         Me.rad_AdminBetreuer.Visible = False
         Me.chk_Chef.Enabled = False
         Me.chk_Chef.Visible = False
      End If
   End Sub

   ''' <summary>
   ''' 
   ''' </summary>
   ''' <param name="ID_"></param>
   ''' <param name="AenderArt1"></param>
   ''' <remarks></remarks>
   Friend Sub Aufruf(ByVal ID_ As System.Guid, ByVal AenderArt1 As M_Prog.eAenderArt)
      ' ID and AenderArt must be set before DatenLesen, because DatenLesen chooses between
      ' creating a new Guid and reading from the database based on them.
      ID = ID_
      AenderArt = AenderArt1

      Call DatenLesen()

      ' The main-user rules run after DatenLesen because HauptUser is only known once the record
      ' has been loaded.
      If HauptUser = True Then
         '####################################################
         'Hauptuser darf nicht geloescht oder deaktiviert werden
         If AenderArt = M_Prog.eAenderArt.Loeschen Then
            AenderArt = M_Prog.eAenderArt.Aendern
            MessageBox.Show("Master-User darf nicht gelöscht werden")
         End If
         Me.but_loeschen.Visible = False
         ' Checking rad_Admin also fires rad_Standarduser_CheckedChanged, which clears and
         ' disables chk_Chef, so a main user who was a Betreuer ends up as Admin with no Chef
         ' flag.
         If Me.rad_Betreuer.Checked = True Then Me.rad_Admin.Checked = True
         Me.rad_Betreuer.Enabled = False
         Me.rad_inaktiv.Enabled = False
         Me.LabelMaster.Visible = True
      End If


      ' AnzeigenAendern gets the "anzeigen" title but has no branch in the Select below, so its
      ' controls stay editable.
      If AenderArt = M_Prog.eAenderArt.Aendern Then Me.Text = Me.Text & " | ändern"
      If AenderArt = M_Prog.eAenderArt.Anzeigen Then Me.Text = Me.Text & " | anzeigen"
      If AenderArt = M_Prog.eAenderArt.AnzeigenAendern Then Me.Text = Me.Text & " | anzeigen"
      If AenderArt = M_Prog.eAenderArt.Loeschen Then Me.Text = Me.Text & " | löschen"

      ' Delete mode locks all controls and leaves only OK to confirm. View mode also hides OK, so
      ' the dialog can only be left by cancelling.
      Select Case AenderArt
         Case M_Prog.eAenderArt.Loeschen
            Me.but_loeschen.Visible = False
            Me.lbl_LoeschFrage.Visible = True
            Call oForm.ControlsSperren(True)
            Me.but_Passwortzuruecksetzen.Enabled = False
            Me.Label3.Text = ""
         Case M_Prog.eAenderArt.Anzeigen
            Me.but_loeschen.Visible = False
            Me.but_OK.Visible = False
            Call oForm.ControlsSperren(True)
            Me.but_Passwortzuruecksetzen.Enabled = False
            Me.Label3.Text = "Passwort"
         Case M_Prog.eAenderArt.Aendern
            Me.Label3.Text = "Passwort"
         Case M_Prog.eAenderArt.Neu
            Me.but_Passwortzuruecksetzen.Enabled = False
            Me.Label3.Text = "Start-Passwort"
            ' A new user is always created with the fixed start password; DatenFromFormToObj
            ' encrypts that same literal, not whatever is in this textbox.
            Me.txt_PW.Text = "user"
      End Select

      ' Modal; control returns here only after Ende or the cancel button hides the form, or after
      ' Close.
      Call Me.ShowDialog()
   End Sub

   ''' <summary>
   ''' 
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub Listenladen()
   End Sub

   ' Nutzer-Änderungen in Log-File
   Private sB As New Text.StringBuilder("", 300)

   ''' <summary>
   ''' 
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub DatenLesen()

      ' Log header: timestamp, the acting user, and the mode as it was when loading. If the mode
      ' changes later (a main user's delete turned into Aendern, or a delete chosen with the
      ' button), the header still shows the original mode.
      sB.AppendLine(Now.ToString)
      sB.Append("Aktiver Benutzer: ")
      sB.Append(ActiveUserVorname)
      sB.Append(" ")
      sB.AppendLine(ActiveUserName)
      sB.AppendLine(ActiveBenutzerID.ToString)
      sB.Append(AenderArt.ToString)
      sB.AppendLine(": ")

      ' A new user has no stored data, so only a fresh Guid is made and the old-data section of
      ' the log is skipped.
      If AenderArt = M_Prog.eAenderArt.Neu Then
         ID = Guid.NewGuid
      Else
         Call oBenutzer.DatenLesenAusDB(ID)
         Try
            With oBenutzer
               Me.HauptUser = .HauptUser

               If .HerrFrau Then
                  Me.rad_Herr.Checked = True
               Else
                  Me.rad_Frau.Checked = True
               End If

               ' Name and first name go into the Tag values rather than Text; on save, STEtoTag
               ' runs before DatenFromFormToObj reads these Tags back.
               Me.txt_Name.Tag = .Name
               Me.txt_Vorname.Tag = .Vorname

               ' A Rechte value outside these three cases leaves every role button unchecked, and
               ' the log then records it as "-".
               Select Case .Rechte
                  Case eBRechte.eBetraachter
                     Me.rad_Betreuer.Checked = True
                  Case eBRechte.eAdministrator
                     Me.rad_AdminBetreuer.Checked = True
                  Case eBRechte.eAdministrator2
                     Me.rad_Admin.Checked = True
               End Select

               Me.chk_Chef.Checked = .jnChef


               If .geloescht = True Then
                  Me.rad_inaktiv.Checked = True
               Else
                  Me.rad_aktiv.Checked = True
               End If

               ' Old-data log line, for example "Herr Meier Hans, Rechte: Adm, keinChef, aktiv";
               ' DatenFromFormToObj later writes the same format after "Neue Daten: ".
               sB.AppendLine(.ID.ToString)
               sB.Append("Alte Daten: ")

               ' Benutzerrechte mit Zeichenfolge darstellen zur Protokollierung
               Dim sRechte As String = ""
               Select Case .Rechte
                  Case eBRechte.eBetraachter
                     sRechte = "Betr"
                  Case eBRechte.eAdministrator
                     sRechte = "Betr+Adm"
                  Case eBRechte.eAdministrator2
                     sRechte = "Adm"
                  Case Else
                     sRechte = "-"
               End Select

               sB.Append(IIf(.HerrFrau, "Herr ", "Frau "))
               sB.Append(.Name)
               sB.Append(" ")
               sB.Append(.Vorname)
               sB.Append(", Rechte: ")
               sB.Append(sRechte)
               sB.Append(IIf(.jnChef, ", Chef,", ", keinChef,"))
               sB.Append(IIf(.geloescht, " inaktiv", " aktiv"))
               sB.AppendLine()
            End With ' oBenutzer

            ' Runs only after every Tag has been set above; any exception while loading is
            ' reported and the dialog still opens with whatever was filled in.
            Call oForm.TagToSTE()
         Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Form User, DatenEinlesen")
         End Try
      End If

   End Sub

   ''' <summary>
   ''' 
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   ''' <remarks></remarks>
   Private Sub rad_Standarduser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Betreuer.CheckedChanged, rad_AdminBetreuer.CheckedChanged, rad_Admin.CheckedChanged
      ' DAT-038 Admin kann kein Chef sein
      If Me.rad_Admin.Checked Then
         ' Admin and Chef cannot be combined, so the flag is also cleared; Validierung repeats
         ' this check on save.
         Me.chk_Chef.Checked = False
         Me.chk_Chef.Enabled = False
      Else
         Me.chk_Chef.Enabled = True
      End If
   End Sub

   ''' <summary>
   ''' 
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   ''' <remarks></remarks>
   Private Sub but_Passwortzuruecksetzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Passwortzuruecksetzen.Click
      ' The password is only stored on OK: the flag set below makes DatenFromFormToObj write the
      ' encrypted start password.
      Me.txt_PW.Text = "user"
      Me.Label3.Text = "Start-Passwort"

      '####################################################################
      PWzurueckgesetzt = True

      MessageBox.Show("Passwort wird auf 'user' zurückgesetzt, wenn Sie den Benutzer-Dialog mit OK beenden.", "")


      ' After a reset, deleting through the button is no longer offered in this dialog.
      Me.but_loeschen.Visible = False

   End Sub

   ''' <summary>
   ''' 
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   ''' <remarks></remarks>
   Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
      Call Ende()
   End Sub

   ''' <summary>
   ''' 
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   ''' <remarks></remarks>
   Private Sub but_loeschen_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
      Dim erg As New DialogResult
      erg = MessageBox.Show("Den Benutzer wirklich löschen?", "Löschen", _
         MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
         MessageBoxDefaultButton.Button2)
      ' Button2 (No) is the default, so pressing Enter cancels the delete.
      If erg = DialogResult.No Then
         Exit Sub
      End If
      ' Ende skips validation and reading the form in delete mode and goes straight to the
      ' customer check.
      AenderArt = M_Prog.eAenderArt.Loeschen
      Call Ende()
      Exit Sub
   End Sub

   ''' <summary>
   ''' 
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub Ende()
      ' In delete mode the form values are neither read back nor validated, so a delete goes
      ' through even when the name fields are invalid.
      If Me.AenderArt <> M_Prog.eAenderArt.Loeschen Then
         Call oForm.STEtoTag()
         If Not Validierung() Then
            Exit Sub
         End If
      End If

      '################################################
      'Benutzer darf nicht geloescht werden, wenn  er noch Betreuer eines Kunden ist.
      If AenderArt = M_Prog.eAenderArt.Loeschen Then
         '###################################################################
         Dim i As Integer = CType(Class_DBCmd.DB_Scalar("SELECT count(*) FROM Kunden WHERE id__idBetreuer={Guid {" & ID.ToString & "}}", M_Prog.oDB.Conn), Integer)
         ' The count covers customers whose id__idBetreuer equals this user's ID; for example, a
         ' count of 2 blocks the delete.
         If i > 0 Then
            MessageBox.Show("Benutzer kann nicht gelöscht werden, da noch Kunden betreut werden. Ändern Sie bei diesen Kunden den Betreuer!", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The mode falls back to Aendern, but Result is not set, so the caller still sees
            ' Abbruch and nothing is logged.
            AenderArt = M_Prog.eAenderArt.Aendern
            Me.Close()
            Exit Sub
         End If
      End If

      ' Saving happens before the dependent rows are deleted; in delete mode it is
      ' oBenutzer.DatenSpeichernInDB(Loeschen) that removes the user.
      Call DatenSpeichernInDB()

      Me.Result = AenderArt
      ' On delete, the user's report sets in Benutzereinstellungen go, and so do type-3 rows in
      ' Zuordnungen where the ID is on either side (ID__1 or ID__2). Customer rows are left
      ' untouched.
      If AenderArt = M_Prog.eAenderArt.Loeschen Then
         ' ## Bei Benutzerlöschung Benutzerdefinierte Reportsets löschen
         Class_DBCmd.db_ExecuteNonQuery("DELETE * FROM Benutzereinstellungen WHERE txt_Art = 'Reportset' AND ID__idBenutzer={Guid {" & _
                                        oBenutzer.ID.ToString & "}}", M_Prog.oDB.Conn)
         ' ## Bei Benutzerlöschung Zuordnungen löschen. Aber keine Kundendaten
         Class_DBCmd.db_ExecuteNonQuery("DELETE * FROM Zuordnungen WHERE byt_Art = 3 AND ID__1={Guid {" & ID.ToString & "}}", M_Prog.oDB.Conn)
         Class_DBCmd.db_ExecuteNonQuery("DELETE * FROM Zuordnungen WHERE byt_Art = 3 AND ID__2={Guid {" & ID.ToString & "}}", M_Prog.oDB.Conn)
      End If

      '###################################################
      '############### LOG
      If AenderArt = M_Prog.eAenderArt.Neu Then
         ' New users get their ID and a separator here, because DatenFromFormToObj adds the
         ' separator only for modes other than Neu.
         sB.Append(oBenutzer.ID.ToString)
         sB.AppendLine(" (ID der Neuanlage)")
         sB.AppendLine("------------------------------------------")
      End If
      If AenderArt = M_Prog.eAenderArt.Loeschen Then
         sB.AppendLine("------------------------------------------")
      End If

      Dim sNText As Object
      Dim sText As String
      Dim sNText1 As String

      ' The whole change log lives in one memo field of intern row 1; each save decrypts it,
      ' appends sB and encrypts it again.
      sNText = Class_DBCmd.DB_Scalar("SELECT mem_mText FROM intern WHERE int_lfdNr=1", M_Prog.oDB.Conn)
      ' When the query yields Nothing, a space and line break stand in for the stored text so
      ' decryption and appending can proceed.
      If IsNothing(sNText) Then
         sNText = " " & vbCrLf
      End If

      Dim oStrSchl As New Class_StringSchluessel
      Dim oBen As New Class_Benutzer

      ' Encryption and decryption use the same key from Class_Benutzer.GetSparbuch, so the text
      ' read here can be appended to and written back.
      sText = oStrSchl.entschluesseln(sNText.ToString, oBen.GetSparbuch) & sB.ToString

      sNText1 = oStrSchl.verschluesseln(sText, oBen.GetSparbuch)


      Dim sSQL As String
      Dim iResult As Integer

      ' The encrypted text goes in as an OleDb parameter of type LongVarChar, which suits a memo
      ' column.
      sSQL = "UPDATE intern SET mem_mText=@NT WHERE int_LfdNr=1"

      Try
         Dim cmd As New OleDbCommand(sSQL, M_Prog.oDB.Conn)
         With cmd.Parameters
            .Add("@NT", OleDbType.LongVarChar).Value = sNText1
         End With

         ' The connection is opened explicitly for this command and closed after the Try, whether
         ' or not the update failed.
         Call M_Prog.oDB.Conn.Open()
         iResult = cmd.ExecuteNonQuery()
      Catch ex As Exception
         MessageBox.Show(ex.Message)
      End Try
      ' A failed log update is only shown in a message box; the user record has already been saved
      ' and the form still hides.
      Call M_Prog.oDB.Conn.Close()

      oBen = Nothing
      oStrSchl = Nothing
      ' Releasing oBenutzer here means the form cannot save again after Ende has finished.
      oBenutzer = Nothing

      ' Hide ends ShowDialog in Aufruf while keeping the form object, so the caller can still read
      ' Result.
      Me.Hide()
      Exit Sub
   End Sub

   ''' <summary>
   ''' 
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub DatenSpeichernInDB()
      ' In delete mode the record is passed on as loaded, with no values taken from the form.
      If AenderArt <> M_Prog.eAenderArt.Loeschen Then
         Call DatenFromFormToObj()
      End If
      Call oBenutzer.DatenSpeichernInDB(AenderArt)
   End Sub

   ''' <summary>
   ''' 
   ''' </summary>
   ''' <returns></returns>
   ''' <remarks></remarks>
   Private Function Validierung() As Boolean
      ' The function starts as False so that every early Exit Function reports a failed
      ' validation.
      Validierung = False

      With New Validierung1
         ' Pruefe_Text returns a non-empty message on failure; both names are required and must be
         ' 1 to 50 characters long.
         If .Pruefe_Text(txt_Name, True, 1, 50) <> "" Then Exit Function
         If .Pruefe_Text(txt_Vorname, True, 1, 50) <> "" Then Exit Function
         ' Admin with Chef is rejected even though the CheckedChanged handler normally stops this
         ' combination from being selected.
         If Me.rad_Admin.Checked AndAlso Me.chk_Chef.Checked Then
            Call Class_Fehler.Validierungsfehler(Me.chk_Chef, eFehlerMeldung.Fehler, "Chef", "Administrator kann keine Chef-Funktionen haben.")
            Validierung = False
         Else
            Validierung = True
         End If
      End With
   End Function

   ''' <summary>
   ''' 
   ''' </summary>
   ''' <remarks></remarks>
   Private Sub DatenFromFormToObj()
      Dim sRechte As String

      ' Write Access Properties
      Try
         With oBenutzer
            .HerrFrau = rad_Herr.Checked
            ' The names are read from Tag, which STEtoTag in Ende has just filled from the
            ' textboxes.
            .Name = CStr(txt_Name.Tag)             '.Text
            .Vorname = CStr(txt_Vorname.Tag)       '.Text


            ' Exactly one role button is normally checked; if none is, Rechte keeps the value it
            ' had when loaded.
            If Me.rad_Betreuer.Checked = True Then .Rechte = eBRechte.eBetraachter
            If Me.rad_AdminBetreuer.Checked = True Then .Rechte = eBRechte.eAdministrator
            If Me.rad_Admin.Checked = True Then .Rechte = eBRechte.eAdministrator2

            .jnChef = Me.chk_Chef.Checked

            .geloescht = Me.rad_inaktiv.Checked

            ' The plaintext start password is encrypted with the same key as the log. For a new
            ' user it is always set; for an existing user it is set only after a reset.
            If PWzurueckgesetzt Or AenderArt = M_Prog.eAenderArt.Neu Then
               ' für Neuanlage StartPW setzen oder nach Rücksetzung
               Dim oStrSchl As New Class_StringSchluessel
               Dim oBen As New Class_Benutzer
               .pw = oStrSchl.verschluesseln("user", oBen.GetSparbuch)
               oBen = Nothing
               oStrSchl = Nothing
            End If

            sB.Append("Neue Daten: ")

            ' Benutzerrechte mit Zeichenfolge darstellen zur Protokollierung
            sRechte = ""
            Select Case .Rechte
               Case eBRechte.eBetraachter
                  sRechte = "Betr"
               Case eBRechte.eAdministrator
                  sRechte = "Betr+Adm"
               Case eBRechte.eAdministrator2
                  sRechte = "Adm"
               Case Else
                  sRechte = "-"
            End Select

            sB.Append(IIf(.HerrFrau, "Herr ", "Frau "))
            sB.Append(.Name)
            sB.Append(" ")
            sB.Append(.Vorname)
            sB.Append(", Rechte: ")
            sB.Append(sRechte)
            sB.Append(IIf(.jnChef, ", Chef,", ", keinChef,"))
            sB.Append(IIf(.geloescht, " inaktiv", " aktiv"))
            sB.AppendLine()

            ' Only a reset is noted here; a new user's start password is not mentioned in the log.
            If PWzurueckgesetzt Then
               sB.AppendLine("Passwort zurückgesetzt auf 'user'")
            End If

            ' Closes the entry for changes; a new user's entry is closed in Ende after its ID has
            ' been added.
            If AenderArt <> M_Prog.eAenderArt.Neu Then
               sB.AppendLine("------------------------------------------")
            End If
         End With 'oBenutzer
      Catch ex As Exception
         Call Class_Fehler.Fehler(ex, "Form_User > DatenFromFormToObj")
      End Try
   End Sub 'DatenFromFormToObj

   ''' <summary>
   ''' Schließt das Fenster, ohne zu sichern
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   ''' <remarks></remarks>
   Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
      ' Cancelling writes nothing and leaves the text in sB unlogged.
      Result = M_Prog.eAenderArt.Abbruch
      oBenutzer = Nothing
      Me.Hide()
   End Sub

   ''' <summary>
   ''' 
   ''' </summary>
   ''' <param name="sender"></param>
   ''' <param name="e"></param>
   ''' <remarks></remarks>
   Private Sub but_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
      ' Opens the user-management page of the help file at the path held in M_Prog.HilfePfad.
      Call Windows.Forms.Help.ShowHelp(Me, M_Prog.HilfePfad, "benutzerverwaltung.htm")
   End Sub
End Class
