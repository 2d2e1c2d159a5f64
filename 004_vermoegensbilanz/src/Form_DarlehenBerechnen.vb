''' <summary>
''' Derives the dependent figures of a property loan from the loan amount, a discount and two fees
''' (each given as amount or percent), the interest rate and, depending on the loan type, either the
''' periodic rate and initial repayment percentage or the interest per period. Each value is kept
''' twice: as display Text and as numeric Tag. Validating handlers recompute a pair's partner at
''' once. ModifiedChanged handlers note in the jn flags which side the user typed, and
''' Startwerte_NeuBerechnen follows those flags when the loan amount changes. OK runs MyValidierung,
''' sets Result and hides the form so the caller can read Get_Result.
''' </summary>
Public Class Form_DarlehenBerechnen
    '--------------------
    'Datenfelder 
    '--------------------
    Private Result As M_Prog.eAenderArt = eAenderArt.Abbruch ' Rückgabeparameter
    ''' <summary>
    ''' Helper bound to this form; used for startup, small-screen layout, STEtoTag and the FeldInfo
    ''' pop-ups.
    ''' </summary>
    Private oForm As New Class_Fenster(Me)
    '-- für Berechnung:
    Private jnAnfTilg_Ann As Boolean ' true = Anfangstilgung Prozentsatz, False = Annuität
    ''' <summary>
    ''' Set by the ModifiedChanged handlers of txtpDisagioP and txtwDisagio. When the loan amount
    ''' changes, Startwerte_NeuBerechnen keeps the side named here and recomputes the other side.
    ''' </summary>
    Private jnDisagio As Boolean ' true = Disagio Prozentsatz, False = Disagiobetrag
    ''' <summary>
    ''' Same rule as jnDisagio, applied to the fee 1A pair txtpGebuehrP1A/txtwGebuehr1A.
    ''' </summary>
    Private jnGebuehr1 As Boolean ' true = Gebühr Prozentsatz, False = Gebührenbetrag
    ''' <summary>
    ''' Same rule as jnDisagio, applied to the fee 1B pair txtpGebuehrP1B/txtwGebuehr1B.
    ''' </summary>
    Private jnGebuehr2 As Boolean ' true = Gebühr Prozentsatz, False = Gebührenbetrag
    ''' <summary>
    ''' True until the Shown event finishes, so com_StartIntervall_SelectedIndexChanged skips
    ''' recalculation while the combos are filled during construction.
    ''' </summary>
    Private Start As Boolean = True   'Neu
    ''' <summary>
    ''' Passed unchanged as the method argument to Class_KfmRechnen.Zins in every interest
    ''' calculation. This form never assigns it, so any value other than 0 can only come from
    ''' outside through the Public field.
    ''' </summary>
    Public ZBM As Byte = 0 ' Zinsberechnungsmethode: siehe Prozedur: Zinsen_Rechnen
    '--------------------

    Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        '--------------------------
        oForm.FormStarten()
        '--------------------------
        Me.BackColor = Color.WhiteSmoke
        ' The combos are filled before the form is shown; any index change on comiStartIntervall
        ' during this call is ignored because Start is still True.
        Listen_laden() 'Befüllung der Combos
        oForm.ForSmallScreens(True)
    End Sub

    ''' <summary>
    ''' Runs once the form is visible. A non-empty loan amount means values were loaded, so the
    ''' derived percentages and the rate are brought up to date; a new entry starts blank and is
    ''' left alone. Start is cleared last so that later interval changes trigger recalculation.
    ''' </summary>
    Private Sub Form_DarlehenBerechnen_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        '-----------------------------------------------------------------------
        'wenn Neuanlage dann keine RestlicheDatenBerechnen()
        If txtwStartwert.Text <> "" Then RestlicheDatenBerechnen()
        HinweisErsteRate()
        Start = False
    End Sub
    
    ''' <summary>
    ''' Recomputes every derived value after loading: discount and fee percentages, payout amount
    ''' and percent, and, depending on the loan type, either the initial repayment percentage or the
    ''' interest per period. Amounts and the rate are treated as the given side here, whatever the
    ''' jn flags say.
    ''' </summary>
    Private Sub RestlicheDatenBerechnen()
        'Akt Memberdaten : Decimals ==> Memberdaten, die Dates sind, bleiben unverändert!
        oForm.STEtoTag()
        ' Any failing step is skipped and the next line runs, so one bad field still leaves the
        ' others computed; the handler is switched off again at the end.
        On Error Resume Next
        ' Disagio: ----------------------------------------
        '  Betrag: ist immer S o l l eingabe
        If txtwDisagio.Tag = C_DBNull Then txtwDisagio.Text = "0" : txtwDisagio.Tag = 0
        If txtwDisagio.Tag <> C_DBNull Then
            ' Discount percent = discount × 100 / loan amount, kept to 6 decimals in Tag and shown
            ' with 3: a discount of 4,000 on 200,000 gives 2.
            txtpDisagioP.Tag = Class_KfmRechnen.KfmRunden((txtwDisagio.Tag * 100 / txtwStartwert.Tag), 6)
            txtpDisagioP.Text = Format(txtpDisagioP.Tag, "#0.000")
        End If
        'Auszahlungsbetrag:
        lblwAuszahlung.Tag = txtwStartwert.Tag - txtwDisagio.Tag
        ' The payout Tag just set is the loan amount minus the discount, e.g. 200,000 − 4,000 =
        ' 196,000; the payout percentage below then comes to 98.
        lblwAuszahlung.Text = FormatNumber(lblwAuszahlung.Tag, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        'Auszahlung %
        txtpAuszahlungP.Tag = Class_KfmRechnen.KfmRunden((lblwAuszahlung.Tag * 100 / txtwStartwert.Tag), 6)
        txtpAuszahlungP.Text = Format(txtpAuszahlungP.Tag, "#0.000")

        ' Gebühr 1A: -------------------------------------
        If txtwGebuehr1A.Tag = C_DBNull = True Then txtwGebuehr1A.Text = "0" : txtwGebuehr1A.Tag = 0 : txtpGebuehrP1A.Text = "" : txtpGebuehrP1A.Tag = C_DBNull
        '  Betrag: ist nie Soll / immer Haben, nur Info
        If txtwGebuehr1B.Tag = C_DBNull Then txtwGebuehr1B.Text = "0" : txtwGebuehr1B.Tag = 0 : txtpGebuehrP1B.Text = "" : txtpGebuehrP1B.Tag = C_DBNull
        '   Prozentsatz
        If txtwGebuehr1A.Tag <> C_DBNull Then
            ' Fee percentages use the same formula as the discount: fee × 100 / loan amount, e.g.
            ' a fee of 1,000 on 200,000 gives 0.5.
            txtpGebuehrP1A.Tag = Class_KfmRechnen.KfmRunden((txtwGebuehr1A.Tag * 100 / txtwStartwert.Tag), 6)
            txtpGebuehrP1A.Text = Format(txtpGebuehrP1A.Tag, "#0.000")
        End If
        ' Gebühr 1B: -------------------------------------
        '   Prozentsatz
        If txtwGebuehr1B.Tag <> C_DBNull Then
            txtpGebuehrP1B.Tag = Class_KfmRechnen.KfmRunden((txtwGebuehr1B.Tag * 100 / txtwStartwert.Tag), 6)
            txtpGebuehrP1B.Text = Format(txtpGebuehrP1B.Tag, "#0.000")
        End If

        '''' nur bei Annuitätendarlehen: -------------------------------------
        If comiDarlTyp.SelectedValue = 301010000 Then
            ' Annuity type (301010000) only. The periodic rate is turned into a yearly amount, and
            ' the initial repayment percentage is that amount's share of the loan in percent minus
            ' the interest rate. Example: a yearly amount of 12,000 on 200,000 at 3.5 % gives
            ' 12,000 × 100 / 200,000 = 6, minus 3.5 = 2.5.
            If txtwStartAnnuitaet.Tag <> C_DBNull Then
                Dim Jahresbetrag As Double = Get_JaehrlicherBetrag(txtwStartAnnuitaet.Tag, GetIntervallNr(comiStartIntervall.Text))
                'Anfangstilgung:
                txtpAnfangstilgungP1.Tag = Class_KfmRechnen.KfmRunden((Jahresbetrag * 100 / txtwStartwert.Tag), 5)
                txtpAnfangstilgungP1.Tag -= txtpStartzinssatz.Tag
                txtpAnfangstilgungP1.Text = Format(txtpAnfangstilgungP1.Tag, "#0.000")
            End If
        End If
        '''' nur bei Festdarlehen: -------------------------------------
        If comiDarlTyp.SelectedValue = 301020000 Then
            'Annuität/Zins :
            txtwStartAnnuitaet.Tag = Class_KfmRechnen.Zins(ZBM, txtwStartwert.Tag, txtpStartzinssatz.Tag, New Date(2001, 12, 31), New Date(2002, 12, 31))
            ' For the Festdarlehen type (301020000) the rate field holds interest instead. The
            ' result of Class_KfmRechnen.Zins for the fixed one-year span in the line above is
            ' divided by 12 and multiplied by the interval number, e.g. 7,000 / 12 × 3 = 1,750.00.
            txtwStartAnnuitaet.Tag = Class_KfmRechnen.KfmRunden((txtwStartAnnuitaet.Tag / 12) * GetIntervallNr(comiStartIntervall.Text), 2)
            'Anzeige:
            txtwStartAnnuitaet.Text = FormatNumber(txtwStartAnnuitaet.Tag, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        End If
        'Fehlerbehandlung ausschalten
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Loads categories and lists from the database and fills the three combos. The interest-method
    ''' combo is enabled only long enough to be filled and set to its first entry, then locked, so
    ''' the user cannot change it.
    ''' </summary>
    Private Sub Listen_laden()
        '-------------------------------------------------
        Dim DPL_Kategorie As New cListenKategorie
        Dim DPL_Liste As cListen
        '-------------------------
        'Kategorien aus DB lesen:
        DPL_Kategorie.FuellenAusDB()
        'Listen aus DB lesen:
        DPL_Liste = New cListen
        DPL_Liste.FuellenAusDB()
        '--------------------------------
        ' Darlehensart
        DPL_Kategorie.ComboFuellen_Listen(comiDarlTyp, "Immobiliendarlehen", "byt_Dialog=101", False)
        ' Intervall
        DPL_Liste.ComboFuellen_Listen(comiStartIntervall, "IntervalloW", False)
        ' Zinsberechnungsart
        comiZinsberechnungsart.Enabled = True
        DPL_Liste.ComboFuellen_Listen(comiZinsberechnungsart, "Zinsberechnungsart", False)
        comiZinsberechnungsart.SelectedIndex = 0
        comiZinsberechnungsart.Enabled = False

        '--
        DPL_Liste = Nothing
        DPL_Kategorie = Nothing
    End Sub
