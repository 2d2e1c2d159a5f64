''' <summary>
''' Shows a customer's account movements in a list view and can run a balance forward from a figure
''' the user confirms. Aufruf fills the account list, reads the movements through Tabelle_Einlesen
''' and shows the form, whose Shown event then builds the list with UmsatzListeAnzeigen. The
''' movement table is stored in MyTableEinAusReal and is replaced on each reload. The Start flag
''' stays True until the account list is filled, so that list-change events raised during setup do
''' nothing. After each rebuild, AktuelleZeileErmittelnUndSelectieren selects the row nearest today.
''' </summary>
Public Class Form_EinAus_Umsatzliste

    ''' <summary>
    ''' Stays True until Aufruf has filled LiB_Konten. Until then the change handlers and
    ''' UmsatzListeAnzeigen return at once.
    ''' </summary>
    Private Start As Boolean = True
    Private oea As Class_EinAus
    Private oForm As New Class_Fenster(Me)

    Private DV As DataView
    Private MyTableEinAusReal As New DataTable
    Private lvItem As ListViewItem

#Region "Allgemeines"
    Public Sub Aufruf()
        'Wartemeldung aufrufen
        Dim fwarten As New Form_warten("Umsätze werden ermittelt ...", True)
        fwarten.Show()
        Application.DoEvents()
        '
        Lil_Heute.Text = Today.ToShortDateString & "  " & Now.ToShortTimeString
        '
        ' Kontoliste füllen
        Dim sql As String = "SELECT Vertrag.txt_Vertragsnummer + '" & LSet(" ", 61) & "' + '|'" & " + CSTR(VermVerb.wae_WertAktuell) + " & "'|' + CStr(VermVerb.jn__VermFord) " & "AS KONTO " & _
        " FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) " & _
        " WHERE (VermVerb.lon_Art = 102010100)" & _
        " AND (Vertrag.ID__idKunde={Guid {" & IDKunde.ToString & "}})"
        oForm.ListeInListBoxLaden(LiB_Konten, sql, True, "alles")
        '
        LiB_Konten.SelectedIndex = 0
        Start = False
        '
        'Umsätze einlesen
        Tabelle_Einlesen()
        '
        'Wartemeldung schließen
        fwarten.Ende()
        '
        Me.Show()
    End Sub

    Private Sub Form_EinAus_Umsatzliste_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        '

        Application.DoEvents()
        UmsatzListeAnzeigen(True)
        '
    End Sub

    Private Sub Form_EinAus_Umsatzliste_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        AktuelleZeileErmittelnUndSelectieren()
        '
    End Sub

#End Region

