' Runs a modal dialog that creates, shows, changes or deletes one irregular income or expense
' entry held in a cEinAusUnreg object. CreateNew or Create first set the mode and sender, then set
' input limits and fill the lists, and for an existing ID read the record before ShowDialog.
' Record values go into the controls' Tag properties and are handed to oForm.TagToSTE. On OK,
' oForm.STEtoTag runs before validation, and the save reads its values back from the Tags. boStart
' keeps the radio-button handlers from reloading the category list while setup is still running.
Option Strict On
Option Explicit On 

Public Class Form_HHEinAusDialog

   Private oForm As New Class_Fenster(Me)
   ' The "gespeichert" hint of OK und weiter, made on first use and released with the form.
   Private ttGespeichert As ToolTip

   Private Sub ttGespeichert_Freigeben(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
      If ttGespeichert IsNot Nothing Then ttGespeichert.Dispose()
   End Sub
   Dim DR As DataRow
   Dim oHH As New cEinAusUnreg
   ''' <summary>
   ''' Within this form it is set only by the cancel button, to Abbruch.
   ''' </summary>
   Friend Result As M_Prog.eAenderArt
   Private AenderArt As M_Prog.eAenderArt

   Private cmd As OleDb.OleDbCommand
   Private DA As OleDb.OleDbDataAdapter
   Private DT As DataTable
   ''' <summary>
   ''' Holds the ID of the record being read; after each save it takes the ID reported by oHH, so
   ''' the caller can read it once ShowDialog returns.
   ''' </summary>
   Public ID As Guid

   Private Absender As M_Prog.eAbsender
   ''' <summary>
   ''' Stays True until the Create methods finish setup, so radio changes made during setup do not
   ''' reload Lib_Kategorie after ListenLaden has filled it.
   ''' </summary>
   Private boStart As Boolean = True
   ''' <summary>
   ''' Set by DatenSpeichernInDB so that the OK handler keeps the dialog open when saving fails.
   ''' </summary>
   Private boSpeicherFehler As Boolean

   Sub New()
      MyBase.New()

      'Dieser Aufruf ist für Windows Form-Designer erforderlich.
      InitializeComponent()

      'Für kleine Monitore
      oForm.ForSmallScreens(True)

   End Sub

#Region " Startfunktionen und Sub "

   ''' <summary>
   ''' Sets the radio button before ListenLaden while boStart is still True, so the category list is
   ''' loaded once, by ListenLaden. Any sender other than Ausgabe gets the income categories.
   ''' </summary>
   Friend Sub CreateNew(ByVal Absender_ As M_Prog.eAbsender)

      Text = " Neu anlegen"
      AenderArt = M_Prog.eAenderArt.Neu
      Absender = Absender_

      StartValidierung()
      If Absender = M_Prog.eAbsender.Einnahme Then Rad_Einnahme.Checked = True
      If Absender = M_Prog.eAbsender.Ausgabe Then Rad_Ausgabe.Checked = True
      but_loeschen.Visible = False
      ListenLaden()
      ' Sets the default payment type for expenses only after ListenLaden has filled the combo.
      If Absender = M_Prog.eAbsender.Ausgabe Then com_Zahlungsart.Text = "Barzahlung"

      boStart = False
      ShowDialog()

   End Sub

   ''' <summary>
   ''' AenderArt_ is converted to the enum through its underlying number, so the string must hold a
   ''' numeric value.
   ''' </summary>
   Friend Sub Create(ByVal ID_ As Guid, ByVal AenderArt_ As String, ByVal Absender_ As M_Prog.eAbsender)

      ID = ID_
      AenderArt = CType(AenderArt_, M_Prog.eAenderArt)
      Absender = Absender_

      StartValidierung()
      ListenLaden()
      ' Reads only for a non-empty ID. DatenLesen also returns at once in Neu mode.
      If ID.ToString <> Guid.Empty.ToString Then DatenLesen()

      If AenderArt = M_Prog.eAenderArt.Aendern Then Text = " unregelmäßige Einnahmen / Ausgaben ändern"
      If AenderArt = M_Prog.eAenderArt.Anzeigen Then Text = " unregelmäßige Einnahmen / Ausgaben anzeigen"
      If AenderArt = M_Prog.eAenderArt.Loeschen Then Text = " unregelmäßige Einnahmen / Ausgaben LÖSCHEN"
      but_OKundWeiter.Visible = False

      ' In delete mode the controls are locked and the question label is shown, so OK saves in
      ' Loeschen mode without running validation.
      If AenderArt = M_Prog.eAenderArt.Loeschen Then
         but_loeschen.Visible = False
         lbl_LoeschFrage.Visible = True
         oForm.ControlsSperren(True)
      End If
      ' In view mode OK is hidden and controls are locked, so the dialog can only be closed and
      ' nothing is saved.
      If AenderArt = M_Prog.eAenderArt.Anzeigen Then
         but_loeschen.Visible = False
         but_OK.Visible = False
         oForm.ControlsSperren(True)
         but_GewLst24.Enabled = False
         Rad_Einnahme.Visible = False
         Rad_Ausgabe.Visible = False
      End If
      If AenderArt = M_Prog.eAenderArt.Aendern Then
      End If
      boStart = False
      ShowDialog()

   End Sub

   ''' <summary>
   ''' Setting Lib_Kategorie.Text selects the matching list item, which fires its
   ''' SelectedIndexChanged handler and fills LiB_Art. Setting LiB_Art.Text then selects a matching
   ''' type, if one exists, which copies it into txt_Bezeichnung. Setting the radio buttons does not
   ''' reload categories, because boStart is still True.
   ''' </summary>
   Private Sub DatenLesen()

      If AenderArt = M_Prog.eAenderArt.Neu Then Exit Sub

      oHH.DatenLesenAusDB(ID)

      Try

         With oHH
            DTP_Datum.Tag = .Datum
            txt_Bezeichnung.Tag = .Bezeichnung
            txtwBetrag.Tag = .Betrag
            txt_Geschaeft.Tag = .Geschaeft
            Lib_Kategorie.Text = .Kategorie
            If .EinAus = True Then
               Rad_Einnahme.Checked = True
            Else
               Rad_Ausgabe.Checked = True
            End If
            com_Zahlungsart.Tag = .Zahlungsart
            txtbGewLstMon.Tag = .GewLstMon
            txtdGewLst.Tag = .GewLst
            chk_Anschaffung.Tag = .Anschaffung
            chk_Hausrat.Tag = .Hausrat
            chk_Steuerrelevant.Tag = .Steuerrelevant
            chk_keinDSchnittRechnen.Tag = .keinDSchnittRechnen
            comiPers.Tag = .PersNr

            ' A failure to select the type is ignored, so the remaining values are still loaded.
            Try
               LiB_Art.Text = .Bezeichnung
            Catch ex As Exception
            End Try

         End With
         oForm.TagToSTE()

      Catch ex As Exception
         Fehler(ex, "Form HHEinAusDialog > DatenLesen")
      End Try


   End Sub

   ''' <summary>
   ''' The 50-character limits match the maximum lengths that Validierung checks.
   ''' </summary>
   Private Sub StartValidierung()
      DTP_Datum.MinDate = #12/31/1899#
      DTP_Datum.MaxDate = #1/1/2500#
      DTP_Datum.ShowCheckBox = False
      txt_Bezeichnung.MaxLength = 50
      txt_Geschaeft.MaxLength = 50
      com_Zahlungsart.MaxLength = 50
      txtbGewLstMon.MaxLength = 250
      txtdGewLst.MaxLength = 11
   End Sub

   Private Sub ListenLaden()
      Service.ComboFuellen_Listen(com_Zahlungsart, "Zahlungsart", False)
      ' Drops the ninth entry of the payment list. This needs at least nine items, otherwise
      ' RemoveAt throws.
      com_Zahlungsart.Items.RemoveAt(8)
      ' Categories here are sorted by byt_Nr, then by text. A later radio switch sorts by text
      ' only.
      If Absender = M_Prog.eAbsender.Ausgabe Then
         ListeInListBoxLaden(Lib_Kategorie, _
            "Select txt_Text From ListenKategorie " & _
            "Where txt_Kategorie='Ausgaben' " & _
            "ORDER BY byt_Nr, txt_text", False)
      Else
         ListeInListBoxLaden(Lib_Kategorie, _
            "Select txt_Text From ListenKategorie " & _
            "Where txt_Kategorie='Einnahmen' " & _
            "ORDER BY byt_Nr, txt_text", False)
      End If
      Service.ComboFuellen_Personen(comiPers, False, False)
   End Sub

   ''' <summary>
   ''' Shared by OK and OK und weiter. In delete mode the locked controls are neither copied to Tags
   ''' nor validated, so the values read by DatenLesen are passed on.
   ''' </summary>
   Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_OK.Click, but_OKundWeiter.Click

      If AenderArt <> M_Prog.eAenderArt.Loeschen Then
         oForm.STEtoTag()
         If Validierung() = False Then Exit Sub
      End If

      DatenSpeichernInDB()
      If boSpeicherFehler Then Exit Sub

      ' Tells the two buttons apart by control name. A call from but_loeschen_Click also closes
      ' the dialog.
      If CType(sender, System.Windows.Forms.Button).Name.ToLower = "but_okundweiter" Then
         With Me
            ' Only the name, amount and shop are cleared. Date, category, payment type and other
            ' settings stay for the next entry in the same mode.
            .txt_Bezeichnung.Text = ""
            .txtwBetrag.Text = ""
            .txt_Geschaeft.Text = ""
         End With
         If ttGespeichert Is Nothing Then ttGespeichert = New ToolTip
         ttGespeichert.ToolTipTitle = " gespeichert "
         ttGespeichert.ToolTipIcon = ToolTipIcon.Info
         ' Shows the tooltip above the button for 1500 ms. The same ToolTip instance is reused on
         ' later saves.
         ttGespeichert.Show(" ", but_OKundWeiter, -10, -40, 1500)
      Else
         Close()
      End If

   End Sub

   Private Function Validierung() As Boolean

      Dim boOK As Boolean = False

      ' Recalculates the warranty date first, so its check sees a value that matches the current
      ' date and month count.
      GewaehrleistungRechnen()

      Dim VF As New Validierung1

      ' Checks run in order and stop at the first failure. Exit Function then returns the default
      ' False, and a non-empty result from a Validierung1 check counts as a failure.
      If String.IsNullOrEmpty(Lib_Kategorie.Text) = True Then
         Validierungsfehler(Lib_Kategorie, 1, "Kategorie", "Bitte markieren Sie eine Kategorie")
         Exit Function
      ElseIf VF.Pruefe_Text(txt_Bezeichnung, True, 1, 50) <> "" Then
         Exit Function
      ElseIf VF.Pruefe_Betrag(txtwBetrag, True, 2, 0, 0) <> "" Then
         Exit Function
      ElseIf VF.Pruefe_Text(txt_Geschaeft, False, 0, 50) <> "" Then
         Exit Function
      ElseIf VF.Pruefe_Text(com_Zahlungsart, False, 0, 50) <> "" Then
         Exit Function
      ElseIf VF.Pruefe_GanzZahl(txtbGewLstMon, False, 1, 0, 250) <> "" Then
         Exit Function
      ElseIf VF.Pruefe_Datum(txtdGewLst, False, Date.MinValue, Date.MaxValue) <> "" Then
         Exit Function
      Else
         boOK = True
      End If

      Return boOK

   End Function

   Private Sub DatenSpeichernInDB()

      boSpeicherFehler = False
      Try
         With oHH
            ' Rebuilds the date from year, month and day, so any time of day is dropped before
            ' saving.
            .Datum = DateSerial(CDate(DTP_Datum.Tag).Year, CDate(DTP_Datum.Tag).Month, CDate(DTP_Datum.Tag).Day)
            .Bezeichnung = CStr(txt_Bezeichnung.Tag)
            .Betrag = CDbl(txtwBetrag.Tag)
            .Geschaeft = CStr(txt_Geschaeft.Tag)
            .Kategorie = Lib_Kategorie.Text
            .EinAus = Rad_Einnahme.Checked
            .Zahlungsart = CStr(com_Zahlungsart.Tag)
            ' CByte only accepts 0 to 255, and validation allows at most 250. A value that cannot
            ' be converted raises an exception, which the Catch below reports as a save error.
            .GewLstMon = CByte(txtbGewLstMon.Tag)
            .GewLst = CDate(txtdGewLst.Tag)
            .Anschaffung = CBool(chk_Anschaffung.Tag)
            .Hausrat = CBool(chk_Hausrat.Tag)
            .Steuerrelevant = CBool(chk_Steuerrelevant.Tag)
            .keinDSchnittRechnen = CBool(chk_keinDSchnittRechnen.Tag)
            .PersNr = CByte(comiPers.Tag)
            .idKunde = IDKunde

            .DatenSpeichernInDB(AenderArt)
            ID = .ID

         End With 'oHH
      Catch ex As Exception
         boSpeicherFehler = True
         Fehler(ex, "Form HHEinAusDialog > DatenSpeichernInnDB")
      End Try


   End Sub

   Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
      Result = M_Prog.eAenderArt.Abbruch
      Close()
   End Sub

   ''' <summary>
   ''' The delete button is visible only in Aendern mode. Answering Yes switches to Loeschen and
   ''' reuses the OK path with this button as sender, so the dialog closes after deleting.
   ''' </summary>
   Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click

      but_OK.Visible = True

      Dim Antwort As DialogResult = MessageBox.Show("Diese Einahme / Ausgabe wirklich löschen?", _
         "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
      If Antwort = Windows.Forms.DialogResult.No Then Exit Sub

      AenderArt = M_Prog.eAenderArt.Loeschen
      but_OK_Click(sender, e)

   End Sub

   Private Sub DTP_Datum_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTP_Datum.ValueChanged
      GewaehrleistungRechnen()
   End Sub

   Private Sub txt_GewLstMon_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtbGewLstMon.TextChanged
      GewaehrleistungRechnen()
   End Sub

   Private Sub but_GewLst24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_GewLst24.Click
      txtbGewLstMon.Text = "24"
   End Sub

   ''' <summary>
   ''' Adds the month count to the purchase date with DateSerial, which carries overflow. Month 11
   ''' plus 24 gives month 35, which is month 11 two years later. Day 31 in a 30-day target month
   ''' rolls over to the first of the next month. Non-numeric input or an out-of-range result
   ''' empties the field.
   ''' </summary>
   Private Sub GewaehrleistungRechnen()
      Try
         If IsNumeric(txtbGewLstMon.Text) = False Then
            txtdGewLst.Text = ""
            Exit Sub
         End If
         Dim IntMonate As Integer = CInt(txtbGewLstMon.Text)
         Dim DDat As Date = DTP_Datum.Value
         DDat = DateSerial(DDat.Year, DDat.Month + IntMonate, DDat.Day)
         txtdGewLst.Text = DDat.ToShortDateString
      Catch ex As Exception
         txtdGewLst.Text = ""
      End Try

   End Sub

   ''' <summary>
   ''' After startup, each switch reloads the matching category list sorted by text only. Clearing
   ''' the items also drops the current category selection.
   ''' </summary>
   Private Sub RaB_Ausgabe_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rad_Ausgabe.CheckedChanged
      If Rad_Ausgabe.Checked = True Then
         lbl_EA.Text = " Ausgabe"
         lbl_EA.BackColor = Color.MistyRose
         lbl_Betrag.Text = "Betrag / Preis"
         lbl_Geschaeft.Text = "an / Geschäft"
         Panel_Ausgabe.Visible = True
         If boStart = False Then
            ListeInListBoxLaden(Lib_Kategorie, _
                 "Select txt_Text From ListenKategorie " & _
                 "Where txt_Kategorie='Ausgaben' " & _
                 "ORDER BY txt_text", False)
         End If
      Else
         lbl_EA.Text = " Einnahme"
         lbl_EA.BackColor = Color.Honeydew
         lbl_Betrag.Text = "Betrag"
         lbl_Geschaeft.Text = "von"
         Panel_Ausgabe.Visible = False
         If boStart = False Then
            ListeInListBoxLaden(Lib_Kategorie, _
                 "Select txt_Text From ListenKategorie " & _
                 "Where txt_Kategorie='Einnahmen' " & _
                 "ORDER BY txt_text", False)
         End If
      End If
   End Sub

   Private Sub Lib_Kategorie_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lib_Kategorie.SelectedIndexChanged
      If Lib_Kategorie.SelectedItem Is Nothing Then Exit Sub
      ' Loads the types stored under the chosen category with byt_Dialog = 99. Single quotes in
      ' the category name are doubled so that the SQL literal stays intact.
      ListeInListBoxLaden(LiB_Art, _
         "Select txt_Text From ListenKategorie Where txt_Kategorie='" & Lib_Kategorie.SelectedItem.ToString.Replace("'", "''") & "' " & _
         "AND byt_Dialog = 99 ORDER BY byt_Nr, txt_text", False)
      txt_Bezeichnung.Focus()
   End Sub

   ''' <summary>
   ''' Copies the chosen type into the name field, which the user can still edit.
   ''' </summary>
   Private Sub LiB_Art_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LiB_Art.SelectedIndexChanged
      If LiB_Art.SelectedItem Is Nothing Then Exit Sub
      Try
         txt_Bezeichnung.Text = LiB_Art.SelectedItem.ToString
         txtwBetrag.Focus()
      Catch ex As Exception
         Fehler(ex, "")
      End Try
   End Sub

   Private Sub But_InfoPausch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_InfoPausch.Click
      Dim Text As String
      Text = "Wenn diese Auswahl aktiviert ist, wird diese Ausgabe/Einnahme bei der " & _
          "Berechnung eines Pauschalbetrages bzw. Durchschnittsbetrages dieser Kategorie nicht berücksichtigt."
      oForm.FeldInfo("Keine Pauschalbetragsberechnung", Text, chk_keinDSchnittRechnen)
   End Sub

   Private Sub but_InfoGewaehrleistung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoGewaehrleistung.Click
      Dim Text As String
      Text = "Die gesetzliche Gewährleistungsfrist für Produkte und Reparaturen beträgt in der Regel 2 Jahre. "
      Text = Text & "Bei Gebrauchtsachen: 12 Monate. Beweispflicht liegt die ersten 6 Monate beim Verkäufer, dann beim Käufer. "
      Text = Text & "Ist der Verkäufer eine Privatperson, kann die Gewährleistung vertraglich ausgeschlossen werden."
      Text = Text & vbNewLine & vbNewLine & "Diese Angaben erfolgen ohne Gewähr. "
      oForm.FeldInfo("Gewährleistung", Text, txtbGewLstMon)
   End Sub

   ''' <summary>
   ''' Opens the shared oDB.Conn. With CloseConnection, closing the reader also closes the
   ''' connection. Entries starting with "." are skipped and NULL values become empty entries.
   ''' Errors are shown in a message box, and the Finally block closes the connection and reader and
   ''' disposes the command whether or not the read succeeded.
   ''' </summary>
   Public Sub ListeInListBoxLaden(ByVal com As ListBox, ByVal sSQL As String, ByVal Leereintrag As Boolean)

      Dim oCmd As New OleDb.OleDbCommand(sSQL, oDB.Conn)
      Dim DR As OleDb.OleDbDataReader = Nothing
      Dim Text As String

      Try
         oDB.Conn.Open()
         DR = oCmd.ExecuteReader(CommandBehavior.CloseConnection)
         com.Items.Clear()
         If Leereintrag = True Then com.Items.Add("")
         While DR.Read
            If Not DR.IsDBNull(0) Then
               Text = DR.GetString(0)
               If Text.StartsWith(".") = False Then
                  com.Items.Add(DR.GetString(0))
               End If
            Else
               com.Items.Add("")
            End If
         End While
         If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
      Catch ex As Exception
         MessageBox.Show(ex.Message, "Fehler")
      Finally
         If Not oDB.Conn Is Nothing Then
            If oDB.Conn.State = ConnectionState.Open Then
               oDB.Conn.Close()
            End If
         End If

         If Not DR Is Nothing Then
            If DR.IsClosed = False Then
               DR.Close()
            End If
         End If

         If Not oCmd Is Nothing Then oCmd.Dispose()
      End Try
   End Sub

#End Region

End Class