#Region "--- Textfelder ----"
#Region "Auszahlungsbetrag bzw. %"
    ''' <summary>
    ''' Handles an entered payout percentage: payout = loan amount × percent / 100, then discount =
    ''' loan amount − payout, and the discount percent follows from that. Example: 98 % of 200,000
    ''' gives a payout of 196,000, a discount of 4,000 and 2 %. Each step has its own Try, so a
    ''' failing step blanks only its own field.
    ''' </summary>
    Private Sub txt_AuszahlungP_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtpAuszahlungP.Validating '- % Auszahlung
        ' Rejects non-numbers and values outside 1–100 and keeps focus in the box via e.Cancel. An
        ' empty box passes, and the next line then leaves all other fields untouched.
        If Not (PruefeZahlA(txtpAuszahlungP, 1, 100, False)) Then e.Cancel = True : Exit Sub
        If txtpAuszahlungP.Text = "" Then Exit Sub
        Dim oHinweis As Exception
        '-----------------------------
        'Auszahlungsbetrag:
        Try
            ' Uses the Text of the loan amount rather than its Tag, so the current entry counts; a
            ' non-numeric text throws and ends in the Catch.
            lblwAuszahlung.Tag = Class_KfmRechnen.KfmRunden(txtwStartwert.Text * txtpAuszahlungP.Text / 100, 2)
            lblwAuszahlung.Text = Format(lblwAuszahlung.Tag, "n") 'Anzeige Betrag
        Catch oHinweis
            lblwAuszahlung.Text = ""
            lblwAuszahlung.Tag = Nothing
        End Try
        'immer:
        'Disagio-Betrag:
        Try
            txtwDisagio.Tag = CDbl(txtwStartwert.Text) - lblwAuszahlung.Tag
            txtwDisagio.Text = Format(txtwDisagio.Tag, "n")
        Catch oHinweis
            txtwDisagio.Text = ""
            txtwDisagio.Tag = Nothing
        End Try
        'Disagio-%:
        Try
            txtpDisagioP.Tag = Class_KfmRechnen.KfmRunden(txtwDisagio.Tag * 100 / CDbl(txtwStartwert.Text), 2)
            txtpDisagioP.Text = Format(txtpDisagioP.Tag, "#0.000")
        Catch oHinweis
            txtpDisagioP.Text = ""
            txtpDisagioP.Tag = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Handles an entered discount amount (0 to 1,000,000): its percentage, the payout and the
    ''' payout percentage follow from it and the loan amount. On failure the percentage Tag gets
    ''' DBNull and the payout fields get Nothing.
    ''' </summary>
    Private Sub txt_Disagio_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtwDisagio.Validating  ' Disagio in Euro
        If Not (PruefeZahlA(txtwDisagio, 0, 1000000, False)) Then e.Cancel = True : Exit Sub
        If txtwDisagio.Text = "" Then Exit Sub
        Dim oHinweis As Exception
        '-----------------------------
        'Disagio-%:
        Try
            txtpDisagioP.Tag = Class_KfmRechnen.KfmRunden(txtwDisagio.Text * 100 / CDbl(txtwStartwert.Text), 6)
            txtpDisagioP.Text = Format(txtpDisagioP.Tag, "#0.000")
        Catch oHinweis
            txtpDisagioP.Tag = DBNull.Value
            txtpDisagioP.Text = ""
        End Try
        'Auszahlungsbetrag:
        Try
            lblwAuszahlung.Tag = CDbl(txtwStartwert.Text) - CDbl(txtwDisagio.Text)
            lblwAuszahlung.Text = Format(lblwAuszahlung.Tag, "n")
        Catch oHinweis
            lblwAuszahlung.Text = ""
            lblwAuszahlung.Tag = Nothing
        End Try
        'Auszahlung %
        Try
            txtpAuszahlungP.Tag = Class_KfmRechnen.KfmRunden((lblwAuszahlung.Tag * 100 / CDbl(txtwStartwert.Text)), 2)
            txtpAuszahlungP.Text = Format(txtpAuszahlungP.Tag, "#0.000")
        Catch oHinweis
            txtpAuszahlungP.Text = ""
            txtpAuszahlungP.Tag = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Handles an entered discount percentage (0–100): discount = loan amount × percent / 100,
    ''' rounded to 2 places, e.g. 200,000 × 2.5 / 100 = 5,000. Payout and payout percent then follow
    ''' as in txt_Disagio_Validating.
    ''' </summary>
    Private Sub txt_DisagioP_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtpDisagioP.Validating
        If Not (PruefeZahlA(txtpDisagioP, 0, 100, False)) Then e.Cancel = True : Exit Sub
        If txtpDisagioP.Text = "" Then Exit Sub
        Dim oHinweis As Exception
        '-----------------------------
        'Disagio:
        Try
            txtwDisagio.Tag = Class_KfmRechnen.KfmRunden((CDbl(txtwStartwert.Text) * CDbl(txtpDisagioP.Text) / 100), 2)
            txtwDisagio.Text = Format(txtwDisagio.Tag, "n")
        Catch oHinweis
            txtwDisagio.Text = ""
            txtwDisagio.Tag = Nothing
        End Try
        'Auszahlungsbetrag:
        Try
            ' Reads the discount back from its freshly formatted Text. If the step above failed,
            ' that Text is empty, CDbl throws, and the payout is blanked as well.
            lblwAuszahlung.Tag = CDbl(txtwStartwert.Text) - CDbl(txtwDisagio.Text)
            lblwAuszahlung.Text = Format(lblwAuszahlung.Tag, "n")
        Catch oHinweis
            lblwAuszahlung.Text = ""
            lblwAuszahlung.Tag = Nothing
        End Try
        'Auszahlung %
        Try
            txtpAuszahlungP.Tag = Class_KfmRechnen.KfmRunden((lblwAuszahlung.Tag * 100 / CDbl(txtwStartwert.Text)), 2)
            txtpAuszahlungP.Text = Format(txtpAuszahlungP.Tag, "#0.000")
        Catch oHinweis
            txtpAuszahlungP.Text = ""
            txtpAuszahlungP.Tag = Nothing
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Typing in the percentage box makes the percentage the given side (jnDisagio = True) and
    ''' clears the amount box's Modified flag, so the pair does not stay marked as edited on both
    ''' sides.
    ''' </summary>
    Private Sub txt_DisagioP_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpDisagioP.ModifiedChanged
        If txtpDisagioP.Modified Then jnDisagio = True : txtwDisagio.Modified = False 'Disagio Prozentsatz
    End Sub
    ''' <summary>
    ''' Mirror of the handler above: typing in the amount box makes the amount the given side.
    ''' </summary>
    Private Sub txt_Disagio_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwDisagio.ModifiedChanged
        If txtwDisagio.Modified Then jnDisagio = False : txtpDisagioP.Modified = False 'Disagio-Betrag
    End Sub
