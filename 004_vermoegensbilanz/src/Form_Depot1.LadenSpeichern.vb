' Runs the securities-depot dialog: it lists a customer's depots in an all-securities view,
' restores the window placement, loads one depot's data into the controls, validates it, writes it
' back into oDepot's sub-objects and saves or deletes it. AenderArt, set by the caller and changed
' here, picks the path (Neu, Aendern, Loeschen, Anzeigen, Abbruch), and Result reports the outcome
' through GetResult. DatenLesen puts stored values into the controls' Tag properties and then
' calls oForm.TagToSTE. Saving goes the other way: oForm.STEtoTag, then Validierung, then
' DatenFromFormToObj reading the Tags, then oDepot.Projektdaten_Speichern. While bListenLaden is
' set, comiVerwendung's change handler ignores the events raised as the combos are filled.
Imports vermoegensbilanz.M_Prog

Partial Public Class Form_Depot1
    Inherits System.Windows.Forms.Form

    ' The "gespeichert" hint of OK, made on first use and released with the form.
    Private ttGespeichert As ToolTip

    ''' <summary>
    ''' Runs on the form's Disposed event. The null check covers a form closed without any save,
    ''' because Depot_Speichern is the only code here that creates the tooltip.
    ''' </summary>
    Private Sub ttGespeichert_Freigeben(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If ttGespeichert IsNot Nothing Then ttGespeichert.Dispose()
    End Sub

    ''' <summary>
    ''' Result is set to eAenderArt.OK at the end of each completed Depot_Speichern and to
    ''' eAenderArt.Loeschen after a confirmed deletion.
    ''' </summary>
    Friend ReadOnly Property GetResult() As eAenderArt
        Get
            Return Result
        End Get
    End Property

    Friend Sub AufrufAusMenue(ByVal AenderArt_ As eAenderArt, ByVal DialogSeite As Byte, ByVal Absender_ As eAbsender)
        '###############################################################################################
        '###############################################################################################
        ID_Vertrag = System.Guid.Empty
        AenderArt = AenderArt_
        Absender = Absender_
        Me.MinimumSize = New Size(100, 100)

        Dim i As Integer = 0
        ' Picks the customer's undeleted contracts whose VArt is 702010001, the same value
        ' DatenFromFormToObj writes for a depot. The right outer join keeps a contract even when
        ' no Vertragspartner row matches it.
        Dim SSQL As String = " SELECT  Vertrag.ID, Vertrag.txt_Vertragsnummer, Vertragspartner.txt_Kurzbezeichnung, Vertragspartner.txt_Firma1, Vertrag.byt_Vertragseigner AS Inhaber  FROM Vertragspartner RIGHT OUTER JOIN (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) ON Vertragspartner.ID = Vertrag.ID__Vertragspartner "
        SSQL += " WHERE (vertrag.lon_VArt=702010001) " _
         & " AND vertrag.jn__geloescht = False " _
         & " AND vertrag.ID__idKunde={Guid {" & IDKunde.ToString & "}}"

        ' The same command runs twice: the first pass only counts rows to size Depots, and the
        ' second pass reads them with the same filter.
        Dim Command As New OleDb.OleDbCommand(SSQL, oDB.Conn)
        Dim Reader As OleDb.OleDbDataReader
        Dim Reader2 As OleDb.OleDbDataReader

        Try
            ' Each pass opens the connection if needed and closes it in its Finally, so the
            ' connection is closed again after each pass.
            If oDB.Conn.State <> ConnectionState.Open Then
                oDB.Conn.Open()
            End If

            Reader = Command.ExecuteReader
            Using (Reader)
                Do While Reader.Read
                    i += 1
                Loop
            End Using
        Catch ex As Exception
            ' If the first pass fails, i keeps the count reached so far. A failure before any row
            ' gives i = 0.
            MessageBox.Show(ex.Message)
        Finally
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try
        If Reader IsNot Nothing Then Reader.Close()

        ' An upper bound of i - 1 gives exactly i slots. With no rows this is New Guid(-1) {}, an
        ' empty array.
        Depots = New Guid(i - 1) {}

        ' i restarts at 0 so that each Depots slot matches the row's position in the second read.
        i = 0 'hier entspricht der Index dem reader.read-Zeiger
        Try
            If oDB.Conn.State <> ConnectionState.Open Then
                oDB.Conn.Open()
            End If

            Reader2 = Command.ExecuteReader
            Using (Reader2)
                Do While Reader2.Read
                    Depots(i) = Reader2("ID")
                    If SDepotNameLang <> "" Then SDepotNameLang += " | "
                    ' Long form per depot: trimmed contract number, Firma1, then the owner's name
                    ' looked up from the Inhaber byte. Entries are joined with " | ".
                    SDepotNameLang += Trim(Reader2("txt_Vertragsnummer")) + " " + Reader2("txt_Firma1") + " - " + oPersonen.Get_Name(CByte((Reader2("Inhaber"))))
                    If SDepotName <> "" Then SDepotName += ", "
                    ' Short form per depot: contract number, the owner byte as a number, and
                    ' Kurzbezeichnung. Entries are joined with ", ".
                    SDepotName += Trim(Reader2("txt_Vertragsnummer")) + " " + Reader2("Inhaber").ToString + " " + Reader2("txt_Kurzbezeichnung")
                    i += 1
                Loop
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try
        If Reader IsNot Nothing Then Reader.Close()

        ' i is still 0 when the second pass read no row, either because there are no depots or
        ' because the read failed.
        If i = 0 Then 'es gibt noch kein Depot

            Dim oKurzForm As New Form_KurzhinweisNEU(1, "Wertpapiere", _
                  "Es wurde noch kein Wertpapierdepot angelegt.", 2, 1) 'Button Immobilie verschieben 
            oKurzForm.ShowDialog()
            oKurzForm.Dispose()
            ' With no depot the form is hidden and never shown.
            Me.Visible = False
        Else
            ' Two depots give, for example, "Wertpapierdepot | 123 BankA - Owner1 | 456 BankB -
            ' Owner2".
            SDepotNameLang = "Wertpapierdepot | " + SDepotNameLang
            ' In this view the short names built in the loop are replaced by a fixed label.
            SDepotName = "Alle Wertpapiere "

            ' Fills the combos before any data is loaded into them.
            Listenladen()

            Tdepots_Fportfolios = True
            PortfolioName = ""
            ' Tab index 7 gets the TSB_WP toolbar setup; any other tab gets TSB_WP_GV.
            Select Case TabControl1.SelectedIndex
                Case 7
                    ToolStripButtonEinrichten(TSB_WP)
                Case Else
                    ToolStripButtonEinrichten(TSB_WP_GV)
            End Select

            '20.1.12
            Me.lbl_KreditSicherheit.Visible = False '20.1.12
            Me.TSB_WP_GV.Enabled = False  'ist doppelt, aber immer noch besser als wenn (ungewollt) Portfolio-Gesamtverz. angezeigt wird

            ' Switches to the all-securities tab before Daten_laden_WP(0) loads its data.
            TabControl1.SelectTab(TabPageWP_GV)

            Daten_laden_WP(0)

            ' DialogSeite 2 opens on the evaluation page. Its Enter handler is called directly
            ' with Nothing arguments, so that handler must not depend on sender or e.
            If DialogSeite = 2 Then 'Auswertungsseite
                ToolStripButtonEinrichten(TSB_Depotauswertung)
                TabPageAuswertungen_Enter(Nothing, Nothing) 'Auswertungen -> Depot
            End If

            Start = False
            PanelUEBS.Visible = True
            but_abbrechen.Visible = False

            ' Show is modeless, so AufrufAusMenue returns while the form stays open.
            Me.Show()
        End If

    End Sub

    ''' <summary>
    ''' DepotWinPosSave holds six "|"-separated integers: a saved flag, a maximized flag, top, left,
    ''' width and height. "-1|-1|10|20|800|600" opens maximized, and "-1|0|10|20|800|600" opens
    ''' normal at 10/20 with size 800x600. An empty setting, or a first field other than -1, makes
    ''' the form copy MainForm's state and, when that state is normal, MainForm's bounds.
    ''' </summary>
    Private Sub Form_Depot1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        Dim s2(5) As String

        Try
            Dim s As Object = My.Settings.DepotWinPosSave
            If s.ToString <> "" Then
                ' Split replaces the six-slot array. With fewer fields, or a field that is not
                ' numeric, the exception goes to the empty Catch, and whatever placement was
                ' already applied stays.
                s2 = s.ToString.Split("|")
                If CInt(s2(0)) = -1 Then
                    If CInt(s2(1)) = -1 Then
                        Me.WindowState = FormWindowState.Maximized
                    Else
                        Me.WindowState = FormWindowState.Normal
                    End If
                    Me.Top = CInt(s2(2))
                    Me.Left = CInt(s2(3))
                    Me.Width = CInt(s2(4))
                    Me.Height = CInt(s2(5))
                Else
                    Me.WindowState = MainForm.WindowState
                    If Me.WindowState = FormWindowState.Normal Then
                        Me.Width = MainForm.Width
                        Me.Height = MainForm.Height
                        Me.Top = MainForm.Top
                        Me.Left = MainForm.Left
                    End If
                End If
            Else
                Me.WindowState = MainForm.WindowState
                If Me.WindowState = FormWindowState.Normal Then
                    Me.Width = MainForm.Width
                    Me.Height = MainForm.Height
                    Me.Top = MainForm.Top
                    Me.Left = MainForm.Left
                End If
            End If

        Catch ex As Exception
        End Try

        ' The four checkboxes start from the WP_ option values.
        chk_Kaufspesen.Checked = WP_Kaufspesen
        chk_maxSteuerabzug.Checked = WP_maxSteuerabzug
        chk_vVerkSpesen.Checked = WP_voraussVerkaufSpesen
        chk_Ertraege.Checked = WP_Ertraege

        LabelGebHW.Text = oDepot.BeruecksichtigungsString()

    End Sub
    ''' <summary>
    ''' Acts on the AenderArt set before the form is shown. Loeschen checks for linked securities
    ''' first, Abbruch hides the form, and Neu needs at least one possible clearing account.
    ''' </summary>
    Private Sub Form_Depot_Shown(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Shown

        '#############################################################################################
        If AenderArt = eAenderArt.Loeschen Then
            ' Same count query as DepotLoeschen, which runs it again when called from here.
            Dim SSQL As String = "Select Count(*) FROM VermVerb WHERE ID__idDepot = {Guid {" & ID_Vertrag.ToString & "}}"
            Dim i As Long = DB_Scalar(SSQL, oDB.Conn)
            If i > 0 Then
                MessageBox.Show("Das Depot kann nicht gelöscht werden, da noch " & i.ToString & " Wertpapiere mit dem Depot verknüpft sind." & vbCrLf _
                                & vbCrLf _
                                & "Ggf. wurden diese Wertpapiere bereits ausgebucht." & vbCrLf _
                                & "Weitere Infos zu diesem Thema finden Sie in der Hilfe.", "Depot löschen", MessageBoxButtons.OK, _
                                MessageBoxIcon.Exclamation)
                ' Switching to Anzeigen makes the form read-only: the delete and OK buttons are
                ' hidden and the controls are locked. It also keeps the Abbruch and Neu checks
                ' below from firing.
                AenderArt = eAenderArt.Anzeigen
                but_loeschen.Visible = False
                but_ok.Visible = False
                oForm.ControlsSperren(True)
                but_wahlNeu.Enabled = False
                Me.Text = " Depot | anzeigen"
                LabelUEBS.Text = Me.Text
            Else
                ' DepotLoeschen still asks for confirmation, and if the user agrees it saves the
                ' deletion and closes the form.
                DepotLoeschen()
            End If
        End If

        ' Abbruch hides the form instead of closing it, so the form object stays alive.
        If AenderArt = eAenderArt.Abbruch Then
            Me.Hide()
        End If
        '#############################################################################################

        If AenderArt = eAenderArt.Neu Then
            ' Fewer than two entries in comiKontoNr is treated as having no account to offer.
            If Me.comiKontoNr.Items.Count < 2 Then
                MessageBox.Show("Es wurde noch kein Konto angelegt, das beim Depot als Verrechnungskonto gespeichert werden könnte. " & vbCrLf & vbCrLf & "Bitte erfassen Sie zuerst ein Girokonto (oder ggf. ein Tagesgeldkonto). ", _
        "Kein mögliches Verrechnungskonto vorhanden", _
         MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Close is called inside Shown, so the form closes right after it first appears.
                Me.Close()
            End If
        End If


        Try
            ' Both deselection steps swallow any exception, so a grid that is not ready does not
            ' stop the rest of Shown.
            If TabControl1.SelectedIndex = 1 Then
                If DGV.RowCount > 0 Then
                    DGV.Rows(0).Selected = False
                End If
            End If
        Catch ex As Exception
        End Try
        Try
            DGV.ClearSelection()
        Catch ex As Exception
        End Try

        ' Mono rebuilds the generated columns when the form is shown: set them up again.
        If Not oDepot.oWPTabelle Is Nothing Then DGV_einrichten_WP_GV()
        ' The grid height is set after its columns are set up, and both steps need oWPTabelle to
        ' exist.
        If Not oDepot.oWPTabelle Is Nothing Then DGV_Hoehe_einstellen()


        ' Pending messages are handled here, before boStart is cleared, so events raised by the
        ' setup still see its earlier value.
        Application.DoEvents()

        boStart = False

    End Sub


#Region "Listenladen"
    ''' <summary>
    ''' Sets bListenLaden for the whole fill, so comiVerwendung_SelectedIndexChanged returns early
    ''' while items are added.
    ''' </summary>
    Private Sub Listenladen()
        '#############################################################################################
        '#############################################################################################
        bListenLaden = True

        ComboFuellen_Personen(comiVertragseigner, False, False)
        ComboFuellen_KontoNr(comiKontoNr, True)
        ComboFuellen_Listen(comiIntervallAllMon, "Intervallow", False)
        ComboFuellen_Listen(comiVerwendung, "Anlagezweck", True)

        bListenLaden = False

    End Sub
#End Region

#Region "Datenlesen"
    ''' <summary>
    ''' Loads the project data for ID_Vertrag. For a new depot it only takes over the new contract
    ''' ID, because the loaded values are defaults.
    ''' </summary>
    Private Sub DatenLesen()
        '#############################################################################################
        '#############################################################################################
        oDepot.Projektdaten_Laden(AenderArt, ID_Vertrag, System.Guid.Empty) 'wenn AenderArt=Neu sind alle (?) Oberklassen instanziiert, aber alle Werte default. 

        If AenderArt = eAenderArt.Neu Then ID_Vertrag = oDepot.id_Vertrag

        If AenderArt = eAenderArt.Neu Then
            Exit Sub
        End If

        Try
            With oDepot.oVertrag
                txt_Vertragsnummer.Tag = .Vertragsnummer
                comiVertragseigner.Tag = .Vertragseigner
                ' Keeps a copy of the owner as loaded, separate from the combo's Tag.
                Byt_VertragseignerALT = .Vertragseigner
            End With

            With oDepot.oVermVerb
                comiVerwendung.Tag = .Verwendung
                ' Double.MinValue for the target amount and a default date both mean "not set",
                ' the same markers DatenFromFormToObj writes. Text "X" with amount 5000 and no
                ' date gives "X | " plus 5000 formatted with two decimals.
                lbl_VerwendungText.Tag = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " + FormatNumber(.Verw_ZielBetrag), "") + IIf(.Verw_ZielDatum > Nothing, " | " & .Verw_ZielDatum.ToShortDateString, "")
            End With

            With oDepot.oVP
                ' The bank name shown is cut to 30 characters.
                lbl_Vertragspartner.Text = Microsoft.VisualBasic.Left(.Firma1, 30)
                ID_Vertragspartner = .ID
                labelAuslandsdepot.Visible = .Auslandsbank
            End With

            With oDepot.oEinAus
                txtwBetrag.Tag = .Betrag
                ' Monthly fee = yearly amount / 12, rounded to 2 places: a yearly 100 gives 8.33.
                LblwMonBetrag.Tag = KfmRunden(.jahrBetrag / 12, 2)
                comiIntervallAllMon.Tag = .Intervallallmon
                txtdfaellig.Tag = .Faellig
                comiKontoNr.Tag = .KontoNr
                ' This reads the combo text before oForm.TagToSTE runs below.
                sKorrKontoALT = comiKontoNr.Text

            End With

            oForm.TagToSTE()

        Catch Exception As Exception
            ' Any exception skips the remaining assignments and TagToSTE, and it is reported
            ' through Fehler.
            Fehler(Exception, "Form Depot > DatenEinlesen")
        End Try

    End Sub
#End Region

    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiVerwendung.SelectedIndexChanged
        '#############################################################################################
        '#############################################################################################
        If bListenLaden Then Exit Sub
        ' Purpose value 3 shows the free-text label and the details button and narrows the combo
        ' from 240 to 190 to make room. Any other value hides them again.
        Select Case comiVerwendung.SelectedValue
            Case 3
                lbl_VerwendungText.Visible = True
                but_VwzDetails.Visible = True
                comiVerwendung.Width = 190
            Case Else
                lbl_VerwendungText.Visible = False
                but_VwzDetails.Visible = False
                comiVerwendung.Width = 240
        End Select

    End Sub


    '###########################################################################################################
    '#############################################################################  VwzDetails
    '###########################################################################################################
    Private Sub but_VwzDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_VwzDetails.Click
        Dim oVwzForm As New Form_VerwZweckDetails
        Dim ZielBetrag As Double = 0

        ' The dialog starts from the current VermVerb purpose, target and memo values.
        oVwzForm.Aufruf(oDepot.oVermVerb.Bezeichnung, oDepot.oVermVerb.WertAktuell, "", ZielBetrag, _
                        oDepot.oVermVerb.VerwendungText, oDepot.oVermVerb.Verw_ZielBetrag, _
                        oDepot.oVermVerb.Verw_ZielDatum, oDepot.oVermVerb.Memo)

        ' The dialog's results are copied back into VermVerb unconditionally, then shown on the
        ' label using the same composition as DatenLesen.
        With oDepot.oVermVerb
            .VerwendungText = oVwzForm.Verwendung
            .Verw_ZielDatum = oVwzForm.ZielDatum
            .Verw_ZielBetrag = oVwzForm.ZielBetrag
            .Memo = oVwzForm.Memo
            lbl_VerwendungText.Text = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " + FormatNumber(.Verw_ZielBetrag), "") + IIf(.Verw_ZielDatum > Nothing, " | " & .Verw_ZielDatum.ToShortDateString, "")
        End With

        ' Disposed only after all its properties have been read.
        oVwzForm.Dispose()

    End Sub

    '###########################################################################################################
    '################################################################################################# OK
    '###########################################################################################################
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        '#############################################################################################
        '#############################################################################################
        Depot_Speichern()

    End Sub

    '###########################################################################################################
    '############################################################################################## loeschen
    '###########################################################################################################
    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loeschen.Click
        ' Shares the path that Shown uses for a delete request.
        DepotLoeschen()
    End Sub
    ''' <summary>
    ''' Refuses to delete while securities still point to this depot, and any database error also
    ''' ends the attempt. After confirmation it saves with AenderArt Loeschen and closes the form.
    ''' </summary>
    Private Sub DepotLoeschen()
        '#############################################################################################
        '#############################################################################################
        Dim Antwort As DialogResult

        Try
            Dim SSQL As String = "Select Count(*) FROM VermVerb WHERE ID__idDepot = {Guid {" & ID_Vertrag.ToString & "}}"
            Dim i As Long = DB_Scalar(SSQL, oDB.Conn)
            If i > 0 Then
                MessageBox.Show("Das Depot kann nicht gelöscht werden, da noch " & i.ToString & " Wertpapiere mit dem Depot verknüpft sind." & vbCrLf _
                                & vbCrLf _
                                & "Ggf. wurden diese Wertpapiere bereits ausgebucht." & vbCrLf _
                                & "Weitere Infos zu diesem Thema finden Sie in der Hilfe.", "Depot löschen", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub 'Abbruch
            End If
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Depot > DepotLoeschen")
            Exit Sub
        End Try

        ' The default button is No, so pressing Enter does not delete.
        Antwort = MessageBox.Show("Das Depot wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If Antwort = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        AenderArt = eAenderArt.Loeschen
        ' Depot_Speichern skips copying and validation for Loeschen and sets Result to OK. The
        ' next line overwrites that, so this order matters.
        Depot_Speichern()
        Result = eAenderArt.Loeschen

        Me.Close()

    End Sub

#Region "Depot_Speichern"
    Private Sub Depot_Speichern()
        '#############################################################################################
        '#############################################################################################
        Dim i As Integer = 0

        ' A delete skips copying and validation. If validation fails, the method returns before
        ' anything is saved, and Result stays unchanged.
        If AenderArt <> eAenderArt.Loeschen Then
            oForm.STEtoTag()
            If Not Validierung() Then Exit Sub
        End If

        ' Runs for a delete as well, so the objects hold the form's values when
        ' Projektdaten_Speichern runs.
        DatenFromFormToObj()

        oDepot.Projektdaten_Speichern(AenderArt)

        ' For every path except Neu, a purpose above 0 is copied to all VermVerb rows whose
        ' ID__idDepot is this depot. The number of rows updated ends up in i.
        If AenderArt <> eAenderArt.Neu AndAlso oDepot.oVermVerb.Verwendung > 0 Then
            Dim SSQL As String = " UPDATE VermVerb SET byt_Verwendung = @Verwendung, txt_VerwendungText = @VerwendungText, " _
             & " dat_Verw_ZielDatum = @Verw_ZielDatum, wae_Verw_ZielBetrag = @Verw_ZielBetrag "
            SSQL += " WHERE ID__idDepot = {Guid {" & oDepot.oVertrag.ID.ToString & "}}"
            Dim command As New OleDb.OleDbCommand(SSQL, oDB.Conn)
            With command.Parameters
                ' OleDb binds parameters by position, not by name, so the Add order must follow
                ' the order of the placeholders in SSQL.
                .Add("@Verwendung", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(oDepot.oVermVerb.Verwendung)
                .Add("@VerwendungText", OleDb.OleDbType.VarChar).Value = VorN(oDepot.oVermVerb.VerwendungText)
                .Add("@Verw_ZielDatum", OleDb.OleDbType.Date).Value = VorN(oDepot.oVermVerb.Verw_ZielDatum)
                .Add("@Verw_ZielBetrag", OleDb.OleDbType.Currency).Value = VorN(oDepot.oVermVerb.Verw_ZielBetrag)
            End With

            ' The connection is opened before the Try and is closed in the Finally even if the
            ' UPDATE throws.
            If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
            Try
                i = command.ExecuteNonQuery()
            Finally
                If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()
            End Try
        End If


        '--------------------------------------------------------------------------
        If AenderArt = eAenderArt.Neu Then
            '--------------------------------------------------------------------------
            AenderArt = eAenderArt.Aendern
            ' After the first save the form continues as an edit of the new depot: Depots holds
            ' just its ID, the toolbar buttons are enabled and its securities view is loaded.
            ID_Vertrag = oDepot.oVertrag.ID
            '20.1.12...
            ReDim Depots(0)
            Depots(0) = ID_Vertrag
            '...20.1.12

            For Each item As ToolStripItem In ToolStrip1.Items
                If TypeOf item Is ToolStripButton Then
                    item.Enabled = True
                End If
            Next
            ' boStart is raised only while Daten_laden_WP runs and is then cleared again.
            boStart = True
            TabControl1.SelectTab(TabPageWP_GV)
            Daten_laden_WP(0)
            boStart = False
            Me.TSB_WP_GV.Enabled = False  'bei Neuerfassung sollen GV/Portfolio-Buttons nicht aktiv sein
            Me.but_Kurse.Visible = False
        End If


        Result = eAenderArt.OK


        ' Created once and reused for each save.
        If ttGespeichert Is Nothing Then ttGespeichert = New ToolTip
        With ttGespeichert
            ' i is above zero only when the UPDATE touched rows. Three linked securities show "+ 3
            ' Wertpapiere (Verwendungszweck)" for 2500 ms, and otherwise a plain note shows for
            ' 1500 ms.
            If i > 0 Then
                .ToolTipTitle = "Depotdaten wurden gespeichert"
                .ToolTipIcon = ToolTipIcon.Info
                .Show("+ " + i.ToString + " Wertpapiere (Verwendungszweck)", but_ok, -400, -250, 2500)
            Else
                .ToolTipTitle = "Daten wurden gespeichert"
                .ToolTipIcon = ToolTipIcon.Info
                .Show("Wertpapierdepot", but_ok, -400, -250, 1500)
            End If
        End With

    End Sub
#End Region

#Region "Validierung"
    ''' <summary>
    ''' Checks run in order and jump to Raus at the first failure, which returns False. A non-empty
    ''' string from a Pruefe_ call marks a failed check.
    ''' </summary>
    Private Function Validierung() As Boolean
        '#############################################################################################
        '#############################################################################################
        Dim OK As Boolean = False
        Dim val As New Validierung1
        Dim boNB As Boolean


        val.TabCon = TabControl1
        val.TabPageNr = 0

        ' The contract number is required, with 1 to 50 characters.
        If val.Pruefe_Text(txt_Vertragsnummer, True, 1, 50) <> "" Then
            GoTo Raus
        End If

        If lbl_Vertragspartner.Text = "" Then
            TabControl1.SelectedIndex = 0
            Validierungsfehler(lbl_Vertragspartner, 1, "Bank, Sparkasse", "Bitte Bank/Sparkasse wählen. Klicken Sie auf den Button [wahl|neu]")
            GoTo Raus
        End If

        ' Double.MinValue marks an empty fee and is turned into 0, so the amount check passes.
        If txtwBetrag.Tag = Double.MinValue Then
            txtwBetrag.Tag = 0
            txtwBetrag.Text = "0"
        End If
        If val.Pruefe_Betrag(txtwBetrag, True, 1, 0, 0) <> "" Then GoTo Raus
        If val.Pruefe_Betrag(LblwMonBetrag, True, 1, 0, 0) <> "" Then GoTo Raus

        ' The due date is required only when a fee is set: a fee of 0 leaves it optional, while
        ' 12.50 makes it mandatory.
        If txtwBetrag.Tag = 0 Then
            boNB = False
        Else
            boNB = True
        End If

        If val.Pruefe_Datum(txtdfaellig, boNB, Date.MinValue, Date.MaxValue) <> "" Then GoTo Raus


        If comiKontoNr.Text = "" Then
            TabControl1.SelectedIndex = 0
            Validierungsfehler(comiKontoNr, 1, "KontoNr", "Bitte wählen Sie ein Verrechnungskonto.")
            GoTo Raus
        End If


        If val.Pruefe_comi(comiVerwendung, False) <> "" Then
            GoTo Raus
        End If
        ' Purpose 3 needs a purpose text, which is entered through the details dialog, not the
        ' combo.
        If comiVerwendung.SelectedValue = 3 Then '3 Lust
            If oDepot.oVermVerb.VerwendungText = "" Then
                TabControl1.SelectedIndex = 0
                Validierungsfehler(but_VwzDetails, 1, "Verwendungszweck", "Bitte erfassen Sie einen Verwendungszweck")
                GoTo Raus
            End If
        End If

        val = Nothing

        OK = True
Raus:
        Return OK

    End Function
#End Region

#Region "DatenFromFormToObj"
    ''' <summary>
    ''' Copies the Tag values into the contract, the asset entry and the fee entry, together with
    ''' fixed category and dialog codes. Any exception leaves the remaining fields unset and is
    ''' reported through Fehler.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        '#############################################################################################
        '#############################################################################################
        Try
            With oDepot.oVertrag
                .Vertragsbezeichnung = "Wertpapierdepot"
                .Vertragsnummer = CStr(Me.txt_Vertragsnummer.Tag)
                .VKategorie = 7
                .Vertragseigner = CByte(comiVertragseigner.Tag)
                .Dialog = FormNr
                .DialogSeite = 1
                .VArt = 702010001
            End With

            With oDepot.oVermVerb
                .Eigentuemer = CByte(comiVertragseigner.Tag)
                .Bezeichnung = "Wertpapierdepot"
                .VermFord = True
                .Vermoegen = False
                .Kategorie = "Wertpapiere"
                .Art1 = "z Depot"
                .bKategorie = 5
                .NichtMitzaehlen = False

                .DialogSeite = 2
                .Dialog = FormNr
                .VermFord = True

                ' The asset entry's KontoNr is the first 20 characters of the contract number.
                .KontoNr = Microsoft.VisualBasic.Left(CStr(Me.txt_Vertragsnummer.Tag), 20) 'konstruierte Vertragsnummer
                .Art = 702010001

                ' The online-banking fields are taken over only when that form exists.
                If Not f_HB Is Nothing Then
                    .Art2 = CType(f_HB, Form_Homebanking).txt_user.Text
                    .Art3 = CType(f_HB, Form_Homebanking).txt_kennwort.Text
                    .urlHomebanking = CType(f_HB, Form_Homebanking).txt_URL_HB.Text
                End If

                .Verwendung = comiVerwendung.Tag
                ' Any purpose other than 3 resets the text, the target amount and the date to the
                ' "not set" markers that the label code tests.
                If .Verwendung <> 3 Then
                    .VerwendungText = ""
                    .Verw_ZielBetrag = Double.MinValue
                    .Verw_ZielDatum = Nothing
                End If
            End With

            With oDepot.oEinAus

                ' The customer ID is set only for a new entry.
                If AenderArt = eAenderArt.Neu Then
                    .idKunde = IDKunde
                End If

                .EinAus = False
                .Bezeichnung = "Depotgebühren"
                .bKat = 23
                .Betrag = CDbl(txtwBetrag.Tag)
                .ArtBerechnung = 0
                .Intervallallmon = CByte(comiIntervallAllMon.Tag)
                .Faellig = CDate(txtdfaellig.Tag)
                ' The account Tag is parsed as a Guid, so a Tag not in Guid form raises an
                ' exception and skips the rest of this block.
                .KontoNr = New Guid(comiKontoNr.Tag.ToString)
                .Zahlungsart = 2
                .Dialogseite = 1
                .Variabel = False
                .Art = 165
                .ZAST = False
                ' Computed after all fields above have been assigned, so any of them it reads
                ' already hold this call's values.
                .jahrBetrag = .JahrBetrag_setzen()
            End With

        Catch ex As Exception
            Fehler(ex, "Form_Depot > DatenFromFormToObj")
        End Try
    End Sub
#End Region

End Class
