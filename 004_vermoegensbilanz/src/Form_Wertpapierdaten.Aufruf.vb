' Opens and prepares the dialog for one security record of type share, fund or bond. Aufruf is the
' entry point: it stores the record and mode, fills every selection list through ListenLaden,
' shows the form and enables or hides controls by mode before FormStarten runs on oForm.
' Daten_Merken snapshots the values held in control Tag properties and the bA and iA fields of oWP
' into form fields. Once shown, the form narrows four groups if it is taller than the screen's
' working area.
Partial Public Class Form_Wertpapierdaten
    Inherits System.Windows.Forms.Form

#Region "WPD Fond"
#End Region
#Region "Wertpapierdaten"
#End Region
#Region "Kurs allgemein"
#End Region

#Region "Variablendeklaration"
    Public Event Waehrung_Changed As Waehrung_ChangedEventHandler

#End Region

#Region "Properties"
    Private Sub Form_Wertpapierdaten_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Only when the form is taller than the primary screen's working area are the four groups
        ' made 17 pixels narrower.
        If Me.Height > Screen.PrimaryScreen.WorkingArea.Height Then
            With Me
                .GroupErtragFonds.Width = .GroupErtragFonds.Width - 17
                .GroupControlTextVorKurs.Width = .GroupControlTextVorKurs.Width - 17
                .GroupControlInfoSeite.Width = .GroupControlInfoSeite.Width - 17
                .GroupZinsenAnleihe.Width = .GroupZinsenAnleihe.Width - 17
            End With
        End If
    End Sub

#End Region

#Region "Methoden"
    Friend Sub Aufruf(ByVal oWp1 As cWP, ByVal Aenderart1 As M_Prog.eAenderArt, ByVal Fondssparen As Boolean)
        oWP = oWp1
        Aenderart = Aenderart1
        jnFondssparen = Fondssparen
        ' ListenLaden reads oWP.WPArt1, so oWP must be assigned before this call.
        ListenLaden()
        AssetButtonBeschriftung()
        Me.Show()
        ' Start is cleared only after Show returns, so code that runs while the form first appears
        ' still sees its earlier value.
        Start = False
        ' A new record can still choose its security kind but has no rename buttons; an existing
        ' record keeps its kind fixed.
        If Aenderart = M_Prog.eAenderArt.Neu Then
            but_WPBezeichnung_aendern.Visible = False
            but_ISIN_aendern.Visible = False
        Else
            comiWPArt.Enabled = False
        End If

        oForm.FormStarten()
    End Sub

    Sub Daten_Merken()
        ' Each conversion reads a control's Tag rather than its displayed value; an empty Tag
        ' becomes 0, False or the minimum date.
        l_WPArt_alt = CLng(Me.comiWPArt.Tag)
        l_Sicherheit_alt = CLng(Me.comiSicherheit.Tag)

        d_enddatum = CDate(Me.txtdEnddatum.Tag)

        ausschuettend = Rad_ausschuettend.Checked
        Dividende = CDbl(Me.txtwDividende.Tag)
        Ertragsdatum = CDate(Me.txttErtragsdatum.Tag)
        SteuerpflAnteil = CDbl(Me.txtwSteuerpflAnteil.Tag)
        QSteuerP = CDbl(Me.TxtpQSteuerP.Tag)

        Zinssatz1 = CDbl(Me.txtpZinssatz1.Tag)
        IntervallAllMon = CInt(Me.comiIntervallAllMon.Tag)
        QSteuerPZINS = CDbl(Me.TxtpQSteuerPZINS.Tag)
        verlZiSchein = CBool(Me.chk_verlZiSchein.Tag)
        ZinslaufAb = CDate(Me.txtdZinslaufAb.Tag)
        ErsterZinstermin = CDate(Me.txtdErsterZinstermin.Tag)

        bA1 = oWP.bA1
        bA2 = oWP.bA2
        bA3 = oWP.bA3
        bA4 = oWP.bA4

        iA1 = oWP.iA1
        iA2 = oWP.iA2
        iA3 = oWP.iA3
        iA4 = oWP.iA4

    End Sub
    Private Sub ListenLaden()
        Dim o As New cListen
        ' aufbauen der Combo´s
        ' Objekt mit Listen aus der DB fuellen
        o.FuellenAusDB()
        ' Combo´s mit der Listen aus dem Objekt fuellen
        Select Case oWP.WPArt1
            ' The list behind comiWPArt depends on the kind: 1 shares, 2 funds, 3 bonds (which
            ' also fill the interval list). Any other value leaves these combos unfilled.
            Case 1
                o.ComboFuellen_Listen(Me.comiWPArt, "ArtAktien", False)
                o.ComboFuellen_Listen(Me.comiSicherheit, "Sicherheit", False)
            Case 2
                o.ComboFuellen_Listen(Me.comiWPArt, "WPArtFonds", True)
                o.ComboFuellen_Listen(Me.comiSicherheit, "Sicherheit", False)
            Case 3
                o.ComboFuellen_Listen(Me.comiWPArt, "AnleiheArt2", True)
                o.ComboFuellen_Listen(Me.comiSicherheit, "Sicherheit", False)
                o.ComboFuellen_Listen(Me.comiIntervallAllMon, "Intervallow", False)
        End Select

        DTListe.DT_aus_DB_fuellen("")
        ' Both list views filter one shared table by its txt_kategorie column and show unchanged
        ' original rows only.
        dvLi1 = New DataView(DTListe.Get_DT, "txt_kategorie = 'Branche'", "txt_kategorie", DataViewRowState.OriginalRows)
        With Me.ComzBranche
            .DataSource = dvLi1
            .DisplayMember = "txt_Text"
            .ValueMember = "lon_lID"
        End With

        dvLi2 = New DataView(DTListe.Get_DT, "txt_kategorie = 'Boerse'", "txt_kategorie", DataViewRowState.OriginalRows)
        With Me.comzBoerse
            .DataSource = dvLi2
            .DisplayMember = "txt_Text"
            .ValueMember = "lon_lID"
        End With

        DTLaender.DT_aus_DB_fuellen("SELECT ISONum, Land, WHRG, KursBrief, sort, EU, WK, Regionen, WHRG+'   '+LAND AS WLand " & _
                                    " FROM Laender")
        ' Only countries with WK set appear as currencies, shown as currency code, three spaces,
        ' then country name.
        dvLa1 = New DataView(DTLaender.Get_DT, "WK=true", "isoNum", DataViewRowState.OriginalRows)
        With Me.comzWaehrung
            .DataSource = dvLa1
            .DisplayMember = "WLand"
            .ValueMember = "isoNum"
        End With

        ' Countries are unfiltered, ordered by sort, region and EU flag descending, then by name.
        dvLa2 = New DataView(DTLaender.Get_DT, "", "sort desc, Regionen desc, EU desc, Land", DataViewRowState.OriginalRows)
        With Me.comzLand
            .DataSource = dvLa2
            .DisplayMember = "Land"
            .ValueMember = "ISONum"
        End With

    End Sub

#End Region


End Class
