' Edits one insurance coverage record (a cVersicherung) of a contract in one of several modes:
' new, edit or delete. The constructor stores the mode and IDs. Load fills the two combo boxes,
' copies a stored record's values into the controls' Tag properties and calls oform.TagToSTE. It
' then shows or hides input fields according to the numeric insurance-type code. OK runs
' oform.STEtoTag and Validierung, except in delete mode, then DatenFromFormToObj copies the Tags
' back into the record object and saves it. The form then hides itself so the caller can read
' Result, ID and lonVersArt; cancel hides it with Result left at Abbruch.
Imports System.Data
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Public Class Form_VersDeckung

    ''' <summary>
    ''' Mode passed by the constructor. It decides whether the type combo or the type label is
    ''' shown, whether a record is read from the database, whether validation runs, and which mode
    ''' DatenSpeichernInDB is called with.
    ''' </summary>
    Dim Aenderart As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    ''' <summary>
    ''' Record ID from the constructor. In new mode Daten_Laden replaces it with a fresh Guid, and
    ''' after OK it holds the saved record's ID for the caller.
    ''' </summary>
    Friend ID As System.Guid
    ''' <summary>
    ''' Insurance-type code that drives the layout and validation outside new mode. It is set from
    ''' the loaded record, then again on each combo change in new mode, and after saving.
    ''' </summary>
    Friend lonVersArt As Long = 0

    ''' <summary>
    ''' Contract ID that Daten_Laden assigns to the record object before any load or save.
    ''' </summary>
    Dim _ID_Vertrag As System.Guid

    ''' <summary>
    ''' Record object that carries values between loading and saving. OK and cancel both set it to
    ''' Nothing, so each form instance serves one edit.
    ''' </summary>
    Dim oVersicherung As New cVersicherung
    ''' <summary>
    ''' Window helper built around this form. FormStarten runs in the constructor, TagToSTE after
    ''' loading, and STEtoTag before validation.
    ''' </summary>
    Dim oform As New Class_Fenster(Me)
    ''' <summary>
    ''' Value the caller reads after the form hides. It stays Abbruch unless Ende gets past saving.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch

    Dim myTimestamp As DateTime
    Dim IDVP As System.Guid
    ''' <summary>
    ''' Type code from the constructor. It is used only as the lon_1 filter of the type combo query,
    ''' and is separate from lonVersArt.
    ''' </summary>
    Dim lon_VersArt As Long
    ''' <summary>
    ''' True until Form_VersDeckung_Load finishes. While it is True,
    ''' ComiVersArt_SelectedIndexChanged ignores the selection events that binding the combo's
    ''' DataSource raises during loading.
    ''' </summary>
    Dim Start = True

    ''' <summary>
    ''' The constructor only stores its arguments. The controls must exist before oform.FormStarten
    ''' runs, so InitializeComponent is called first.
    ''' </summary>
    Friend Sub New(ByVal aenderart1 As M_Prog.eAenderArt, ByVal ID1 As Guid, ByVal IDVtrg1 As Guid, ByVal timestamp As DateTime, ByVal lon_VersArt As Long, ByVal ID_VP1 As Guid)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        oform.FormStarten()
        ' Fügen Sie Initialisierungen nach dem Aufruf von InitializeComponent() hinzu.
        Aenderart = aenderart1
        ID = ID1
        _ID_Vertrag = IDVtrg1
        myTimestamp = timestamp
        IDVP = ID_VP1
        ' The parameter has the same name as the field, so Me. is needed; without it the value
        ' would go back into the parameter.
        Me.lon_VersArt = lon_VersArt

    End Sub

    ''' <summary>
    ''' The order matters. The type combo is filled before Je_nach_Art_einrichten, which reads its
    ''' SelectedValue in new mode. Daten_Laden runs before the layout so that lonVersArt already
    ''' holds the stored type.
    ''' </summary>
    Private Sub Form_VersDeckung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A new record picks its type from the combo. Otherwise the type is fixed and only its
        ' name is shown in the label.
        If Aenderart = M_Prog.eAenderArt.Neu Then
            lbl_VBezeichnung.Visible = False
            ComboFuellen_Versicherungen(Me.ComiVersArt, True)
        Else
            ComiVersArt.Visible = False
            lbl_VBezeichnung.Visible = True
        End If
        Call ComboFuellen_Intervall()

        Call Daten_Laden()
        Call Je_nach_Art_einrichten()

        If Aenderart <> M_Prog.eAenderArt.Neu Then
            ' Looks up the display name for the stored type code. The code is concatenated into
            ' the SQL as a number. If the lookup returns Nothing, the label keeps its designer
            ' text.
            Dim ot As Object = Class_DBCmd.DB_Scalar("SELECT txt_VBezeichnung FROM VNr WHERE lon_VNr=" & oVersicherung.Versicherungsart.ToString, M_Prog.oDB.Conn)
            If Not IsNothing(ot) Then
                lbl_VBezeichnung.Text = ot.ToString
            End If
        End If

        ' In delete mode the fields stay filled with the loaded record, and this hint is shown in
        ' addition.
        If Aenderart = M_Prog.eAenderArt.Loeschen Then
            lbl_LoeschHinweis.Visible = True
        End If
        ' Cleared last, so combo selection changes made during Load never rebuild the layout.
        Start = False
    End Sub

    ''' <summary>
    ''' Builds the fixed interval list: a blank entry, then täglich, monatlich and jährlich.
    ''' DisplayMember and ValueMember are both Text1, so the selected value is the text itself,
    ''' which matches the string in Leistungsintervall.
    ''' </summary>
    Private Sub ComboFuellen_Intervall()
        Try
            Dim myList As New ArrayList
            myList.Add(New cSSI("", "", 0))
            myList.Add(New cSSI("täglich", "", 1))
            myList.Add(New cSSI("monatlich", "", 2))
            myList.Add(New cSSI("jährlich", "", 3))
            With comsIntervall
                .DataSource = myList
                .DisplayMember = "Text1"
                .ValueMember = "Text1"
                ' Starts on the blank entry, so no interval is preselected. Je_nach_Art_einrichten
                ' relies on this list order when it selects index 1 (täglich).
                If .Items.Count > 0 Then
                    .SelectedIndex = 0
                End If
            End With

        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Form_VersDeckung > Combo_Fuellen_Intervall")
            ' On error the shared connection is closed if it is open.
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then
                M_Prog.oDB.Conn.Close()
            End If

        End Try
    End Sub


    ''' <summary>
    ''' Fills the type combo with the VNR entries that Zuordnungen links, with byt_Art 2, to the
    ''' constructor's type code. Code 699990000 is left out of the query and added by hand as the
    ''' last entry, so it appears exactly once and always at the end.
    ''' </summary>
    Private Sub ComboFuellen_Versicherungen(ByVal com As ComboBox, ByVal mitLeerzeile As Boolean)

        Dim sql As String
        sql = " SELECT Zuordnungen.lon_2 AS lon_VNr , VNR.txt_VBezeichnung " & _
                        " FROM Zuordnungen INNER JOIN VNR ON Zuordnungen.lon_2 = VNR.lon_VNr" & _
                        " WHERE (((Zuordnungen.byt_Art)=2) AND ((Zuordnungen.lon_1)=" & lon_VersArt.ToString & ")" & _
                        " AND Zuordnungen.lon_2<>699990000)"
        Dim Command As New OleDbCommand(sql, M_Prog.oDB.Conn)
        Dim reader As OleDbDataReader = Nothing

        com.Items.Clear()
        Try

            ' Opens the shared connection. Because of CommandBehavior.CloseConnection, closing the
            ' reader also closes the connection.
            M_Prog.oDB.Conn.Open()
            reader = Command.ExecuteReader(CommandBehavior.CloseConnection)
            Dim myList As New ArrayList

            ' A blank entry with value 0 heads the list when requested. A type code of 0 matches
            ' no case in Je_nach_Art_einrichten, so all type-specific fields stay hidden.
            If mitLeerzeile Then
                myList.Add(New cSSI("", "", 0))
            End If

            Do While reader.Read()
                ' A null in column 0 (lon_VNr) becomes a blank entry with value 0 instead of
                ' reaching Convert.ToInt32.
                If Not reader.IsDBNull(0) Then
                    myList.Add(New cSSI(CStr(reader("txt_VBezeichnung")), "", Convert.ToInt32(reader("lon_VNr"))))
                Else
                    myList.Add(New cSSI("", "", 0))
                End If
            Loop
            ' Example: with two matching rows and mitLeerzeile True, the list has four entries:
            ' blank, the two rows, then sonstige Versicherung with 699990000.
            myList.Add(New cSSI("sonstige Versicherung", "", 699990000))
            Try
                com.SelectedIndex = 0
            Catch ex As Exception
            End Try
            ' Text1 is shown, and iZahl becomes SelectedValue. Je_nach_Art_einrichten and
            ' DatenFromFormToObj read that numeric code via CLng.
            With com
                .DataSource = myList
                .DisplayMember = "Text1"
                .ValueMember = "iZahl"
            End With
        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Class_Fenster, ListeInComboLaden")
        End Try

        ' Runs after the Try, so the reader is also closed after an error. If Open failed, reader
        ' is still Nothing and nothing is closed here.
        If reader IsNot Nothing Then reader.Close()

    End Sub

    ''' <summary>
    ''' Prepares the record object. In new mode it only assigns a fresh ID and the contract and
    ''' returns, so no Tags are set and TagToSTE is not called. Otherwise it reads the record, puts
    ''' each property into the Tag of its control, and lets oform.TagToSTE fill the controls from
    ''' those Tags.
    ''' </summary>
    Private Sub Daten_Laden()

        Try
            If Aenderart = M_Prog.eAenderArt.Neu Then
                ID = System.Guid.NewGuid
            End If

            oVersicherung.ID = ID
            oVersicherung.idVertrag = _ID_Vertrag

            ' A new record has nothing to read. Its type is set later from the combo in
            ' DatenFromFormToObj.
            If Aenderart <> M_Prog.eAenderArt.Neu Then
                oVersicherung.DatenLesenAusDB(ID)
            Else
                Exit Sub
            End If
            With oVersicherung
                ' Stores the saved type so the layout and the validation exemption for 699990000
                ' follow the record.
                lonVersArt = .Versicherungsart
                txt_Deckung.Tag = .Deckung
                txtwVersSumme1.Tag = .VersSumme1
                txtwVersSumme2.Tag = .VersSumme2
                txtwVersSumme3.Tag = .VersSumme3
                chk_Pauschal.Tag = .Pauschal
                txtpdynamik.Tag = .Dynamik
                txtwLeistung.Tag = .Leistung
                ' The interval is stored as text, which matches the combo's Text1 value member.
                comsIntervall.Tag = .Leistungsintervall
                TxtdLeistungBis.Tag = .LeistungBis
                Chk_BeitragsfreiBeiLeistung.Tag = .BeitragsfreiBeiLeistung
                txt_Selbstbeteiligung.Tag = .Selbstbeteiligung
                txt_Tarif.Tag = .Tarif
                txtlprogression.Tag = .Progression
                txtwBeitrag.Tag = .Beitrag
                txt_VMerkmale.Tag = .Bemerkung
            End With
            ' Called only after every Tag has been assigned.
            oform.TagToSTE()
        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Form_VersDeckung > Daten_Laden")
        End Try
    End Sub

    ''' <summary>
    ''' Runs on Shown rather than on Load. While the form itself is not yet displayed,
    ''' chk_Pauschal.Visible reads False, so PersSachPauschal would return at once.
    ''' </summary>
    Private Sub Form_VersDeckung_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call PersSachPauschal()
    End Sub

    ''' <summary>
    ''' abhängig von lonVers
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Je_nach_Art_einrichten()
        ' The type code comes from the combo's numeric SelectedValue in new mode and from
        ' lonVersArt otherwise. If the conversion throws, the current layout is left as it is.
        Dim lon_versart As Long
        Try
            If Aenderart = M_Prog.eAenderArt.Neu Then
                lon_versart = CLng(ComiVersArt.SelectedValue)
            Else
                lon_versart = lonVersArt
            End If
        Catch
            Exit Sub
        End Try

        ' Every type-specific field is hidden first and the Select below shows only the fields for
        ' the code, so switching types leaves nothing from the previous type visible. Only
        ' Visible, and Enabled of comsIntervall, is reset here; captions, positions and widths
        ' changed by a case stay changed.
        With Me
            'Normalzustand
            .LabelVersSu1.Visible = False
            .LabelVersSu2.Visible = False
            .LabelVersSu3.Visible = False
            .txtwVersSumme1.Visible = False
            .txtwVersSumme2.Visible = False
            .txtwVersSumme3.Visible = False
            .chk_Pauschal.Visible = False
            .LabelDynamik.Visible = False
            .txtpdynamik.Visible = False
            .LabelVSErhProz.Visible = False

            .labelLeistung.Visible = False
            .LabelIntervall.Visible = False
            .LabelLeistungBis.Visible = False
            .txtwLeistung.Visible = False

            .comsIntervall.Visible = False
            .comsIntervall.Enabled = False
            .TxtdLeistungBis.Visible = False
            .Chk_BeitragsfreiBeiLeistung.Visible = False

            .LabelTarif.Visible = False
            .LabelSB.Visible = False
            .LabelProgression.Visible = False
            .LabelBeitrag.Visible = False
            .txt_Tarif.Visible = False
            .txt_Selbstbeteiligung.Visible = False
            .txtlprogression.Visible = False
            .txtwBeitrag.Visible = False
            .GroupBoxGesRVDaten.Visible = False


        End With

        ' VB Select Case runs only the first matching case, and codes outside all cases (for
        ' example 0 from the blank combo entry) keep the fully hidden layout. Example: 601130000
        ' falls in the first range, which shows the sums, then hides the deductible again.
        Select Case lon_versart
            Case 601000000 To 601999999 'Kapitalleben
                LabelVersSu1.Visible = True
                LabelVersSu2.Visible = True
                LabelVersSu3.Visible = True
                txtwVersSumme1.Visible = True
                txtwVersSumme2.Visible = True
                txtwVersSumme3.Visible = True
                chk_Pauschal.Visible = True
                LabelDynamik.Visible = True
                txtpdynamik.Visible = True
                LabelVSErhProz.Visible = True

                LabelSB.Visible = True
                txt_Selbstbeteiligung.Visible = True
                LabelTarif.Visible = True
                txt_Tarif.Visible = True

                ' The check box takes the place of the Leistung label, which stays hidden for this
                ' range.
                chk_Pauschal.Top = labelLeistung.Top
                chk_Pauschal.Left = labelLeistung.Left

                If lon_versart = 601130000 Then 'Risiko
                    txt_Selbstbeteiligung.Visible = False
                    LabelSB.Visible = False
                End If
            Case 602010000 'Zusatzlebensvers. ohne Besparung
                ' The default remark is written only for new records, so a stored remark is never
                ' replaced.
                If Aenderart = M_Prog.eAenderArt.Neu Then
                    txt_VMerkmale.Text = "weitgehend gesetzlich geregelt"
                End If
            Case 602020000 To 602039999 'DREH für Auswahl "Kranken - Versicherung über..."
                With Me
                    .LabelSB.Visible = True
                    .LabelTarif.Visible = True
                    .txt_Selbstbeteiligung.Visible = True
                    .txt_Tarif.Visible = True
                End With
            Case 602040000 To 602059999 'DREH für Auswahl "... Krankenversicherung (RENTE...."
                With Me
                    .labelLeistung.Visible = True
                    .LabelIntervall.Visible = True
                    .txtwLeistung.Visible = True
                    .comsIntervall.Visible = True
                    ' Index 1 is täglich in the list built by ComboFuellen_Intervall, and the box
                    ' is disabled so this fixed interval cannot be changed.
                    .comsIntervall.SelectedIndex = 1
                    .comsIntervall.Enabled = False
                    .LabelTarif.Visible = True
                    .txt_Tarif.Visible = True
                End With
            ' Shows nothing beyond the reset layout. 602070100 lies above this range and has its
            ' own case.
            Case 602060000 To 602070000 'DREH für Auswahl "... Krankenh.-Tagegeldversicherung ... ..."
                With Me
                End With

            Case 602070100 'DREH für Auswahl "...Aufenthaltstag"
                With Me
                    .labelLeistung.Visible = True
                    .LabelIntervall.Visible = True
                    .txtwLeistung.Visible = True
                    .comsIntervall.Visible = True
                    .comsIntervall.Enabled = True
                    .LabelTarif.Visible = True
                    .txt_Tarif.Visible = True
                End With
            Case 602080000 'DREH für Auswahl "KK.AV-tägl. Bezahlung 3x div. Taggeldbezugsdauer"
                With Me
                    .LabelVersSu1.Visible = True            'VS
                    ' Sets the caption for the single sum. The caption is not reset when the type
                    ' changes.
                    .LabelVersSu1.Text = "Vers.Summe"
                    .txtwVersSumme1.Visible = True          'euro 100er
                    .LabelDynamik.Visible = True            'jährl.Erhg.
                    .txtpdynamik.Visible = True             '1,12
                    .LabelVSErhProz.Visible = True          '%

                End With
            ' Places the statutory pension group box at the top-left corner with the height of the
            ' remarks box, and sets a default remark for new records only.
            Case 603010000 To 603010999 'Krankentagegeldvers.
                With Me
                    .GroupBoxGesRVDaten.Visible = True
                    .GroupBoxGesRVDaten.Visible = True
                    .GroupBoxGesRVDaten.Top = 5
                    .GroupBoxGesRVDaten.Left = 5
                    .GroupBoxGesRVDaten.Height = .txt_VMerkmale.Height
                    If Aenderart = M_Prog.eAenderArt.Neu Then
                        .txt_VMerkmale.Text = "gesetzlich geregelt"
                    End If
                End With
            Case 603020000 'Pflegeversicherung
                If Aenderart = M_Prog.eAenderArt.Neu Then
                    txt_VMerkmale.Text = "gesetzlich geregelt"
                End If
            Case 603030000 'Berufsunf.versich d.Zusatzversicherung
                With Me
                    .LabelDynamik.Visible = True            'Jährl.Erhöhung
                    .txtpdynamik.Visible = True             '1,12
                    .LabelVSErhProz.Visible = True          '%
                    .labelLeistung.Visible = True           'Rente
                    .labelLeistung.Text = "Rente"
                    .LabelIntervall.Visible = True          'fester Text"monatlich"
                    .LabelLeistungBis.Visible = True        'Leistung bis
                    .txtwLeistung.Visible = True            'konkrete Rentenhöhe
                    .comsIntervall.Visible = True           'fester Text"monatlich"
                    ' The interval is fixed to monatlich and the box is disabled.
                    .comsIntervall.Text = "monatlich"
                    .comsIntervall.Enabled = False
                    .TxtdLeistungBis.Visible = True         'Datum
                    .Chk_BeitragsfreiBeiLeistung.Visible = True 'Beitragsfrei
                    .LabelTarif.Visible = True              'Tarif
                    .txt_Tarif.Visible = True
                End With
            Case 603040000 'Berufsunfähigkeitsversicherung
                With Me
                    .LabelVersSu1.Visible = True
                    .LabelVersSu1.Text = "Vers.Summe"
                    .txtwVersSumme1.Visible = True
                    .LabelDynamik.Visible = True
                    .txtpdynamik.Visible = True
                    .LabelVSErhProz.Visible = True
                    .LabelTarif.Visible = True
                    .txt_Tarif.Visible = True
                End With
            Case 603050000 'Unfall.Invalid.ver.
                With Me
                    .LabelVersSu1.Visible = True
                    .LabelVersSu1.Text = "Invaliditätsgrundsumme"
                    ' The label is widened, so the amount box moves to the column of
                    ' labelLeistung, which is hidden for this type.
                    .LabelVersSu1.Width = 200               'VS Invalidität
                    .txtwVersSumme1.Visible = True
                    .txtwVersSumme1.Left = Me.labelLeistung.Left
                    .LabelTarif.Visible = True
                    .txt_Tarif.Visible = True
                    .LabelProgression.Visible = True        'Progr.
                    .txtlprogression.Visible = True         '500%
                    ' The progression row takes the place of the second sum row, whose controls
                    ' stay hidden for this type.
                    .LabelProgression.Left = Me.LabelVersSu2.Left
                    .LabelProgression.Top = Me.LabelVersSu2.Top
                    .LabelProgression.Text = "Progression in %"
                    .LabelProgression.Width = 200
                    .txtlprogression.Left = Me.labelLeistung.Left
                    .txtlprogression.Top = Me.txtwVersSumme2.Top
                End With
            Case 603060000 'Pflegerentenversicherung
                With Me
                    .labelLeistung.Visible = True           'Leistung
                    .labelLeistung.Text = "Leistung"
                    .LabelIntervall.Visible = True          'fester Text"monatlich"
                    .txtwLeistung.Visible = True            'konkrete Rentenhöhe
                    .comsIntervall.Visible = True           'fester Text"monatlich"
                    .comsIntervall.Text = "monatlich"
                    .comsIntervall.Enabled = False
                End With
            Case 603070000 'dauernde Pflegebedürftigkeit
                With Me
                    .LabelVersSu1.Visible = True            'Versich.Summe
                    .LabelVersSu1.Text = "Versich.Summe"
                    .txtwVersSumme1.Visible = True
                    .LabelTarif.Visible = True
                    .txt_Tarif.Visible = True
                End With
            Case 603080000 'Pflageversicherung(ambulant-stationär)
                With Me
                    .LabelDynamik.Visible = True            'Jährl.Erhöhung
                    .txtpdynamik.Visible = True             '1,12
                    .LabelVSErhProz.Visible = True          '%
                    .labelLeistung.Visible = True           'Leistung
                    .labelLeistung.Text = "Rente"
                    .LabelIntervall.Visible = True          'fester Text"monatlich"
                    .LabelLeistungBis.Visible = True        'Leistung bis
                    .txtwLeistung.Visible = True            'konkrete Rentenhöhe
                    .comsIntervall.Visible = True           'fester Text"monatlich"
                    .comsIntervall.Text = "monatlich"
                    .comsIntervall.Enabled = False
                    .TxtdLeistungBis.Visible = True         'Datum
                    .Chk_BeitragsfreiBeiLeistung.Visible = True 'Beitragsfrei
                    .LabelTarif.Visible = True              'Tarif
                    .txt_Tarif.Visible = True
                End With
            Case 603090000 'Krankenpflegeversicherung
                With Me
                    .labelLeistung.Visible = True            'Rente
                    .labelLeistung.Text = "Rente"
                    .LabelIntervall.Visible = True          'fester Text"monatlich"
                    .LabelLeistungBis.Visible = True        'Leistung bis
                    .txtwLeistung.Visible = True            'konkrete Rentenhöhe
                    .comsIntervall.Visible = True           'fester Text"monatlich"
                    .comsIntervall.Text = "monatlich"
                    .comsIntervall.Enabled = False
                    .TxtdLeistungBis.Visible = True         'Datum
                    .Chk_BeitragsfreiBeiLeistung.Visible = True 'Beitragsfrei
                    .LabelTarif.Visible = True              'Tarif
                    .txt_Tarif.Visible = True
                End With
            Case 603100000 'Kombi.RentenKompone
                With Me
                    .LabelVersSu1.Visible = True            'VS
                    .LabelVersSu1.Text = "Vers.Summe"       'euro 100er
                    .txtwVersSumme1.Visible = True
                    .labelLeistung.Visible = True           'Rente
                    .labelLeistung.Text = "Rente"
                    .LabelIntervall.Visible = True          'fester Text"monatlich"
                    .comsIntervall.Visible = True           'fester Text"monatlich"
                    .comsIntervall.Text = "monatlich"
                    .LabelTarif.Visible = True              'Tarif
                    .txt_Tarif.Visible = True
                End With
            Case 603110000 'KombiRentenKompo
                With Me
                    .LabelVersSu1.Visible = True
                    ' Two sums with their own captions, and the progression row is moved to the
                    ' third sum row's place, which stays hidden.
                    .LabelVersSu1.Text = "Invalidität VS"
                    .LabelVersSu1.Width = 200                   'VS Invalidität
                    .txtwVersSumme1.Visible = True
                    .txtwVersSumme1.Left = Me.labelLeistung.Left
                    .LabelVersSu2.Visible = True
                    .LabelVersSu2.Text = "Todesfall VS"
                    .LabelVersSu2.Width = 200
                    .txtwVersSumme2.Visible = True
                    .txtwVersSumme2.Left = Me.labelLeistung.Left
                    .LabelTarif.Visible = True
                    .txt_Tarif.Visible = True
                    .LabelProgression.Visible = True            'Progr.
                    .txtlprogression.Visible = True             '500%
                    .LabelProgression.Left = Me.LabelVersSu2.Left
                    .LabelProgression.Top = Me.LabelVersSu3.Top
                    .LabelProgression.Text = "Progression in %"
                    .LabelProgression.Width = 200
                    .txtlprogression.Left = Me.labelLeistung.Left
                    .txtlprogression.Top = Me.txtwVersSumme3.Top
                End With
            Case 603120000 'Renten-Zusatzversic
                txtlprogression.Visible = True
                With Me
                    .LabelVersSu1.Visible = True            'VS
                    .txtwVersSumme1.Visible = True          'euro 100er
                    .labelLeistung.Visible = True           'Rente
                    .LabelIntervall.Visible = True          'fester Text"monatlich"
                    .txtwLeistung.Visible = True            'konkrete Rentenhöhe
                    .comsIntervall.Visible = True           'fester Text"monatlich"
                    ' Unlike the pension types above, the interval box stays enabled here, so the
                    ' user chooses the interval.
                    .comsIntervall.Enabled = True
                    .LabelProgression.Visible = True        'Progr.
                    .txtlprogression.Visible = True         '500%
                End With
            ' VB cases do not fall through, so this code gets only the reset layout and not the
            ' fields of the next case.
            Case 603130000 'Unfallzusatzversich
            ' The whole range from 604020000 to 605999999 gets the same single sum, dynamic
            ' increase, tariff and deductible fields.
            Case 604020000 To 605999999 'DREH Risikolebensversicherung
                With Me
                    .LabelVersSu1.Visible = True            'VS 
                    .LabelVersSu1.Text = "Versich.Summe" 'euro 100er
                    .txtwVersSumme1.Visible = True
                    .LabelDynamik.Visible = True            'Jährl.Erhöhung
                    .txtpdynamik.Visible = True             '1,12
                    .LabelVSErhProz.Visible = True          '%
                    .LabelTarif.Visible = True
                    .txt_Tarif.Visible = True
                    .LabelSB.Visible = True
                    .txt_Selbstbeteiligung.Visible = True
                End With
            Case 606010000 To 606099999 'DREH Krankheitkostenversicherung
                With Me
                    .LabelVersSu1.Visible = True            'VS
                    .LabelVersSu1.Text = "Versich.Summe"
                    .txtwVersSumme1.Visible = True          'euro 100er
                    .LabelTarif.Visible = True
                    .txt_Tarif.Visible = True
                    .LabelSB.Visible = True
                    .txt_Selbstbeteiligung.Visible = True
                End With
            Case 607010000 'Haftpflichtversich. (gesetzlich geregelt)
                With Me
                    .LabelTarif.Visible = True
                    .txt_Tarif.Visible = True
                End With
            Case 607020000 'Reisegeprückt
                With Me
                    .LabelTarif.Visible = True
                    .txt_Tarif.Visible = True
                End With
            Case 607030000 'Tierkrankenversich.
                With Me
                    .LabelSB.Visible = True
                    .txt_Selbstbeteiligung.Visible = True
                End With
            Case 607040000 'Verkehrsrechtsschutzversich.
                With Me

                End With
            Case 607050000 'Verkehrshaftpflichtvers.
                With Me

                End With


            ' The property insurance range shows every field except the statutory pension group
            ' box, with a freely selectable interval.
            Case 608000000 To 608060000 'DREH für Sachversicherungen
                With Me
                    .LabelVersSu1.Visible = True            'Versich.Summe
                    .LabelVersSu2.Visible = True            'Versich.Summe
                    .LabelVersSu3.Visible = True            'Versich.Summe

                    .txtwVersSumme1.Visible = True          '
                    .txtwVersSumme2.Visible = True          'euro 100er
                    .txtwVersSumme3.Visible = True          '

                    .chk_Pauschal.Visible = True            'mit Pers.Unfall+Hausrat pauschal versichert
                    .LabelDynamik.Visible = True            'Jährl.Erhöhung
                    .txtpdynamik.Visible = True             '1,12
                    .LabelVSErhProz.Visible = True          '%

                    .labelLeistung.Visible = True           'Leistung - fester Text ... Rente, Tagesgeld
                    .LabelIntervall.Visible = True          'fester Text"monatlich"
                    .LabelLeistungBis.Visible = True        'Leistung bis
                    .txtwLeistung.Visible = True            'konkrete Rentenhöhe
                    .comsIntervall.Visible = True           'fester Text"monatlich"
                    .comsIntervall.Enabled = True
                    .TxtdLeistungBis.Visible = True         'Datum
                    .Chk_BeitragsfreiBeiLeistung.Visible = True 'Beitragsfrei
                    .LabelTarif.Visible = True              'Tarif
                    .LabelSB.Visible = True
                    .txt_Tarif.Visible = True
                    .txt_Selbstbeteiligung.Visible = True
                End With

            Case 699010000 'dreh KFZ-Teilkasko
                With Me
                    .LabelVersSu1.Visible = True            'VS für Insassen und Führer
                    .txtwVersSumme1.Visible = True          'euro 100er
                    .LabelDynamik.Visible = True            'Jährl.Erhöhung
                    .txtpdynamik.Visible = True             '1,12
                    .LabelVSErhProz.Visible = True          '%
                    .LabelTarif.Visible = True
                    .txt_Tarif.Visible = True
                End With
            Case 699020000 'dreh KFZ-Vollkasko
                With Me
                    .LabelVersSu1.Visible = True            'VS für Insassen und Führer
                    .txtwVersSumme1.Visible = True          'euro 100er
                    .LabelDynamik.Visible = True            'Jährl.Erhöhung
                    .txtpdynamik.Visible = True             '1,12
                    .LabelVSErhProz.Visible = True          '%
                    .LabelTarif.Visible = True
                    .txt_Tarif.Visible = True
                End With
            Case 699030000 To 699040000
                With Me
                End With
            ' The code appended by ComboFuellen_Versicherungen shows the same full set of fields.
            ' Validierung does not require a Leistung value or an interval for this code.
            Case 699990000 'sonstige Versich.
                With Me
                    .LabelVersSu1.Visible = True            'VS
                    .LabelVersSu2.Visible = True            'VS
                    .LabelVersSu3.Visible = True            'VS
                    .txtwVersSumme1.Visible = True          '
                    .txtwVersSumme2.Visible = True          'euro 100er
                    .txtwVersSumme3.Visible = True          '
                    .chk_Pauschal.Visible = True            'mit Pers.Unfall+Hausrat pauschal versichert
                    .LabelDynamik.Visible = True            'Jährl.Erhöhung
                    .txtpdynamik.Visible = True             '1,12
                    .LabelVSErhProz.Visible = True          '%
                    .labelLeistung.Visible = True           'Leistung - fester Text ... Rente, Tagesgeld
                    .LabelIntervall.Visible = True          'fester Text"monatlich"
                    .LabelLeistungBis.Visible = True        'Leistung bis
                    .txtwLeistung.Visible = True            'konkrete Rentenhöhe
                    .comsIntervall.Visible = True           'fester Text"monatlich"
                    .comsIntervall.Enabled = True
                    .TxtdLeistungBis.Visible = True         'Datum
                    .Chk_BeitragsfreiBeiLeistung.Visible = True 'Beitragsfrei
                    .LabelTarif.Visible = True              'Tarif
                    .LabelSB.Visible = True                 'dreh SB
                    .txt_Tarif.Visible = True
                    .txt_Selbstbeteiligung.Visible = True
                End With
        End Select

    End Sub

    ''' <summary>
    ''' Ignored while Load is running. Afterwards the chosen entry's text becomes the coverage
    ''' description, its iZahl becomes lonVersArt, and the layout is rebuilt. Any exception, for
    ''' example when no item is selected, leaves the form as it was.
    ''' </summary>
    Private Sub ComiVersArt_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComiVersArt.SelectedIndexChanged

        Try
            If Start = True Then Exit Sub
            ' Overwrites any description already typed each time the type changes.
            txt_Deckung.Text = ComiVersArt.Text
            lonVersArt = DirectCast(ComiVersArt.SelectedItem, cSSI).iZahl
            Call Je_nach_Art_einrichten()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txt_VMerkmale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_VMerkmale.TextChanged

        Try
            ' Live character count against the 255-character limit that Validierung applies to
            ' txt_VMerkmale. Example: 40 characters shows "40 v. max. 255 St.".
            LabelAnz.Text = txt_VMerkmale.TextLength.ToString & " v. max. 255 St."
        Catch ex As Exception
        End Try

    End Sub

    Private Sub chk_Pauschal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Pauschal.CheckedChanged
        PersSachPauschal()
    End Sub

    ''' <summary>
    ''' Acts only while the check box is visible, that is for the 601 range, the property range and
    ''' 699990000. When checked, sum 1 is captioned as a combined personal and property sum, and row
    ''' 2 is hidden with its text cleared. When unchecked, row 2 is shown again but its text is not
    ''' restored.
    ''' </summary>
    Private Sub PersSachPauschal()
        If chk_Pauschal.Visible = False Then Exit Sub

        If chk_Pauschal.Checked = True Then
            LabelVersSu1.Text = "VS Pers+Sach."
            LabelVersSu2.Visible = False
            txtwVersSumme2.Visible = False
            txtwVersSumme2.Text = ""
        Else
            LabelVersSu1.Text = "VS Personens."
            LabelVersSu2.Visible = True
            txtwVersSumme2.Visible = True
        End If
    End Sub

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Call Ende()
    End Sub

    ''' <summary>
    ''' Outside delete mode the control values are first moved into the Tags and validated, and a
    ''' failed check returns with the form still open and nothing saved. Delete mode skips both
    ''' steps and saves straight away in Loeschen mode.
    ''' </summary>
    Private Sub Ende()

        If Aenderart <> M_Prog.eAenderArt.Loeschen Then
            oform.STEtoTag()
            'Eingaben prüfen
            If Validierung() = False Then Exit Sub
        End If

        Call DatenSpeichernInDB()
        ' The ID and type are copied back from the record object so the caller can read them after
        ' the form hides.
        ID = oVersicherung.ID
        lonVersArt = oVersicherung.Versicherungsart
        ' Result changes from Abbruch only here, after the save call.
        Result = Aenderart

        oVersicherung = Nothing
        ' The form is hidden rather than closed, so the caller can still read Result, ID and
        ' lonVersArt from the instance.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Copies the Tags into the record object, then saves it in the current mode.
    ''' DatenFromFormToObj catches its own exceptions, so the save call is reached even if copying
    ''' stops early.
    ''' </summary>
    Private Sub DatenSpeichernInDB()
        Call DatenFromFormToObj()
        oVersicherung.DatenSpeichernInDB(Aenderart)
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and returns False at the first one that reports a non-empty
    ''' message, so the user sees one problem at a time. True is returned only when every check
    ''' passes.
    ''' </summary>
    Private Function Validierung() As Boolean

        ' Default result, so every Exit Function below returns False.
        Validierung = False
        Dim val As New Validierung1
        With Me
            'Versicherungsart
            If val.Pruefe_Text(txt_Deckung, True, 1, 100) <> "" Then Exit Function 'Feldl"ange ist auch in der DB so eingegeben
            ' The combo is checked only in new mode, because it is hidden otherwise.
            If Aenderart = M_Prog.eAenderArt.Neu Then
                If val.Pruefe_comi(ComiVersArt, True) <> "" Then Exit Function
            End If
            If val.Pruefe_Betrag(txtwVersSumme1, False, 1, 0, 0) <> "" Then Exit Function
            If val.Pruefe_Betrag(txtwVersSumme2, False, 1, 0, 0) <> "" Then Exit Function
            If val.Pruefe_Betrag(txtwVersSumme3, False, 1, 0, 0) <> "" Then Exit Function
            If val.Pruefe_DoubleZahl(txtpdynamik, False, 1, 0, 0) <> "" Then Exit Function
            ' The Boolean argument is True only when the Leistung box is visible and the type is
            ' not 699990000. In new mode lonVersArt tracks the combo selection.
            If val.Pruefe_Betrag(txtwLeistung, txtwLeistung.Visible AndAlso lonVersArt <> 699990000, 1, 0, 0) <> "" Then Exit Function
            ' When a numeric Leistung value is present for a type other than 699990000, an
            ' interval must also be chosen. This is reported directly against comsIntervall with
            ' the caption Intervall.
            If txtwLeistung.Visible AndAlso IsNumeric(txtwLeistung.Tag) AndAlso lonVersArt <> 699990000 _
               AndAlso comsIntervall.Tag.ToString = "" Then
                Class_Fehler.Validierungsfehler(comsIntervall, 1, "Intervall", "Eintrag erforderlich")
                Exit Function
            End If
            If val.Pruefe_Datum(TxtdLeistungBis, False, DateTime.MinValue, DateTime.MaxValue) <> "" Then Exit Function
            If val.Pruefe_Text(txt_Selbstbeteiligung, False, 0, 20) <> "" Then Exit Function
            If val.Pruefe_Text(txt_Tarif, False, 0, 50) <> "" Then Exit Function
            ' The Boolean argument follows the box's visibility, which only the cases for
            ' 603050000, 603110000 and 603120000 turn on.
            If val.Pruefe_GanzZahl(txtlprogression, txtlprogression.Visible, 2, 100, 10000) <> "" Then Exit Function
            If val.Pruefe_Betrag(txtwBeitrag, False, 1, 0, 0) <> "" Then Exit Function
            If val.Pruefe_Text(txt_VMerkmale, False, 0, 255) <> "" Then Exit Function
            ' The fields of the statutory pension group box are checked whether or not the group
            ' box is visible.
            If val.Pruefe_Betrag(txtwRI_RenteErwMindg, False, 1, 0, 0) <> "" Then Exit Function
            If val.Pruefe_Betrag(txtwRI_RenteOhneWE, False, 1, 0, 0) <> "" Then Exit Function
            If val.Pruefe_Betrag(txtwRI_RenteMitWE, False, 1, 0, 0) <> "" Then Exit Function
            If val.Pruefe_Datum(txtdRegelaltersgrenze, False, DateTime.MinValue, DateTime.MaxValue) <> "" Then Exit Function
        End With
        val = Nothing


        Validierung = True
    End Function

    ''' <summary>
    ''' Converts each control's Tag into the record property's type with CStr, CDbl, CBool, CDate or
    ''' CLng. On an exception the error is reported and the properties not yet assigned keep their
    ''' previous values.
    ''' </summary>
    Private Sub DatenFromFormToObj()

        Try
            With oVersicherung
                .Deckung = CStr(txt_Deckung.Tag)
                If Aenderart = M_Prog.eAenderArt.Neu Then
                    ' The type is taken from the combo's numeric value only for new records; an
                    ' edited record keeps the type it was loaded with.
                    .Versicherungsart = CLng(ComiVersArt.SelectedValue)
                End If
                .VersSumme1 = CDbl(txtwVersSumme1.Tag)
                .VersSumme2 = CDbl(txtwVersSumme2.Tag)
                .VersSumme3 = CDbl(txtwVersSumme3.Tag)
                .Pauschal = CBool(chk_Pauschal.Tag)
                .Dynamik = CDbl(txtpdynamik.Tag)
                .Leistung = CDbl(txtwLeistung.Tag)
                .Leistungsintervall = CStr(comsIntervall.Tag)
                .LeistungBis = CDate(TxtdLeistungBis.Tag)
                .BeitragsfreiBeiLeistung = CBool(Chk_BeitragsfreiBeiLeistung.Tag)
                .Selbstbeteiligung = CStr(txt_Selbstbeteiligung.Tag)
                .Tarif = CStr(txt_Tarif.Tag)
                .Progression = CLng(txtlprogression.Tag)
                .Beitrag = CDbl(txtwBeitrag.Tag)
                .Bemerkung = CStr(txt_VMerkmale.Tag)

                '10.12.07
                If Aenderart = M_Prog.eAenderArt.Neu Then
                    ' Set only for new records; an existing record keeps the value read by
                    ' DatenLesenAusDB.
                    .lfdNr = 2
                End If


            End With
        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Form_VersDeckung > DatenFromFormToObj")
        End Try

    End Sub

    ''' <summary>
    ''' Nothing is saved, and Result is set back to Abbruch. ID and lonVersArt keep whatever loading
    ''' gave them.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Result = M_Prog.eAenderArt.Abbruch '0 = Bearbeitung abgebrochen
        oVersicherung = Nothing

        Me.Hide()
    End Sub
    ''' <summary>
    ''' Read-only access to the same value as the Result field.
    ''' </summary>
    Friend ReadOnly Property GetResult() As M_Prog.eAenderArt
        Get
            Return Result
        End Get
    End Property

    Private Sub but_Vorlage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Angebote.Click

    End Sub

    Private Sub but_AngebotSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AngebotSpeichern.Click

    End Sub
End Class
