' Loads, shows and recalculates one savings-bond contract in a modal dialog. Aufruf is the entry
' point: it stores the contract ID, edit mode and sender, fills the combo lists, copies the stored
' values from oBUSCH into the control Tags and from there into the controls, adjusts the controls
' for the edit mode and for a closed account, and finally calls ShowDialog. Form_Shown then acts
' on the mode: it closes the form when no depot exists, warns about a matured bond, or starts the
' dissolve or delete handler. The ISIN handlers check the entry and, for a new record, copy an
' existing security's data into the fields, while the Validated handlers of the amount, date and
' rate fields trigger recalculation.
Imports System.ComponentModel 'wird für Validierung gebraucht


Partial Public Class Form_Bundesschatzbrief
    Inherits System.Windows.Forms.Form

#Region "Variablen"
    Friend FormNr As Long = 11
    ''' <summary>
    ''' Holds the loaded record; Daten_Laden reads its parts oVertrag, oVermVerb, oDetail, oWP and
    ''' oEinAus.
    ''' </summary>
    Private oBUSCH As New class_Bundesschatzbrief

    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Set to True only while Listenladen fills the depot, purpose and type combos.
    ''' </summary>
    Private bListenladen As Boolean = False
    Private DGV_eingerichtet As Boolean = False
    Private naechsteZinszahlung As Double = 0
    ''' <summary>
    ''' Stays True for the whole of Aufruf and is reset only just before ShowDialog.
    ''' </summary>
    Private start As Boolean = True 'Start des Ladevorgangs
    Private Typ As BuschTyp = BuschTyp.Typ_A
    Private CZWahl As Integer = 1 'Wahl des Chartbuttons (1=aktueller Monat, 2 = letzte drei Monate 3 = letzte 12 Monate, 4=alle Buchungen
    Private geschuetzt As Boolean = False
#End Region

