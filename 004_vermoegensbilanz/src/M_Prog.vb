Option Explicit On
Imports System.IO
Imports System.Drawing.Drawing2D

''' <summary>
''' Programmweite Objekte, Einstellungen und Hilfen: die geöffnete Datenbank (oDB, oDBank), der
''' geladene Kunde (IDKunde, oPersonen), das Hauptfenster, die Lizenz- und Benutzerangaben und der
''' Dialogaufruf der Vermögens- und Vertragsdialoge. Die Lizenzwerte setzt nur Class_Lizenz.
''' </summary>
Partial Public Module M_Prog

#Region "Enums"
    ''' <summary>Aufrufender Programmteil eines Dialogs.</summary>
    Public Enum eAbsender
        ''' <summary>
        ''' Zero is the value of an eAbsender variable that was never set; Dialogaufruf treats kA
        ''' like any other unlisted sender, so the ID it gets is taken as a VermVerb ID.
        ''' </summary>
        kA = 0
        Vermoegen = 1
        Verbindlichkeiten = 2
        ''' <summary>
        ''' The plural members Einnahmen (3) and Ausgaben (4) are what Form_Wahl gets. The singular
        ''' members Einnahme (9) and Ausgabe (10) mark a single EinAus row, whose contract
        ''' Dialogaufruf looks up first.
        ''' </summary>
        Einnahmen = 3
        Ausgaben = 4
        Depot = 5
        nn = 6
        Verträge = 7
        Vertrag = 8
        Einnahme = 9
        Ausgabe = 10
        Versicherung = 11
        VermoegenswertOhneVertrag = 12
        Menue = 13
        Anlagediagramm = 14
    End Enum

    ''' <summary>Programmfunktion (Bits) lt. Lizenzschlüssel Stelle 3: 0 Standard, 2 Professional, 4 Depotverwaltung.</summary>
    Public Enum PrFunc As Long
        ''' <summary>
        ''' The values are single bits, so Funktion can hold several at once. For example, prof Or
        ''' dp gives 6, and a feature is present when Funktion And its bit is not zero.
        ''' </summary>
        std = 0
        prof = 2
        dp = 4
        vea = 8
    End Enum

    ''' <summary>
    ''' Stored as a plain Byte in HauptfensterStartPosition, so comparisons there need the enum cast
    ''' to Byte.
    ''' </summary>
    Public Enum HauptfensterStartPosition1 As Byte
        Normal = 0
        Maximiert = 1
        LetztePos = 2
    End Enum

    Public Enum eAnlagedauer As Byte
        kurzfristig = 1
        eineinhalbJahr = 2
        mittelfristig = 3
        langfristig = 4
        sehrlangfristig = 5
    End Enum

    Public Enum eArtBerechnung As Byte
        ohne = 0
        Fix = 1
        einmalig = 2
        dynamisch = 3
    End Enum

    Public Enum eVermArt As Byte
        Wertpapier = 6
    End Enum

    ''' <summary>Anzeige der Wertpapiere (WP) oder der Wertpapier-Auswertungen (AW).</summary>
    Public Enum eWPart As Byte
        WP = 0
        AW = 1
    End Enum

    Public Enum eVermVerwendung As Byte
        Anlage = 1
    End Enum

    Public Enum eLiquiditaet As Byte
        sehrgut = 1
    End Enum

    Public Enum eTabelle_Dialog As Byte
        VermVerb = 1
    End Enum

    Public Enum eAllMon As Byte
        monatlich = 1
    End Enum
#End Region

#Region "Datenbank, Kunde, Hauptfenster"
    ''' <summary>
    ''' One shared connection for the program. Every query shown here opens it for its own use and
    ''' closes it in a Finally, so it is closed between calls.
    ''' </summary>
    Public oDB As New DB.Class_DB_Access
    Friend oDBank As New DBank
    Public oPersonen As New Class_Personen
    ''' <summary>
    ''' Form_Ziele and the Fondssparen branch of Dialogaufruf_NEUANLAGE use this as the customer
    ''' filter. It stays Guid.Empty until something assigns it.
    ''' </summary>
    Public IDKunde As Guid = Guid.Empty
    Public MainForm As Form_Main
    ''' <summary>Personenliste des geladenen Kunden (Class_Personen.Get_PersonenListe).</summary>
    Public lPers As New List(Of String)
    Public DokumentenPfad As String = ""
