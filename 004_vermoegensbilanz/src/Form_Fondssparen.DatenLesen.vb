' Loads a fund savings contract and its security into this form and its security-details subform,
' and computes the contract's market value, contributions, net outlay, gain and yield. Values come
' from the shared oFS object and are first placed in control Tag properties; TagToSTE then runs on
' this form's and the subform's oForm helpers once the Tags are assigned. The calculation methods
' pass their results to each other through those Tags, and a Tag of Double.MinValue marks a value
' that is missing. GesamtbetragRechnen must run before ErtragBerechnen and RenditeBerechnen,
' because both read the euro market value it produces. Depot details are read straight from the
' database, and a grid of sales is set up for display.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Frames
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraBars


Partial Public Class Form_Fondssparen
    Inherits System.Windows.Forms.Form

    Private Sub Daten_lesen(ByVal ID_MyVertrag As System.Guid, ByVal ID_MyWP As System.Guid)
        ' Only for a new contract with ActionTODO 1 are the takeover flag and security ID set on
        ' oFS, and this happens before Projektdaten_Laden is called.
        If AenderArt = M_Prog.eAenderArt.Neu And ActionTODO = 1 Then
            oFS.WPBeiNeuanlageVorhanden = True
            oFS.ID_WP_WPUebernahmeBeiNeu = ID_MyWP
        End If
        ' Fills oFS for the current mode and contract. All later reads of oFS.oVertrag, oVermVerb,
        ' oDetail and oWP depend on this call.
        oFS.Projektdaten_Laden(Me.AenderArt, Me.ID_Vertrag, Guid.Empty)
        ' Both statements after Then belong to the single-line If. A new contract takes its ID
        ' from oFS and, unless ActionTODO is 1, returns without filling any controls.
        If AenderArt = M_Prog.eAenderArt.Neu Then ID_Vertrag = oFS.ID_Vertrag : If ActionTODO <> 1 Then Exit Sub
        Try
            ' Contract, asset and detail values exist only for stored contracts, so a new contract
            ' skips straight to the security data.
            If AenderArt <> M_Prog.eAenderArt.Neu Then
                Dim oVertrag As cVertrag = oFS.oVertrag
                dtp_Vertragsende.Tag = oVertrag.Vertragsende
                txt_Memo.Tag = oVertrag.Memo
                chk_KontoAufgeloest.Tag = oVertrag.geloescht
                chk_KontoAufgeloest.Visible = oVertrag.geloescht
                oVertrag = Nothing

                Dim oVermVerb As cVermVerb = oFS.oVermVerb
                txt5Nominalbetrag.Tag = oVermVerb.Nominalbetrag
                lblwKurswertEuro.Tag = oVermVerb.WertAktuell
                comiVerwendung.Tag = oVermVerb.Verwendung
                ' The purpose text is followed by " | amount" only when a target amount is set
                ' (above Double.MinValue), and by " | date" only when a target date is set. With
                ' text "Car" and amount 5000 but no date, the result is "Car | " plus the
                ' formatted 5000.
                lbl_VerwendungText.Tag = oVermVerb.VerwendungText + IIf(oVermVerb.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(oVermVerb.Verw_ZielBetrag), "") _
                                         + IIf(oVermVerb.Verw_ZielDatum > Date.MinValue, " | " & oVermVerb.Verw_ZielDatum.ToShortDateString, "")

                ' IDDepot is assigned again from oDetail further down, so the oDetail value is the
                ' one that stays.
                Me.IDDepot = oVermVerb.idDepot

                ' A Res1 of "0" leaves the VL box unchecked, and any other value checks it. The
                ' Tag keeps the same flag.
                Me.chk_VL.Checked = IIf(oVermVerb.Res1 = "0", False, True)

                Me.chk_VL.Tag = IIf(oVermVerb.Res1 = "0", False, True)

                lblpRendite.Tag = oVermVerb.RenditeAktuell
                dtp_dAnteile.Tag = oVermVerb.Wertdatum
                oVermVerb = Nothing

                Dim oDetail As cDetailWertpapier = oFS.oDetail
                Me.IDDepot = oDetail.IDDepot
                Com_Portfolio.Tag = oDetail.Portfolio
                oDetail = Nothing
            End If

            'Hier die Daten lesen, die einmalig direkt aus dem WP gezogen werden.
            Dim oWP As cWP = oFS.oWP
            fWPDaten.lbl_ISIN.Tag = oWP.ISIN
            fWPDaten.txt_KennNr.Tag = oWP.KennNr
            fWPDaten.txt_Bezeichnung.Tag = oWP.Bezeichnung
            LabelW1.Text = oWP.waehrungskuerzel
            LabelW3.Text = oWP.waehrungskuerzel
            fWPDaten.LabelW3.Text = oWP.waehrungskuerzel
            fWPDaten.LabelW5.Text = oWP.waehrungskuerzel
            ' LandNr holds the currency number. When it is above zero, the foreign-currency value
            ' fields are shown further down.
            LandNr = oWP.wahrung

            fWPDaten.comzWaehrung.Tag = oWP.wahrung
            fWPDaten.comiWPArt.Tag = oWP.WPArt2
            fWPDaten.comiSicherheit.Tag = oWP.Risiko
            fWPDaten.comzLand.Tag = oWP.Region
            fWPDaten.ComzBranche.Tag = oWP.Branche
            fWPDaten.comzBoerse.Tag = oWP.Boerse

            fWPDaten.lbl_BoersenKZ1.Tag = oWP.BoersenKZ1
            fWPDaten.lbl_BoersenKZ2.Tag = oWP.BoersenKZ2

            fWPDaten.TxtpQSteuerP.Tag = oWP.Quellensteuersatz
            fWPDaten.txttErtragsdatum.Tag = oWP.Ertragsdatum
            fWPDaten.txtwDividende.Tag = oWP.Ertrag

            fWPDaten.txtwSteuerpflAnteil.Tag = oWP.SteuerpflichtigerAnteil


            fWPDaten.txt_Memo.Text = oWP.Notizen
            fWPDaten.txtswpkz1.Tag = oWP.WPKZ1
            fWPDaten.txtswpkz2.Tag = oWP.WPKZ2
            fWPDaten.txtswpkz3.Tag = oWP.WPKZ3

            Dim AAkt As Byte = oWP.ArtKursAktu
            ' An ArtKursAktu of 0 unchecks automatic price updates and any other value checks it.
            ' Only the value 1 has its URL settings parsed.
            If AAkt = 0 Then fWPDaten.chk_KursAktualisierung.Checked = False Else fWPDaten.chk_KursAktualisierung.Checked = True
            If oWP.ArtKursAktu = 1 Then
                ' The two stored halves are joined and split at "|". Part 0 is the URL template,
                ' part 1 is the text that comes before the price, and part 2 is the decimal flag
                ' ("1" means comma, anything else means point). With fewer than three parts the
                ' indexing throws, and the Catch below reports it.
                Dim strAKA As String = oWP.KursAktu1 & oWP.KursAktu2

                Dim Array() As String = strAKA.Split("|")
                Dim Wert As String = Array(0)

                ' Placeholders are swapped for the security's identifiers. For example, "q=#isin#"
                ' becomes "q=" followed by the ISIN.
                Wert = Wert.Replace("#isin#", oWP.ISIN)
                Wert = Wert.Replace("#kennnr#", oWP.KennNr)
                Wert = Wert.Replace("#symbol3#", oWP.WPKZ3)
                Wert = Wert.Replace("#symbol1#", oWP.WPKZ1)
                Wert = Wert.Replace("#symbol2#", oWP.WPKZ2)

                fWPDaten.Txt_UrlKursAkt.Tag = Wert
                fWPDaten.txt_TextVorKurs.Tag = Array(1)
                If Array(2) = "1" Then fWPDaten.rad_DezKomma.Checked = True Else fWPDaten.rad_DezPunkt.Checked = True
                If Array(2) = "1" Then fWPDaten.rad_DezKomma.Tag = True Else fWPDaten.rad_DezPunkt.Tag = True
            End If


            ' The information URL gets the same placeholder substitution as the price URL.
            Dim strURI As String = oWP.UrlWPInfo
            strURI = strURI.Replace("#isin#", oWP.ISIN)
            strURI = strURI.Replace("#kennnr#", oWP.KennNr)
            strURI = strURI.Replace("#symbol3#", oWP.WPKZ3)
            strURI = strURI.Replace("#symbol1#", oWP.WPKZ1)
            strURI = strURI.Replace("#symbol2#", oWP.WPKZ2)
            fWPDaten.Txt_UrlWPInfo.Tag = strURI


            lblpAktKurs.Tag = oWP.aktKurs
            lbldKursdatum.Tag = oWP.Kursdatum
            oWP = Nothing

            ' The foreign-value label and its currency label are only made visible here, never
            ' hidden.
            If LandNr > 0 Then
                lblwKursWertW.Visible = True
                LabelW3.Visible = True
            End If
            ' Runs after every Tag above has been assigned, first for this form and then for the
            ' subform.
            oForm.TagToSTE()
            fWPDaten.oForm.TagToSTE()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form Fondssparen, DatenEinlesen")
        End Try
    End Sub

    ''' <summary>
    ''' Reads a chosen security directly from the database into the subform. A security whose WPArt1
    ''' is not 2 is rejected with a message, and FormSchliessen is set so the caller can close the
    ''' form.
    ''' </summary>
    Private Sub WP_Daten_Einlesen(ByVal ID_WP1 As Object)
        Dim oWP As New cWP
        With oWP
            .DatenLesenAusDB(ID_WP1)

            If .WPArt1 <> 2 Then
                MessageBox.Show("Das gewählte Wertpapier wurde nicht als Fonds angelegt." & vbNewLine & "Bitte wählen Sie ein anderes Wertpapier.", "Datenübernahme", MessageBoxButtons.OK, MessageBoxIcon.Error)
                FormSchliessen = True : Exit Sub
            End If
            fWPDaten.lbl_ISIN.Tag = .ISIN
            fWPDaten.txt_KennNr.Tag = .KennNr
            fWPDaten.txt_Bezeichnung.Tag = .Bezeichnung
            LabelW1.Text = .waehrungskuerzel
            LabelW3.Text = .waehrungskuerzel
            fWPDaten.LabelW3.Text = .waehrungskuerzel

            fWPDaten.comzWaehrung.Tag = .wahrung
            lblpAktKurs.Tag = .aktKurs
            ' Unlike Daten_lesen, this stores display text with a "vom " prefix here rather than
            ' the date itself.
            lbldKursdatum.Tag = "vom " & .Kursdatum.ToShortDateString

            fWPDaten.comiSicherheit.Tag = .Risiko
            fWPDaten.comzLand.Tag = .Region
            fWPDaten.ComzBranche.Tag = .Branche
            fWPDaten.comzBoerse.Tag = .Boerse

            fWPDaten.lbl_BoersenKZ1.Tag = .BoersenKZ1
            fWPDaten.lbl_BoersenKZ2.Tag = .BoersenKZ2
            fWPDaten.comiWPArt.Tag = .WPArt2

            If .WPArt1 < 3 Then
                fWPDaten.TxtpQSteuerP.Tag = .Quellensteuersatz
                fWPDaten.txttErtragsdatum.Tag = .Ertragsdatum
                fWPDaten.txtwDividende.Tag = .Ertrag

                fWPDaten.txtwSteuerpflAnteil.Tag = .SteuerpflichtigerAnteil
            End If
            fWPDaten.txt_Memo.Text = .Notizen
            fWPDaten.txtswpkz1.Tag = .WPKZ1
            fWPDaten.txtswpkz2.Tag = .WPKZ2
            fWPDaten.txtswpkz3.Tag = .WPKZ3

            Dim WP_Infos1 As String = .UrlWPInfo
            WP_Infos1 = WP_Infos1.Replace("#isin#", .ISIN)
            WP_Infos1 = WP_Infos1.Replace("#kennnr#", .KennNr)
            WP_Infos1 = WP_Infos1.Replace("#symbol3#", .WPKZ3)
            WP_Infos1 = WP_Infos1.Replace("#symbol1#", .WPKZ1)
            WP_Infos1 = WP_Infos1.Replace("#symbol2#", .WPKZ2)

            fWPDaten.Txt_UrlWPInfo.Tag = WP_Infos1
        End With

        ' Only the subform's TagToSTE is run at this point.
        fWPDaten.oForm.TagToSTE()
        oWP = Nothing
    End Sub

    ''' <summary>
    ''' Builds the heading from the VL state, the description and the type text. With VL checked,
    ''' "Fund A" and type "Equity" it gives " VL Fondssparen : Fund A  (Equity)".
    ''' </summary>
    Private Sub UeberschriftSetzen()
        If chk_VL.Checked = True Then
            lbl_Uebs.Text = " VL Fondssparen : "
        Else
            lbl_Uebs.Text = " Fondssparen : "
        End If
        lbl_Uebs.Text &= fWPDaten.txt_Bezeichnung.Text & "  (" & fWPDaten.comiWPArt.Text & ")"
    End Sub

    ''' <summary>
    ''' Recalculates earnings and then yield whenever the quantity field loses focus.
    ''' </summary>
    Private Sub txtpNominalbetrag_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