#Region "Main"
    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        M_Prog.SetGradientToLabel(lbl_Uebs, Color.FromArgb(-329227), Color.FromArgb(-4144984), 90) 'Vordergrund, Hintergrund, Verlauf: Richtung 0-links-rechts 90=oben-unten
        oForm.ForSmallScreens(True)

    End Sub

    ''' <summary>
    ''' The call order matters: Listenladen runs before Daten_Laden, so the combos already hold
    ''' their items when the stored values are written into them. ShowDialog at the end blocks until
    ''' the form closes.
    ''' </summary>
    Friend Sub Aufruf(ByVal ID_ As System.Guid, _
           ByVal ID_Vertrag_ As System.Guid, _
           ByVal AenderArt_ As String, _
           ByVal DialogSeite As Byte, _
           ByVal Absender_ As M_Prog.eAbsender)

        ID_Vertrag = ID_Vertrag_
        AenderArt = AenderArt_
        Absender = Absender_

        oForm.FormStarten()
        StartValidierung()
        Listenladen()
        Daten_Laden()

        ' A purpose value of 3 narrows the purpose combo from 240 to 190 pixels to make room for
        ' the details button.
        If oBUSCH.oVermVerb.Verwendung = 3 Then
            comiVerwendung.Width = 190
            but_VwzDetails.Visible = True
        Else
            comiVerwendung.Width = 240
            but_VwzDetails.Visible = False
        End If
        ' Reads the purpose stored for the depot contract GuidDepot. If it is a number above zero,
        ' the purpose combo and the details button are disabled. A non-numeric result leaves both
        ' editable.
        Dim DepotVerwendung = Class_DBCmd.DB_Scalar("SELECT byt_Verwendung FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) WHERE Vertrag.ID = {Guid {" & GuidDepot.ToString & "}}", M_Prog.oDB.Conn)
        If IsNumeric(DepotVerwendung) AndAlso DepotVerwendung > 0 Then
            comiVerwendung.Enabled = False
            but_VwzDetails.Enabled = False
        End If

#Region "Aenderungen eintragen"
        ' Adds the mode to the window title. Delete mode adds nothing.
        If AenderArt = M_Prog.eAenderArt.Aendern Then
            Text = Text & " | ändern"
        End If
        If AenderArt = M_Prog.eAenderArt.Anzeigen Then
            Text = Text & " |anzeigen"
        End If
        If AenderArt = M_Prog.eAenderArt.AnzeigenAendern Then
            Text = Text & " | anzeigen"
        End If
        If AenderArt = M_Prog.eAenderArt.Loeschen Then
        End If

        If AenderArt = M_Prog.eAenderArt.Anzeigen Then
            but_loeschen.Visible = False
            but_ok.Visible = False
            oForm.ControlsSperren(True)
        End If
        ' AnzeigenAendern locks the form like Anzeigen and is then turned into plain Anzeigen, so
        ' Form_Shown and the ISIN handlers later see only Anzeigen.
        If AenderArt = M_Prog.eAenderArt.AnzeigenAendern Then
            but_loeschen.Visible = False
            but_ok.Visible = False
            oForm.ControlsSperren(True)
            AenderArt = M_Prog.eAenderArt.Anzeigen
        End If
        If AenderArt = M_Prog.eAenderArt.Aendern Then
            'non
        End If

        ' For a dissolved account, every control is locked except the checkbox itself, the title
        ' turns dark red, and recalculation is disabled.
        If chk_KontoAufgeloest.Checked Then
            but_KontoAufloesen.Visible = False
            lbl_Uebs.ForeColor = Color.DarkRed
            oForm.ControlsSperren(True)
            chk_KontoAufgeloest.Enabled = True
            but_Berechnen.Enabled = False
        End If
        ' DialogSeite counts from 1, so page 1 selects tab index 0.
        TabControl1.SelectedIndex = DialogSeite - 1
        Aktueller_Zinssatz_Fett_anzeigen() 'da beim Initialisierung von txtZinssatz der Changed-Event nicht anspringt.

        If JN_Kreditsicherheit Then
            lbl_KreditSicherheit.Visible = True
        Else
            lbl_KreditSicherheit.Visible = False
        End If

#End Region
        ' Reset here because ShowDialog does not return until the form is closed.
        start = False

        ShowDialog()

    End Sub
#End Region

    ''' <summary>
    ''' Runs once the dialog is first displayed, so message boxes appear above the visible form.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If AenderArt = M_Prog.eAenderArt.Neu Then
            ' An empty depot combo means no depot could be offered, so a new bond cannot be
            ' entered and the form closes.
            If comiDepot.Items.Count = 0 Then
                Dim s As DialogResult = MessageBox.Show("Es wurde noch kein Wertpapierdepot angelegt. " & vbNewLine & _
                                                    "Vor der Erfassung eines Wertpapiers, das im Depot einer Bank verwahrt wird, muss das Depot erfasst werden. " & vbNewLine & _
                                                    "Bitte erfassen Sie jetzt ein Wertpapierdepot", _
                                                    "Kein Depot vorhanden", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Close()
            End If
        End If
        If AenderArt = M_Prog.eAenderArt.Aendern Then
            If IsDate(TxtdVertragsende.Tag) Then
                ' The Tag holds the due date from the security record, because Daten_Laden
                ' overwrote it. A due date before today on an open account shows the hint. Both
                ' conditions are evaluated, since And does not short-circuit.
                If TxtdVertragsende.Tag < Today And chk_KontoAufgeloest.Checked = False Then
                    MessageBox.Show("Das Wertpapier ist fällig." & vbNewLine & _
                                    "Sie sollten jetzt das Wertpapier ausbuchen." & vbNewLine & _
                                    "Klicken Sie hierzu auf den Button [ausbuchen]", _
                                    "Hinweis auf fälliges Wertpapier", MessageBoxButtons.OK)
                End If
            End If
        End If
        ' In these modes the button handlers are called directly with Nothing as sender and
        ' arguments.
        If AenderArt = M_Prog.eAenderArt.aufloesen Then
            Call but_KontoAufloesen_Click(Nothing, Nothing)
        End If
        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            Call but_loeschen_Click(Nothing, Nothing)
        End If
    End Sub

#Region "Fensterinhalte"

#Region "Listen laden"
    ''' <summary>
    ''' Fills the depot, purpose, type and portfolio lists that the stored values are later matched
    ''' against.
    ''' </summary>
    Private Sub Listenladen()
        bListenladen = True
        Service.ComboFuellen_DepotNr(comiDepot, True)
        'Verwendung
        Dim oListen As New cListen

        oListen.FuellenAusDB()
        oListen.ComboFuellen_Listen(comiVerwendung, "Anlagezweck", True)
        oListen.ComboFuellen_Listen(comiArt1, "BuschBr", False) 'Art

        oListen = Nothing
        bListenladen = False

        ' Collects the distinct portfolio names of the current customer's contracts that are not
        ' deleted.
        Dim Cmd_Portfolio As New OleDb.OleDbCommand(" SELECT DISTINCT txt_Portfolio  FROM (DetailWertpapier INNER JOIN Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails)  WHERE Vertrag.ID__idKunde = {Guid {" & M_Prog.IDKunde.ToString & "}} AND Vertrag.jn__geloescht=False ", M_Prog.oDB.Conn)
        Dim reader As OleDb.OleDbDataReader

        Try
            ' The connection is opened only if needed, but the Finally block closes it in every
            ' case, even if it was already open before.
            If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()
            reader = Cmd_Portfolio.ExecuteReader
            Using reader
                While reader.Read
                    ' Names are appended to the combo without clearing it first.
                    Com_Portfolio.Items.Add(reader("txt_portfolio"))
                End While
            End Using
        Finally
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try
    End Sub

#End Region

#Region "Daten laden "
    ''' <summary>
    ''' Fills the oBUSCH record for the mode. For an existing contract, each stored value goes into
    ''' the matching control's Tag, and oForm.TagToSTE then moves the Tags into the controls.
    ''' </summary>
    Private Sub Daten_Laden()

        oBUSCH.Projektdaten_Laden(AenderArt, ID_Vertrag, System.Guid.Empty)

        If AenderArt = M_Prog.eAenderArt.Neu Then
            ' For a new record the contract ID comes from oBUSCH after loading, and from then on
            ' the form works with it.
            ID_Vertrag = oBUSCH.ID_Vertrag
        End If
        If AenderArt = M_Prog.eAenderArt.Neu Then
            'non
        Else
            'bestehenden Container füllen
            Dim oV As cVertrag

            Try
                oV = oBUSCH.oVertrag

                With oV
                    byt_Vertragseigner = .Vertragseigner 'hat nur intern eine Bedeutung, keine Anzeige im Formular
                    TxtdVertragsende.Tag = .Vertragsende
                    txt_Memo.Tag = .Memo
                    chk_KontoAufgeloest.Tag = .geloescht
                    ' The checkbox is shown only when the contract is marked deleted, i.e.
                    ' dissolved.
                    chk_KontoAufgeloest.Visible = .geloescht
                End With

                oV = Nothing

                Dim oDep As cVermVerb = oBUSCH.oVermVerb '
                With oDep
                    txt_Bezeichnung.Tag = .Bezeichnung
                    comiArt1.Tag = .Art
                    txtwNominalbetrag.Tag = .Nominalbetrag
                    txtdStartdatum.Tag = .Startdatum 'Anschaffungsdatum
                    txtwStartwert.Tag = .Startwert 'Anschaffungswert
                    txtdWertdatum.Tag = .Wertdatum
                    txtwWertAktuell.Tag = .WertAktuell
                    txtwEndwert.Tag = .Endwert 'Ablaufwert 
                    txtpEffZins.Tag = .Rendite 'Effektiver Jahreszins
                    txtpRenditeAktuell.Tag = .RenditeAktuell
                    comiVerwendung.Tag = .Verwendung
                    ' Appends the target amount and target date only when they are set. For
                    ' example, the text "Altersvorsorge" with a target of 5000 and no date gives
                    ' "Altersvorsorge | 5.000,00" in German number format.
                    lbl_VerwendungText.Tag = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") + IIf(.Verw_ZielDatum > Nothing, " | " & .Verw_ZielDatum.ToShortDateString, "")
                    ' GuidDepot is later used by the depot query in Aufruf and as the depot
                    ' combo's value.
                    GuidDepot = .idDepot
                End With

                oDep = Nothing

                Dim oDetail As cDetailWertpapier = oBUSCH.oDetail

                With oDetail
                    comiDepot.Tag = GuidDepot
                    txtwRueckkaufswert.Tag = .Rueckkaufswert
                    Com_Portfolio.Tag = .Portfolio
                End With

                oDetail = Nothing

                Dim oWP As cWP = oBUSCH.oWP

                With oWP
                    Txt_ISIN.Tag = .ISIN
                    TxtpZinssatz1.Tag = .Zinssatz1
                    TxtpZinssatz2.Tag = .Zinssatz2
                    TxtpZinssatz3.Tag = .Zinssatz3
                    TxtpZinssatz4.Tag = .Zinssatz4
                    TxtpZinssatz5.Tag = .Zinssatz5
                    TxtpZinssatz6.Tag = .Zinssatz6
                    TxtpZinssatz7.Tag = .Zinssatz7
                    txtdZinslaufAb.Tag = .ZinslaufAb 'Zinsbeginn
                    ' Replaces the contract end date stored above, so the field shows the
                    ' security's due date.
                    TxtdVertragsende.Tag = .faellig
                End With

                oWP = Nothing

                Dim oEinAus As cEinAus = oBUSCH.oEinAus

                ' Only for this type is the booking amount shown in txtwBetrag.
                If oBUSCH.oVermVerb.Art = 105010501 Then 'Typ A
                    txtwBetrag.Tag = oEinAus.Betrag
                Else
                    'nix
                End If
                ' Overwrites the interest start set from oWP with the due date of the booking.
                txtdZinslaufAb.Tag = oEinAus.Faellig 'Zinsbeginn
                oEinAus = Nothing


                ' Errors from any step are logged, and the form stays open with whatever was
                ' filled so far.
                oForm.TagToSTE()
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form Bundesschatzbrief, DatenEinlesen")
            End Try
        End If

    End Sub

#Region "Private Sub StartValidierung()"
    ''' <summary>
    ''' The MaxLength values cap input at the database field sizes before the OK click starts
    ''' validation.
    ''' </summary>
    Private Sub StartValidierung()
        'StringLängen definieren (muss sein, weil Click auf OK_BUT ein ValidierungsEvent startet

        txt_Bezeichnung.MaxLength = 50 'Felergröße in der DB muss hier berücksichtigt werden, da dies nicht automatisch durchschlägt
        TxtdVertragsende.MaxLength = 11 'Felergröße in der DB muss hier berücksichtigt werden, da dies nicht automatisch durchschlägt
        txt_Memo.MaxLength = 50000 'Felergröße in der DB muss hier berücksichtigt werden, da dies nicht automatisch durchschlägt
    End Sub
#End Region

#End Region

#End Region


#Region "Änderungen Hauptformular"

    ''' <summary>
    ''' Trims the ISIN and accepts an empty field. An invalid check digit sets Cancel, so focus
    ''' stays on the field until the user corrects or clears it.
    ''' </summary>
    Private Sub txt_ISIN_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Txt_ISIN.Validating
        Dim oPruefziffer As New Class_Pruefziffern
        Txt_ISIN.Text = Trim(Txt_ISIN.Text)
        If Txt_ISIN.Text <> "" Then
            If oPruefziffer.isISINok(Txt_ISIN.Text) = False Then
                MessageBox.Show("ungültige ISIN" & vbNewLine & vbNewLine & "Geben Sie eine richtige ISIN ein oder löschen Sie das Feld.", "ISIN", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the ISIN only when creating a new record and the field is not empty.
    ''' </summary>
    Private Sub txt_ISIN_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_ISIN.Validated
        'nur beim Neuanlegen des DS
        If AenderArt <> M_Prog.eAenderArt.Neu Then Exit Sub

        If Txt_ISIN.Text = "" Then Exit Sub

        WPinWPTabelleSuchen()

    End Sub

    ''' <summary>
    ''' Returns True only when an existing security of the matching kind was copied into the fields.
    ''' The early exits return the default False.
    ''' </summary>
    Private Function WPinWPTabelleSuchen() As Boolean
        'nur beim Neuanlegen des DS
        If AenderArt <> M_Prog.eAenderArt.Neu Then Exit Function
        If Txt_ISIN.Text = "" Then Exit Function

        If oBUSCH.WP_Daten_Laden_Bei_Neuanlage(Trim(Txt_ISIN.Text)) Then
            Dim oWP As cWP = oBUSCH.oWP
            ' A stored kind other than 6 counts as a different type of security: the user is
            ' warned, the ISIN is cleared and the stored data is marked as not to be reused.
            If oWP.WPArt1 <> 6 Then
                MessageBox.Show("Die erfasste ISIN/Nr: " & Txt_ISIN.Text &
                                " wurde bereits verwendet, aber nicht als Bundesschatzbrief." & vbNewLine &
                                "Bitte überprüfen Sie die Nummer. " &
                                "Die gespeicherten Daten zu diesem Wertpapier werden nicht übernommen.", "Datenübernahme", MessageBoxButtons.OK)
                oBUSCH.WPbeiNeuVorhanden = False
                Txt_ISIN.Text = ""
            Else
                txt_Bezeichnung.Text = oWP.Bezeichnung
                txtdZinslaufAb.Text = oWP.ZinslaufAb 'Zinsbeginn
                ' A name ending in "2 Jahre" selects the second entry of the type combo.
                If oWP.Bezeichnung.EndsWith("2 Jahre") Then
                    comiArt1.SelectedIndex = 1
                End If
                ' Shows three to four decimals; for example, 3.25 becomes "3.250" and 3.2575 stays
                ' "3.2575", with the current culture's decimal separator.
                TxtpZinssatz1.Text = Format(oWP.Zinssatz1, "#0.000#")
                TxtpZinssatz2.Text = Format(oWP.Zinssatz2, "#0.000#")
                TxtpZinssatz3.Text = Format(oWP.Zinssatz3, "#0.000#")
                TxtpZinssatz4.Text = Format(oWP.Zinssatz4, "#0.000#")
                TxtpZinssatz5.Text = Format(oWP.Zinssatz5, "#0.000#")
                TxtpZinssatz6.Text = Format(oWP.Zinssatz6, "#0.000#")
                TxtpZinssatz7.Text = Format(oWP.Zinssatz7, "#0.000#")
                TxtdVertragsende.Text = oWP.faellig.ToShortDateString
                oWP = Nothing
                Return True
            End If
        Else
            Return False
        End If

    End Function

#End Region

#Region "Berechnungen"
    ''' <summary>
    ''' Changing the nominal amount, purchase date or first rate recalculates the settlement amount.
    ''' </summary>
    Private Sub txt_Startwert_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwNominalbetrag.Validated
        Abrechnungsbetrag_berechnen()
    End Sub

    Private Sub txt_Anschaffungsdatum_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdStartdatum.Validated
        Abrechnungsbetrag_berechnen()
    End Sub

    Private Sub Txt_Zinssatz1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtpZinssatz1.Validated
        Abrechnungsbetrag_berechnen()
    End Sub

    ''' <summary>
    ''' A new interest start first recalculates the due date, then the settlement amount, and then
    ''' updates the bold display of the current rate.
    ''' </summary>
    Private Sub txt_ZinslaufAb_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdZinslaufAb.Validated
        Faelligkeitsdatum_berechnen()
        Abrechnungsbetrag_berechnen()
        Aktueller_Zinssatz_Fett_anzeigen()
    End Sub

#End Region

End Class
