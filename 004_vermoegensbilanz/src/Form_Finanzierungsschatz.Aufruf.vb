' Loads one Finanzierungsschatz contract into a modal dialog, lets the user change it and shows it
' read-only when the mode or its resolved state requires. Aufruf is the entry point: it sets the
' contract id and mode, then runs StartValidierung, Listenladen and Daten_Laden in that order,
' builds the payment plan, adjusts controls and finally calls ShowDialog, after which Form_Shown
' reacts to the mode. The methods share oFS, which holds the loaded contract parts, and the
' bListenLaden flag, which keeps the combo change handlers quiet while lists are filled. The
' depot's purpose, read from the database, decides whether the purpose combo and its details
' button stay editable.
Option Strict Off
Option Explicit On 

Imports System.Math
Imports System.Data.OleDb
Imports DevExpress.Utils

Partial Public Class Form_Finanzierungsschatz
    Inherits System.Windows.Forms.Form

    Private Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Private FormNr As Long = 12
    ''' <summary>
    ''' Holds the loaded contract parts (oVertrag, oVermVerb, oDetail, oWP, oZP, oVP) that
    ''' Daten_Laden copies into controls and the handlers write back to.
    ''' </summary>
    Private oFS As New Class_Finanzierungsschatz

    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' True only while Listenladen fills the depot, purpose and type combos, so comiDepot and
    ''' comiVerwendung change handlers return without acting on half-filled lists.
    ''' </summary>
    Private bListenLaden As Boolean = False

    ''' <summary>
    ''' Cleared at the end of Aufruf just before ShowDialog.
    ''' </summary>
    Private Start As Boolean = True
    Private CZWahl As Byte = 1

    Public Sub New()
        InitializeComponent()

        oForm.FormStarten()
        M_Prog.SetGradientToLabel(lbl_Uebs, Color.FromArgb(-329227), Color.FromArgb(-4144984), 90)
        oForm.ForSmallScreens(True)
    End Sub

    ''' <summary>
    ''' AenderArt_ arrives as a string and is converted with CByte before the enum cast, so a
    ''' non-numeric text fails here. The method blocks until the dialog closes because ShowDialog is
    ''' its last step.
    ''' </summary>
    Friend Sub Aufruf(ByVal ID_ As Guid, ByVal ID_Vertrag_ As Guid, ByVal AenderArt_ As String, _
                      ByVal DialogSeite As Byte, ByVal Absender_ As M_Prog.eAbsender)

        ID_Vertrag = ID_Vertrag_
        AenderArt = CType(CByte(AenderArt_), M_Prog.eAenderArt)

        Absender = Absender_

        oForm.FormStarten()
        Call StartValidierung()

        Call Listenladen()

        Call Daten_Laden()

        ' Purpose 3 (Sparziel, see comiVerwendung_SelectedIndexChanged) narrows the combo to 190
        ' to make room for the details button; any other value uses 240 and hides the button.
        If oFS.oVermVerb.Verwendung = 3 Then
            comiVerwendung.Width = 190
            but_VwzDetails.Visible = True
        Else
            comiVerwendung.Width = 240
            but_VwzDetails.Visible = False
        End If


        '....Weitere Felder füllen
        Dim Verwendung As Object = Class_DBCmd.DB_Scalar("SELECT byt_Verwendung FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) " & _
                                                            "WHERE Vertrag.ID = {Guid {" & GuidDepot.ToString & "}}", M_Prog.oDB.Conn)
        ' GuidDepot was set by Daten_Laden, so this must run after it. A positive purpose on the
        ' depot governs the contract, so the purpose field is locked as in
        ' comiDepot_SelectedIndexChanged; no row gives a non-numeric result and leaves it
        ' editable.
        If IsNumeric(Verwendung) AndAlso Verwendung > 0 Then
            comiVerwendung.Enabled = False
            but_VwzDetails.Enabled = False
        End If


        ' Same preset and recalculation pair as after the Nominalbetrag dialog, so the plan
        ' reflects the freshly loaded values.
        oFS.oZP.Vorgaben_Setzen(False, False, False, False, 0, 0, 2000, 0)
        Call Zahlungsplan()


        '....Controls bearbeiten

        Text = " " & "Finanzierungsschatz"

        ' Title suffix: Aendern adds "ändern", Anzeigen and AnzeigenAendern both add "anzeigen",
        ' Neu keeps the bare title.
        If AenderArt = M_Prog.eAenderArt.Aendern Then
            Text = Text & " | " & "ändern"
        End If
        If AenderArt = M_Prog.eAenderArt.Anzeigen Then
            Text = Text & " | " & "anzeigen"
        End If
        If AenderArt = M_Prog.eAenderArt.AnzeigenAendern Then
            Text = Text & " | " & "anzeigen"
        End If
        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            ' Löschen-Abfrage erfolgt bereits beim Aufruf der Funktion
        End If

        If AenderArt = M_Prog.eAenderArt.Anzeigen Then
            but_loeschen.Visible = False
            but_ok.Visible = False

            oForm.ControlsSperren(True)
        End If
        ' AnzeigenAendern is shown like Anzeigen and then rewritten to Anzeigen, so later checks
        ' such as those in Form_Shown treat it as pure display.
        If AenderArt = M_Prog.eAenderArt.AnzeigenAendern Then
            but_loeschen.Visible = False
            but_ok.Visible = False

            oForm.ControlsSperren(True)
            AenderArt = M_Prog.eAenderArt.Anzeigen
        End If

        If AenderArt = M_Prog.eAenderArt.Aendern Then
        End If

        ' A resolved contract locks every control, then re-enables only the checkbox and keeps
        ' both calculation buttons off, with the heading in dark red.
        If chk_KontoAufgeloest.Checked = True Then
            but_KontoAufloesen.Visible = False
            lbl_Uebs.ForeColor = Color.DarkRed
            oForm.ControlsSperren(True)
            chk_KontoAufgeloest.Enabled = True
            but_Nominalbetrag_berechnen.Enabled = False
            but_Berechnen.Enabled = False
        End If

        If JN_Kreditsicherheit = True Then
            lbl_KreditSicherheit.Visible = True
        Else
            lbl_KreditSicherheit.Visible = False
        End If

        ' DialogSeite is 1-based: 1 selects the first tab.
        TabControl1.SelectedIndex = DialogSeite - 1

        ' Called after the resolved check so the heading can append the "erloschen" marker.
        Call UeberschriftSetzen()

        If JN_Kreditsicherheit = True Then
            lbl_KreditSicherheit.Visible = True
        Else
            lbl_KreditSicherheit.Visible = False
        End If
        '-----------------------------------------------------------------------------
        Start = False

        Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Both fixed term entries are added before the list entries, which are appended after them.
    ''' The portfolio combo receives the distinct portfolio names of the current client's contracts
    ''' that are not deleted.
    ''' </summary>
    Private Sub Listenladen()

        bListenLaden = True
        Call Service.ComboFuellen_DepotNr(comiDepot, True)

        Call Service.ComboFuellen_Listen(comiVerwendung, "Anlagezweck", True)

        comiArt1.Items.Add("1  Jahr")
        comiArt1.Items.Add("2 Jahre")
        Call Service.ComboFuellen_Listen(comiArt1, "FinSchatz", False)
        bListenLaden = False


        Dim SQL As String = " SELECT DISTINCT txt_Portfolio " & _
                            " FROM (DetailWertpapier INNER JOIN Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails) " & _
                            " WHERE Vertrag.ID__idKunde = {Guid {" & M_Prog.IDKunde.ToString & "}} AND Vertrag.jn__geloescht=False "
        Dim com As New OleDbCommand(SQL, M_Prog.oDB.Conn)
        Dim dr As OleDbDataReader
        Try
            ' Opens the shared connection only when needed; the Finally block closes it whether
            ' reading succeeds or throws.
            If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()
            dr = com.ExecuteReader
            ' Using disposes the reader before Finally closes the connection.
            Using dr
                Do While dr.Read
                    Com_Portfolio.Items.Add(dr("txt_portfolio"))
                Loop
            End Using
        Finally
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' For Neu the contract id created by Projektdaten_Laden is adopted. Otherwise each loaded
    ''' value goes into the Tag of its control and oForm.TagToSTE moves them on; an exception is
    ''' reported through Class_Fehler and swallowed, so Aufruf continues with whatever tags were
    ''' set.
    ''' </summary>
    Private Sub Daten_Laden()
        Call oFS.Projektdaten_Laden(AenderArt, ID_Vertrag, Guid.Empty)

        If AenderArt = M_Prog.eAenderArt.Neu Then
            ID_Vertrag = oFS.ID_Vertrag
        End If


        If AenderArt = M_Prog.eAenderArt.Neu Then
            '......................................................................... Neu

        Else
            '......................................................................... Read
            Try

                '............Vertrag
                With oFS.oVertrag
                    byt_Vertragseigner = .Vertragseigner

                    '  Txt_Vertragsende hat alle Eigenschaften z.B. wegen Datum
                    TxtdVertragsende.Tag = .Vertragsende

                    '  txt_Memo hat alle Eigenschaften
                    txt_Memo.Tag = .Memo


                    chk_KontoAufgeloest.Tag = .geloescht
                    chk_KontoAufgeloest.Visible = .geloescht

                End With

                '......................................................................... Vertragsdetail

                '............VermVerb
                With oFS.oVermVerb
                    comiArt1.Tag = .Art

                    lbl_Bezeichnung.Tag = .Bezeichnung

                    txtdStartdatum.Tag = .Startdatum

                    txtwStartwert.Tag = .Startwert

                    ' Two controls each show the start value and the end value, so both receive
                    ' the same source field.
                    txtwAnlage.Tag = .Startwert
                    txtdWertdatum.Tag = .Wertdatum
                    txtwWertAktuell.Tag = .WertAktuell
                    txtwEndWert.Tag = .Endwert
                    txtwEndwert2.Tag = .Endwert

                    txtpEffZins.Tag = .RenditeAktuell

                    comiVerwendung.Tag = .Verwendung
                    ' Double.MinValue and Date.MinValue mean "not set": a text "Urlaub" with
                    ' amount 5000 and no date yields "Urlaub | " plus the formatted 5000, with no
                    ' date part.
                    lbl_VerwendungText.Tag = .VerwendungText + _
                                             IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag, -1), "") + _
                                             IIf(.Verw_ZielDatum > Date.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")

                    ' Used by Aufruf's purpose query and as the depot combo's Tag.
                    GuidDepot = .idDepot
                End With

                '........... vom Depot zum Vertrag springen
                With oFS.oDetail
                    comiDepot.Tag = GuidDepot

                    Com_Portfolio.Tag = .Portfolio
                End With


                '........... Wertpapier
                With oFS.oWP
                    Txt_ISIN.Tag = .ISIN

                    TxtPZinssatz1.Tag = .Zinssatz1
                End With

                Call oForm.TagToSTE()


            Catch ex As Exception
                Call Class_Fehler.Fehler(ex, "Form_Finanzierungsschatz, DatenEinlesen")

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Runs once the dialog is visible so messages and closing happen on a shown form. For
    ''' aufloesen and Loeschen the matching button handler is invoked directly with no sender.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim r As System.Windows.Forms.DialogResult

        '...Depot gibt es noch nicht
        If AenderArt = M_Prog.eAenderArt.Neu Then
            ' A new entry needs a depot; with an empty depot list the user is warned and the
            ' dialog closes.
            If Me.comiDepot.Items.Count = 0 Then
                r = MessageBox.Show("Es wurde noch kein Wertpapierdepot angelegt. " & vbNewLine & _
                                    "Vor der Erfassung eines Wertpapiers, das im Depot einer Bank verwahrt wird, muss das Depot erfasst werden. " & vbNewLine & _
                                    "Bitte erfassen Sie jetzt ein Wertpapierdepot", "Kein Depot vorhanden", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Close()
            End If
        End If

        '...Verwendung und Zielbetrag
        If AenderArt = M_Prog.eAenderArt.Aendern Then
            If IsDate(Me.TxtdVertragsende.Tag) Then
                ' The Tag is compared late-bound; an end date of yesterday with the resolved box
                ' unchecked counts as due and triggers the hint.
                Dim fällig As Boolean = (Me.TxtdVertragsende.Tag < Today) And Me.chk_KontoAufgeloest.Checked = False
                If fällig Then
                    MessageBox.Show("Das Wertpapier ist fällig." & vbNewLine & _
                                    "Sie sollten jetzt das Wertpapier ausbuchen." & vbNewLine & _
                                    "Klicken Sie hierzu auf den Button [ausbuchen]", "Hinweis auf fälliges Wertpapier", MessageBoxButtons.OK)
                End If
            End If
        End If

        If AenderArt = M_Prog.eAenderArt.aufloesen Then
            Call but_KontoAufloesen_Click(Nothing, Nothing)
        End If
        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            Call but_loeschen_Click(Nothing, Nothing)
        End If
    End Sub
#Region "Validierung"

    ''' <summary>
    ''' Limits the term text to 50 characters, the end-date text to 11 and the memo to 50000.
    ''' </summary>
    Private Sub StartValidierung()
        '..für max- bzw- minNummer:
        comiArt1.MaxLength = 50

        '..SQL-CDate:
        TxtdVertragsende.MaxLength = 11

        '..für SQL-CText
        txt_Memo.MaxLength = 50000

    End Sub

#End Region


    Private Sub com_Art1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiArt1.SelectedIndexChanged

        ' The label is rebuilt from a fixed prefix, the term text and the old label from position
        ' 29 on. "Finanzierungsschatz" (19) plus two spaces plus a 7-character term such as "2
        ' Jahre" fills 28 characters, so any suffix after them survives; a shorter label yields an
        ' empty tail. Unlike the other combo handlers, this one does not check bListenLaden.
        lbl_Bezeichnung.Text = "Finanzierungsschatz" & "  " & comiArt1.Text & Mid(lbl_Bezeichnung.Text, 29)

        Call UeberschriftSetzen()
    End Sub

    Private Sub UeberschriftSetzen()
        ' Heading is " Finanzierungsschatz " plus the term, with "  | erloschen" appended for a
        ' resolved contract.
        lbl_Uebs.Text = " Finanzierungsschatz" & " " & comiArt1.Text

        If chk_KontoAufgeloest.Checked = True Then
            lbl_Uebs.Text &= "  | erloschen"
        End If

    End Sub


    Private Sub but_Nominalbetrag_berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Nominalbetrag_berechnen.Click
        '....prüfen, ob Zinssatz eingetragen
        oForm.ValiBetrag(TxtPZinssatz1)

        ' The rate passes as 0 while its Tag still holds Double.MinValue, meaning no rate was
        ' entered.
        Dim NBF As New Form_FinSchatzAnlagebetrag(comiArt1.SelectedIndex, IIf(TxtPZinssatz1.Tag = Double.MinValue, 0, CDbl(TxtPZinssatz1.Tag)))
        NBF.ShowDialog()
        If NBF.GetResult = M_Prog.eAenderArt.OK Then
            comiArt1.SelectedIndex = NBF.com_Art1.SelectedIndex

            TxtPZinssatz1.Text = NBF.TxtpZinssatz1.Text

            ' The calculation dialog's start value becomes this form's end value.
            txtwEndWert.Text = NBF.txtwStartwert.Text
        End If
        NBF.Close()
        NBF.Dispose()

        '..Tilgungsplan
        Try
            ' Exceptions from rebuilding the plan are discarded, so the handler finishes even if
            ' the plan cannot be computed.
            oFS.oZP.Vorgaben_Setzen(False, False, False, False, 0, 0, 2000, 0)
            Call Zahlungsplan()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hat das gewählte Depot einen Verwendungszweck, gilt er auch für das Wertpapier (wie in Aufruf).
    ''' </summary>
    Private Sub comiDepot_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles comiDepot.SelectedIndexChanged
        ' Skipped during list filling or with no depot selected; the selected value must parse as
        ' a Guid.
        If bListenLaden OrElse comiDepot.SelectedValue Is Nothing Then Exit Sub
        Dim cmd As New OleDb.OleDbCommand("SELECT byt_Verwendung FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) WHERE Vertrag.ID = ?", M_Prog.oDB.Conn)
        cmd.Parameters.AddWithValue("ID", New Guid(comiDepot.SelectedValue.ToString))
        If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()
        Dim o As Object = cmd.ExecuteScalar()
        M_Prog.oDB.Conn.Close()
        ' A depot purpose of 3 sets the combo to 3, which fires
        ' comiVerwendung_SelectedIndexChanged and shows the details button, while the combo and
        ' button are disabled; without a positive purpose both become editable again.
        If IsNumeric(o) AndAlso o > 0 Then comiVerwendung.SelectedValue = CInt(o)
        comiVerwendung.Enabled = Not (IsNumeric(o) AndAlso o > 0)
        but_VwzDetails.Enabled = comiVerwendung.Enabled
    End Sub

    ''' <summary>
    ''' Ignored while lists load. Value 3 (Sparziel) shows the purpose text and details button and
    ''' narrows the combo to 190; any other value hides both at width 240.
    ''' </summary>
    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiVerwendung.SelectedIndexChanged
        With (Me)
            If bListenLaden = True Then

            Else
                Select Case .comiVerwendung.SelectedValue
                    Case 3 'Sparziel
                        .lbl_VerwendungText.Visible = True
                        .but_VwzDetails.Visible = True
                        .comiVerwendung.Width = 190

                    Case Else
                        .lbl_VerwendungText.Visible = False
                        .but_VwzDetails.Visible = False
                        .comiVerwendung.Width = 240

                End Select
            End If
        End With
    End Sub

    ''' <summary>
    ''' AktWert is passed as 0. Afterwards text, target date, target amount and memo are copied back
    ''' from the details dialog into oVermVerb without checking how it was closed, and the label is
    ''' rebuilt with the same "not set" rules as in Daten_Laden.
    ''' </summary>
    Private Sub but_VwzDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_VwzDetails.Click

        Dim ZDF As New Form_VerwZweckDetails

        Dim AktWert As Double = 0

        ZDF.Aufruf(oFS.oVermVerb.Bezeichnung, oFS.oVermVerb.WertAktuell, oFS.oVP.Firma1, AktWert, oFS.oVermVerb.VerwendungText, _
                   oFS.oVermVerb.Verw_ZielBetrag, oFS.oVermVerb.Verw_ZielDatum, oFS.oVermVerb.Memo)

        With oFS.oVermVerb
            .VerwendungText = ZDF.Verwendung
            .Verw_ZielDatum = ZDF.ZielDatum
            .Verw_ZielBetrag = ZDF.ZielBetrag
            .Memo = ZDF.Memo

            lbl_VerwendungText.Text = .VerwendungText + _
                                      IIf(.Verw_ZielBetrag > Double.MinValue, " | " & FormatNumber(.Verw_ZielBetrag, -1), "") + _
                                      IIf(.Verw_ZielDatum > Date.MinValue, " | " & .Verw_ZielDatum.ToShortDateString, "")
        End With

        ZDF.Dispose()
    End Sub


End Class
