' Edits a life or pension insurance contract held in oLV across several tabs. Control values are
' kept mostly in their Tag properties, and DatenFromFormToObj copies them into four objects: the
' contract, the asset/liability entry, the pension income entry and an automatic appointment. It
' fills the contract first because the later objects copy its values. Einbezahlt_ermitteln and
' RenditeBerechnen store their results in control Tags, and DatenFromFormToObj reads those Tags
' back, for example the yield into Rendite. Double.MinValue and Date.MinValue mark an empty value
' throughout, and cancelling releases oLV.
Partial Public Class Form_Lebensversicherung
    Inherits System.Windows.Forms.Form


#Region "   DatenFromFormToObj       "

    ''' <summary>
    ''' Fills the objects in a fixed order. An exception in any step goes to Fehler and skips the
    ''' remaining assignments, so the objects can be left partly filled.
    ''' </summary>
    Private Sub DatenFromFormToObj()

        Dim sVArt As String
        Dim iVal_I As Integer
        Dim Datum As Date

        Try

            With oLV.oVertrag

                .Vertragseigner = comiVertragseigner.Tag
                .VArt = "1040" & comiArt1.Tag.ToString & "0" & comiArt2.Tag.ToString & "0" & comiArt3.Tag.ToString
                .Dialog = 20
                .VKategorie = 1
                .Vertragsbezeichnung = comiArt1.Text
                .Vertragsart1 = comiArt2.Text
                .Vertragsart2 = TxtsBeguenstigter.Tag
                .Vertragsnummer = txtsVertragsnummer.Tag
                .Vertragsbeginn = txtdVertragsbeginn.Tag
                .Vertragsende = txtdVertragsende.Tag
                .Memo = txtsMemo.Text
                .DialogSeite = 1
                .geloescht = chk_KontoAufgeloest.Checked()

            End With

            With oLV.oVermVerb

                .Eigentuemer = comiVertragseigner.Tag
                ' Copies the code set on the contract above, so oVertrag must be filled before
                ' this block.
                .Art = oLV.oVertrag.VArt
                .Dialog = 20
                .Bezeichnung = comiArt1.Text
                .VermFord = True                                                        'False=Vermögen / True=Verbindlichkeit
                .Vermoegen = False
                .Kategorie = "Lebens- und Rentenversicherungen"
                .bKategorie = 4
                .Art1 = comiArt1.Text
                .Art2 = comiArt2.Text
                .Art3 = comiArt3.Text
                .Nominalbetrag = txtwNominalbetrag.Tag
                .Startdatum = txtdVertragsbeginn.Tag
                .Wertdatum = txtdWertdatum.Tag
                .WertAktuell = txtwWertAktuell.Tag
                ' CDate throws if the end-date Tag is not a date, and the Catch then abandons the
                ' rest of the transfer.
                .Enddatum = CDate(txtdVertragsende.Tag)
                .Endwert = .Nominalbetrag
                .Sicherheit = ComiSicherheit.Tag
                .Rendite = lblpRendite.Tag
                .RenditeAktuell = lblpRendite.Tag
                .Verwendung = comiVerwendung.Tag
                ' Purpose 3 keeps its target text, amount and date. Any other purpose resets them
                ' to the empty markers.
                If .Verwendung = 3 Then 'Vermögensbildung
                Else
                    .VerwendungText = ""
                    .Verw_ZielBetrag = Double.MinValue
                    .Verw_ZielDatum = Date.MinValue
                End If
                .DialogSeite = 1
                ' Cuts the contract number to at most 20 characters for the account number.
                .KontoNr = Strings.Left(txtsVertragsnummer.Tag, 20)
                ' If the death benefit is not numeric, Res1 keeps its previous value.
                If IsNumeric(txtwTodesfallleistung.Tag) Then .Res1 = txtwTodesfallleistung.Tag

                ' A pension start that is set and not in the future makes the pension amount the
                ' rate, with its sign flipped. For example, a start yesterday with a Betrag of 500
                ' gives a Rate of -500. Otherwise the rate comes from the current contributions.
                If txtdAb.Tag <= Today.Date AndAlso txtdAb.Tag > Date.MinValue Then
                    .Rate = txtwBetrag.Tag
                    .Rate = .Rate * -1
                    .Intervall = 1
                Else
                    .Rate = oLV.BeitraegeHeute()
                    .Intervall = 1
                End If

            End With

            With oLV.oEinAus_Rente

                ' Sets the customer id only for new records, so an edited entry keeps its existing
                ' owner.
                If AenderArt = M_Prog.eAenderArt.Neu Then .idKunde = M_Prog.IDKunde
                .EinAus = True
                .Variabel = False
                sVArt = oLV.oVertrag.VArt.ToString
                ' Reads the ninth character of the type code: 1, 2 or 4 give 40, 3 or 5 give 50,
                ' and 6 gives 60. Other digits leave Art unchanged, and a non-digit makes CInt
                ' throw into the Catch.
                Select Case CInt(Mid(sVArt, 9, 1))
                    Case 1, 2, 4
                        .Art = 40
                    Case 3, 5
                        .Art = 50
                    Case 6
                        .Art = 60
                End Select
                .Bezeichnung = "Rente aus pr/betr. Rentenversicherung"
                .bKat = 6                                                               'Bedingt an, bedingt aus
                .Betrag = txtwBetrag.Tag
                .Intervallallmon = 1
                .Freibetragsart = eFreibetragsart.kein
                .Faellig = txtdAb.Tag
                .Ab = txtdAb.Tag
                ' The end date is cleared only for an active contract. A dissolved one keeps
                ' whatever Bis already holds.
                If chk_KontoAufgeloest.Checked = False Then
                    .Bis = Date.MinValue
                End If
                .Zahlungsart = 4 'Dauerauftrag
                ' The account Tag must be a GUID string, or the Guid constructor throws.
                .KontoNr = New Guid(comiKontoNR.Tag.ToString)
                .Dialogseite = 1
                .ArtBerechnung = 0
                .ZAST = False
                .jahrBetrag = .JahrBetrag_setzen()

            End With
            ' Built from values of oVermVerb and oVertrag, so it must come after both blocks. It
            ' also needs oVP to be set for the company name, and the text is cut to 255
            ' characters.
            With oLV.oTermine
                .Datum = oLV.oVermVerb.Enddatum
                .Betrag = oLV.oVermVerb.Nominalbetrag
                .sText = "Fälligkeit:  " & oLV.oVermVerb.Bezeichnung & " - Nr: " & oLV.oVertrag.Vertragsnummer & " bei " & oLV.oVP.Firma1
                .sText = Strings.Left(.sText, 255)
                .manuell = False
                .idKunde = M_Prog.IDKunde
                .intern = False
                .PersNr = oLV.oVertrag.Vertragseigner
                .Anlass = "Termin autom."
                .lfdNr = 1
            End With

        Catch ex As Exception
            Fehler(ex, "Form_Lebensversicherung > DatenFromFormToObj")
        End Try
    End Sub