#End Region

#Region "Lizenz und Benutzer (gesetzt von Class_Lizenz und der Benutzeranmeldung)"
    ''' <summary>
    ''' Holds a combination of PrFunc bits.
    ''' </summary>
    Public Funktion As Long = PrFunc.std
    Public Testversion As Boolean = True
    Public Privatversion As Boolean = False
    Public IsSevlockRegistered As Boolean = False
    Public Lizenznehmer As String = ""
    Public MaxKunden As Integer = 1
    Public MaxUser As Integer = 0
    Public ActiveBenutzerID As Guid = Guid.Empty
    Public ActiveUserName As String = ""
    Public ActiveUserVorname As String = ""
    Public ActiveAdmin As Boolean = False
    Public ActiveBetreuer As Boolean = False
    Public ActiveChef As Boolean = False
#End Region

#Region "Einstellungen"
    Public Programmbezeichnung As String = "ELRADOR Vermögensbilanz"
    Public ProgrammURL As String = "https://www.elrador.example"
    Public HilfePfad As String = Path.Combine(Application.StartupPath, "vb.chm")
    Public Entwicklung As Boolean = False
    Public InformationsseitenAnzeigen As Boolean = True
    ''' <summary>
    ''' Holds a HauptfensterStartPosition1 value as a Byte.
    ''' </summary>
    Public HauptfensterStartPosition As Byte = HauptfensterStartPosition1.Normal
    Public EinstellungenAnzeigen As Boolean = True
    Public KuchenBalkenDia As Boolean = False
    Public EinAusZASTAbzug As Boolean = False
    Public EinAusMonatlich As Boolean = False
    Public OhneVariableEinAusg As Boolean = False
    Public OhneGekennzVV As Boolean = False
    ''' <summary>
    ''' An index into the list built by Com_Pers_Fuellen, where 0 is "alle". That method resets it
    ''' to 0 when it is out of range.
    ''' </summary>
    Public AnzeigeFuerPerson As Integer = 0
    Public TermineAktivTage As Integer = 14
    Public Internetverbindung_nicht_pruefen As Boolean = False
    Public WP_Ertraege As Boolean = True
    Public WP_Kaufspesen As Boolean = True
    Public WP_voraussVerkaufSpesen As Boolean = False
    Public WP_maxSteuerabzug As Boolean = False
    Public ZipArt As Byte = 1
    Public sTest As String = ""
    ''' <summary>Vertriebspartner, über den das Programm ausgegeben wurde.</summary>
    Public Vertriebspartner As VtP = VtP.kein
#End Region

#Region "Hilfen"
    ''' <summary>
    ''' Eigener Ordner für temporäre Dateien; Form_Main leert ihn beim Beenden.
    ''' </summary>
    Public Function tmpPfad() As String
        ' The folder is recreated on every call if it is missing, so callers never have to check
        ' that it exists, even after Form_Main has emptied it.
        Dim s As String = Path.Combine(Path.GetTempPath(), "vermoegensbilanz")
        If Not Directory.Exists(s) Then Directory.CreateDirectory(s)
        Return s
    End Function

    Public Sub SetGradientToPanel(ByVal p As Panel, ByVal Farbe1 As Color, ByVal Farbe2 As Color, ByVal Winkel As Integer)
        p.BackgroundImage = Farbverlauf(p.Width, p.Height, Farbe1, Farbe2, Winkel)
        p.BackgroundImageLayout = ImageLayout.Stretch
    End Sub

    Public Sub SetGradientToLabel(ByVal l As Label, ByVal Farbe1 As Color, ByVal Farbe2 As Color, ByVal Winkel As Integer)
        l.BackgroundImage = Farbverlauf(l.Width, l.Height, Farbe1, Farbe2, Winkel)
        l.BackgroundImageLayout = ImageLayout.Stretch
    End Sub

    Private Function Farbverlauf(ByVal w As Integer, ByVal h As Integer, ByVal Farbe1 As Color, ByVal Farbe2 As Color, ByVal Winkel As Integer) As Bitmap
        ' A Bitmap cannot have a width or height of 0, so a control that has not been laid out yet
        ' gets a 1×1 image. Stretch layout then scales that image to the control's real size.
        Dim bmp As New Bitmap(Math.Max(w, 1), Math.Max(h, 1))
        ' The angle is in degrees. For example, Form_Ziele passes 90, which runs the gradient from
        ' Farbe1 at the top to Farbe2 at the bottom. The Using block frees the Graphics and the
        ' brush, while the bitmap stays alive as the control's BackgroundImage.
        Using g As Graphics = Graphics.FromImage(bmp), br As New LinearGradientBrush(New Rectangle(0, 0, bmp.Width, bmp.Height), Farbe1, Farbe2, CSng(Winkel))
            g.FillRectangle(br, 0, 0, bmp.Width, bmp.Height)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' Wert aus dem Tag eines Eingabefelds für eine DataRow; leere Werte werden DBNull.
    ''' </summary>
    Public Function TagToDR(ByVal txt As TextBox) As Object
        Return Service.VorN(txt.Tag)
    End Function

    ''' <summary>
    ''' Personenauswahl: "alle" (Nr. 0) und die Personen des Kunden; jeder Eintrag endet mit der
    ''' Personennummer (siehe Class_Personen.Get_PersonenListe).
    ''' </summary>
    Public Sub Com_Pers_Fuellen(ByVal com As ComboBox)
        com.Items.Clear()
        ' "alle" is padded to 150 characters, so its number 0 sits at the end like the person
        ' number in every lPers entry. The item index therefore equals the number: index 0 is
        ' everyone, index k is the k-th entry of lPers.
        com.Items.Add(LSet("alle", 150) & "0")
        For Each s As String In lPers
            com.Items.Add(s)
        Next
        ' the person shown last (AnzeigeFuerPerson), within the list
        If AnzeigeFuerPerson < 0 OrElse AnzeigeFuerPerson >= com.Items.Count Then AnzeigeFuerPerson = 0
        com.SelectedIndex = AnzeigeFuerPerson
    End Sub

    ''' <summary>Name aller Personen des Kunden: das Paar, sonst Person 1.</summary>
    Public Function Get_NameAlle() As String
        ' A blank name for 3 means there is no pair, so the name of person 1 is used instead.
        Dim s As String = oPersonen.Get_Name(3)
        If s = "" Then s = oPersonen.Get_Name(1)
        Return s
    End Function
