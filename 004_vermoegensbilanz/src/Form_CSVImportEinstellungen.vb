' Lists the saved CSV import profiles of one kind (account transactions for "umsatz", historical
' prices for "histkurse") in a combo box and lets the user create, edit or delete them through a
' wizard or a manual editor form. Einstellungen_einlesen reads the profiles from the database, and
' the ArrayList al holds their IDs in the same order as the combo entries, so a combo index is
' also an index into al. The combo's Tag carries the ID of the current selection and is kept in
' step by SelectedIndexChanged. After any editor dialog that was not cancelled, the list is
' reloaded and the edited profile is selected again by its name. Closing copies Tag back into
' idUmsatzImportEinstellung for the caller.
Imports vermoegensbilanz.M_Prog

Public Class Form_CSVImportEinstellungen
    ''' <summary>
    ''' Holds the profile IDs, one per combo entry and at the same position, so al(i) is the ID of
    ''' combo item i.
    ''' </summary>
    Dim al As New ArrayList

    ''' <summary>
    ''' Takes the preselected profile ID when the form is built and holds the chosen ID after the
    ''' close button is pressed; Guid.Empty means no profile.
    ''' </summary>
    Public idUmsatzImportEinstellung As Guid

    ''' <summary>
    ''' Expected to be "umsatz" or "histkurse"; it filters the database query and decides which
    ''' editor fields and window titles are used.
    ''' </summary>
    Dim Art As String = ""
    ''' <summary>
    ''' Konstruktor: hier wird die Art der "Resultate" angegeben: Umsaetze oder historische Kurse?
    ''' </summary>
    ''' <param name="Art1"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal idUmsatzImportEinstellung1 As System.Guid, ByVal Art1 As String)
        InitializeComponent()
        Me.idUmsatzImportEinstellung = idUmsatzImportEinstellung1
        Me.Art = Art1
    End Sub

    Private Sub Form_CSVImportEinstellungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Tag is set to a Guid first so it never holds Nothing, even when no profile is found.
        com_Einstellung.Tag = System.Guid.Empty

        If Art = "umsatz" Then
            Me.Text = Me.Text + " für Kontoumsätze"
        End If

        If Art = "histkurse" Then
            Me.Text = Me.Text + " für Historische Kurse"
        End If

        Call Einstellungen_einlesen()
        ' Einstellungen_einlesen has already selected the first entry, so the search runs only for
        ' a preset ID. For example, with al = {A, B, C} and preset B, index 1 is selected and Tag
        ' becomes B. An ID that is not found leaves the first entry selected.
        If Me.idUmsatzImportEinstellung <> Guid.Empty Then
            For i = 0 To al.Count - 1
                Dim idEinstellung As Guid = al(i)
                If idEinstellung = Me.idUmsatzImportEinstellung Then
                    com_Einstellung.SelectedIndex = i
                    com_Einstellung.Tag = Me.idUmsatzImportEinstellung
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' liest die Einstellungen aus der Datenbank und listet sie auf
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Einstellungen_einlesen()
        ' OleDb binds parameters by position, so the single "?" takes the one added parameter, and
        ' its name "@Art" plays no part.
        Dim SqlEin As String = "SELECT ID, txt_Bezeichnung FROM CSVEinstellungen WHERE txt_Art = ?"

        Dim cmdEinst As New OleDb.OleDbCommand(SqlEin, oDB.Conn)
        ' A null Art is sent as an empty string, not as a database null.
        cmdEinst.Parameters.AddWithValue("@Art", If(Art, ""))
        Dim rdrEinst As OleDb.OleDbDataReader

        Dim i As Integer
        ' Both lists are cleared and then filled row by row, the name first and the ID second, so
        ' that index i means the same profile in the combo and in al.
        com_Einstellung.Items.Clear()
        al.Clear()
        Try
            If oDB.Conn.State <> ConnectionState.Open Then
                Call oDB.Conn.Open()
            End If
            rdrEinst = cmdEinst.ExecuteReader
            Using rdrEinst
                While rdrEinst.Read
                    i = com_Einstellung.Items.Add(rdrEinst.Item("txt_Bezeichnung"))
                    al.Add(rdrEinst.Item("ID"))
                End While
            End Using
        Finally
            ' Whoever opened it, the shared connection is left closed once the list has been read.
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
            ' Setting the index raises SelectedIndexChanged, which moves the first profile's ID
            ' into Tag; with no rows Tag is reset to Guid.Empty.
            If com_Einstellung.Items.Count > 0 Then com_Einstellung.SelectedIndex = 0 Else com_Einstellung.Tag = System.Guid.Empty
        End Try
    End Sub

    Private Sub but_neuAss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_neuAss.Click
        AssistentenAufruf(eAenderArt.Neu)
    End Sub

    Private Sub but_BearbeitenAss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_BearbeitenAss.Click
        AssistentenAufruf(eAenderArt.Aendern)
    End Sub
    ''' <summary>
    ''' Verteiler für Aufruf des Arbeitsassistenten zum Anlegen / Ändern von Stammdaten
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AssistentenAufruf(ByVal MyAenderart As eAenderArt)
        Dim Frm_CSV_Einstellungsass As Form_CSVImportEinstellungsAssistent = Nothing
        ' Editing needs a selected profile; only "new" may start without one, and then the editor
        ' gets the ID currently in Tag.
        If MyAenderart <> eAenderArt.Neu And com_Einstellung.SelectedIndex < 0 Then
            System.Windows.Forms.MessageBox.Show("Bitte wählen Sie zuerst eine Einstellung", "Einstellung bearbeiten", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If Art = "umsatz" Then
                Frm_CSV_Einstellungsass = New Form_CSVImportEinstellungsAssistent(MyAenderart, com_Einstellung.Tag, "umsatz")
                Frm_CSV_Einstellungsass.LiV_DB.Items.Clear()
                ' Each call adds one target field: a display label, a database column and a data
                ' type. The first argument is True only for Datum and Betrag here, and for Datum
                ' and Schlusskurs in the price layout below.
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(False, "Buchungsdatum", "dat_Buchungsdatum", "date")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(False, "Wert Valuta", "dat_Valuta", "date")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(True, "Datum", "dat_Datum", "date")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(False, "Vorgang", "txt_Vorgang", "string")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(False, "Verwendungszweck", "txt_Verwendungszweck", "string")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(True, "Betrag", "wae_Betrag", "double")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(False, "Währung", "txt_waehrung", "string")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(False, "Empfaenger/Zahlungspflichtiger", "txt_BeguenstigterAuftraggeber", "string")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(False, "Kontonummer (Empf/ZPfl)", "txt_Konto", "string")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(False, "BLZ (Empf/ZPfl)", "txt_BLZ", "string")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(False, "Sonstiges", "txt_Sonstiges", "string")
                Frm_CSV_Einstellungsass.Text = "Importeinstellungen für Kontoumsätze aus CSV-Datei"
            End If

            ' The price layout has its own field set: date, open, high, low, close and volume.
            If Art = "histkurse" Then 'Importformat für Kursdaten
                Frm_CSV_Einstellungsass = New Form_CSVImportEinstellungsAssistent(MyAenderart, com_Einstellung.Tag, "histkurse")
                Frm_CSV_Einstellungsass.LiV_DB.Items.Clear()
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(True, "Datum", "dat_Datum", "date")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(False, "Erster Kurs", "dbl_Erster", "double")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(False, "Hoch", "dbl_Hoch", "double")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(False, "Tief", "dbl_Tief", "double")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(True, "Schlusskurs", "dbl_Schluss", "double")
                Call Frm_CSV_Einstellungsass.Importtabelle_fuellen_mit_Datensatz(False, "Volumen", "lon_Anzahl", "integer")
                Frm_CSV_Einstellungsass.Text = "Importeinstellungen für Historische Kurse"
            End If
            Frm_CSV_Einstellungsass.ShowDialog()

            ' When the dialog was not cancelled, the list is rebuilt from the database. Setting
            ' Text to the saved name then selects that profile in the new list; any error while
            ' doing so is caught and ignored.
            If Frm_CSV_Einstellungsass.Result <> M_Prog.eAenderArt.Abbruch Then
                Einstellungen_einlesen()
                Try
                    com_Einstellung.Text = Frm_CSV_Einstellungsass.v_Bezeichnung
                Catch ex As Exception
                End Try
            End If
            Frm_CSV_Einstellungsass.Dispose()
        End If
    End Sub

    Private Sub com_Einstellung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles com_Einstellung.SelectedIndexChanged
        ' The selected index is mapped through al to get the profile ID, and that ID is kept in
        ' Tag for the editors and for closing.
        com_Einstellung.Tag = al.Item(com_Einstellung.SelectedIndex)
    End Sub

    Private Sub but_BearbeitenManuell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_BearbeitenManuell.Click
        AufrufManuell(eAenderArt.Aendern)
    End Sub

    Private Sub but_NeuManuell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuManuell.Click
        AufrufManuell(eAenderArt.Neu)
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        ' Deleting uses the manual editor form with the "Loeschen" mode.
        AufrufManuell(eAenderArt.Loeschen)

    End Sub

    Private Sub AufrufManuell(ByVal MyAenderart As eAenderArt)
        Dim frmMa As Form_CSVImportEinstUmsManuell
        If MyAenderart <> eAenderArt.Neu And com_Einstellung.SelectedIndex < 0 Then
            System.Windows.Forms.MessageBox.Show("Bitte wählen Sie zuerst eine Einstellung", "Einstellung bearbeiten", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The manual editor gets the mode, the selected profile ID and Art. After it closes,
            ' the same reload and reselect step as in the wizard path follows.
            frmMa = New Form_CSVImportEinstUmsManuell(MyAenderart, com_Einstellung.Tag, Art)
            frmMa.ShowDialog()
            If frmMa.Result <> M_Prog.eAenderArt.Abbruch Then
                Einstellungen_einlesen()
                Try
                    com_Einstellung.Text = frmMa.v_Bezeichnung
                Catch ex As Exception
                End Try
            End If
            frmMa.Dispose()
        End If
    End Sub

    Private Sub but_schließen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        ' The current selection is written into the public field, and the form is hidden rather
        ' than closed, so the instance and this field can still be read afterwards.
        Me.idUmsatzImportEinstellung = com_Einstellung.Tag

        Me.Hide()
    End Sub

End Class