#Region "Gebühr Teil 1"
    ''' <summary>
    ''' Handles an entered fee 1A amount (0 to 1,000,000). Only its percentage is derived; the fees
    ''' never change the payout fields.
    ''' </summary>
    Private Sub txt_Gebuehr1A_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtwGebuehr1A.Validating
        If Not (PruefeZahlA(txtwGebuehr1A, 0, 1000000, False)) Then e.Cancel = True : Exit Sub
        If txtwGebuehr1A.Text = "" Then Exit Sub
        Dim oHinweis As Exception
        '-----------------------------
        'Gebühr-%:
        Try
            txtpGebuehrP1A.Tag = Class_KfmRechnen.KfmRunden(CDbl(txtwGebuehr1A.Text) * 100 / CDbl(txtwStartwert.Text), 6)
            txtpGebuehrP1A.Text = Format(txtpGebuehrP1A.Tag, "#0.000")
        Catch oHinweis
            txtpGebuehrP1A.Tag = DBNull.Value
            txtpGebuehrP1A.Text = ""
        End Try
    End Sub
    ''' <summary>
    ''' Handles an entered fee 1A percentage (0–100): amount = loan amount × percent / 100, rounded
    ''' to 2 places, e.g. 1 % of 200,000 = 2,000.00.
    ''' </summary>
    Private Sub txt_GebuehrP1A_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtpGebuehrP1A.Validating
        If Not (PruefeZahlA(txtpGebuehrP1A, 0, 100, False)) Then e.Cancel = True : Exit Sub
        If txtpGebuehrP1A.Text = "" Then Exit Sub
        Dim oHinweis As Exception
        '-----------------------------
        'Gebühr:
        Try
            txtwGebuehr1A.Tag = Class_KfmRechnen.KfmRunden(CDbl(txtwStartwert.Text) * CDbl(txtpGebuehrP1A.Text) / 100, 2)
            txtwGebuehr1A.Text = Format(txtwGebuehr1A.Tag, "n")
        Catch oHinweis
            txtwGebuehr1A.Text = ""
            txtwGebuehr1A.Tag = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same flag handling as the discount pair: the last edited side of fee 1A becomes the given
    ''' one for Startwerte_NeuBerechnen.
    ''' </summary>
    Private Sub txt_GebuehrP1A_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpGebuehrP1A.ModifiedChanged
        If txtpGebuehrP1A.Modified Then jnGebuehr1 = True : txtwGebuehr1A.Modified = False
    End Sub
    Private Sub txt_Gebuehr1A_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwGebuehr1A.ModifiedChanged
        If txtwGebuehr1A.Modified Then jnGebuehr1 = False : txtpGebuehrP1A.Modified = False
    End Sub