#End Region

#Region "Dialogaufruf"
    ' Dialognummern (byt_Dialog in VermVerb, Vertrag und Listenkategorie) und ihre Dialoge:
    ' 1 Form_VEA, 2 Form_Girokonto, 3 Form_Bargeld, 4 Form_Immobilie, 5 Form_Vermoegenswerte,
    ' 6 Form_gesetzlAE, 7 Form_Festgeld, 8 Form_Bausparvertrag (eDialog), 9 Form_Depot1,
    ' 10 und 17 Form_Sonstiges, 11 Form_Bundesschatzbrief, 12 Form_Finanzierungsschatz,
    ' 13/14/18 Form_Wertpapier und 15 Form_Fondssparen (Neuanlage über Form_WPNeu), 16 Form_Sparkonto,
    ' 19 Form_Sparbrief, 20 Form_Lebensversicherung, 21 Form_GRV, 22 Form_Gehalt,
    ' 23 Form_Versicherung, 24 Form_SparSoVerb, 101 Form_ImmoAnnuDarlehen, 110 Form_Ratenkredit.

    ''' <summary>
    ''' Öffnet den Dialog eines bestehenden Vermögenswerts, einer Verbindlichkeit oder eines Vertrags.
    ''' ID ist je nach Absender die VermVerb-ID (Vermoegen, Verbindlichkeiten, Anlagediagramm), die
    ''' EinAus-ID (Einnahme, Ausgabe) oder die Vertrags-ID. DialogSeite 0 öffnet die erste Seite.
    ''' Gibt Abbruch zurück, wenn kein Dialog geöffnet werden konnte, sonst die gewünschte Art.
    ''' </summary>
    Friend Function Dialogaufruf(ByVal Absender As eAbsender, ByVal DialogSeite As Byte, ByVal ID As Guid, ByVal AenderArt As eAenderArt) As eAenderArt
        ' Both IDs start empty. The lookups below fill in whichever one the sender did not supply,
        ' and a lookup with no match leaves it at Guid.Empty.
        Dim ID_Vertrag As Guid = Guid.Empty
        Dim ID_VermVerb As Guid = Guid.Empty
        Select Case Absender
            Case eAbsender.Einnahme, eAbsender.Ausgabe
                ' An EinAus row carries only its contract, so the VermVerb ID comes from the
                ' contract a few lines below.
                ID_Vertrag = GuidAusDB("SELECT ID__VERTRAG FROM EinAus WHERE ID = ?", ID)
            Case eAbsender.Vertrag, eAbsender.Versicherung
                ID_Vertrag = ID
            Case Else
                ID_VermVerb = ID
                ' An asset or liability need not have a contract, for example
                ' VermoegenswertOhneVertrag. In that case ID_Vertrag stays empty and the dialog
                ' number comes from VermVerb.
                ID_Vertrag = GuidAusDB("SELECT ID FROM Vertrag WHERE ID__VermVerb = ?", ID)
        End Select
        ' For senders that pass a contract ID, the asset is found through Vertrag.ID__VermVerb. If
        ' ID_Vertrag is empty, the query matches no row and the value stays Guid.Empty.
        If ID_VermVerb = Guid.Empty Then ID_VermVerb = GuidAusDB("SELECT ID__VermVerb FROM Vertrag WHERE ID = ?", ID_Vertrag)

        Dim o As Object = Nothing
        ' The contract's dialog number comes first. The VermVerb number is used only when there is
        ' no contract or its byt_Dialog is null, and a failed query counts as null.
        If ID_Vertrag <> Guid.Empty Then o = WertAusDB("SELECT byt_Dialog FROM Vertrag WHERE ID = ?", ID_Vertrag)
        If (o Is Nothing OrElse IsDBNull(o)) AndAlso ID_VermVerb <> Guid.Empty Then o = WertAusDB("SELECT byt_Dialog FROM VermVerb WHERE ID = ?", ID_VermVerb)
        If o Is Nothing OrElse IsDBNull(o) Then
            MessageBox.Show("Zu diesem Eintrag ist kein Dialog gespeichert.", "Dialogaufruf", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return eAenderArt.Abbruch
        End If
        ' Page 0 means "first page", so every dialog below receives a page number of 1 or more.
        If DialogSeite = 0 Then DialogSeite = 1
        ' Some dialogs take the change type as text. For example, Aendern (2) becomes "2"; other
        ' dialogs take the enum itself.
        Dim sArt As String = CInt(AenderArt).ToString
        ' Dialoge, die die VermVerb-ID erwarten, bekommen den Absender der Vermögensseite.
        Dim AbsVV As eAbsender = IIf(Absender = eAbsender.Verbindlichkeiten, eAbsender.Verbindlichkeiten, eAbsender.Vermoegen)

        ' Each case creates the form, hands it the IDs it is keyed by and the requested page, and
        ' disposes the form once Aufruf returns. The cases differ in which IDs they pass, whether
        ' they pass sArt or AenderArt, and whether they pass Absender or AbsVV.
        Select Case CInt(o)
            Case 1
                Dim f As New Form_VEA : f.Aufruf(ID_Vertrag, AenderArt, DialogSeite, Absender) : f.Dispose()
            Case 2
                Dim f As New Form_Girokonto : f.Aufruf(ID_Vertrag, sArt, DialogSeite, Absender) : f.Dispose()
            Case 3
                Dim f As New Form_Bargeld : f.Aufruf(ID_VermVerb, sArt, DialogSeite, AbsVV) : f.Dispose()
            Case 4
                Dim f As New Form_Immobilie : f.Aufruf(ID_VermVerb, ID_Vertrag, sArt, DialogSeite, AbsVV) : f.Dispose()
            Case 5
                Dim f As New Form_Vermoegenswerte : f.Aufruf(ID_VermVerb, ID_Vertrag, sArt, DialogSeite, AbsVV) : f.Dispose()
            Case 6
                Dim f As New Form_gesetzlAE : f.Aufruf(ID_Vertrag, sArt, DialogSeite, Absender) : f.Dispose()
            Case 7
                Dim f As New Form_Festgeld : f.Aufruf(ID_Vertrag, sArt, DialogSeite, Absender) : f.Dispose()
            Case eDialog.Bausparvertrag
                Dim f As New Form_Bausparvertrag : f.Aufruf(ID_Vertrag, sArt, DialogSeite, Absender) : f.Dispose()
            Case 9
                Dim f As New Form_Depot1 : f.Aufruf(ID_VermVerb, ID_Vertrag, AenderArt, DialogSeite, Absender) : f.Dispose()
            Case 10, 17
                Dim f As New Form_Sonstiges : f.Aufruf(ID_VermVerb, ID_Vertrag, sArt, DialogSeite, AbsVV) : f.Dispose()
            Case 11
                Dim f As New Form_Bundesschatzbrief : f.Aufruf(ID_VermVerb, ID_Vertrag, sArt, DialogSeite, Absender) : f.Dispose()
            Case 12
                Dim f As New Form_Finanzierungsschatz : f.Aufruf(ID_VermVerb, ID_Vertrag, sArt, DialogSeite, Absender) : f.Dispose()
            Case 13, 14, 18
                Dim f As New Form_Wertpapier : f.Aufruf(ID_VermVerb, ID_Vertrag, AenderArt, DialogSeite, Absender) : f.Dispose()
            Case 15
                Dim f As New Form_Fondssparen : f.Aufruf(ID_VermVerb, ID_Vertrag, AenderArt, DialogSeite, Absender) : f.Dispose()
            Case 16
                Dim f As New Form_Sparkonto : f.Aufruf(ID_Vertrag, sArt, DialogSeite, Absender) : f.Dispose()
            Case 19
                Dim f As New Form_Sparbrief : f.Aufruf(ID_VermVerb, ID_Vertrag, sArt, DialogSeite, Absender) : f.Dispose()
            Case 20
                Dim f As New Form_Lebensversicherung : f.Aufruf(ID_Vertrag, sArt, DialogSeite, Absender) : f.Dispose()
            Case 21
                Dim f As New Form_GRV : f.Aufruf(ID_Vertrag, AenderArt, DialogSeite, Absender) : f.Dispose()
            Case 22
                Dim f As New Form_Gehalt : f.Aufruf(ID_Vertrag, AenderArt, DialogSeite, Absender) : f.Dispose()
            Case 23
                Dim f As New Form_Versicherung : f.Aufruf(ID_Vertrag, AenderArt, DialogSeite, Absender) : f.Dispose()
            Case 24
                Dim f As New Form_SparSoVerb : f.Aufruf(ID_Vertrag, sArt, DialogSeite, Absender) : f.Dispose()
            Case 101
                Dim f As New Form_ImmoAnnuDarlehen : f.Aufruf(ID_Vertrag, sArt, DialogSeite, Absender) : f.Dispose()
            Case 110
                Dim f As New Form_Ratenkredit : f.Aufruf(ID_VermVerb, ID_Vertrag, sArt, DialogSeite, Absender) : f.Dispose()
            ' A stored number with no dialog in this list is reported to the user together with
            ' the number.
            Case Else
                MessageBox.Show("Für diesen Eintrag ist kein Dialog vorhanden (Nr. " & o.ToString & ").", "Dialogaufruf", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return eAenderArt.Abbruch
        End Select
        ' The return value is the requested change type, not a result reported by the dialog.
        ' Callers learn only whether a dialog was opened at all.
        Return AenderArt
    End Function

    ''' <summary>
    ''' Neuanlage: Form_Wahl fragt Kategorie und Art, dann öffnet der Dialog der gewählten Art.
    ''' sDepotID ist die Vertrags-ID des Depots, wenn aus einem Depot heraus angelegt wird.
    ''' </summary>
    Friend Function Dialogaufruf_NEUANLAGE(ByVal Absender As eAbsender, ByVal sDepotID As String) As eAenderArt
        ' Form_Wahl is given the list-level sender. For example, Einnahme (9) is mapped to
        ' Einnahmen (3), Versicherung to Verträge and Vertrag to nn.
        Dim Wahl As eAbsender
        Select Case Absender
            Case eAbsender.Einnahme : Wahl = eAbsender.Einnahmen
            Case eAbsender.Ausgabe : Wahl = eAbsender.Ausgaben
            Case eAbsender.Versicherung : Wahl = eAbsender.Verträge
            Case eAbsender.Vertrag : Wahl = eAbsender.nn
            Case Else : Wahl = Absender
        End Select
        Dim fw As New Form_Wahl
        fw.Aufruf(Wahl)
        ' All results are copied out of Form_Wahl before it is disposed at 444.
        Dim Nr As Byte = fw.DialogNr
        Dim Kat As String = fw.Kategorie, Art As String = fw.Art
        Dim VNr As Long = fw.VNr
        Dim Erg As eAenderArt = fw.Result
        fw.Dispose()
        ' A choice that was not confirmed with OK, or one without a dialog number, opens nothing.
        If Erg <> eAenderArt.OK OrElse Nr = 0 Then Return eAenderArt.Abbruch

        Select Case Nr
            Case 1
                Dim f As New Form_VEA : f.AufrufNeu(Absender, Kat, Art, VNr) : f.Dispose()
            Case 2
                Dim f As New Form_Girokonto : f.AufrufNeu(Absender, Kat, Art) : f.Dispose()
            Case 3
                Dim f As New Form_Bargeld : f.AufrufNeu(Absender, Kat, Art) : f.Dispose()
            Case 4
                Dim f As New Form_Immobilie : f.AufrufNeu(Absender, Kat, Art) : f.Dispose()
            Case 5
                Dim f As New Form_Vermoegenswerte : f.AufrufNeu(Absender, Kat, Art) : f.Dispose()
            Case 6
                Dim f As New Form_gesetzlAE : f.AufrufNeu(Absender, Kat, Art, VNr) : f.Dispose()
            Case 7
                Dim f As New Form_Festgeld : f.AufrufNeu(Absender, Kat, Art) : f.Dispose()
            Case eDialog.Bausparvertrag
                Dim f As New Form_Bausparvertrag : f.AufrufNEU(Absender, Kat, Art) : f.Dispose()
            Case 9
                Dim f As New Form_Depot1 : f.AufrufNEU(Absender, Kat, Art) : f.Dispose()
            Case 10, 17
                Dim f As New Form_Sonstiges : f.AufrufNeu(Absender, Kat, Art) : f.Dispose()
            Case 11
                ' These two dialogs are opened through Aufruf with empty IDs, change type "1"
                ' (Neu) and page 1, instead of through an AufrufNeu method.
                Dim f As New Form_Bundesschatzbrief : f.Aufruf(Guid.Empty, Guid.Empty, CInt(eAenderArt.Neu).ToString, 1, Absender) : f.Dispose()
            Case 12
                Dim f As New Form_Finanzierungsschatz : f.Aufruf(Guid.Empty, Guid.Empty, CInt(eAenderArt.Neu).ToString, 1, Absender) : f.Dispose()
            Case 13, 14, 18
                ' Wertpapier per Kennnummer/ISIN suchen und ins Depot aufnehmen, dann seinen Dialog öffnen:
                ' 1 bis 3 als Neuanlage, schon im Depot (4) zum Ändern.
                Dim f As New Form_WPNeu
                ' When sDepotID is passed, the security is added to that depot.
                f.Aufruf(Absender, Kat, Art, Nr, sDepotID)
                ' The contract ID and the result code are copied before f is disposed at 482,
                ' because both are needed after that point.
                Dim ID_Vertrag As Guid = f.ID_Vertrag
                Dim bErg As Byte = f.byteResult
                If bErg >= 1 AndAlso bErg <= 3 Then
                    ' The Kennnummer is passed trimmed and in upper case, together with the result
                    ' code, so Form_Wertpapier knows which of the three new-entry cases applies.
                    Dim fWP As New Form_Wertpapier : fWP.AufrufNEU(Absender, Nr, f.ID_Depot, f.ID_WP, f.ISIN, Trim(f.txt_KennNr.Text).ToUpper, bErg) : fWP.Dispose()
                End If
                f.Dispose()
                If bErg = 0 Then Return eAenderArt.Abbruch
                ' Whenever Form_WPNeu reports a contract, that contract's own dialog is opened for
                ' editing at page 1 through the stored dialog number. This covers results 1 to 3
                ' as well as result 4.
                If ID_Vertrag <> Guid.Empty Then Dialogaufruf(eAbsender.Vertrag, 1, ID_Vertrag, eAenderArt.Aendern)
            Case 15
                ' from a list the customer's depot, from a depot that one
                If sDepotID = "" Then sDepotID = AusDB(WertAusDB("SELECT ID FROM Vertrag WHERE lon_VArt = 702010001 AND jn__geloescht = False AND ID__idKunde = ?", IDKunde), 5).ToString
                ' der Fonds des Sparplans per ISIN im Depot (Form_WPNeu, Art "Fonds-Ansparen"), dann der Sparplan darauf
                Dim w As New Form_WPNeu : w.Aufruf(Absender, Kat, Art, Nr, sDepotID) : w.Dispose()
                ' Unlike the securities branch, only results 1 to 3 continue here. Result 4
                ' (already in the depot) and result 0 both cancel the new entry.
                If w.byteResult < 1 OrElse w.byteResult > 3 Then Return eAenderArt.Abbruch
                ' The savings-plan dialog receives the fund chosen in Form_WPNeu and the depot's
                ' ID as text. No contract exists yet, so the contract ID is empty.
                Dim f As New Form_Fondssparen : f.Aufruf(w.ID_WP, Guid.Empty, eAenderArt.Neu, 1, Absender, w.ID_Depot.ToString) : f.Dispose()
            Case 16
                Dim f As New Form_Sparkonto : f.AufrufNeu(Absender, Kat, Art) : f.Dispose()
            Case 19
                Dim f As New Form_Sparbrief : f.AufrufNEU(Absender, Kat, Art, sDepotID) : f.Dispose()
            Case 20
                Dim f As New Form_Lebensversicherung : f.AufrufNEU(Absender, Kat, Art) : f.Dispose()
            Case 21
                Dim f As New Form_GRV : f.AufrufNeu(Absender, Kat, Art, VNr) : f.Dispose()
            Case 22
                Dim f As New Form_Gehalt : f.AufrufNeu(Absender, Kat, Art, VNr) : f.Dispose()
            Case 23
                Dim f As New Form_Versicherung : f.AufrufNeu(Absender, Kat, Art, VNr) : f.Dispose()
            Case 24
                Dim f As New Form_SparSoVerb : f.AufrufNeu(Absender, Kat, Art) : f.Dispose()
            Case 101
                Dim f As New Form_ImmoAnnuDarlehen : f.AufrufNeu(Absender, Kat, Art) : f.Dispose()
            Case 110
                Dim f As New Form_Ratenkredit : f.AufrufNEU(Absender, Kat, Art) : f.Dispose()
            Case Else
                ' A dialog number from Form_Wahl with no matching case is reported together with
                ' the number, and nothing is created.
                MessageBox.Show("Für die gewählte Art ist kein Dialog vorhanden (Nr. " & Nr.ToString & ").", "Neuanlage", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return eAenderArt.Abbruch
        End Select
        ' Neu is returned whenever a dialog was opened, including when Form_WPNeu led to an
        ' existing contract being edited.
        Return eAenderArt.Neu
    End Function

    Private Function WertAusDB(ByVal SQL As String, ByVal ID As Guid) As Object
        ' OleDb binds "?" placeholders by their position, so the parameter name has no effect.
        ' Every caller passes a query with exactly one placeholder.
        Dim Cmd As New OleDb.OleDbCommand(SQL, oDB.Conn)
        Cmd.Parameters.Add("@ID", OleDb.OleDbType.Guid).Value = ID
        Try
            ' The connection must be closed when this method is entered. Open on an already open
            ' connection throws, and that error would be reported and turned into Nothing.
            oDB.Conn.Open()
            ' ExecuteScalar returns the first column of the first row, or Nothing when there is no
            ' row. A row whose field is empty returns DBNull instead.
            Return Cmd.ExecuteScalar()
        Catch ex As Exception
            ' Errors are reported under the Dialogaufruf label, even when the call comes from the
            ' new-entry path.
            Class_Fehler.Fehler(ex, "M_Prog > Dialogaufruf")
            Return Nothing
        Finally
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try
    End Function

    Private Function GuidAusDB(ByVal SQL As String, ByVal ID As Guid) As Guid
        Dim o As Object = WertAusDB(SQL, ID)
        ' No row, a failed query and an empty field all become Guid.Empty, so callers need only
        ' one check.
        If o Is Nothing OrElse IsDBNull(o) Then Return Guid.Empty
        ' Reached only with a real value, which the queries above take from Guid ID columns.
        Return CType(o, Guid)
    End Function
#End Region

End Module
