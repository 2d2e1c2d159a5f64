' Edits the personal data of one person belonging to a customer, and for person 1 also the
' customer's category and adviser. Either Aufruf overload sets the mode, ids and PersNr, then
' fills the combos and calls DatenLesen. DatenLesen loads through oKu and stages every value in a
' control's Tag before oForm.TagToSTE is called. The dialog then opens modally unless loading
' failed. On OK, Ende calls oForm.STEtoTag, validates, copies the Tags into oKu.oPersonen (and
' oKu.oKunden for person 1), saves through oKu, sets Result and the ids, and hides the form;
' cancel only sets Result to Abbruch.
Imports System.Data.OleDb

Public Class Form_Person
    ''' <summary>
    ''' Stays Abbruch unless Ende completes a save; the caller reads it, directly or through
    ''' get_Result, after ShowDialog returns.
    ''' </summary>
    Friend Result As eAenderArt = eAenderArt.Abbruch

    ''' <summary>
    ''' Built in a field initializer with Me, so it already exists when the constructor calls
    ''' FormStarten.
    ''' </summary>
    Private oForm As Class_Fenster = New Class_Fenster(Me)
    Private AenderArt As eAenderArt = eAenderArt.Aendern
    ''' <summary>
    ''' Labels map 1 to the first person, 2 to the partner and 4 to 9 to children; DatenLesen
    ''' replaces the caller's value with the stored one when an existing person is loaded.
    ''' </summary>
    Private PersNr As Byte
    '-- Name darf in diesem Frme nicht überschrieben werden; ist bei Init nicht leer und kann ungewollt überschrieben werden.
    Private NichtLoeschen As Boolean = True
    ''' <summary>
    ''' Used in the person-1 lookups of Adressenuebernahme and But_NameUebernehmen; after a save
    ''' Ende sets it to oKu.oKunden.ID.
    ''' </summary>
    Public id_Kunde As Guid = System.Guid.Empty
    Public id_Person As Guid = System.Guid.Empty
    '-- 0 = Kunde anlegen (bei db: 1), 1 = nur Kundenliste (db: 2), 2 = nur Selektion (db: 3)
    Private Art As Byte = 0
    ''' <summary>
    ''' Does all loading and saving; Ende and cancel set it to Nothing, so each instance supports
    ''' one edit cycle.
    ''' </summary>
    Private oKu As New Class_Kunden
    ''' <summary>
    ''' Set only in DatenLesen's Catch and never reset; when it is True, neither Aufruf shows the
    ''' dialog.
    ''' </summary>
    Private LeseFehler As Boolean = False
    ''' <summary>
    ''' Reset at the start of every transfer; when it is True, both the save and the closing of the
    ''' dialog are skipped.
    ''' </summary>
    Private UebernahmeFehler As Boolean = False

    Friend Property get_Result() As eAenderArt
        Get
            Return Result
        End Get
        Set(ByVal Value As eAenderArt)
            Result = Value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        oForm.FormStarten()
        StartValidierung()
        SetGradientToPanel(Panel2, System.Drawing.Color.FromArgb(223, 236, 254), System.Drawing.Color.FromArgb(147, 188, 230), 90)
        ' Below two users the contact, adviser and category controls are hidden; neither Aufruf
        ' sets them visible again, so they stay hidden for the form's lifetime.
        If MaxUser < 2 Then
            With Me
                .txt_Telefon.Visible = False
                .txt_EMail.Visible = False
                .txt_sonstiges.Visible = False
                .but_eMail.Visible = False
                .Label14.Visible = False
                .Label15.Visible = False
                .Label16.Visible = False
                .LabelFax.Visible = False
                .txt_Fax.Visible = False
                .LabelBetreuer.Visible = False
                .ComgBetreuer.Visible = False
                .LabelKategorie.Visible = False
                .txt_Kategorie.Visible = False
            End With
        End If
        ' Panel1 belongs to the partner only; the Aufruf methods show it when PersNr is 2.
        Panel1.Visible = False
        oForm.ForSmallScreens(True)
    End Sub

    ' Form wird normalerweise nur zum ändern aufgerufen,
    ' Ausnahme bei Anlage neuer Kunde (Person 1)
    ' und hinzufügen weiterer Personen 2..n
    Public Sub Aufruf(ByVal PersNr_ As Byte)
        ' aufgerufen in Mainform
        PersNr = PersNr_
        '-- Surtitel setzen
        Me.Text = "Persönliche Daten   "
        '-- Laufende Person als Titel anzeigen
        Select Case PersNr
            '-- 1.Person
            Case 1 : labelWer.Text = "1. Person"
            ' Only the partner gets Panel1; PersNr 3 has no case, so labelWer keeps the text it
            ' had.
            Case 2 : labelWer.Text = "Ehegatte / Partner"
                Me.Panel1.Visible = True
            Case 4 : labelWer.Text = "1. Kind"
            Case 5 : labelWer.Text = "2. Kind"
            Case 6 : labelWer.Text = "3. Kind"
            Case 7 : labelWer.Text = "4. Kind"
            Case 8 : labelWer.Text = "5. Kind"
            Case 9 : labelWer.Text = "6. Kind"

        End Select
        ' Category and adviser are customer data and are written back only when PersNr is 1 (see
        ' DatenFromFormToObj), so they are hidden for every other person.
        If PersNr <> 1 Then
            Me.LabelBetreuer.Visible = False
            Me.ComgBetreuer.Visible = False
            Me.LabelKategorie.Visible = False
            Me.txt_Kategorie.Visible = False
        End If
        '-- Übernehmen Familienname in jeder Form außer 1.Person nicht möglich
        If PersNr = 1 Then Me.But_NameUebernehmen.Visible = False Else Me.But_NameUebernehmen.Visible = True
        '-- Button der Adresse von Pers 1 übernehmen in jeder Form außer 1.Person nicht möglich
        If PersNr = 1 Then Me.chk_AdresseWiePers1.Visible = False Else Me.chk_AdresseWiePers1.Visible = True
        '-- wird immer mit ändern aufgerufen, weil Anlage von Person 1 z.B. bereits bei Anlegen des Kunden geschieht
        AenderArt = eAenderArt.Aendern
        '-- Eingabebegrenzungen etc.
        StartValidierung()
        '-- Combos füllen
        Service.ComboFuellen_Listen(com_FamStand, "Familienstand", False)
        ' Combos are filled before DatenLesen, which stages their values in Tags and then calls
        ' oForm.TagToSTE.
        Service.ComboFuellen_Listen(com_Gueterstand, "Gueterstand", True)
        Service.ComboFuellen_Listen(com_Berufsart, "Beruf", True)
        Service.ComboFuellen_Laender(com_Staatsangeh, False)
        Service.ComboFuellen_Laender(com_Land, False)
        Service.ComboFuellen_Benutzer(ComgBetreuer, True, True, False, False)
        '-- ComboBox-Einträge
        '-- PartnerArt
        Me.com_PartnerArt.Items.AddRange(New String() {"Ehegatte", "eingetr. Partner", "Lebensgefährte", "sonstiges", ""})
        '-- Daten einlesen
        DatenLesen()
        '-- Adresse default auf wie Person 1, außer Person 1
        If PersNr > 1 And AenderArt = eAenderArt.Neu Then Me.chk_AdresseWiePers1.Checked = True
        ' DatenLesen may replace PersNr with the stored number, so Panel1 is hidden again unless
        ' the loaded person is 2. AenderArt is forced to Aendern in this overload, so the address
        ' default just above never fires here.
        If PersNr <> 2 Then Me.Panel1.Visible = False
        ' ShowDialog blocks until Ende or cancel hides the form.
        If Not LeseFehler Then Me.ShowDialog()
    End Sub

    ' Form wird aufgerufen beim Ändern,
    ' und von AdressenForm (wo kein Form-Feld "PersNr" sichtbar ist)
    ' und beim Anlegen
    ' ** Port von Web **
    ' beim anlegen von Kunde 1 und 2 PersNr == 1 bzw. 2 auf dem Dialog zum Anlegen bereits vorgegeben (Features 4.0)
    ' benötigt dann nur noch Personennummer 3 bis 8
    ' PersNr = 0 aufgerufen vom FünfergridForm (keine der Personen ausgewählt)
    ' PersNr = = 1 und 2 sind immer eingetragen. Ziel: anpassen
    ' PersNr >=3 sind nur enthalten, wenn sie angelegt sind.
    ' Form muss ohne PersNr sein, d.h. Titel nicht sichtbar, 
    ' sondern ableiten aus Label der Personen-Buttons auf Form_Empfaenger.
    ' Die Personen können nicht direkt geändert werden sondern dann über Personen-Buttons/Labels.
    Friend Sub Aufruf(ByVal Aenderart1 As eAenderArt, ByVal ID_Kunde1 As Guid, ByVal ID_Person1 As Guid, ByVal PersNr1 As Byte, ByVal Art1 As Byte)
        '-- ändern Person
        '   von dateneingabe kommend: AdressenForm und Dateneingabe
        AenderArt = Aenderart1
        ' Art 1 together with Neu means a new customer is being created: DatenLesen then skips
        ' loading, and DatenFromFormToObj stamps the creator and the creation date. Art is also
        ' passed on to Projektdaten_Speichern.
        Art = Art1
        id_Kunde = ID_Kunde1
        id_Person = ID_Person1
        ' For an existing person, DatenLesen overwrites this with the stored number.
        PersNr = PersNr1
        '-- Surtitel setzen
        Me.Text = " Persönliche Daten "
        '-- Eingabebegrenzungen etc.
        StartValidierung()
        '-- Combos füllen
        Service.ComboFuellen_Listen(com_FamStand, "Familienstand", False)
        Service.ComboFuellen_Listen(com_Gueterstand, "Gueterstand", True)
        Service.ComboFuellen_Listen(com_Berufsart, "Beruf", True)
        Service.ComboFuellen_Laender(com_Staatsangeh, False)
        Service.ComboFuellen_Laender(com_Land, False)
        Service.ComboFuellen_Benutzer(ComgBetreuer, True, True, False, False)
        '-- ComboBox-Einträge
        '-- PartnerArt
        Me.com_PartnerArt.Items.AddRange(New String() {"Ehegatte", "eingetr. Partner", "Lebensgefährte", "sonstiges", ""})
        '-- Daten einlesen
        DatenLesen()
        '-- Adresse default auf wie Person 1, außer Person 1
        If PersNr > 1 And AenderArt = eAenderArt.Neu Then Me.chk_AdresseWiePers1.Checked = True
        ' Unlike the other overload, title and labels are set after DatenLesen, so they reflect
        ' the PersNr that was loaded.
        Me.Text = "Persönliche Daten   "
        '-- Laufende Person als Titel anzeigen
        Select Case PersNr
            '-- 1.Person
            Case 1 : labelWer.Text = "1. Person"
            Case 2 : labelWer.Text = "Ehegatte / Partner"
                Me.Panel1.Visible = True
            Case 4 : labelWer.Text = "1. Kind"
            Case 5 : labelWer.Text = "2. Kind"
            Case 6 : labelWer.Text = "3. Kind"
            Case 7 : labelWer.Text = "4. Kind"
            Case 8 : labelWer.Text = "5. Kind"
            Case 9 : labelWer.Text = "6. Kind"

        End Select
        If PersNr <> 1 Then
            Me.LabelBetreuer.Visible = False
            Me.ComgBetreuer.Visible = False
            Me.LabelKategorie.Visible = False
            Me.txt_Kategorie.Visible = False
        End If

        '-- Übernehmen Familienname in jeder Form außer 1.Person nicht möglich
        If PersNr = 1 Then Me.But_NameUebernehmen.Visible = False Else Me.But_NameUebernehmen.Visible = True
        '-- Button der Adresse von Pers 1 übernehmen in jeder Form außer 1.Person nicht möglich
        If PersNr = 1 Then Me.chk_AdresseWiePers1.Visible = False Else Me.chk_AdresseWiePers1.Visible = True
        ' The dialog opens only if DatenLesen raised no error.
        If Not LeseFehler Then Me.ShowDialog()

    End Sub

    ''' <summary>
    ''' Takes one of three paths. Neu with Art 1 only presets the adviser. Any other Neu calls
    ''' Projektdaten_Laden and leaves the fields empty. An edit copies the loaded customer and
    ''' person into control Tags, then pushes them into the controls.
    ''' </summary>
    Private Sub DatenLesen()
        Dim oKunde As cKunden
        Dim oPerson As cPersonen

        If AenderArt = eAenderArt.Neu And Art = 1 Then
            ' A new customer gets the logged-in user as adviser; only this combo is pushed from
            ' its Tag, because the early exit skips oForm.TagToSTE.
            Me.ComgBetreuer.Tag = ActiveBenutzerID
            Class_Fenster.TagToSTE_Com(Me.ComgBetreuer)
            Exit Sub
        End If

        ' Runs for Neu too (except Art 1), so oKu has objects ready for DatenFromFormToObj.
        oKu.Projektdaten_Laden(AenderArt, id_Person, id_Kunde)
        If AenderArt = eAenderArt.Neu Then Exit Sub

        Try
            '-- Kundendaten
            oKunde = oKu.oKunden
            ' Customer fields are staged for every person but are visible and saved only for
            ' PersNr 1.
            Me.txt_Kategorie.Tag = oKunde.kategorie
            Me.ComgBetreuer.Tag = oKunde.idBetreuer
            oKunde = Nothing

            oPerson = oKu.oPersonen
            Me.PersNr = oPerson.PersNr
            Me.com_Titel.Tag = oPerson.Titel
            Me.txt_Vorname.Tag = oPerson.Vorname
            Me.txt_Name.Tag = oPerson.Name
            Me.txtdGebdat.Tag = oPerson.GebDat
            ' The time-only literal is the date 1 January 0001 at midnight, so a missing birth
            ' date leaves the age label blank instead of showing about 2000 years.
            If oPerson.GebDat > #12:00:00 AM# Then Me.LabelAlter.Text = Allg.Alter_berechnen(oPerson.GebDat, Today.Date).ToString & " Jahre" _
            Else Me.LabelAlter.Text = ""

            Me.com_Berufsart.Tag = oPerson.Berufsart
            Me.txt_Beruf.Tag = oPerson.Beruf
            Me.txt_Arbeitgeber.Tag = oPerson.Arbeitgeber
            Me.txtdBeschaeftigtSeit.Tag = oPerson.beschaeftigtseit
            Me.com_FamStand.Tag = oPerson.FamStand
            Me.com_Gueterstand.Tag = oPerson.Gueterstand
            Me.txtbAnzKinder.Tag = oPerson.AnzKinder
            Me.com_PartnerArt.Tag = oPerson.Partnerart
            ' Partner type applies only to person 2; for anyone else the Tag is cleared, so "" is
            ' saved for them.
            If PersNr <> 2 Then Me.com_PartnerArt.Tag = ""

            ' The two radio Tags get opposite Booleans; on save only radJMann.Tag is read back
            ' into MannFrau.
            Me.radJMann.Tag = oPerson.MannFrau
            Me.radJFrau.Tag = Not oPerson.MannFrau
            ' Church tax goes directly to Checked rather than through Tag, and DatenFromFormToObj
            ' reads Checked too.
            Me.chk_KiSt.Checked = oPerson.KiSteuer
            Me.txtpKirchensteuersatz.Tag = oPerson.Kirchensteuersatz
            Me.chk_ZASTFrei.Tag = oPerson.ZASTFrei
            Me.txtpSpitzensteuersatz.Tag = oPerson.Spitzensteuersatz
            Me.txtwBruttoJahreseinkommen.Tag = oPerson.BruttoJahreseinkommen
            Me.txtwZuVerstEink.Tag = oPerson.zuVerstEink
            Me.txt_Zusatz.Tag = oPerson.Zusatz
            '-- Adresse
            Me.chk_AdresseWiePers1.Tag = oPerson.K1
            ' And binds tighter than Or, so this reads PersNr = 1 Or (PersNr > 1 And Not K1). For
            ' example, person 2 with K1 True gets no address Tags staged.
            If PersNr = 1 Or PersNr > 1 And Not oPerson.K1 Then
                Me.txt_Strasse.Tag = oPerson.Strasse
                Me.txt_PLZ.Tag = oPerson.PLZ
                Me.txt_Ort.Tag = oPerson.Ort
                Me.com_Land.Tag = oPerson.Land
            End If
            Me.com_Staatsangeh.Tag = oPerson.Staatsangeh
            Me.txt_Telefon.Tag = oPerson.telefon
            Me.txt_Fax.Tag = oPerson.Fax
            Me.txt_EMail.Tag = oPerson.email
            Me.txt_sonstiges.Tag = oPerson.sonstiges
            oPerson = Nothing

            ' Runs last, so an exception earlier in the block leaves the controls unfilled;
            ' LeseFehler then keeps the dialog closed.
            oForm.TagToSTE()

        Catch ex As Exception
            ' A load error is reported, and the dialog is not opened.
            LeseFehler = True
            Class_Fehler.Fehler(ex, "Form Personen, DatenEinlesen")
        End Try

    End Sub

    ''' <summary>
    ''' Length limits that match the maximums checked in Validierung, e.g. 50 for the names and 10
    ''' for the postcode; the method only sets MaxLength, so calling it again from the constructor
    ''' and Aufruf changes nothing.
    ''' </summary>
    Private Sub StartValidierung()
        txt_Vorname.MaxLength = 50
        txt_Name.MaxLength = 50
        txt_Beruf.MaxLength = 30
        txt_Arbeitgeber.MaxLength = 50
        ' Three characters are enough for the number of children.
        txtbAnzKinder.MaxLength = 3

        txt_Strasse.MaxLength = 50
        txt_PLZ.MaxLength = 10
        txt_Ort.MaxLength = 50
        txt_Fax.MaxLength = 50
        txt_Zusatz.MaxLength = 50

    End Sub

    Private Sub but_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        Help.ShowHelp(Me, HilfePfad, "persdaten.htm")
    End Sub

    Private Sub txtdGebdat_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdGebdat.Validated
        ' ** beim Verlassen des Gebdat-Feldes Alter berechnen
        If IsDate(txtdGebdat.Text) Then
            ' Recomputed each time the field is left; text that IsDate rejects clears the label
            ' instead of raising an error.
            LabelAlter.Text = Allg.Alter_berechnen(CDate(txtdGebdat.Text), Today.Date).ToString & " Jahre"
        Else
            LabelAlter.Text = ""
        End If

    End Sub

    Private Sub but_eMail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_eMail.Click
        ' es wird ein E-Mail-Programm aufgerufen
        Try
            ' Launches the mail handler with the trimmed address; any exception is swallowed, so a
            ' failed launch has no visible effect.
            Class_InternetInfo.AmDesktopOeffnen("mailto:" & Trim(txt_EMail.Text))

        Catch ex As Exception

        End Try
    End Sub

    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_OK.Click
        Ende()
    End Sub

    ''' <summary>
    ''' The order matters: STEtoTag must run first because validation and transfer read the Tags. A
    ''' failed check or transfer returns early, so the dialog stays open and Result keeps its old
    ''' value.
    ''' </summary>
    Private Sub Ende()
        oForm.STEtoTag()

        ' NichtLoeschen starts True and is not changed in this class, so validation runs on every
        ' OK.
        If NichtLoeschen = True Then
            If Not Validierung() Then Exit Sub
        End If

        DatenSpeichernInDB()
        If UebernahmeFehler Then Exit Sub
        '-- Result muss auf jeden Fall gesetzt werden, wg. Ändern/Neu
        Result = AenderArt
        ' The ids are read back so that, after Neu, the caller receives the ids of the newly
        ' created records.
        id_Kunde = oKu.oKunden.ID
        id_Person = oKu.oPersonen.ID
        oKu = Nothing
        ' Hide instead of Close ends ShowDialog while leaving Result and the ids readable on the
        ' instance.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The save is skipped when the transfer flagged an error.
    ''' </summary>
    Private Sub DatenSpeichernInDB()
        DatenFromFormToObj()
        If UebernahmeFehler Then Exit Sub
        oKu.Projektdaten_Speichern(AenderArt, Art)
    End Sub

    ''' <summary>
    ''' Stops at the first failed check, each Pruefe_* returning "" on success. Some checks compare
    ''' Tags, which is why Ende calls STEtoTag first.
    ''' </summary>
    Private Function Validierung() As Boolean
        Validierung = False
        '-- Input Validierung
        Dim Valid As Validierung1 = New Validierung1
        '-- Name 1
        If Valid.Pruefe_Text(Me.txt_Name, True, 2, 50) <> "" Then Exit Function
        '-- Vorname 1
        If Valid.Pruefe_Text(Me.txt_Vorname, True, 2, 50) <> "" Then Exit Function
        '-- GebDat
        If Valid.Pruefe_Datum(Me.txtdGebdat, True, DateTime.MinValue, DateTime.MaxValue) <> "" Then Exit Function
        '-- Anzahl Kinder
        If Me.txtbAnzKinder.Text = "" Then
            ' An empty child count becomes 0 in both Text and Tag, so the mandatory integer check
            ' passes on a blank field.
            Me.txtbAnzKinder.Text = "0"
            Me.txtbAnzKinder.Tag = 0
        End If
        If Valid.Pruefe_GanzZahl(Me.txtbAnzKinder, True, 1, 0, 0) <> "" Then Exit Function
        '-- Staatsangehörigkeit
        If Valid.Pruefe_Text(Me.com_Staatsangeh, True, 1, 50) <> "" Then Exit Function
        '-- Familienstand
        If Valid.Pruefe_Text(Me.com_FamStand, True, 1, 20) <> "" Then Exit Function
        '-- PartnerArt
        If PersNr = 2 Then
            ' Partner type is mandatory only for person 2.
            If Valid.Pruefe_Text(Me.com_PartnerArt, True, 1, 20) <> "" Then Exit Function
            ' "Ehegatte" requires a married or separated family status. For example, "Ehegatte"
            ' with "ledig" reports an error on com_FamStand and aborts.
            If Me.com_PartnerArt.Tag = "Ehegatte" Then
                If Me.com_FamStand.Tag <> "verheiratet" And Me.com_FamStand.Tag <> "getrennt lebend" Then
                    Class_Fehler.Validierungsfehler(com_FamStand, 1, "Familienstand", "muß 'verh.' oder 'getrennt lebend' sein, wenn PartnerArt 'verh.' (sh. oben)")
                    Exit Function
                End If
            End If
        End If
        '-- Güterstand
        If Me.com_FamStand.Tag = "verheiratet" Or Me.com_FamStand.Tag = "getrennt lebend" Then
            ' Güterstand is mandatory only when married or separated.
            If Valid.Pruefe_Text(Me.com_Gueterstand, True, 1, 20) <> "" Then Exit Function
        Else
            ' For any other status a stale Güterstand is cleared in Text and Tag, so it is not
            ' saved.
            If Me.com_Gueterstand.Tag <> "" Then
                Me.com_Gueterstand.Text = ""
                Me.com_Gueterstand.Tag = ""
            End If
        End If
        '-- Anzahl Kinder
        If Valid.Pruefe_GanzZahl(Me.txtbAnzKinder, False, 1, 0, 30) <> "" Then Exit Function
        '-- Kirchensteuersatz
        If Valid.Pruefe_DoubleZahl(Me.txtpKirchensteuersatz, False, 1, 0, 0) <> "" Then Exit Function
        '-- Spitzensteuersatz
        If Valid.Pruefe_DoubleZahl(Me.txtpSpitzensteuersatz, False, 1, 0, 0) <> "" Then Exit Function
        '-- Bruttojahreseinkommen
        If Valid.Pruefe_Betrag(Me.txtwBruttoJahreseinkommen, False, 1, 0, 0) <> "" Then Exit Function
        '-- zu versteuerndes Einkommen
        If Valid.Pruefe_Betrag(Me.txtwZuVerstEink, False, 1, 0, 0) <> "" Then Exit Function
        '-- Kategorie
        If Valid.Pruefe_Text(Me.txt_Kategorie, False, 1, 30) <> "" Then Exit Function
        '-- Adresse
        If Valid.Pruefe_Text(Me.txt_Zusatz, False, 1, 50) <> "" Then Exit Function
        ' Address fields are optional; only their lengths are checked.
        If Valid.Pruefe_Text(Me.txt_Strasse, False, 1, 50) <> "" Then Exit Function
        If Valid.Pruefe_Text(Me.txt_PLZ, False, 1, 10) <> "" Then Exit Function
        If Valid.Pruefe_Text(Me.txt_Ort, False, 0, 50) <> "" Then Exit Function
        If Valid.Pruefe_Text(Me.com_Land, False, 0, 50) <> "" Then Exit Function
        '-- Telefon
        If Valid.Pruefe_Text(Me.txt_Telefon, False, 0, 50) <> "" Then Exit Function
        If Valid.Pruefe_Text(Me.txt_Fax, False, 0, 50) <> "" Then Exit Function
        If Valid.Pruefe_Text(Me.txt_EMail, False, 0, 50) <> "" Then Exit Function
        '-- sonstiges
        If Valid.Pruefe_Text(Me.txt_sonstiges, False, 0, 255) <> "" Then Exit Function

        Valid = Nothing

        ' Reached only when every check above has passed.
        Validierung = True

    End Function

    ''' <summary>
    ''' Copies the staged Tags into oKu.oPersonen, and for person 1 also into oKu.oKunden. Most
    ''' values are assigned from Object Tags with implicit conversion, so a Tag that can't convert
    ''' throws, and the Catch turns that into UebernahmeFehler.
    ''' </summary>
    Private Sub DatenFromFormToObj()
        UebernahmeFehler = False
        Try
            With oKu.oPersonen
                ' Writes the loaded or passed PersNr, so the number is kept on save.
                .PersNr = PersNr
                .Titel = Me.com_Titel.Tag
                .Vorname = Me.txt_Vorname.Tag
                .Name = Me.txt_Name.Tag
                .Zusatz = Me.txt_Zusatz.Tag
                .GebDat = Me.txtdGebdat.Tag
                .Berufsart = Me.com_Berufsart.Tag
                .Beruf = Me.txt_Beruf.Tag
                .Arbeitgeber = Me.txt_Arbeitgeber.Tag
                .beschaeftigtseit = Me.txtdBeschaeftigtSeit.Tag
                .FamStand = Me.com_FamStand.Tag
                .Gueterstand = Me.com_Gueterstand.Tag
                .AnzKinder = Me.txtbAnzKinder.Tag
                .Partnerart = Me.com_PartnerArt.Tag
                .MannFrau = Me.radJMann.Tag
                .KiSteuer = chk_KiSt.Checked
                ' CDbl throws on a Tag that isn't numeric, e.g. an empty string, which ends the
                ' transfer through the Catch.
                .Kirchensteuersatz = CDbl(Me.txtpKirchensteuersatz.Tag)
                .ZASTFrei = Me.chk_ZASTFrei.Tag
                .Spitzensteuersatz = CDbl(Me.txtpSpitzensteuersatz.Tag)
                .BruttoJahreseinkommen = Me.txtwBruttoJahreseinkommen.Tag
                .zuVerstEink = Me.txtwZuVerstEink.Tag

                .K1 = Me.chk_AdresseWiePers1.Tag
                ' Same precedence as in DatenLesen; when a non-first person shares person 1's
                ' address, no address property is assigned here.
                If PersNr = 1 Or PersNr > 1 And Not .K1 Then
                    .Strasse = Me.txt_Strasse.Tag
                    .PLZ = Me.txt_PLZ.Tag
                    .Ort = Me.txt_Ort.Tag
                    ' Land and nationality are trimmed because they come from combos filled from
                    ' lists.
                    .Land = Trim(Me.com_Land.Tag)
                End If
                .Staatsangeh = Trim(Me.com_Staatsangeh.Tag)
                .telefon = Me.txt_Telefon.Tag
                .Fax = Me.txt_Fax.Tag
                .email = Me.txt_EMail.Tag
                .sonstiges = Me.txt_sonstiges.Tag
            End With

            '-- weitere Daten, wenn Person 1 angelegt wird
            If PersNr = 1 Then
                With oKu.oKunden
                    ' The customer name is "Name Vorname" cut to 100 characters, e.g. "Muster" and
                    ' "Max" give "Muster Max".
                    .name = Microsoft.VisualBasic.Left(Me.txt_Name.Tag + " " + txt_Vorname.Tag, 100)

                    ' Creator and creation date are stamped only when a new customer is created.
                    If AenderArt = eAenderArt.Neu And Art = 1 Then
                        Dim USER As String
                        ' A non-zero bitwise result of Funktion And PrFunc.prof counts as True and
                        ' takes the program user's name; otherwise the name comes from
                        ' Class_PC_BS_USER. Both are capped at 50 characters.
                        If (Funktion And PrFunc.prof) Then
                            USER = Microsoft.VisualBasic.Left(ActiveUserVorname & " " & ActiveUserName, 50)
                        Else
                            ' Bei Login User
                            Dim Usser As New Class_PC_BS_USER()
                            USER = Usser.Get_UserName
                            USER = Microsoft.VisualBasic.Left(USER, 50)
                            Usser = Nothing
                        End If
                        .UserAnlage = USER
                        .Anlage = Today
                    End If
                    .kategorie = Me.txt_Kategorie.Tag

                    'Übernahme des Betreuers in den Kunden
                    .idBetreuer = Me.ComgBetreuer.Tag
                End With
            End If

        Catch ex As Exception
            ' Errors are reported, and Projektdaten_Speichern is then not run.
            UebernahmeFehler = True
            Class_Fehler.Fehler(ex, "Form_Personen > DatenFromFormToObj")
        End Try

    End Sub

    ''' <summary>
    ''' Nothing is saved; Result is reset to Abbruch and oKu is released before hiding.
    ''' </summary>
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        '-- Grundeinstellung Result als Abbruch
        Result = eAenderArt.Abbruch
        oKu = Nothing
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Copies address, phone and fax of person 1 of the same customer into the controls' Text. Only
    ''' Text is set here; Ende's STEtoTag is what later carries these values into the Tags.
    ''' </summary>
    Private Sub Adressenuebernahme()
        Try
            Dim SSQL As String

            ' id_Kunde is a Guid, so ToString yields only hex digits and hyphens inside the GUID
            ' literal.
            SSQL = "SELECT txt_strasse, txt_plz, txt_ort, txt_Telefon, txt_Fax, txt_Land from Personen " & _
            "WHERE byt_PersNr=1 AND id__idKunden={Guid {" & id_Kunde.ToString & "}}"
            Dim oCommand As OleDbCommand = New OleDbCommand(SSQL, oDB.Conn)
            ' Opens the shared connection only if needed; it is closed again on both success and
            ' error.
            If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()

            Using oReader As OleDbDataReader = oCommand.ExecuteReader
                ' nur einmal ausführen
                Do While oReader.Read
                    Me.txt_Strasse.Text = Service.AusDB(oReader.Item("txt_strasse"), 5)
                    Me.txt_Ort.Text = Service.AusDB(oReader.Item("txt_ort"), 5)
                    Me.txt_PLZ.Text = Service.AusDB(oReader.Item("txt_plz"), 5)
                    Me.com_Land.Text = Service.AusDB(oReader.Item("txt_Land"), 5)
                    Me.txt_Telefon.Text = Service.AusDB(oReader.Item("txt_Telefon"), 5)
                    Me.txt_Fax.Text = Service.AusDB(oReader.Item("txt_Fax"), 5)
                Loop
            End Using

            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()

        Catch ex As Exception
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
            ' Only a generic message is shown; the exception details are dropped.
            MessageBox.Show("Fehler aufgetreten", "")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the family name of person 1. A non-empty name is overwritten only after confirmation.
    ''' There is no Catch, so database errors propagate; the Finally still closes the connection.
    ''' </summary>
    Private Sub But_NameUebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_NameUebernehmen.Click
        If txt_Name.Text <> "" Then
            If MessageBox.Show("Feld 'Name' ist nicht leer." & vbNewLine & "Soll Name überschrieben werden?", "", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
        End If
        Dim SSQL As String
        SSQL = "SELECT txt_name from Personen " & _
        "WHERE byt_PersNr=1 AND id__idKunden={Guid {" & id_Kunde.ToString & "}}"
        Dim oCommand As OleDbCommand = New OleDbCommand(SSQL, oDB.Conn)
        Try
            If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
            Using oReader As OleDbDataReader = oCommand.ExecuteReader
                '-- nur einmal ausführen
                Do While oReader.Read
                    ' Leaves txt_Name unchanged when person 1 has no stored row.
                    Me.txt_Name.Text = Service.AusDB(oReader.Item("txt_Name"), 5)
                Loop
            End Using

        Finally
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Uses the visible Text values, not the Tags, so unsaved edits are included; the salutation
    ''' follows radJMann.Checked.
    ''' </summary>
    Private Sub but_Briefadresse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Briefadresse1.Click
        Dim sAdr As String
        sAdr = Briefadresse_generieren(IIf(radJMann.Checked, "Herrn", "Frau"), _
        com_Titel.Text, txt_Vorname.Text, txt_Name.Text, txt_Zusatz.Text, txt_Strasse.Text, txt_PLZ.Text, txt_Ort.Text, com_Land.Text)
        '-- Zwischenablage
        My.Computer.Clipboard.SetText(sAdr)
        '-- Meldung
        MessageBox.Show("Folgende Adresse wurde in die Zwischenablage kopiert:" & vbNewLine & vbNewLine & vbNewLine & sAdr,
        "Briefanschrift", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Builds a letter address padded with line breaks. row starts at 3 and counts Zusatz, Straße
    ''' and the PLZ/Ort line. Example: Straße only and Land "Deutschland" gives row 5 and two
    ''' trailing line breaks; with Zusatz and Straße, row is 6 and one line break is added.
    ''' </summary>
    Private Function Briefadresse_generieren(ByVal sAnrede As String, ByVal sTitel As String, ByVal sVorname As String, ByVal sName As String, ByVal sZusatz As String, _
    ByVal sStrasse As String, ByVal sPLZ As String, ByVal sOrt As String, ByVal sLand As String) As String
        '-- Anrede
        Briefadresse_generieren = ""
        ' An empty salutation becomes a single space, so the first line is never empty.
        If sAnrede = "" Then
            Briefadresse_generieren = " "
        Else
            Briefadresse_generieren = sAnrede
        End If
        Briefadresse_generieren = Briefadresse_generieren & vbNewLine
        '-- Titel
        If sTitel <> "" Then Briefadresse_generieren = Briefadresse_generieren & sTitel & " "
        '-- Vorname
        If sVorname <> "" Then Briefadresse_generieren = Briefadresse_generieren & sVorname & " "
        '-- Name
        Briefadresse_generieren = Briefadresse_generieren & sName
        Briefadresse_generieren = Briefadresse_generieren & vbNewLine
        '-- Zeilcounter
        Dim row As Byte = 3
        '-- Zusatz
        If sZusatz <> "" Then
            Briefadresse_generieren = Briefadresse_generieren & sZusatz & vbNewLine
            row += 1
        End If
        '-- Straße
        If sStrasse <> "" Then
            Briefadresse_generieren = Briefadresse_generieren & sStrasse & vbNewLine
            row += 1
        End If
        '-- PLZ / Ort
        Briefadresse_generieren = Briefadresse_generieren & sPLZ & " "
        Briefadresse_generieren = Briefadresse_generieren & sOrt & vbNewLine
        row += 1
        '-- Land
        If sLand <> "" And sLand.ToUpper <> "DEUTSCHLAND" Then Briefadresse_generieren = Briefadresse_generieren & sLand.ToUpper
        '-- Leerzeilen bis insgesamt 7 Zeilen
        For i As Integer = 1 To 7 - row
            Briefadresse_generieren = Briefadresse_generieren & vbNewLine
        Next

    End Function

    ''' <summary>
    ''' CheckedChanged also fires when code changes Checked, such as the Neu default in Aufruf, so
    ''' setting it copies person 1's data. Unchecking only re-enables the fields and does not
    ''' restore earlier values.
    ''' </summary>
    Private Sub chk_AdresseWiePers1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_AdresseWiePers1.CheckedChanged
        Dim Enable As Boolean = Not CType(sender, CheckBox).Checked
        If Enable = False Then Call Adressenuebernahme()
        Me.txt_Strasse.Enabled = Enable
        Me.txt_PLZ.Enabled = Enable
        Me.txt_Ort.Enabled = Enable
        Me.com_Land.Enabled = Enable
    End Sub

End Class