#End Region
#Region "Gebühr Teil 2"
    ''' <summary>
    ''' The fee 1B handlers repeat the fee 1A logic field for field, with jnGebuehr2 as their flag.
    ''' </summary>
    Private Sub txt_Gebuehr1B_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtwGebuehr1B.Validating
        If Not (PruefeZahlA(txtwGebuehr1B, 0, 1000000, False)) Then e.Cancel = True : Exit Sub
        If txtwGebuehr1B.Text = "" Then Exit Sub
        Dim oHinweis As Exception
        '-----------------------------
        'Gebühr-%:
        Try
            txtpGebuehrP1B.Tag = Class_KfmRechnen.KfmRunden(CDbl(txtwGebuehr1B.Text) * 100 / CDbl(txtwStartwert.Text), 6)
            txtpGebuehrP1B.Text = Format(txtpGebuehrP1B.Tag, "#0.000")
        Catch oHinweis
            txtpGebuehrP1B.Tag = DBNull.Value
            txtpGebuehrP1B.Text = ""
        End Try
    End Sub
    Private Sub txt_GebuehrP1B_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtpGebuehrP1B.Validating
        If Not (PruefeZahlA(txtpGebuehrP1B, 0, 100, False)) Then e.Cancel = True : Exit Sub
        If txtpGebuehrP1B.Text = "" Then Exit Sub
        Dim oHinweis As Exception
        '-----------------------------
        'Gebühr:
        Try
            txtwGebuehr1B.Tag = Class_KfmRechnen.KfmRunden(CDbl(txtwStartwert.Text) * CDbl(txtpGebuehrP1B.Text) / 100, 2)
            txtwGebuehr1B.Text = Format(txtwGebuehr1B.Tag, "n")
        Catch oHinweis
            txtwGebuehr1B.Text = ""
            txtwGebuehr1B.Tag = Nothing
        End Try
    End Sub
    Private Sub txt_GebuehrP1B_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpGebuehrP1B.ModifiedChanged
        If txtpGebuehrP1B.Modified Then jnGebuehr2 = True : txtwGebuehr1B.Modified = False
    End Sub
    Private Sub txt_Gebuehr1B_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwGebuehr1B.ModifiedChanged
        If txtwGebuehr1B.Modified Then jnGebuehr2 = False : txtpGebuehrP1B.Modified = False
    End Sub
#End Region
#Region "Anfangstilgung / Annuität"
    ''' <summary>
    ''' Handles an entered initial repayment percentage (0.95–99). Yearly amount = loan amount ×
    ''' (interest rate + repayment %) / 100, and the periodic rate = yearly amount / 12 × interval
    ''' number. Example: 200,000 × (3.5 + 2) / 100 = 11,000; with interval number 3 that is
    ''' 2,750.00. Any failure sets the rate to 0.
    ''' </summary>
    Private Sub txt_AnfangstilgungP1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtpAnfangstilgungP1.Validating
        If Not (PruefeZahlA(txtpAnfangstilgungP1, 0.95, 99, False)) Then e.Cancel = True : Exit Sub
        If txtpAnfangstilgungP1.Text = "" Then Exit Sub
        Dim oHinweis As Exception
        ' Holds the yearly amount before it is split into periods. The repayment Tag used for it
        ' was set from the typed text by PruefeZahlA just above.
        Dim Annuitaet As Double
        '-----------------------------
        ' bei Annuitätendarlehen: -------------------------------------
        Try
            '-- Annuität:
            Annuitaet = CDbl(txtwStartwert.Text) * (CDbl(txtpStartzinssatz.Text) + txtpAnfangstilgungP1.Tag) / 100

            Class_KfmRechnen.KfmRunden(Annuitaet, 2)
            '-- Kopie anlegen:
            txtwStartAnnuitaet.Tag = Class_KfmRechnen.KfmRunden(Annuitaet / 12 * GetIntervallNr(comiStartIntervall.Text), 2)
            txtwStartAnnuitaet.Text = Format(txtwStartAnnuitaet.Tag, "n") 'Anzeige Betrag
        Catch oHinweis
            ' A failed calculation shows 0 rather than leaving the rate empty.
            txtwStartAnnuitaet.Text = 0 : txtwStartAnnuitaet.Tag = 0
        End Try
    End Sub
    ''' <summary>
    ''' Handles an entered periodic rate (1 to 10,000,000), the reverse of the handler above.
    ''' Get_JaehrlicherBetrag turns the rate into a yearly amount, its share of the loan amount is
    ''' taken in percent to 5 decimals, and the interest rate is subtracted. Errors are swallowed
    ''' and leave the percentage as it was.
    ''' </summary>
    Private Sub txt_StartAnnuitaet_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtwStartAnnuitaet.Validating
        If Not (PruefeZahlA(txtwStartAnnuitaet, 1, 10000000, False)) Then e.Cancel = True : Exit Sub
        If txtwStartAnnuitaet.Text = "" Then Exit Sub
        Dim oHinweis As Exception
        Dim Jahresbetrag As Double
        '- Annuität:
        Try
            '- Kopie bearbeiten:
            txtwStartAnnuitaet.Tag = CDbl(txtwStartAnnuitaet.Text)
            '- Anfangstilgung:
            Jahresbetrag = Get_JaehrlicherBetrag(txtwStartAnnuitaet.Tag, GetIntervallNr(comiStartIntervall.Text))
            txtpAnfangstilgungP1.Tag = Class_KfmRechnen.KfmRunden((Jahresbetrag * 100 / CDbl(txtwStartwert.Text)), 5)
            txtpAnfangstilgungP1.Tag -= CDbl(txtpStartzinssatz.Text)
            txtpAnfangstilgungP1.Text = Format(txtpAnfangstilgungP1.Tag, "#0.000")
        Catch oHinweis
        End Try
    End Sub
    Private Sub txt_AnfangstilgungP1_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtpAnfangstilgungP1.ModifiedChanged
        If txtpAnfangstilgungP1.Modified Then jnAnfTilg_Ann = True : txtwStartAnnuitaet.Modified = False 'Anfangstilgung
    End Sub
    Private Sub txt_StartAnnuitaet_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwStartAnnuitaet.ModifiedChanged
        If txtwStartAnnuitaet.Modified Then jnAnfTilg_Ann = False : txtpAnfangstilgungP1.Modified = False 'Annuität
    End Sub
    ''' <summary>
    ''' A new payment interval changes the per-period amount. Festdarlehen recomputes the interest
    ''' per period; every other type recomputes the rate or the repayment percentage according to
    ''' jnAnfTilg_Ann. Nothing happens while Start is True.
    ''' </summary>
    Private Sub com_StartIntervall_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiStartIntervall.SelectedIndexChanged
        If Start = True Then Exit Sub
        If comiDarlTyp.SelectedValue = 301020000 Then 'Festdarlehen
            Zinsen_Rechnen()
        Else
            Rate_bzw_Anfangstilgung_rechnen()
        End If
    End Sub
    ''' <summary>
    ''' Refreshes the end-of-month note whenever the first due date is left. It never cancels; the
    ''' date itself is checked in MyValidierung.
    ''' </summary>
    Private Sub txtdfaellig1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtdfaellig1.Validating
        HinweisErsteRate()
    End Sub