txt5Nominalbetrag.Leave
        ErtragRechnen()
        RenditeBerechnen()
    End Sub

    Private Sub Kurswertrechnen()
    End Sub

    ''' <summary>
    ''' Validates both inputs and stops if either Tag is still Double.MinValue. The market value is
    ''' computed first because the earnings and yield steps read the euro value it sets.
    ''' </summary>
    Private Sub but_RechnerDepotstand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     but_rechnerDepotstand.Click
        oForm.Vali5NK(txt5Nominalbetrag)
        oForm.ValiProzent(lblpAktKurs)
        Try
            If txt5Nominalbetrag.Tag = Double.MinValue Or lblpAktKurs.Tag = Double.MinValue Then Exit Sub
            GesamtbetragRechnen()
            ErtragBerechnen()
            RenditeBerechnen()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A missing price becomes 0 and shows "0,00", so only a missing quantity prevents the
    ''' calculation. For example, 12.5 units at 80 give a foreign value of 1000, which
    ''' WaehrungToEuro converts using the security's exchange rate. Rounding to two places affects
    ''' only the displayed text, while the Tag keeps the unrounded product.
    ''' </summary>
    Private Sub GesamtbetragRechnen()

        oForm.Vali5NK(txt5Nominalbetrag)
        oForm.ValiProzent(lblpAktKurs)
        If lblpAktKurs.Tag = Double.MinValue Then lblpAktKurs.Tag = 0 : lblpAktKurs.Text = "0,00"
        ' Überprüfen, ob eine Eingabe vorliegt
        If Me.txt5Nominalbetrag.Tag = Double.MinValue Or lblpAktKurs.Tag = Double.MinValue Then
        Else : lblwKursWertW.Tag = Me.txt5Nominalbetrag.Tag * lblpAktKurs.Tag
            Me.lblwKursWertW.Text = FormatNumber(Class_KfmRechnen.KfmRunden(lblwKursWertW.Tag, 2))
            lblwKurswertEuro.Tag = Class_KfmRechnen.WaehrungToEuro(lblwKursWertW.Tag, oFS.oWP.waehrungskurs)
            lblwKurswertEuro.Text = FormatNumber(lblwKurswertEuro.Tag)
        End If
    End Sub

    ''' <summary>
    ''' Adds up the net proceeds of sales dated on or before the valuation date. With sales of 300
    ''' on 1 March and 200 on 1 June, and a valuation date of 15 April, the result is 300.
    ''' </summary>
    Private Function SummeAllerVerkaeufe() As Double
        Dim dblReturn As Double = 0
        For Each row As DataRow In oFS.oTVerkaeufe.Get_DT.Rows
            If row("dat_Datum") <= dtp_dAnteile.Value Then
                dblReturn = dblReturn + row("wae_Netto")
            End If
        Next
        Return dblReturn
    End Function
    ''' <summary>
    ''' Net outlay is the contributions up to the valuation date minus the sales proceeds. Gain is
    ''' the euro market value minus the net outlay. For example, paying in 5000 and selling for 1000
    ''' gives a net outlay of 4000, so a value of 4500 yields 500, and a value of 3500 yields -500,
    ''' shown in red.
    ''' </summary>
    Private Sub ErtragBerechnen()
        lblwEinbezahlt.Tag = oFS.SummeDerBeitraegeBisHeute(Me.dtp_dAnteile.Value)
        Me.lblwEinbezahlt.Text = FormatNumber(lblwEinbezahlt.Tag)
        lblwErloes.Tag = SummeAllerVerkaeufe()
        Me.lblwErloes.Text = FormatNumber(lblwErloes.Tag)
        lblwNettoaufwand.Tag = lblwEinbezahlt.Tag - lblwErloes.Tag
        Me.lblwNettoaufwand.Text = FormatNumber(lblwNettoaufwand.Tag)
        Me.labelInsgesEinbezahltBis.Text = "bis " & Me.dtp_dAnteile.Value.ToShortDateString
        ' Wenn Nettoaufwand gültig, dann kann auch ErtragGesamt vorhanden sein
        oForm.ValiBetrag(lblwNettoaufwand)
        oForm.ValiBetrag(lblwKurswertEuro)

        lblwErtragGesamt.ForeColor = SystemColors.WindowText
        ' Each input must be present (not Double.MinValue). Otherwise the gain is cleared and its
        ' Tag is set to the missing marker.
        If lblwEinbezahlt.Tag <> Double.MinValue And lblwErloes.Tag <> Double.MinValue And lblwKurswertEuro.Tag <> Double.MinValue And IsNumeric(lblwEinbezahlt.Tag) And IsNumeric(lblwKurswertEuro.Tag) Then
            Try
                lblwErtragGesamt.Tag = lblwKurswertEuro.Tag - lblwNettoaufwand.Tag
                lblwErtragGesamt.Text = FormatNumber(lblwErtragGesamt.Tag)
                If lblwErtragGesamt.Tag < 0 Then lblwErtragGesamt.ForeColor = Color.Red
            Catch ex As Exception
                lblwErtragGesamt.Tag = Double.MinValue
                lblwErtragGesamt.Text = ""
            End Try
        Else
            lblwErtragGesamt.Tag = Double.MinValue
            lblwErtragGesamt.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' Yield comes from oFS.Effektivzins_ermitteln, using the valuation date and the euro value
    ''' parsed from the label text, which is the formatted display value rather than the Tag. A
    ''' non-numeric value or a Double.MinValue result clears the field.
    ''' </summary>
    Private Sub RenditeBerechnen()
        If Not IsNumeric(lblwKurswertEuro.Text) Then lblpRendite.Tag = Double.MinValue : lblpRendite.Text = "" : Exit Sub
        Dim dRendite As Double = oFS.Effektivzins_ermitteln(dtp_dAnteile.Value, CDbl(lblwKurswertEuro.Text))
        If dRendite = Double.MinValue Then lblpRendite.Tag = Double.MinValue : lblpRendite.Text = "" : Exit Sub
        lblpRendite.Tag = dRendite
        ' The "#0.00#" format shows two or three decimals: 4.5 becomes "4.50" and 4.1234 becomes
        ' "4.123".
        lblpRendite.Text = Format(lblpRendite.Tag, "#0.00#")
    End Sub

    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
comiVerwendung.SelectedIndexChanged
        ' Ignores selection changes while lists are being loaded.
        If bListenLaden = True Then Exit Sub
        Dim Verwendung As Object = Me.comiVerwendung.SelectedValue
        ' Purpose 3 shows the free text and the details button, and narrows the combo box from 240
        ' to 190.
        If Verwendung = 3 Then
            lbl_VerwendungText.Visible = True
            but_VwzDetails.Visible = True
            comiVerwendung.Width = 190
        Else
            lbl_VerwendungText.Visible = False
            but_VwzDetails.Visible = False
            comiVerwendung.Width = 240
        End If
    End Sub

    Private Sub but_VwzDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_VwzDetails.Click
        Dim oForm As New Form_VerwZweckDetails
        ' Opens the details dialog with the current purpose data and today's contributions. After
        ' Aufruf returns, the dialog's values are written back to oFS.oVermVerb and the label is
        ' rebuilt in the same format used by Daten_lesen.
        Dim AktWert As Double = oFS.BeitraegeHeute()
        oForm.Aufruf(oFS.oVermVerb.Bezeichnung, oFS.oVermVerb.WertAktuell, "", AktWert, oFS.oVermVerb.VerwendungText, oFS.oVermVerb.Verw_ZielBetrag, oFS.oVermVerb.Verw_ZielDatum, oFS.oVermVerb.Memo)
        With oFS.oVermVerb
            .VerwendungText = oForm.Verwendung
            .Verw_ZielDatum = oForm.ZielDatum
            .Verw_ZielBetrag = oForm.ZielBetrag
            .Memo = oForm.Memo
            Me.lbl_VerwendungText.Text = .VerwendungText + IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag), "") _
                                         + IIf(.Verw_ZielDatum > Date.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
        End With

        oForm.Dispose()
    End Sub

    Private Sub chk_VL_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
chk_VL.CheckedChanged
        ' Unchecking VL hides the locked-until date and resets its Tag to Date.MinValue. Checking
        ' it only shows the date again. The heading is refreshed in both cases.
        If chk_VL.Checked = False Then
            Me.Label_gesperrtBis.Visible = False
            Me.dtp_Vertragsende.Visible = False
            dtp_Vertragsende.Text = ""
            dtp_Vertragsende.Tag = Date.MinValue
        Else
            Me.Label_gesperrtBis.Visible = True
            Me.dtp_Vertragsende.Visible = True
        End If
        UeberschriftSetzen()
    End Sub

    ''' <summary>
    ''' Does nothing without a depot ID. The query joins the depot contract to its partner, using
    ''' the Jet/ACE GUID literal syntax.
    ''' </summary>
    Private Sub DepotDatenLesen()
        If IDDepot = Guid.Empty Then Exit Sub
        Dim sql As String = " SELECT Vertrag.ID, Vertragspartner.txt_Firma1, Vertrag.txt_Vertragsnummer, Vertrag.byt_Vertragseigner " & _
                            " FROM   (Vertrag INNER JOIN         Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID) " & _
                            " WHERE  (Vertrag.ID ={Guid {" & IDDepot.ToString & "}})"
        ' The scalar result is the first column, the contract ID, and replaces IDDepot when
        ' something is returned.
        Dim ID_VertragO As Object = Class_DBCmd.DB_Scalar(sql, M_Prog.oDB.Conn)
        If Not ID_VertragO Is Nothing Then IDDepot = ID_VertragO
        Dim command As OleDb.OleDbCommand = New OleDb.OleDbCommand(sql, M_Prog.oDB.Conn)
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            M_Prog.oDB.Conn.Open()
            ' CloseConnection closes the explicitly opened connection together with the reader.
            ' SingleRow is used because the ID is unique.
            dr = command.ExecuteReader(CommandBehavior.SingleRow Or CommandBehavior.CloseConnection)
            dr.Read()
            Me.IDDepot = dr("ID")

            Me.bVertragseigner = dr("byt_Vertragseigner")
            LabelDepotNr.Text = dr("txt_Vertragsnummer") + " " + dr("txt_Firma1")
            ' The owner byte is resolved to a name through oPersonen, and the depot label combines
            ' the contract number with the partner's company name.
            lbl_Inhaber.Text = M_Prog.oPersonen.Get_Name(bVertragseigner)

            sql = "Select Vertragspartner.txt_Firma1"
            sql &= " FROM (Vertrag INNER JOIN Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID)"
            sql &= " WHERE Vertrag.ID = {Guid {" & IDDepot.ToString & "}}"
            ID_VertragO = Class_DBCmd.DB_Scalar(sql, M_Prog.oDB.Conn)
            ' A DBNull company name leaves the fund company label empty.
            If Not IsDBNull(ID_VertragO) Then lbl_Fondsgesellschaft.Text = ID_VertragO.ToString Else lbl_Fondsgesellschaft.Text = ""
            dr.Close()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form Fondssparen, DepotDatenLesen")
        Finally
            ' Closes the reader and the connection on any path, including errors, if they are
            ' still open.
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Every existing column is hidden first, and then only date, description and net amount are
    ''' shown and formatted. Turning off AutoGenerateColumns means the named columns must already
    ''' exist on the grid. Rows are sorted by date, oldest first.
    ''' </summary>
    Private Sub DGV_V_einrichten()
        With DGV_V
            .MultiSelect = False

            .AutoGenerateColumns = False

            Dim Spalte As DataGridViewColumn
            For Each Spalte In .Columns
                Spalte.Visible = False
            Next

            ' Datum
            With .Columns("dat_Datum")
                .DisplayIndex = 1
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Datum"
                .SortMode = DataGridViewColumnSortMode.Automatic
                .DefaultCellStyle.Format = "dd.MM.yyyy"
            End With
            'Bezeichnung
            With .Columns("txt_Bezeichnung")
                .DisplayIndex = 2
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bezeichnung"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            ' Nettobetrag
            With .Columns("wae_Netto")
                .DisplayIndex = 3
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Nettoertrag €"
            End With

            .Sort(.Columns("dat_Datum"), System.ComponentModel.ListSortDirection.Ascending)

        End With
    End Sub

#Region "Verkäufe"


    ''' <summary>
    ''' The context-menu entries forward to the button handlers, so both paths run the same code.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        but_Neu_Click(sender, e)
    End Sub

    Private Sub ÄndernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÄndernToolStripMenuItem.Click
        but_aendern_Click(sender, e)
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        but_Raten_Loeschen_Click(sender, e)
    End Sub
#End Region

End Class