#Region "Einlesen der Daten"

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Initialisierungen nach dem InitializeComponent()-Aufruf hinzufügen.
        M_Prog.SetGradientToPanel(Me.PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
    End Sub

    ''' <summary>
    ''' Replaces MyTableEinAusReal with the movements for two calendar years, filtered by the chosen
    ''' account and the chk_ohneVarEA setting. Both forms stay disabled until the Finally block
    ''' runs, even if loading fails.
    ''' </summary>
    Sub Tabelle_Einlesen()
        '
        M_Prog.MainForm.Enabled = False
        Me.Enabled = False
        '
        Try
            Dim m_LowYear As Integer
            Dim m_UpYear As Integer
            Dim oea As New Class_EinAus_Umsaetze
            '
            Select Case Today.Month
                Case 2, 1
                    m_LowYear = Today.Year - 1
                    m_UpYear = Today.Year
                Case 3 To 12
                    m_LowYear = Today.Year
                    m_UpYear = Today.Year + 1
            End Select
            '
            If m_LowYear = m_UpYear Then
                oea.Umsaetze_ermitteln(m_LowYear, 0, Me.getKontoNr, Not chk_ohneVarEA.Checked, 0, False, False)
                MyTableEinAusReal = oea.Get_DT_Umsaetze
            Else
                'Erst im Vorjahr suchen
                oea.Umsaetze_ermitteln(m_LowYear, 0, Me.getKontoNr, Not chk_ohneVarEA.Checked, 0, False, False)
                MyTableEinAusReal = oea.Get_DT_Umsaetze
                '
                'Jetzt nach dem aktuellen Jahr suchen !!!!
                Dim oEAU As New Class_EinAus_Umsaetze
                oEAU.Umsaetze_ermitteln(m_UpYear, 0, Me.getKontoNr, Not chk_ohneVarEA.Checked, 0, False, False)
                '
                MyTableEinAusReal.Merge(oEAU.Get_DT_Umsaetze)
            End If
        Finally
            M_Prog.MainForm.Enabled = True
            Me.Enabled = True
        End Try
        '
        '
    End Sub
#End Region

#Region "Umsätze anzeigen"
    ''' <summary>
    ''' Rebuilds the list view from MyTableEinAusReal. If SaldoAbfragen is True and a single account
    ''' is chosen, it first asks for the current balance and writes running balances from today
    ''' onward.
    ''' </summary>
    Sub UmsatzListeAnzeigen(ByVal SaldoAbfragen As Boolean)
        '
        Dim MitKontoStand As Boolean = False
        Dim AngezeigterKontostand As Double = 0
        '
        If Start Then Exit Sub
        '
        If Not SaldoAbfragen Then
            MitKontoStand = False
            AngezeigterKontostand = 0
        Else
            '
            Try
                'Prüfen, ob Konto gewählt wurde
                If LiB_Konten.SelectedItem.ToString <> "alles" Then
                    Dim Kontodaten() As String
                    ReDim Kontodaten(2)
                    'Abrufen des aktuellen Kontostandes
                    Kontodaten = LiB_Konten.Text.Split(CType("|", Char))
                    AngezeigterKontostand = Convert.ToDouble(Trim(Kontodaten(1)))
                    If Trim(Kontodaten(2)) = "0" Then
                        'Wert negieren --> Soll-Wert
                        AngezeigterKontostand = AngezeigterKontostand * -1
                    End If
                    '
                    'Kontostand abfragen.
                    Dim Obj
                    Obj = InputBox("Aktueller Kontostand des gewählten Kontos: " & vbCrLf & vbCrLf & "(Abbrechen = ohne Saldenberechnung)", "Umsatzanzeige", AngezeigterKontostand)
                    ' Cancel returns an empty string, which is not numeric. In that case the list
                    ' is built without balances.
                    If IsNumeric(Obj) Then
                        'Abrufen des aktuellen Kontostandes
                        AngezeigterKontostand = CDbl(Obj)
                        'Wert berechnen
                        MitKontoStand = True
                    Else
                        'Ermittlung ohne Kontostand
                        AngezeigterKontostand = 0
                    End If

                End If
            Catch ex As Exception
                AngezeigterKontostand = 0
                MitKontoStand = False
                MessageBox.Show("Es ist ein Fehler aufgetreten. Es wird kein Saldo berechnet", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
        '
        '
        With LiV_Umsaetze
            .Clear()
            .View = View.Details
            .Sorting = SortOrder.Ascending
            .FullRowSelect = True
            .HideSelection = False
            '
            .Columns.Add("D", 0, HorizontalAlignment.Left)
            .Columns.Add("Datum", 80, HorizontalAlignment.Left)
            .Columns.Add("Bezeichnung", 240, HorizontalAlignment.Left)
            .Columns.Add("Betrag", 100, HorizontalAlignment.Right)
            .Columns.Add("Kontostand", 100, HorizontalAlignment.Right)
            .Columns.Add("Vertrag", 200, HorizontalAlignment.Left)
            .Columns.Add("Zahlungsart", 150, HorizontalAlignment.Left)
            .Columns.Add("Girokonto Nr", 127, HorizontalAlignment.Left)
        End With
        '
        Dim Kontonummer As String = Trim(Microsoft.VisualBasic.Left(LiB_Konten.SelectedItem.ToString, 15))
        '
        Dim einzelnerBetrag As Decimal
        Dim Monat As Date
        '
        Dim drow As DataRow
        '
        For Each drow In MyTableEinAusReal.Rows
            '
            Monat = drow.Item("Datum")
            lvItem = New ListViewItem(Monat.ToString("u"))
            lvItem.UseItemStyleForSubItems = False
            lvItem.SubItems.Add(CDate(drow.Item("Datum").ToShortDateString))
            lvItem.SubItems.Add(drow.Item("Bezeichnung").ToString)

            'Betrag
            If drow.Item("EinAus") = True Then
                einzelnerBetrag = drow.Item("Netto")
            Else
                einzelnerBetrag = CDec(drow.Item("Netto")) * -1
            End If
            'Betrag - Wert
            lvItem.SubItems.Add(Format(einzelnerBetrag, "Standard"))
            If einzelnerBetrag < 0 Then
                lvItem.SubItems(3).ForeColor = Color.Red
            Else
                lvItem.SubItems(3).ForeColor = Color.Black
            End If
            'Kontostand
            lvItem.SubItems.Add("")
            '
            lvItem.SubItems.Add(drow.Item("Vertrag").ToString)
            lvItem.SubItems.Add(drow.Item("Zahlungsart").ToString)
            If Not drow.Item("KontoNr") Is DBNull.Value Then
                lvItem.SubItems.Add(drow.Item("KontoNr").ToString)
            Else
                lvItem.SubItems.Add("")
            End If
            '
            lvItem.Tag = einzelnerBetrag
            '
            lvItem.UseItemStyleForSubItems = False
            '
            'Farbige Line Setzen
            '
            Select Case Monat.Month
                ' Rows are shaded by alternating month. Each sub-item is painted as well, because
                ' UseItemStyleForSubItems is False.
                Case 1, 3, 5, 7, 9, 11
                    '
                    lvItem.BackColor = Color.White
                Case 2, 4, 6, 8, 10, 12
                    lvItem.BackColor = Color.WhiteSmoke

                    For Each SubItem As Object In lvItem.SubItems
                        SubItem.backcolor = Color.WhiteSmoke
                    Next

            End Select
            LiV_Umsaetze.Items.Add(lvItem)
        Next

        'Sauber mit dem Kontostand abschliessen
        If MitKontoStand Then
            Dim Kontostand As New Decimal(AngezeigterKontostand)
            Dim FTüberschritten As Boolean = False
            '
            For i As Integer = 0 To LiV_Umsaetze.Items.Count - 1
                Dim item As ListViewItem = LiV_Umsaetze.Items(i)
                item.UseItemStyleForSubItems = False
                ' Reads the date back from the displayed short-date text, so parsing depends on
                ' the current culture.
                Monat = CDate(item.SubItems(1).Text)
                If Not FTüberschritten Then
                    If Monat >= Today Then
                        FTüberschritten = True
                        If i > 0 Then
                            LiV_Umsaetze.Items(i - 1).SubItems(4).Text = Format(Kontostand, "Standard")
                        End If
                    End If
                End If
                '
                If FTüberschritten Then
                    Kontostand += CDec(item.Tag)
                    '
                    '
                    If Kontostand < 0 Then
                        item.SubItems(4).ForeColor = Color.Red
                    Else
                        item.SubItems(4).ForeColor = Color.Black
                    End If
                    item.SubItems(4).Text = Format(Kontostand, "Standard")
                End If
            Next
        End If
        '
        'Aktuelle Zeile ermitteln und selektieren
        AktuelleZeileErmittelnUndSelectieren()


    End Sub

    ''' <summary>
    ''' Selects the last row dated on or before today. Any exception is swallowed, so a parse
    ''' failure leaves the selection unchanged.
    ''' </summary>
    Private Sub AktuelleZeileErmittelnUndSelectieren()
        '

        Try
            If LiV_Umsaetze.Items.Count = 0 Then Exit Sub

            '
            LiV_Umsaetze.Sort()
            Dim FoundFirst As Integer
            Dim item As ListViewItem
            Dim Monat As Date
            '
            'Zeilennummer ermitteln
            For FoundFirst = 0 To LiV_Umsaetze.Items.Count - 1
                item = LiV_Umsaetze.Items(FoundFirst)
                Monat = CDate(item.SubItems(1).Text)
                If Monat >= Today Then
                    Exit For
                End If
            Next

            If FoundFirst > LiV_Umsaetze.Items.Count - 1 Then FoundFirst = LiV_Umsaetze.Items.Count - 1
            'noch 'ne Zeile zurück ...
            If Monat > Today Then
                If FoundFirst > 0 Then
                    FoundFirst = FoundFirst - 1
                End If
            End If
            item = LiV_Umsaetze.Items(FoundFirst)

            ' Scrolling to the last row first means the EnsureVisible below scrolls back up to the
            ' target row.
            LiV_Umsaetze.Items(LiV_Umsaetze.Items.Count - 1).EnsureVisible()

            '
            item.Selected = True
            item.Focused = True
            item.EnsureVisible()
            '
        Catch ex As Exception

        End Try
        '
    End Sub
#End Region

#Region "Anzeige aktualisieren"
    ''' <summary>
    ''' A new account requires reading the table again and asking for a fresh balance.
    ''' </summary>
    Private Sub LiB_Konten_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiB_Konten.SelectedIndexChanged
        If Start Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Tabelle_Einlesen()
        UmsatzListeAnzeigen(True)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Reloads with the changed filter but does not ask for a balance, so the Kontostand column
    ''' stays empty.
    ''' </summary>
    Private Sub chk_ohneVarEA_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_ohneVarEA.CheckedChanged
        If Start Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        '
        Tabelle_Einlesen()
        UmsatzListeAnzeigen(False)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub chk_Gitter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_Gitter.CheckedChanged
        LiV_Umsaetze.GridLines = chk_Gitter.Checked
    End Sub

    ''' <summary>
    ''' Returns an empty string for "alles". Otherwise it returns the trimmed text before the first
    ''' '|', which removes the padding added in the SQL.
    ''' </summary>
    Private ReadOnly Property getKontoNr() As Object
        Get
            '
            'Sollte das Konto Gewählt sein
            If LiB_Konten.Text = "alles" Then
                Return ""
            End If
            '
            'Die Kontonummer zurückgeben
            Dim Kontodaten() As String
            ReDim Kontodaten(2)
            Kontodaten = LiB_Konten.Text.Split(CType("|", Char))
            Return Trim(Trim(Kontodaten(0)))
            '
        End Get
    End Property

#End Region

#Region "Aktuelle Zeile markieren"

    Private Sub Lil_Heute_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Lil_Heute.LinkClicked
        AktuelleZeileErmittelnUndSelectieren()
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        AktuelleZeileErmittelnUndSelectieren()
    End Sub

#End Region

#Region "WahlPanel Verstecken und zeigen"
    ''' <summary>
    ''' Both arrow pictures share this handler. A panel wider than 50 collapses to 10 pixels, and
    ''' any other width expands to 150. Only the arrow for the opposite action is shown.
    ''' </summary>
    Private Sub PictureBoxlire_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxRE.MouseClick, PictureBoxLI.MouseClick
        '
        With Panel_Wahl
            If .Width > 50 Then
                .Width = 10
                PictureBoxRE.Visible = False
                PictureBoxLI.Visible = True
            Else
                .Width = 150
                PictureBoxRE.Visible = True
                PictureBoxLI.Visible = False
            End If
        End With
        '
    End Sub

#End Region

    Private Sub but_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        Help.ShowHelp(Me, HilfePfad, "umsaetze.htm")
    End Sub
End Class