#End Region
    ''' <summary>
    ''' Shows the note that payments fall on the 30th when the first due date is a month's last day
    ''' other than a 30th: any 31st, 29 February in a leap year, or 28 February otherwise. Example:
    ''' 28 February of a non-leap year shows it, 28 February of a leap year does not. Text that is
    ''' no date clears the note.
    ''' </summary>
    Private Sub HinweisErsteRate()
        Dim oHinweis As Exception
        Dim Nur_30er_Tag As Date
        '------------------------
        Try
            If IsDate(txtdfaellig1.Text) Then Nur_30er_Tag = txtdfaellig1.Text Else Lbl_HinweisDatumErsteRate.Text = "" : Exit Sub
        Catch oHinweis
            Lbl_HinweisDatumErsteRate.Text = "" : Exit Sub
        End Try
        'Monatslose: 31., 29.(Schaltjahr) 28.(nicht Schaltjahr)
        If (Nur_30er_Tag.Day = 31 Or ((Nur_30er_Tag.Day = 29) And (Nur_30er_Tag.Month = 2) And Date.IsLeapYear(Nur_30er_Tag.Year)) Or (Nur_30er_Tag.Day = 28 And Nur_30er_Tag.Month = 2 And Not Date.IsLeapYear(Nur_30er_Tag.Year))) Then
            Lbl_HinweisDatumErsteRate.Text = "(immer zum 30. eines Monats)"
        Else
            Lbl_HinweisDatumErsteRate.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Keeps the repayment percentage and the periodic rate consistent after the loan amount or the
    ''' interval changed. If the percentage was the user's input, the rate is recomputed as in
    ''' txt_AnfangstilgungP1_Validating. Otherwise the percentage is recomputed from the rate, with
    ''' a non-blocking warning below 0.95; errors in that branch are ignored.
    ''' </summary>
    Sub Rate_bzw_Anfangstilgung_rechnen()
        Dim oHinweis As Exception, Annuitaet As Double ' intern Jahresbetrag
        '- Anfangstilgungsbetrag:
        If jnAnfTilg_Ann = True Then ' wenn Anfangstilgung Eingabebasis (keine Rückrechnung der Rechnung!)=Soll 
            '- Annuität:
            Try
                ' Reads the repayment percentage from its Tag, which holds the last validated or
                ' computed value, not from the displayed text.
                Annuitaet = CDbl(txtwStartwert.Text) * (CDbl(txtpStartzinssatz.Text) + txtpAnfangstilgungP1.Tag) / 100
                Class_KfmRechnen.KfmRunden(Annuitaet, 2)
                '- normale Annuität:
                '- Kopie anlegen:
                txtwStartAnnuitaet.Tag = Class_KfmRechnen.KfmRunden(Annuitaet / 12 * GetIntervallNr(comiStartIntervall.Text), 2) 'Monatswert * Intervallzahl
                txtwStartAnnuitaet.Text = Format(txtwStartAnnuitaet.Tag, "n") 'Anzeige Betrag
            Catch oHinweis
                txtwStartAnnuitaet.Text = 0 : txtwStartAnnuitaet.Tag = 0
            End Try
        Else ' Soll Annuität, die Anfangstilgung muß rückgerechnet werden.
            Try
                ' The displayed rate text is copied into Tag first, so the calculation uses what
                ' the user sees.
                txtwStartAnnuitaet.Tag = CDbl(txtwStartAnnuitaet.Text)
                Annuitaet = Get_JaehrlicherBetrag(txtwStartAnnuitaet.Tag, GetIntervallNr(comiStartIntervall.Text))
                txtpAnfangstilgungP1.Tag = Class_KfmRechnen.KfmRunden((Annuitaet * 100) / CDbl(txtwStartwert.Text), 5)
                txtpAnfangstilgungP1.Tag -= CDbl(txtpStartzinssatz.Text)
                txtpAnfangstilgungP1.Text = Format(txtpAnfangstilgungP1.Tag, "#0.000")
                ' Same 0.95 floor as the range PruefeZahlA applies to the percentage box, but here
                ' it only shows a message; MyValidierung is what rejects such a rate.
                If txtpAnfangstilgungP1.Tag < 0.95 Then MessageBox.Show("Die erfasste Annuität ist zu klein (jährlicher Tilgungssatz < 0,95%)", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Catch oHinweis
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Fills the rate field with the interest per period for the Festdarlehen type, reading the
    ''' loan amount and the rate from their Text. Failures are swallowed.
    ''' </summary>
    Sub Zinsen_Rechnen()
        Dim oHinweis As Exception ' Fehler-Handler
        '-------------------------------------------------------------
        'Kopie anlegen:
        Try
            txtwStartAnnuitaet.Tag = Class_KfmRechnen.Zins(ZBM, txtwStartwert.Text, txtpStartzinssatz.Text, New Date(2001, 12, 31), New Date(2002, 12, 31))
            txtwStartAnnuitaet.Tag = Class_KfmRechnen.KfmRunden((txtwStartAnnuitaet.Tag / 12) * GetIntervallNr(comiStartIntervall.Text), 2)
            txtwStartAnnuitaet.Text = Format(txtwStartAnnuitaet.Tag, "n")
        Catch oHinweis
        End Try

    End Sub
#End Region
    ''' <summary>
    ''' The loan amount must lie between 1 and 999,999,999; the lower bound rules out a zero divisor
    ''' in all the percentage formulas. A valid, non-empty value triggers Startwerte_NeuBerechnen.
    ''' </summary>
    Private Sub txt_Startwert_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtwStartwert.Validating
        If Not (PruefeZahlA(txtwStartwert, 1, 999999999, False)) Then e.Cancel = True : Exit Sub
        If txtwStartwert.Text = "" Then Exit Sub
        Startwerte_NeuBerechnen()
    End Sub
    '----------------------------------------------------------------------
#Region "Neuberechnung aller abhängigen Werte (bedingt)"
    ''' <summary>
    ''' After a new loan amount, recomputes each amount/percentage pair from the side its jn flag
    ''' marks as given. Example: a 2 % discount on a new amount of 250,000 becomes 5,000, while a
    ''' fixed discount of 4,000 becomes 1.6 %. Payout, payout percent and the type-specific interest
    ''' or rate follow. Failures set the affected Tag to 0 and blank the Text.
    ''' </summary>
    Private Sub Startwerte_NeuBerechnen()
        Dim oHinweis As Exception
        '----------------------------------------------------------------------------
        ' Disagio
        If jnDisagio = True Then
            Try : txtwDisagio.Tag = Class_KfmRechnen.KfmRunden(txtwStartwert.Text * CDbl(txtpDisagioP.Text) / 100, 2) : txtwDisagio.Text = Format(txtwDisagio.Tag, "n") : Catch oHinweis : txtwDisagio.Text = "" : txtwDisagio.Tag = 0 : End Try
        Else
            Try : txtpDisagioP.Tag = Class_KfmRechnen.KfmRunden((CDbl(txtwDisagio.Text) * 100 / txtwStartwert.Text), 6) : txtpDisagioP.Text = Format(txtpDisagioP.Tag, "#0.000") : Catch oHinweis : txtpDisagioP.Tag = 0 : txtpDisagioP.Text = "" : End Try
        End If
        'Auszahlung:
        Try : lblwAuszahlung.Tag = CDbl(txtwStartwert.Text) - CDbl(txtwDisagio.Text) : lblwAuszahlung.Text = Format(lblwAuszahlung.Tag, "n") : Catch oHinweis : lblwAuszahlung.Text = "" : lblwAuszahlung.Tag = 0 : End Try
        'Auszahlung %
        Try : txtpAuszahlungP.Tag = Class_KfmRechnen.KfmRunden((lblwAuszahlung.Tag * 100 / CDbl(txtwStartwert.Text)), 2) : txtpAuszahlungP.Text = Format(txtpAuszahlungP.Tag, "#0.000") : Catch oHinweis : txtpAuszahlungP.Text = "" : txtpAuszahlungP.Tag = 0 : End Try
        ' Gebühr 1A
        If jnGebuehr1 = True Then
            Try : txtwGebuehr1A.Tag = Class_KfmRechnen.KfmRunden(txtwStartwert.Text * CDbl(txtpGebuehrP1A.Text) / 100, 2) : txtwGebuehr1A.Text = Format(txtwGebuehr1A.Tag, "n") : Catch oHinweis : txtwGebuehr1A.Text = "" : txtwGebuehr1A.Tag = 0 : End Try
        Else
            Try : txtpGebuehrP1A.Tag = Class_KfmRechnen.KfmRunden((CDbl(txtwGebuehr1A.Text) * 100 / txtwStartwert.Text), 6) : txtpGebuehrP1A.Text = Format(txtpGebuehrP1A.Tag, "#0.000") : Catch oHinweis : txtpGebuehrP1A.Tag = 0 : txtpGebuehrP1A.Text = "" : End Try
        End If
        ' Gebühr 1B
        If jnGebuehr2 = True Then
            Try : txtwGebuehr1B.Tag = Class_KfmRechnen.KfmRunden(txtwStartwert.Text * CDbl(txtpGebuehrP1B.Text) / 100, 2) : txtwGebuehr1B.Text = Format(txtwGebuehr1B.Tag, "n") : Catch oHinweis : txtwGebuehr1B.Text = "" : txtwGebuehr1B.Tag = 0 : End Try
        Else
            Try : txtpGebuehrP1B.Tag = Class_KfmRechnen.KfmRunden((CDbl(txtwGebuehr1B.Text) * 100 / txtwStartwert.Text), 6) : txtpGebuehrP1B.Text = Format(txtpGebuehrP1B.Tag, "#0.000") : Catch oHinweis : txtpGebuehrP1B.Tag = 0 : txtpGebuehrP1B.Text = "" : End Try
        End If
        'Festdarlehen:
        If comiDarlTyp.SelectedValue = 301020000 Then
            'Zinsrechnung: 
            Zinsen_Rechnen()
        End If
        'Annuitätendarlehen:
        If comiDarlTyp.SelectedValue = 301010000 Then
            'Anfangstilgungen_rechnen
            Rate_bzw_Anfangstilgung_rechnen()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Recalculates and validates on demand; the Boolean result is discarded, so the only effect is
    ''' the refreshed fields.
    ''' </summary>
    Private Sub but_Berechnen1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Berechnen1.Click
        Dim dum As Boolean
        '-----------------------------
        dum = MyValidierung()
    End Sub
    ''' <summary>
    ''' Runs the full check before the data are taken over. Fields are checked with Validierung1,
    ''' and the first failure ends the function with False. Along the way all derived values are
    ''' recomputed from amounts, as in RestlicheDatenBerechnen, with a Tag equal to Double.MinValue
    ''' treated as empty. The function returns True only after every check has passed.
    ''' </summary>
    Private Function MyValidierung() As Boolean
        Dim Nur_30er_Tag As Date
        Dim Annuitaet As Double ' intern Jahresbetrag
        '----------------------------------------------------------------------------------------------------
        MyValidierung = False 'nur Rückgabe true = richtig
        '----------------------------------- aktuellen Inhalt der Textfelder dem Tag-Wert zuweisen (zur Prüfung Eingabegenauigkeit)
        oForm.STEtoTag()
        Dim Oval As New Validierung1
        Oval.TabPageNr = 0
        'Darlehensbetrag
        If Oval.Pruefe_Betrag(txtwStartwert, True, 2, 0, 0) <> "" Then Exit Function
        ' Disagio: ----------------------------------------
        '  Betrag: -kein Soll/= Haben (Info)
        If Oval.Pruefe_Betrag(txtwDisagio, False, 1, 0, 0) <> "" Then Exit Function
        ' An empty discount becomes 0, so the payout subtraction below works.
        If txtwDisagio.Tag = Double.MinValue Then txtwDisagio.Text = "0" : txtwDisagio.Tag = 0D
        'Berechnungen:
        If txtwDisagio.Tag <> Double.MinValue Then
            txtpDisagioP.Tag = Class_KfmRechnen.KfmRunden(txtwDisagio.Tag * 100 / txtwStartwert.Tag, 6)
            txtpDisagioP.Text = Format(txtpDisagioP.Tag, "#0.000")
        End If
        '  Prozentsatz: -Soll
        'Auszahlungsbetrag:
        lblwAuszahlung.Tag = txtwStartwert.Tag - txtwDisagio.Tag
        lblwAuszahlung.Text = FormatNumber(lblwAuszahlung.Tag, -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        'Prüfung
        If Oval.Pruefe_Betrag(lblwAuszahlung, True, 2, 0, 0) <> "" Then Exit Function
        'Auszahlung %
        txtpAuszahlungP.Tag = Class_KfmRechnen.KfmRunden((lblwAuszahlung.Tag * 100 / txtwStartwert.Tag), 6)
        txtpAuszahlungP.Text = Format(txtpAuszahlungP.Tag, "#0.000")
        'Prüfung
        If Oval.Pruefe_DoubleZahl(txtpAuszahlungP, True, 2, 1, 100) <> "" Then Exit Function

        ' Gebühr 1A: -------------------------------------
        '   Betrag: -kein Soll/= Haben (Info)
        If Oval.Pruefe_Betrag(txtwGebuehr1A, False, 1, 0, 0) <> "" Then Exit Function
        ' Empty fees become 0 and their percentages are set to Double.MinValue. The blocks below
        ' then overwrite those percentages with 0, because the amount is no longer
        ' Double.MinValue.
        If txtwGebuehr1A.Tag = Double.MinValue = True Then txtwGebuehr1A.Text = "0" : txtwGebuehr1A.Tag = 0D : txtpGebuehrP1A.Text = "" : txtpGebuehrP1A.Tag = Double.MinValue
        '   Prozentsatz: -Soll
        ' Gebühr 1B: -------------------------------------
        '  Betrag: kein Soll/= Haben (Info)
        If Oval.Pruefe_Betrag(txtwGebuehr1B, False, 1, 0, 0) <> "" Then Exit Function
        If txtwGebuehr1B.Tag = Double.MinValue Then txtwGebuehr1B.Text = "0" : txtwGebuehr1B.Tag = 0D : txtpGebuehrP1B.Text = "" : txtpGebuehrP1B.Tag = Double.MinValue
        'Berechnungen:
        '   Prozentsatz: -Soll
        If txtwGebuehr1A.Tag <> Double.MinValue Then
            txtpGebuehrP1A.Tag = Class_KfmRechnen.KfmRunden((txtwGebuehr1A.Tag * 100 / txtwStartwert.Tag), 6)
            txtpGebuehrP1A.Text = Format(txtpGebuehrP1A.Tag, "#0.000")
        End If
        ' Gebühr 1B: -------------------------------------
        '   Prozentsatz: -Soll
        If txtwGebuehr1B.Tag <> Double.MinValue Then
            txtpGebuehrP1B.Tag = Class_KfmRechnen.KfmRunden((txtwGebuehr1B.Tag * 100 / txtwStartwert.Tag), 6)
            txtpGebuehrP1B.Text = Format(txtpGebuehrP1B.Tag, "#0.000")
        End If

        '''' nur bei Annuitätendarlehen: -------------------------------------
        If comiDarlTyp.SelectedValue = 301010000 Then
            'Annuität:
            If Oval.Pruefe_Betrag(txtwStartAnnuitaet, True, 2, 0, 0) <> "" Then Exit Function
        End If
        '''' nur bei Festdarlehen: -------------------------------------
        If comiDarlTyp.SelectedValue = 301020000 Then
            'Vertragsende
            If Oval.Pruefe_Datum(txtdVertragsende, True, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
        End If
        'Zinssatz
        If Oval.Pruefe_DoubleZahl(txtpStartzinssatz, True, 1, 0, 99) <> "" Then Exit Function
        'Datum bis fest:
        If Oval.Pruefe_Datum(txtdStartZinsFestBis, False, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
        'bei Annuitätendarlehen:Annuität: 
        If comiDarlTyp.SelectedValue = 301010000 Then
            ' For the annuity type the repayment percentage is recomputed from the rate here,
            ' ignoring jnAnfTilg_Ann. Below 0.95 the function reports a validation error on the
            ' rate box and returns False.
            If txtwStartAnnuitaet.Tag <> Double.MinValue Then
                Annuitaet = Get_JaehrlicherBetrag(txtwStartAnnuitaet.Tag, GetIntervallNr(comiStartIntervall.Text))
                'Anfangstilgung:
                txtpAnfangstilgungP1.Tag = Class_KfmRechnen.KfmRunden((Annuitaet * 100 / txtwStartwert.Tag), 5)
                txtpAnfangstilgungP1.Tag -= txtpStartzinssatz.Tag
                txtpAnfangstilgungP1.Text = Format(txtpAnfangstilgungP1.Tag, "#0.000")
                If txtpAnfangstilgungP1.Tag < 0.95 Then Class_Fehler.Validierungsfehler(txtwStartAnnuitaet, 1, "Annuität/Anfangstilgung", "Die erfasste Annuität ist zu klein (Tilgungssatz < 0,95%)") : Return False
            End If

        End If
        'Datum erste Rate:
        If Oval.Pruefe_Datum(txtdfaellig1, True, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
        Nur_30er_Tag = txtdfaellig1.Tag
        'Monatslose: 31., 29. (nur Schaltjahr), 28.(null)
        If Nur_30er_Tag.Day = 29 Then
            ' A 29th is accepted only as 29 February of a leap year, so 29 March is rejected. The
            ' 31st and the 28th pass and only get the note from HinweisErsteRate.
            If Nur_30er_Tag.Month = 2 AndAlso Date.IsLeapYear(Nur_30er_Tag.Year) Then
                'Durchlaufen
            Else
                Class_Fehler.Validierungsfehler(txtdfaellig1, 1, "Datum erste Rate", "29. ist aus internen Gründen nicht erlaubt.") : Return False
            End If
        End If
        HinweisErsteRate()
        'Zinsen:
        If comiDarlTyp.SelectedValue = 301020000 Then 'Festdarlehen
            ' For Festdarlehen the rate field is finally overwritten with the interest per period,
            ' using the same formula as Zinsen_Rechnen but with the Tag values.
            txtwStartAnnuitaet.Tag = Class_KfmRechnen.Zins(ZBM, txtwStartwert.Tag, txtpStartzinssatz.Tag, New Date(2001, 12, 31), New Date(2002, 12, 31))
            txtwStartAnnuitaet.Tag = Class_KfmRechnen.KfmRunden((txtwStartAnnuitaet.Tag / 12) * GetIntervallNr(comiStartIntervall.Text), 2)
            '-- Anzeige:
            txtwStartAnnuitaet.Text = Format(txtwStartAnnuitaet.Tag, "n")
        End If

        'Daten Verarbeitung starten  !!
        MyValidierung = True
    End Function

    Private Sub com_Darlehensart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiDarlTyp.SelectedIndexChanged
        Darlehenstyp_einrichten()
    End Sub
    ''' <summary>
    ''' Switches the layout between the two known loan types. Festdarlehen gets a read-only computed
    ''' interest field and the contract-end date, without the repayment percentage. The annuity type
    ''' gets an editable rate and the repayment percentage. Any other type leaves the layout as it
    ''' was.
    ''' </summary>
    Private Sub Darlehenstyp_einrichten()
        '-------------------------------------------------------------------------
        ' Falls neue Hauptkategorien entstehen sollten, die sich vom Anspruch her von den Vorhandenen deutlich abheben, kann die Anzeige hier gesteuert werden
        '-------------------------------------------------------------------------
        If CType(comiDarlTyp.SelectedItem, cSSI).iZahl = 301020000 Then 'Festdarlehen
            Lbl_Rate.Visible = False
            txtwStartAnnuitaet.ReadOnly = True
            txtwStartAnnuitaet.BackColor = Color.WhiteSmoke
            txtwStartAnnuitaet.TabStop = False
            'festdarlehensspezifische Felder anzeigen
            lbl_Zinsen.Visible = True
            lbl_Darlehensende.Visible = True
            txtpAnfangstilgungP1.Visible = False
            Label_3.Visible = False
            Label_5.Text = "ein Zinstermin:"
            Label3.Visible = False
            txtdVertragsende.Visible = True
        End If
        If CType(comiDarlTyp.SelectedItem, cSSI).iZahl = 301010000 Then 'Annuitätendarlehen
            txtwStartAnnuitaet.ReadOnly = False
            ' Assigning Nothing gives Color.Empty, which lets the box fall back to its default
            ' background.
            txtwStartAnnuitaet.BackColor = Nothing
            txtwStartAnnuitaet.TabStop = True
            'festdarlehensspezifische Felder ausblenden
            lbl_Zinsen.Visible = False
            Lbl_Rate.Visible = True
            lbl_Darlehensende.Visible = False
            txtpAnfangstilgungP1.Visible = True
            Label_5.Text = "Datum erste Rate"
            Label_3.Visible = True
            Label3.Visible = True
            txtdVertragsende.Visible = False
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------
#Region "Zahlen prüfen / aufbereiten"
    ''' <summary>
    ''' First check for every Validating handler. A non-empty, non-numeric text shows a message and
    ''' returns False; an empty text returns True unless Muss is set. A number is stored in Tag as
    ''' Double before the range check, so Tag holds it even when it is rejected: 0.5 in the
    ''' repayment box (range 0.95–99) is stored, and the message shows the range.
    ''' </summary>
    Private Function PruefeZahlA(ByVal TextBox1 As System.Windows.Forms.TextBox, ByVal Min As Double, ByVal max As Double, ByVal Muss As Boolean) As Boolean
        ' Rückgabe true wenn fehlerfrei
        If Not IsNumeric(TextBox1.Text) And TextBox1.Text <> "" Then
            MessageBox.Show("Eingabe ist keine gültige Zahl", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        ElseIf (Trim(TextBox1.Text) = "") Then
            If Muss Then
                MessageBox.Show("Eingabe ist keine gültige Zahl", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            Else
                Return True
            End If
        Else
            TextBox1.Tag = CDbl(TextBox1.Text)
            If (TextBox1.Tag < Min) Or (TextBox1.Tag > max) Then
                MessageBox.Show("Eingabe ist außerhalb des gültigen Bereichs: " & Min.ToString & "-" & max.ToString, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If
        Return True
    End Function
#End Region
#Region "Ergebnis"
    ''' <summary>
    ''' Cancel closes the form and reports Abbruch.
    ''' </summary>
    Private Sub But_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles But_Abbrechen.Click
        Result = eAenderArt.Abbruch
        Me.Close()
    End Sub
    ''' <summary>
    ''' OK takes effect only when MyValidierung passes. Hide instead of Close keeps the form and its
    ''' fields available to the caller, which then reads Get_Result.
    ''' </summary>
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        If Not MyValidierung() Then Exit Sub
        Result = eAenderArt.OK
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Outcome of the dialog: OK after a successful but_OK, otherwise Abbruch.
    ''' </summary>
    Friend ReadOnly Property Get_Result() As M_Prog.eAenderArt
        Get
            Return Result
        End Get
    End Property
#End Region
    ''' <summary>
    ''' Shows the explanation of both loan types, passing comiDarlTyp as the related control.
    ''' </summary>
    Private Sub but_InfoDarlehensart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoDarlehensart.Click
        oForm.FeldInfo("Info Darlehensart", _
                       ">> Annuitätendarlehen:" & vbCrLf & _
                       "Standarddarlehensart für Darlehen, die ratenweise zurückbezahlt werden. In der Rate (Annuität) sind die Zinsen und die Tilgung enthalten." & vbCrLf & _
                       vbCrLf & _
                       ">> Festdarlehen:" & vbCrLf & _
                       "Endfälliges Darlehen. Der Darlehensbetrag ist am Laufzeitende in einem Betrag zurückzubezahlen. Während der Laufzeit sind nur die Zinsen zu bezahlen.", comiDarlTyp)
    End Sub
    ''' <summary>
    ''' Explains that the processing fee lowers the payout without being deducted in it, which
    ''' matches txt_Gebuehr1A_Validating changing only the fee percentage.
    ''' </summary>
    Private Sub but_InfoBearbGeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoBearbGeb.Click
        oForm.FeldInfo("Info Bearbeitungsgebühr", _
                       "Die Bearbeitungsgebühr schmälert zusätzlich noch den Auszahlungsbetrag! Sie ist jedoch nicht bei der Darlehensauszahlung berücksichtigt, da sie ggf. vom Girokonto abgebucht wird und nicht vom Darlehenskonto.", txtwGebuehr1A)
    End Sub
    ''' <summary>
    ''' Shows the same note for the valuation fee (fee 1B), with the added remark about the initial
    ''' effective rate, and passes txtwGebuehr1B as the related control.
    ''' </summary>
    Private Sub but_InfoSchaetzGeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_InfoSchaetzGeb.Click
        oForm.FeldInfo("Info Schätzgebühr", _
                       "Die Schätzgebühr schmälert zusätzlich noch den Auszahlungsbetrag! Sie ist jedoch nicht bei der Darlehensauszahlung berücksichtigt, da sie ggf. vom Girokonto abgebucht wird und nicht vom Darlehenskonto." & vbCrLf & vbCrLf & "Die Schätzgebühr wird beim (anfängl.) Effektivzins nicht berücksichtigt.", txtwGebuehr1B)
    End Sub

End Class