#End Region

#Region "   Abbrechen   "

    ''' <summary>
    ''' Hides the form instead of closing it, so the caller can still read GetResult. After this,
    ''' oLV is Nothing, and no handler may use it again.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click

        Result = M_Prog.eAenderArt.Abbruch
        oLV.oVertrag = Nothing
        oLV.oVP = Nothing
        oLV = Nothing
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Exposes the outcome stored in Result, which is Abbruch after a cancel.
    ''' </summary>
    Friend ReadOnly Property GetResult() As M_Prog.eAenderArt
        Get
            Return Result
        End Get
    End Property

#End Region

#Region "   Blättern    "


    Private Sub but_zurueck_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_zurueck.Click

        blaettern(False)                                    ' nach hinten

    End Sub

    Private Sub but_weiter_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_weiter.Click

        blaettern(True)                                     ' nach vorne

    End Sub

    ''' <summary>
    ''' Moves one tab forward or back, clamped to the range 0 to TabCount-1, then enables each
    ''' button only when a move in that direction is possible. For example, with 4 tabs, pressing
    ''' forward on index 3 stays on 3 and disables the forward button.
    ''' </summary>
    Private Sub blaettern(ByVal weiter As Boolean)

        With TabControl1

            If weiter = True Then
                If .SelectedIndex < (.TabCount - 1) Then .SelectedIndex += 1
            Else
                If .SelectedIndex > 0 Then .SelectedIndex -= 1
            End If

            If .SelectedIndex = 0 Then
                but_zurueck.Enabled = False
            Else
                but_zurueck.Enabled = True
            End If

            If .SelectedIndex = .TabCount - 1 Then
                but_weiter.Enabled = False
            Else
                but_weiter.Enabled = True
            End If

        End With

    End Sub

    ''' <summary>
    ''' Applies the same button rule as blaettern, based only on the current index.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If TabControl1.SelectedIndex = 0 Then
            but_zurueck.Enabled = False
        Else
            but_zurueck.Enabled = True
        End If

        If TabControl1.SelectedIndex = TabControl1.TabCount - 1 Then
            but_weiter.Enabled = False
        Else
            but_weiter.Enabled = True
        End If

    End Sub

#End Region

#Region "   Infos   "

    Private Sub but_InfoDiff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoDiff.Click

        Dim sInhalt As String = ""

        sInhalt = "Beachten Sie, dass bei Lebensversicherungen die Risikoprämie für die Todesfallabsicherung bei der Ertragsberechnung und Rendite nicht berücksichtigt werden. " & vbCrLf & _
                  "Insofern ist diese Berechnung eine einseitige Betrachtung." & vbCrLf & vbCrLf & _
                  "Wenn Sie die richtige Rendite der Lebensversicherung berechnen möchten, sollten Sie testweise die Raten um einen Betrag vermindern, den Sie für eine entsprechende Risikolebensversicherung zahlen müssten und anschließend die Rendite berechnen lassen." & vbCrLf & _
                  "Berichtigen Sie aber anschließend wieder die Raten!"
        ' Shows the notice through oForm.FeldInfo, anchored at Label9.
        oForm.FeldInfo("Info", sInhalt, Label9)

    End Sub


#End Region

#Region "   Dokumente   "

    ''' <summary>
    ''' Needs a non-empty contract id; otherwise it logs an error and shows no documents. Each time
    ''' the tab is entered, a new document form is embedded as a borderless child that fills the
    ''' page. Activate then brings focus back to this dialog.
    ''' </summary>
    Private Sub TabPageDokumente_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Enter

        If ID_Vertrag = Guid.Empty Then
            Fehler("Form_LV > TabPageDokumente_Enter > Die zu übergebene ID an Dokumente ist leer bei Aenderart = " & AenderArt.ToString)
            Exit Sub
        End If

        FDoc = New Form_Dokumente(ID_Vertrag)
        With FDoc
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            TabPageDokumente.Controls.Add(FDoc)
            FDoc.BringToFront()
            FDoc.Show()
        End With
        Me.Activate()

    End Sub

    ''' <summary>
    ''' Removes and disposes the embedded form, so the next Enter loads a fresh one. If Enter exited
    ''' early, FDoc is Nothing and the Close call throws, and that exception is deliberately
    ''' swallowed.
    ''' </summary>
    Private Sub TabPageDokumente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageDokumente.Leave

        Try
            TabPageDokumente.Controls.Remove(FDoc)
            FDoc.Close()
            FDoc.Dispose()
            FDoc = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub lbl_Sicherheit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Opens the securities view for the id of the current asset/liability entry.
        Class_Sicherheiten.Sicherheit_anzeigen(oLV.oVermVerb.ID)

    End Sub

#End Region

#Region "   Informationen   "

    ''' <summary>
    ''' Unlike the documents tab, the info page is created only once, when FInfo is Nothing, and
    ''' then reused. Its address is looked up from FormNr.
    ''' </summary>
    Private Sub TabPageInformationen_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPageInformationen.Enter

        If FInfo Is Nothing Then
            Try

                FInfo = New Form_Internet_Tab(Class_InternetInfo.Get_wwwAdresse(FormNr))
                With FInfo
                    .TopLevel = False
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .Dock = DockStyle.Fill
                    TabPageInformationen.Controls.Add(FInfo)
                    FInfo.BringToFront()
                    FInfo.Show()
                End With
                Me.Activate()

            Catch ex As Exception
                Fehler(ex)
            End Try
        End If
    End Sub

#End Region

#Region "   Eigenschaften       "


    ''' <summary>
    ''' Updates the settings before the heading so that the heading sees the new visibility of the
    ''' nominal amount field.
    ''' </summary>
    Private Sub comsArt1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiArt1.SelectedIndexChanged
        Einstellungen()
        Ueberschriftsetzen()
    End Sub

    ''' <summary>
    ''' Joins the type text, the nominal amount (only if its field is visible), the partner label,
    ''' and "| erloschen" for a dissolved contract. Any error leaves the heading as it was.
    ''' </summary>
    Private Sub Ueberschriftsetzen()
        Try
            lbl_Uebs.Text = " " & comiArt1.Text
            If txtwNominalbetrag.Visible Then lbl_Uebs.Text &= " " & txtwNominalbetrag.Text
            lbl_Uebs.Text &= " " & lbl_Vertragspartner.Text
            If chk_KontoAufgeloest.Checked = True Then lbl_Uebs.Text &= "  | erloschen"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtwWertAktuell_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwWertAktuell.Validated

        Einbezahlt_ermitteln()

    End Sub

    ''' <summary>
    ''' Needs a valid value date. It sums the contributions up to that date, rounds to 2 decimals,
    ''' and shows the result in "n" format with the raw value in the Tag. It then validates the
    ''' current value and sets the difference as current minus paid-in; for example, 12000 minus
    ''' 10500 gives 1500. Any error clears both results to the empty markers.
    ''' </summary>
    Private Sub Einbezahlt_ermitteln()

        Dim Wert As Double

        Try

            If Not IsDate(txtdWertdatum.Text) Then
                MessageBox.Show("Bitte tragen Sie erst in 'Rückkaufswert zum' ein gültiges Datum ein.", "Fehlender Eintrag", MessageBoxButtons.OK)
                Exit Sub
            End If

            Wert = oLV.SummeDerBeitraege(txtdWertdatum.Text)
            Wert = KfmRunden(Wert, 2)
            txt_Einbezahlt.Text = Format(Wert, "n")
            txt_Einbezahlt.Tag = Wert
            oForm.ValiBetrag(txtwWertAktuell)
            If IsNumeric(txtwWertAktuell.Tag) And txtwWertAktuell.Tag <> Double.MinValue Then
                txt_Diff.Tag = txtwWertAktuell.Tag - txt_Einbezahlt.Tag
                txt_Diff.Text = Format(txt_Diff.Tag, "n")
            End If

        Catch ex As Exception
            txt_Einbezahlt.Text = ""
            txt_Einbezahlt.Tag = Double.MinValue
            txt_Diff.Text = ""
            txt_Diff.Tag = Double.MinValue
        End Try

    End Sub

    ''' <summary>
    ''' Runs the paid-in calculation before checking for contributions, so the totals update even
    ''' when the list is empty. Only the copy into the death benefit is skipped.
    ''' </summary>
    Private Sub but_EinbezBetrag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_EinbezBetrag.Click

        Einbezahlt_ermitteln()
        If oLV.ListEinAus.Count = 0 Then
            MessageBox.Show("Bitte zuerst die Beiträge erfassen", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        txtwTodesfallleistung.Text = txt_Einbezahlt.Text

    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the help topic "lv.htm" from the program's help path.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "lv.htm")
    End Sub

#End Region

#Region "   Kosten       "

    ''' <summary>
    ''' Always refreshes the paid-in total. It skips the yield when the type text ends in
    ''' "rentenversicherung", compared in lower case.
    ''' </summary>
    Private Sub but_berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_berechnen.Click
        Einbezahlt_ermitteln()
        'Bei reinen Rentenverträgen keine Rendite berechnen
        If Me.comiArt1.Text.ToLower.EndsWith("rentenversicherung") Then Exit Sub
        RenditeBerechnen()
    End Sub

    ''' <summary>
    ''' Endrendite ermitteln bei EndDatum und EndWert
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RenditeBerechnen()

        'Bei Renten ohne Wert keine Rendite berechnen
        If Not IsNumeric(txtwWertAktuell.Text) OrElse CDbl(txtwWertAktuell.Text) = 0 Then
            ' A missing or zero current value leaves no yield. The empty marker in the Tag is then
            ' what DatenFromFormToObj stores as the yield.
            lblpRendite.Tag = Double.MinValue
            lblpRendite.Text = ""
            Exit Sub
        End If
        If Not IsDate(txtdWertdatum.Text) Then
            lblpRendite.Tag = Double.MinValue
            lblpRendite.Text = ""
            Exit Sub
        End If

        ' Effektivzins_ermitteln returns Double.MinValue when it has no result. Otherwise "#0.00#"
        ' shows two or three decimals; for example, 3.14159 shows as 3.142 and 3.5 as 3.50.
        Dim zins As Double = oLV.Effektivzins_ermitteln(txtdWertdatum.Text, txtwWertAktuell.Text)
        If zins = Double.MinValue Then
            lblpRendite.Tag = Double.MinValue
            lblpRendite.Text = ""
        Else
            lblpRendite.Tag = zins
            lblpRendite.Text = Format(lblpRendite.Tag, "#0.00#")
        End If

    End Sub

#End Region

#Region "   Asset bestimmen  "

    ''' <summary>
    ''' Opens the allocation dialog 40 pixels left of the button and preloads it with the four
    ''' share/type pairs. The values are written back only when the result is OK, and the button
    ''' image is refreshed in either case.
    ''' </summary>
    Private Sub but_Assets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Assets.Click
        Dim f As New Form_AssetBestimmen, X As Integer, Y As Integer
        oForm.Position(but_Assets, X, Y)
        f.StartPosition = FormStartPosition.Manual
        f.SetDesktopLocation(X - 40, Y)
        'Daten aus aktuellem VV laden
        f.Numi1.Tag = oLV.oVermVerb.bA1
        f.Comi1.Tag = oLV.oVermVerb.iA1
        f.Numi2.Tag = oLV.oVermVerb.bA2
        f.Comi2.Tag = oLV.oVermVerb.iA2
        f.Numi3.Tag = oLV.oVermVerb.bA3
        f.Comi3.Tag = oLV.oVermVerb.iA3
        f.Numi4.Tag = oLV.oVermVerb.bA4
        f.Comi4.Tag = oLV.oVermVerb.iA4
        f.Aufruf()
        If f.Result = M_Prog.eAenderArt.OK Then
            'Daten ins Objekt schreiben
            oLV.oVermVerb.bA1 = f.Numi1.Tag
            oLV.oVermVerb.iA1 = f.Comi1.Tag
            oLV.oVermVerb.bA2 = f.Numi2.Tag
            oLV.oVermVerb.iA2 = f.Comi2.Tag
            oLV.oVermVerb.bA3 = f.Numi3.Tag
            oLV.oVermVerb.iA3 = f.Comi3.Tag
            oLV.oVermVerb.bA4 = f.Numi4.Tag
            oLV.oVermVerb.iA4 = f.Comi4.Tag
        End If
        f.Dispose()
        AssetButtonBeschriftung()
    End Sub

    Private Sub AssetButtonBeschriftung()
        Try
            ' The tick appears only when the four shares add up to exactly 100, for example
            ' 50+30+20+0. Any other sum shows the delete icon, and an error removes the image.
            If oLV.oVermVerb.bA1 + oLV.oVermVerb.bA2 + oLV.oVermVerb.bA3 + oLV.oVermVerb.bA4 = 100 Then
                but_Assets.Image = My.Resources.tick
            Else
                but_Assets.Image = My.Resources.DeleteHS
            End If
        Catch ex As Exception
            but_Assets.Image = Nothing
        End Try
    End Sub

#End Region

End Class
