' Loads the persons of one customer into nine fixed slots and derives display texts from them. It
' also builds address and detail blocks for printed reports, answers church-tax and ZASTFrei
' questions, and deletes a single person or a whole customer together with their dependent rows.
' Kunde_laden or NachPersonenAenderungNeuEinlesen fills loPers through
' Personendaten_einlesen_aus_DB, then builds VertragsinhaberText and NamePaar and publishes the
' picker list. The name, report and tax members all index loPers by slot, which is the person
' number minus one, so a load must come before them. The two delete routines work on the shared
' connection oDB.Conn inside one OleDb transaction and remove child rows before the rows they join
' through.
Imports System.Data.OleDb
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGauges
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraGauges.Core.Drawing
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports System.Text

''' <summary>
''' Keeps state between calls: the slots and texts of the customer loaded last stay in place until
''' the next load, so every query member reads whatever that load produced.
''' </summary>
Public Class Class_Personen
    ''' <summary>
    ''' Comma-separated "number = name" list, e.g. "1 = Max Mustermann,  2 = Erika Mustermann,  3 =
    ''' Max und Erika Mustermann". It is rebuilt on every load and is empty when no slot produced
    ''' text.
    ''' </summary>
    Public VertragsinhaberText As String
    ''' <summary>
    ''' After Personendaten_einlesen_aus_DB this always has exactly nine entries. Index i holds
    ''' person number i + 1, or an empty cPersonen when that number has no record, so code can index
    ''' by number minus one without searching.
    ''' </summary>
    Private loPers As New List(Of cPersonen)
    ''' <summary>
    ''' Customer whose persons are in loPers, set by Kunde_laden and Kunde_temporär_laden before
    ''' reading. It is separate from the global IDKunde, which the expired-contract check and the
    ''' cover-page adviser lookup use instead.
    ''' </summary>
    Private _IDKunde As Guid    'Kunde_laden:
    Private _Kundenname As String
    ''' <summary>
    ''' Combined couple name returned for person number 3; empty when slot 1 does not hold person 2.
    ''' </summary>
    Private NamePaar As String

    ''' <summary>
    ''' Working values of Person_loeschen, kept as fields rather than locals. Kunde_loeschen reuses
    ''' ID_Kunde and Anz, so either deletion overwrites what the other left there.
    ''' </summary>
    Private ID_Person As Guid    'Person_loeschen:
    Private ID_Kunde As Guid
    Private PersNr As Byte
    Private Anz As Integer
    Private SQL As String

#Region "Public"
    ''' <summary>
    ''' Reloads the customer's persons and rebuilds the derived texts and the global picker list
    ''' lPers. For a real customer it then stamps the Kunden row with today's date and the current
    ''' user's name. AufTermineAbgelVertrPruefen requests the appointment and expired-contract
    ''' dialogs, which appear only after a successful stamp.
    ''' </summary>
    Public Sub Kunde_laden(ByVal idKunde As Guid, ByVal AufTermineAbgelVertrPruefen As Boolean)
        ' Personendaten in Class_Personen einlesen
        _IDKunde = idKunde
        ' Both text builders read loPers, so it has to be filled before they run.
        Personendaten_einlesen_aus_DB()
        VertragsinhaberText_erstellen()
        NamePaar_erzeugen()
        lPers = Get_PersonenListe()

        ' Kunden-Änderungsdaten updaten
        If idKunde = Guid.Empty Then Return
        Dim i As Integer
        Dim SQL As String, LetzeAenderung As String
        ' The user name comes from the active-user globals when the prof bit is set in Funktion,
        ' otherwise from Class_PC_BS_USER.
        If (Funktion And PrFunc.prof) <> 0 Then
            LetzeAenderung = ActiveUserVorname & " " & ActiveUserName
        Else
            Dim oUser As New Class_PC_BS_USER
            LetzeAenderung = oUser.Get_UserName
            oUser = Nothing
        End If
        ' The name is cut to 50 characters and single quotes are doubled so it stays inside the
        ' SQL string literal. The date goes through DatumInSQL, and the ID is written as a Guid
        ' literal in braces.
        SQL = " UPDATE Kunden " & _
              " SET dat_lAenderung=" & DatumInSQL(Today) & _
                 ", txt_lUser='" & Replace(Left(LetzeAenderung, 50), "'", "''") & "'" & _
              " WHERE ID={Guid {" & _IDKunde.ToString & "}}"
        i = db_ExecuteNonQuery(SQL, oDB.Conn)
        ' Exactly one row must change. Zero (customer row missing) or more is only logged, and
        ' then the refresh and the dialogs are skipped.
        If i <> 1 Then
            SchreibeInFehlerdatei("Kundenänderungsdaten wurden nicht aktualisiert Class_Personen > Kunde_laden")
        Else
            oDBank.Daten_aktualisieren_ProPerson(1)

            ' Appointment notice first, then the expired-contract check. Each catches its own
            ' errors, so a failure in the first does not stop the second.
            If AufTermineAbgelVertrPruefen Then
                AufTerminePruefenUndGgfAnzeigenInDialog()
                AufAbgelaufeneVertraegePruefenUndGgfAnzeigenInDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same reload as Kunde_laden for the _IDKunde already set, without stamping the customer row
    ''' or showing dialogs. Call it after persons were added, edited or deleted so loPers,
    ''' VertragsinhaberText, NamePaar and lPers match the database again.
    ''' </summary>
    Public Sub NachPersonenAenderungNeuEinlesen()
        Personendaten_einlesen_aus_DB()
        VertragsinhaberText_erstellen()
        NamePaar_erzeugen()
        lPers = Get_PersonenListe()
    End Sub

    ''' <summary>
    ''' Returns "Vorname Name" for numbers 1, 2 and 4 to 9 through slot PersNr - 1, and NamePaar for
    ''' 3. Number 0 gives index -1 and numbers above 9 run past the nine slots. Both throw and are
    ''' answered with an empty string, as is any other exception.
    ''' </summary>
    Public Function Get_Name(ByVal PersNr As Byte) As String
        Try
            If PersNr <> 3 Then
                Return Trim(AusDB(loPers.Item(PersNr - 1).Vorname, 5) + " " + AusDB(loPers.Item(PersNr - 1).Name, 5))
            Else
                Return NamePaar
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Fills loPers, VertragsinhaberText and NamePaar without publishing lPers, updating the Kunden
    ''' row or showing dialogs. This lets a report use the couple name of number 3 even where that
    ''' choice is not offered in the person settings.
    ''' </summary>
    Public Sub Kunde_temporär_laden(ByVal idKunde As Guid)
        ' Personendaten in Class_Personen einlesen
        ' für Report zum Druck, wenn Auswahl 3 nicht bei den Personen-Einstellungen aktiv ist.
        '  In Personen-Report wird dann die EhegattenName verwendet (nur idP = 3)
        _IDKunde = idKunde
        Personendaten_einlesen_aus_DB()
        VertragsinhaberText_erstellen()
        NamePaar_erzeugen()
        If idKunde = Guid.Empty Then Return
    End Sub
#End Region


#Region "Private"
    ''' <summary>
    ''' Builds NamePaar from slots 0 and 1. Different surnames abbreviate the first names, e.g. Max
    ''' Mustermann and Erika Beispiel give "M. Mustermann und E. Beispiel". The same surname gives
    ''' "Max und Erika Mustermann". It relies on loPers having at least two entries, which the
    ''' nine-slot load provides.
    ''' </summary>
    Private Sub NamePaar_erzeugen()
        Dim Name1 As String = "", Name2 As String = "", Temp As String = ""
        Dim Vorname1 As String = "", Vorname2 As String = ""

        ' A second slot whose PersNr is not 2 counts as no second person, so there is no couple
        ' name.
        If loPers.Item(1).PersNr <> 2 Then
            NamePaar = ""
            Return
        End If
        Name1 = AusDB(loPers.Item(0).Name, 5)
        Name2 = AusDB(loPers.Item(1).Name, 5)
        Vorname1 = AusDB(loPers.Item(0).Vorname, 5)
        Vorname2 = AusDB(loPers.Item(1).Vorname, 5)
        If Name1 <> Name2 Then
            Temp = Left(Vorname1, 1) & ". " & Name1 & " und " & Left(Vorname2, 1) & ". " & Name2
        Else
            Temp = Vorname1 & " und " & Vorname2 & " " & Name1
        End If
        NamePaar = Temp
    End Sub
    ''' <summary>
    ''' Walks the slots in order and appends "number = name,  " for persons 1, 2 and 4 to 9. Right
    ''' after person 2 it also appends the couple entry for number 3, using person 1's names kept
    ''' from the earlier iteration. Slot 3's own record is skipped, and slots whose PersNr matches
    ''' no case add nothing.
    ''' </summary>
    Private Sub VertragsinhaberText_erstellen()
        Dim k As StringBuilder = New StringBuilder
        Dim i As Integer, PersNr As Byte
        Dim Name1 As String = "", Name2 As String = "", Temp As String = ""
        Dim Vorname1 As String = "", Vorname2 As String = ""

        For Each p As cPersonen In loPers
            PersNr = p.PersNr
            Select Case PersNr
                Case 1
                    Name1 = AusDB(p.Name, 5)
                    Vorname1 = AusDB(p.Vorname, 5)
                    k.Append(PersNr.ToString & " = " & Vorname1 & " " & Name1 & ",  ")
                Case 2
                    Name2 = AusDB(p.Name, 5)
                    Vorname2 = AusDB(p.Vorname, 5)
                    k.Append(PersNr.ToString & " = " & Vorname2 & " " & Name2 & ",  ")
                    ' Same pairing rule as NamePaar_erzeugen. If person 1 is absent, Name1 and
                    ' Vorname1 are still empty at this point, which yields a couple text with
                    ' blank first-person parts.
                    If Name1 <> Name2 Then
                        Temp = Left(Vorname1, 1) & ". " & Name1 & " und " & Left(Vorname2, 1) & ". " & Name2
                    Else
                        Temp = Vorname1 & " und " & Vorname2 & " " & Name1
                    End If
                    k.Append("3 = " & Temp + ",  ")
                Case 3
                Case 4 To 9
                    k.Append(PersNr.ToString & " = " & AusDB(p.Vorname, 5) & " " & AusDB(p.Name, 5) & ",  ")
            End Select
        Next
        VertragsinhaberText = k.ToString
        ' Removes the trailing separator ",  " (comma plus two spaces, 3 characters), so "1 = Max
        ' Mustermann,  " becomes "1 = Max Mustermann". A text shorter than 3 characters can only
        ' be empty and is set to "".
        If VertragsinhaberText.Length >= 3 Then
            VertragsinhaberText = Mid(VertragsinhaberText, 1, VertragsinhaberText.Length - 3)
        Else
            VertragsinhaberText = ""
        End If

        k = Nothing
    End Sub
    ''' <summary>
    ''' Returns the picker entries. Each one is the display name, padded or cut by LSet to exactly
    ''' 150 characters, followed by the person number as its last character, so the number can be
    ''' read from the end. Order is 1, 2, then the couple 3 directly after 2, then 4 to 9. Any slot
    ''' whose stored PersNr differs from its position is skipped.
    ''' </summary>
    Public Function Get_PersonenListe() As List(Of String)
        Dim Liste As New List(Of String)
        Dim Name1 As String = "", Name2 As String = "", Temp As String = ""
        Dim Vorname1 As String = "", Vorname2 As String = ""

        For PersNr As Integer = 1 To 9
            Select Case PersNr
                Case 1
                    ' Continue moves on to the next number, so a missing person 1 leaves Name1 and
                    ' Vorname1 empty for the couple text built under number 2.
                    If loPers.Item(PersNr - 1).PersNr <> PersNr Then Continue For

                    Name1 = AusDB(loPers.Item(PersNr - 1).Name, 5)
                    Vorname1 = AusDB(loPers.Item(PersNr - 1).Vorname, 5)
                    ' E.g. "Max Mustermann" is padded with spaces to 150 characters and then "1"
                    ' is appended; a name longer than 150 characters is cut.
                    Liste.Add(LSet(Vorname1 & " " & Name1, 150) + "1")
                Case 2
                    If loPers.Item(PersNr - 1).PersNr <> PersNr Then Continue For

                    Name2 = AusDB(loPers.Item(PersNr - 1).Name, 5)
                    Vorname2 = AusDB(loPers.Item(PersNr - 1).Vorname, 5)
                    Liste.Add(LSet(Vorname2 & " " & Name2, 150) + "2")

                    If Name1 <> Name2 Then
                        Temp = Left(Vorname1, 1) & ". " & Name1 & " und " & Left(Vorname2, 1) & ". " & Name2
                    Else
                        Temp = Vorname1 & " und " & Vorname2 & " " & Name1
                    End If

                    ' The couple entry exists only when person 2 exists, and it always directly
                    ' follows person 2.
                    Liste.Add(LSet(Temp, 150) + "3")

                Case 3

                Case Else
                    ' Case Else handles numbers 4 to 9, read from slots 3 to 8.
                    If loPers.Item(PersNr - 1).PersNr <> PersNr Then Continue For
                    Liste.Add(LSet(AusDB(loPers.Item(PersNr - 1).Vorname, 5) & " " & AusDB(loPers.Item(PersNr - 1).Name, 5), 150) + loPers.Item(PersNr - 1).PersNr.ToString)
            End Select
        Next

        ' Keeps the list non-empty. The single blank entry ending in "0" marks the case of no
        ' listed person.
        If Liste.Count = 0 Then Liste.Add(LSet(" ", 150) + "0")
        Return Liste
    End Function

#Region "Adresse/Details für Reports"
    ''' <summary>
    ''' Builds the recipient block for the cover page. Nr 0 gives the family, 1 or 2 one partner
    ''' with "Herrn"/"Frau", 3 both partners on separate lines, and above 3 the person in slot Nr -
    ''' 1 without salutation. Family and couple blocks use person 1's street and city. An Nr above 9
    ''' runs past the nine slots.
    ''' </summary>
    Private Function Get_NameAdresse(ByVal Nr As Byte) As String
TryAgain:
        Dim Text As String = ""
        Dim p As cPersonen
        Select Case Nr
            Case 0
                ' The "Familie" heading is used only when slot 3 (person 4) has a name. Otherwise
                ' control jumps back with Nr = 3 and re-enters the Select. Because the jump lands
                ' above the Dim, Text starts empty again.
                If loPers.Item(3).Name = "" Then
                    Nr = 3
                    GoTo TryAgain
                End If
                Text = "Familie" & vbCrLf
                ' A shared surname prints one line such as "Dr. Max und Erika Mustermann".
                ' Different surnames print each partner, with their own title, on a separate line.
                If loPers.Item(0).Name = loPers.Item(1).Name Then
                    Text += IIf(loPers.Item(0).Titel.Trim = "", "", loPers.Item(0).Titel.Trim & " ") & _
                            loPers.Item(0).Vorname & " und " & IIf(loPers.Item(1).Titel.Trim = "", "", loPers.Item(1).Titel.Trim & " ") & _
                            loPers.Item(1).Vorname & " " & loPers.Item(0).Name & vbCrLf
                Else
                    Text += IIf(loPers.Item(0).Titel.Trim = "", "", loPers.Item(0).Titel.Trim & " ") & _
                            loPers.Item(0).Vorname & " " & _
                            loPers.Item(0).Name & vbCrLf & _
                            IIf(loPers.Item(1).Titel.Trim = "", "", loPers.Item(1).Titel.Trim & " ") & _
                            loPers.Item(1).Vorname & " " & loPers.Item(1).Name & vbCrLf
                End If
                ' Zusatz gets its own line only when non-blank. Street, postal code and city
                ' always come from person 1.
                Text += IIf(loPers.Item(0).Zusatz.Trim = "", "", loPers.Item(0).Zusatz + vbCrLf) & _
                        loPers.Item(0).Strasse & vbCrLf & loPers.Item(0).PLZ & " " & loPers.Item(0).Ort

            Case 1, 2    '1 oder 2
                p = loPers.Item(Nr - 1)
                ' MannFrau True gives the letter salutation "Herrn", False gives "Frau".
                Text += IIf(p.MannFrau = True, "Herrn", "Frau") & vbCrLf & _
                        IIf(p.Titel.Trim = "", "", p.Titel.Trim & " ") & _
                        p.Vorname & " " & p.Name & vbCrLf & _
                        IIf(p.Zusatz.Trim = "", "", p.Zusatz + vbCrLf) & _
                        p.Strasse & vbCrLf & p.PLZ & " " & p.Ort
                p = Nothing

            Case 3              'Adresse Inhaber: Mann + Frau
                Dim AdrM As cPersonen = loPers.Item(0)
                Text += IIf(AdrM.MannFrau = True, "Herrn", "Frau") & " " & _
                            IIf(AdrM.Titel.Trim = "", "", AdrM.Titel.Trim & " ") & _
                            AdrM.Vorname & " " & AdrM.Name & vbCrLf
                AdrM = Nothing
                Dim AdrF As cPersonen = loPers.Item(1)
                Text += IIf(AdrF.MannFrau = True, "Herrn", "Frau") & " " & _
                            IIf(AdrF.Titel.Trim = "", "", AdrF.Titel.Trim & " ") & _
                            AdrF.Vorname & " " & AdrF.Name & vbCrLf
                AdrF = Nothing
                ' The couple's postal address is taken from person 1 only.
                Dim Adresse As cPersonen = loPers.Item(0)
                Text += IIf(Adresse.Zusatz.Trim = "", "", Adresse.Zusatz + vbCrLf) & _
                        Adresse.Strasse & vbCrLf & Adresse.PLZ & " " & Adresse.Ort
                Adresse = Nothing

            ' Persons 4 and above are addressed with no salutation and no title.
            Case Is > 3
                Dim Adresse As cPersonen = loPers.Item(Nr - 1)
                Text += Adresse.Vorname & " " & _
                        Adresse.Name & vbCrLf & _
                        IIf(Adresse.Zusatz.Trim = "", "", Adresse.Zusatz + vbCrLf) & _
                        Adresse.Strasse & vbCrLf & Adresse.PLZ & " " & Adresse.Ort
                Adresse = Nothing
        End Select
        Return Text
    End Function

    ''' <summary>
    ''' Plain-text detail block for one person, joined with vbCrLf. Nr 0 and 1 read slots 0 and 1,
    ''' the first person and the partner. Nr 2 and above read slot Nr + 1, so Nr 2 is person 4 and
    ''' Nr 7 is person 9, and a nameless slot returns "". Ages come from Alter_berechnen against
    ''' today.
    ''' </summary>
    Private Function Get_Details(ByVal Nr As Byte) As String
        Dim Text As String = ""
        Select Case Nr
            Case 0, 1
                Dim p As cPersonen = loPers.Item(Nr)
                If Nr = 1 Then
                    ' For a woman, a Partnerart starting with "Ehe", "ein" or "Lebens" picks a
                    ' feminine heading. Every other case, including all men, shows the stored
                    ' Partnerart in capitals.
                    Dim LebensgefaehrtIn As Boolean = False
                    If p.MannFrau = False Then
                        If p.Partnerart.StartsWith("Ehe") Then
                            Text = vbCrLf & vbCrLf & vbCrLf & "EHEGATTIN"
                            LebensgefaehrtIn = True
                        End If
                        If p.Partnerart.StartsWith("ein") Then
                            Text = vbCrLf & vbCrLf & vbCrLf & "EINGETRAGENE PARTNERIN"
                            LebensgefaehrtIn = True
                        End If
                        If p.Partnerart.StartsWith("Lebens") Then
                            Text = vbCrLf & vbCrLf & vbCrLf & "LEBENSGEFÄHRTIN"
                            LebensgefaehrtIn = True
                        End If
                    End If
                    If LebensgefaehrtIn = False Then
                        Text = vbCrLf & vbCrLf & vbCrLf & p.Partnerart.ToUpper
                    End If
                    Text += vbCrLf
                End If
                ' Staatsangeh "Deutschland" is printed as "deutsch" and any other value as stored.
                ' Gueterstand, Beruf, Berufsart and Arbeitgeber appear only when filled.
                Text += IIf(p.MannFrau = True, vbCrLf & "Herr", vbCrLf & "Frau") & _
                         vbCrLf & IIf(p.Titel.Trim = "", "", p.Titel.Trim & " ") & p.Vorname & " " & p.Name & _
                         IIf(p.Zusatz = "", "", vbCrLf & p.Zusatz.Trim) & vbCrLf & vbCrLf & "geb. am  " & p.GebDat.ToShortDateString & "  /  " & Alter_berechnen(p.GebDat, Today.Date).ToString & " J." & vbCrLf & "Staatsangehörigkeit: " & IIf(p.Staatsangeh = "Deutschland", "deutsch", p.Staatsangeh) & vbCrLf & _
                         "Familienstand: " & p.FamStand & IIf(p.Gueterstand = "", "", ",   " + p.Gueterstand) & vbCrLf & _
                         "Unterhaltsberechtigte Kinder: " & p.AnzKinder.ToString & IIf(p.Beruf = "" And p.Berufsart = "", "", vbCrLf) & IIf(p.Beruf = "", "", "Beruf: " + p.Beruf + ",  ") & IIf(p.Berufsart <> "", p.Berufsart, "") & _
                         IIf(p.Arbeitgeber = "", "", vbCrLf & "Arbeitgeber: " + p.Arbeitgeber)
                ' A default Date (Nothing) means no employment start. Otherwise the start date and
                ' the years since then are appended.
                Text &= IIf(p.beschaeftigtseit = Nothing, "", ",  seit: " & p.beschaeftigtseit.ToShortDateString & "   " & Alter_berechnen(p.beschaeftigtseit, Today.Date).ToString & " Jahre")
                ' The first person's address is always printed; the partner's only when K1 is
                ' False.
                If Nr = 0 Or (Nr = 1 And p.K1 = False) Then
                    ' Land is shown only when it is neither blank nor "Deutschland".
                    Text += vbCrLf & vbCrLf & p.Strasse & vbCrLf & p.PLZ & " " & p.Ort & IIf(p.Land.Trim = "" Or p.Land.Trim = "Deutschland", "", vbCrLf & p.Land.Trim)

                End If
                ' One spacer line goes before the contact data, and only when at least one of
                ' phone, fax or email is present.
                If p.telefon <> "" Or p.Fax <> "" Or p.email <> "" Then Text += vbCrLf

                Text += IIf(p.telefon = "", "", vbCrLf & "Telefon: " + p.telefon)
                Text += IIf(p.Fax = "", "", vbCrLf & "Telefax: " + p.Fax)
                Text += IIf(p.email = "", "", vbCrLf & "E-Mail: " + p.email)
                p = Nothing

            Case Is > 1
                ' Nr + 1 skips slot 2, which holds person 3: Nr 2 reads slot 3, i.e. person 4.
                Dim p As cPersonen = loPers.Item(Nr + 1)        'richtig
                If p.Name.Trim = "" Then Return ""
                ' The KINDER heading is written once, in front of Nr 2, the first of the persons
                ' from 4 upward.
                If Nr = 2 Then Text += vbCrLf & vbCrLf & vbCrLf & "KINDER" & vbCrLf
                Text += vbCrLf & IIf(p.Titel.Trim = "", "", p.Titel.Trim & " ") & p.Vorname & " " & p.Name & IIf(p.Zusatz = "", "", vbCrLf & p.Zusatz.Trim) & vbCrLf & "geb. am  " & p.GebDat.ToShortDateString & "  /  " & Alter_berechnen(p.GebDat, Today.Date).ToString & " J.  /  " & IIf(p.MannFrau, "m", "w") & vbCrLf & "Staatsangehörigkeit: " & " " & IIf(p.Staatsangeh = "Deutschland", "deutsch", p.Staatsangeh) & IIf(p.Beruf = "" And p.Berufsart = "", "", vbCrLf) & IIf(p.Beruf = "", "", "Beruf: " + p.Beruf + ",  ") & IIf(p.Berufsart <> "", p.Berufsart, "")
                If p.K1 = False Then Text += IIf(p.Zusatz.Trim = "", "", vbCrLf & p.Zusatz) & vbCrLf & p.Strasse & vbCrLf & p.PLZ & " " & p.Ort & IIf(p.Land.Trim = "" Or p.Land.Trim = "Deutschland", "", vbCrLf & p.Land.Trim)
                p = Nothing
        End Select
        Return Text
    End Function

    ''' <summary>
    ''' Same content as Get_Details, but marked up for Class_RTF: &lt;br&gt; breaks lines,
    ''' &lt;tab&gt; jumps to the tab stop set by HeaderMitTab, and &lt;b&gt; bolds the name line.
    ''' Here phone and fax appear only together with the address block, while email is always shown.
    ''' A child's Beruf and Berufsart go on separate lines.
    ''' </summary>
    Private Function Get_Details_RTF(ByVal Nr As Byte) As String
        Dim Text As String = ""
        Select Case Nr
            Case 0, 1
                Dim p As cPersonen = loPers.Item(Nr)
                If Nr = 1 Then
                    Dim LebensgefaehrtIn As Boolean = False
                    If p.MannFrau = False Then
                        If p.Partnerart.StartsWith("Ehe") Then
                            Text = "<br><br>EHEGATTIN"
                            LebensgefaehrtIn = True
                        End If
                        If p.Partnerart.StartsWith("ein") Then
                            Text = "<br><br>EINGETRAGENE PARTNERIN"
                            LebensgefaehrtIn = True
                        End If
                        If p.Partnerart.StartsWith("Lebens") Then
                            Text = "<br><br>LEBENSGEFÄHRTIN"
                            LebensgefaehrtIn = True
                        End If
                    End If
                    If LebensgefaehrtIn = False Then
                        Text = "<br><br>" + p.Partnerart.ToUpper
                    End If
                    Text += "<br>"
                End If
                Text += "<b>"
                Text += IIf(p.MannFrau = True, "<br>Herr ", "<br>Frau ") & _
                         IIf(p.Titel.Trim = "", "", p.Titel.Trim & " ") & p.Vorname & " " & p.Name & "</b>" & _
                         IIf(p.Zusatz = "", "", "<br>" & p.Zusatz.Trim) & "<br>" & "<br>geb. am  " & p.GebDat.ToShortDateString & "<tab>" & _
                         Alter_berechnen(p.GebDat, Today.Date).ToString & " J." & "<br>" & "Staatsangehörigkeit: " & "<tab>" & IIf(p.Staatsangeh = "Deutschland", "deutsch", p.Staatsangeh) & "<br>" & _
                         "Familienstand: " & "<tab>" & p.FamStand & IIf(p.Gueterstand = "", "", ",   " + p.Gueterstand) & "<br>" & _
                         "Kinder: " & "<tab>" & p.AnzKinder.ToString & _
                         IIf(p.Beruf = "" And p.Berufsart = "", "", "<br>") & IIf(p.Beruf = "", "", "Beruf: <tab>" + p.Beruf + ",  ") & IIf(p.Berufsart <> "", p.Berufsart, "") & _
                         IIf(p.Arbeitgeber = "", "", "<br>" & "Arbeitgeber: <tab>" + p.Arbeitgeber)
                Text += IIf(p.beschaeftigtseit = Nothing, "", ",  seit: " & p.beschaeftigtseit.ToShortDateString & "   " & Alter_berechnen(p.beschaeftigtseit, Today.Date).ToString & " J.")
                If Nr = 0 Or (Nr = 1 And p.K1 = False) Then
                    Text += "<br><br>" & "Adresse:<tab>" & p.Strasse & "<br>" & "<tab>" & p.PLZ & " " & p.Ort & IIf(p.Land.Trim = "" Or p.Land.Trim = "Deutschland", "", "<br><tab>" & p.Land.Trim)
                    If p.telefon <> "" Or p.Fax <> "" Or p.email <> "" Then Text += "<br>"
                    Text += IIf(p.telefon = "", "", "<br>Telefon: <tab>" + p.telefon)
                    Text += IIf(p.Fax = "", "", "<br>Telefax: <tab>" + p.Fax)
                End If
                ' When the partner's address block was skipped, its spacer break is missing too,
                ' so it is added here to keep the blank line before the email.
                If Nr = 1 And p.K1 = True And p.email <> "" Then Text += "<br>"
                Text += IIf(p.email = "", "", "<br>E-Mail: <tab>" + p.email)
                p = Nothing

            Case Is > 1
                ' As in Get_Details, Nr 2 maps to slot 3 (person 4) and Nr 7 to slot 8 (person 9).
                Dim p As cPersonen = loPers.Item(Nr + 1)        'richtig
                If p.Name.Trim = "" Then Return ""
                If Nr = 2 Then Text += "<br><br>KINDER<br>"
                Text += "<br>" & IIf(p.Titel.Trim = "", "", p.Titel.Trim & " ") & p.Vorname & " " & p.Name & _
                        IIf(p.Zusatz = "", "", "<br>" & p.Zusatz.Trim) & "<br>" & "geb. am  " & p.GebDat.ToShortDateString & _
                        "<tab>" & Alter_berechnen(p.GebDat, Today.Date).ToString & " J." & "<br>" & "Staatsangehörigkeit: " & "<tab>" & IIf(p.Staatsangeh = "Deutschland", "deutsch", p.Staatsangeh) & _
                        IIf(p.Beruf = "", "", "<br>Beruf: <tab>" & p.Beruf) & IIf(p.Berufsart = "", "", "<br>" & p.Berufsart)
                If p.K1 = False Then Text += "<br>" & "Adresse:<tab>" & p.Strasse & "<br>" & "<tab>" & p.PLZ & " " & p.Ort & _
                                             IIf(p.Land.Trim = "" Or p.Land.Trim = "Deutschland", "", "<br><tab>" & p.Land.Trim)
                p = Nothing
        End Select
        Return Text
    End Function
#End Region
#End Region

#Region "Friend"
    ''' <summary>
    ''' Rebuilds loPers from scratch from the ID and number of every person of _IDKunde. For numbers
    ''' 1 to 9 it loads the first row with that number via DatenLesenAusDB, or adds an empty
    ''' cPersonen when there is none. The list always ends with nine entries in number order. Rows
    ''' numbered 0 or above 9 are ignored, and of duplicate numbers only the first in byt_PersNr
    ''' order is used.
    ''' </summary>
    Private Sub Personendaten_einlesen_aus_DB()
        loPers.Clear()
        Dim oDBTabelle As New Class_DBTabelle("Personen", oDB.Conn)
        Dim sSQL As String = "SELECT ID, byt_PersNr  FROM Personen " + _
                                " WHERE ID__idKunden={Guid {" & _IDKunde.ToString & "}}" + _
                                "  ORDER BY byt_PersNr"
        oDBTabelle.DT_aus_DB_fuellen(sSQL, False)

        Dim PersNr As Byte = 1, IDPerson As Guid, DatensatzVorhanden As Boolean
        For PersNr = 1 To 9
            DatensatzVorhanden = False
            For Each row As DataRow In oDBTabelle.Get_DT.Rows     ' alle Personen durchsuchen
                ' Linear scan of all fetched rows for each of the nine numbers; Exit For stops at
                ' the first match.
                If row.Item("byt_PersNr") = PersNr Then
                    DatensatzVorhanden = True
                    IDPerson = row.Item("ID")       ' gefunden -> ID merken
                    Exit For
                End If
            Next
            If DatensatzVorhanden = True Then ' wenn gefunden
                Dim p As New cPersonen
                p.DatenLesenAusDB(IDPerson)       ' einlesen
                loPers.Add(p)               ' in Liste fügen
            Else                            ' sonst
                Dim p As New cPersonen    'p als leeres Objekt erstellen
                loPers.Add(p)     ' in Liste einfügen
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns through its ByRef arguments the ZASTFrei flag, whether church tax applies, and the
    ''' church-tax rate for PNr. Number 3 combines both partners, and only when the partner's
    ''' Partnerart starts with "Ehe". Any other couple gets no exemption, no church tax and rate 0.
    ''' </summary>
    Friend Sub SteuerZastKirche(ByVal PNr As Byte, ByRef jnZastBefreit As Boolean, ByRef jnKirSt As Boolean, ByRef KirStSatz As Double)
        ' Maps the number to a slot. For 3 the result is slot 0, but it is only used in the
        ' single-person branch.
        Dim AbsoluteNr As Byte = Nr123ToNr(PNr)
        If PNr = 3 Then                                 'Ehegatten
            If loPers.Item(1).Partnerart.ToString.StartsWith("Ehe") Then
                ' Example: both partners with KiSteuer and rate 8 give rate 8 and True. Rates 8
                ' and 9, or one partner without KiSteuer, give rate 0 and False.
                If loPers.Item(0).KiSteuer = True And _
                   loPers.Item(1).KiSteuer = True And _
                   loPers.Item(0).Kirchensteuersatz = loPers.Item(1).Kirchensteuersatz Then
                    KirStSatz = loPers.Item(0).Kirchensteuersatz
                    ' Matching rates of 0.0 still count as no church tax.
                    If KirStSatz = 0.0 Then
                        jnKirSt = False
                    Else
                        jnKirSt = True
                    End If
                Else
                    KirStSatz = 0.0
                    jnKirSt = False
                End If
                ' Both exempt gives True, neither exempt gives False, and a mixed pair also gives
                ' False.
                If loPers.Item(0).ZASTFrei = loPers.Item(1).ZASTFrei Then
                    jnZastBefreit = loPers.Item(0).ZASTFrei
                Else
                    jnZastBefreit = False
                End If
            Else
                KirStSatz = 0.0
                jnKirSt = False
                jnZastBefreit = False
            End If
        Else
            jnZastBefreit = loPers.Item(AbsoluteNr).ZASTFrei

            ' Church tax is off when KiSteuer is False or the rate is 0.0 or Double.MinValue. The
            ' rate is returned unchanged in every case, so it can be 0.0 or Double.MinValue while
            ' jnKirSt is False.
            If loPers.Item(AbsoluteNr).KiSteuer = False Or
               loPers.Item(AbsoluteNr).Kirchensteuersatz = 0.0 Or
               loPers.Item(AbsoluteNr).Kirchensteuersatz = Double.MinValue Then
                jnKirSt = False
            Else
                jnKirSt = True
            End If
            KirStSatz = loPers.Item(AbsoluteNr).Kirchensteuersatz
        End If
    End Sub
    ''' <summary>
    ''' Maps 1 to 0, 2 to 1, 3 to 0 (person 1's slot), and 4 to 10 to nr - 1, e.g. 4 to 3 and 9 to
    ''' 8. Any other number is logged and falls back to 0.
    ''' </summary>
    Private Function Nr123ToNr(ByVal nr As Byte) As Byte
        Select Case nr
            Case 1, 2
                Return nr - 1
            Case 3          '3    0
                Return 0
            Case 4 To 10
                Return nr - 1
            Case Else
                ' Logs the bad number and falls back to slot 0 instead of throwing.
                Fehler("Get_PersDaten_perPNr123 > Falsche PersonenNr übergeben")
                Return 0
        End Select
    End Function
#End Region

#Region "Person löschen"
    ''' <summary>
    ''' Opens the appointment notice through Aufruf and disposes it. Errors are logged and the
    ''' shared connection is closed so that a later Open on it does not meet an already open
    ''' connection.
    ''' </summary>
    Private Sub AufTerminePruefenUndGgfAnzeigenInDialog()
        Try
            Dim oTermine As New Form_Terminhinweis(False)
            oTermine.Aufruf()
            oTermine.Dispose()
        Catch ex As Exception
            Fehler(ex, "Form_Main > AufTerminePruefenUndGgfAnzeigenInDialog")
            oDB.Conn.Close()
        End Try
    End Sub
    Private Sub AufAbgelaufeneVertraegePruefenUndGgfAnzeigenInDialog()
        ' Without a database name there is nothing to query.
        If oDBank.DBName = "" Then Return
        Try
            Dim Anzahl As Integer, SQL As String
            ' The cutoff is 1 January of the year two years back. Contracts of category up to 3
            ' count only if they ended before that cutoff, higher categories as soon as their end
            ' date is before today. Rows without an end date never count.
            Dim pruefdatum As Date = DateSerial(Today.Date.Year - 2, 1, 1)
            SQL = " SELECT Count(*) FROM Vertrag " & _
                  " WHERE ((dat_Vertragsende Is Not null AND int_VKategorie <= 3 AND dat_Vertragsende < " & _
                                                                                DatumInSQL(pruefdatum) & _
                        ") OR (dat_Vertragsende Is Not null AND int_VKategorie > 3 AND dat_Vertragsende < " & _
                                                                                DatumInSQL(Today.Date) & _
                               ")) AND Vertrag.ID__idKunde = {Guid {" & IDKunde.ToString & "}}"
            ' Filters on the global IDKunde, not _IDKunde. The dialog opens only if at least one
            ' contract qualifies.
            Anzahl = CInt(DB_Scalar(SQL, oDB.Conn))
            If Anzahl > 0 Then
                Dim Dialog As New Form_Vertraege_abgelaufene
                Dialog.ShowDialog()
                Dialog.Dispose()
            End If
        Catch ex As Exception
            Fehler(ex, "Form_Main > AufAbgelaufeneVertraegePruefenUndGgfAnzeigenInDialog")
            oDB.Conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes one person with number 2 or higher, and every record tied to that person number of
    ''' the customer, in one transaction. Person 1 is refused. For person 2 the deletion is refused
    ''' while records still carry owner number 3, and the message asks to change the owner first.
    ''' </summary>
    Public Sub Person_loeschen(ByVal PersonenID As Guid)
        Dim Result As Object
        Dim i As Integer
        Dim Text As String = ""
        ID_Person = PersonenID
        Result = DB_Scalar("SELECT byt_PersNr FROM Personen WHERE ID={Guid {" & ID_Person.ToString & "}}", oDB.Conn)
        ' A person that is not found is reported as an error and nothing is deleted.
        If Result Is Nothing Then Fehler("Zu löschende Person nicht gefunden") : Return

        PersNr = CByte(Result)
        If PersNr = 1 Then MessageBox.Show("1. Person darf hier nicht gelöscht werden.", "Person löschen", MessageBoxButtons.OK) : Return

        Result = DB_Scalar("SELECT ID__idKunden FROM Personen WHERE ID={Guid {" & ID_Person.ToString & "}}", oDB.Conn)
        ID_Kunde = CType(Result, Guid)

        ' Five counts are summed: EinAusUnreg rows with number 3, EinAus rows of contracts owned
        ' by 3, VermVerb linked through such contracts, VermVerb owned by 3, and the contracts
        ' owned by 3. Any nonzero total stops before the transaction starts.
        If PersNr = 2 Then
            Anz = 0

            'A Beteiligte (EinAusUnreg)
            SQL = " SELECT Count(EinAusUnreg.ID) FROM EinAusUnreg " & _
                  " WHERE ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND byt_PersNr=3"
            Anz += CInt(DB_Scalar(SQL, oDB.Conn))

            'A Kontoeinträge
            SQL = " SELECT Count(EinAus.Id) FROM EinAus, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=3" & _
                  " AND EinAus.ID__Vertrag=Vertrag.ID"
            Anz += CInt(DB_Scalar(SQL, oDB.Conn))

            'A verteilter Vermögenswert des Verbindlichkeiten-Vertrags zu löschendem VME von Partner verteilt ist
            SQL = " SELECT Count(VermVerb.id) FROM VermVerb, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=3" & _
                  " AND Vertrag.ID__VermVerb=VermVerb.ID "
            Anz += CInt(DB_Scalar(SQL, oDB.Conn))

            'A Vermögenswert-Miteigentümer = löschender Partner
            SQL = " SELECT Count(VermVerb.id) FROM VermVerb" & _
                  " WHERE VermVerb.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND VermVerb.byt_Eigentuemer=3 "
            Anz += CInt(DB_Scalar(SQL, oDB.Conn))

            'A Verträge des Partners
            SQL = " SELECT count(*) FROM Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=3"
            Anz += CInt(DB_Scalar(SQL, oDB.Conn))

            If Anz > 0 Then
                MessageBox.Show("Es bestehen noch Verträge oder Vermögenswerte mit Vertragsinhaber bzw. Eigentümer: 1.Person und dessen Partner (3)." & vbCrLf & _
                                "Bitte ändern Sie in den Verträgen/Vermögenswerten den Inhaber ab.", "Person löschen", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
        End If

        ' The shared connection is opened explicitly for the transaction. Both the success path
        ' and the failure path close it again.
        oDB.Conn.Open()
        Dim oTa As OleDbTransaction
        oTa = oDB.Conn.BeginTransaction
        ' Order matters: most statements find their rows by joining through Vertrag or VermVerb on
        ' the customer and owner number. So dependent rows go first, the Personen row near the
        ' end, then VermVerb, and last the Vertrag rows the earlier joins relied on. Text collects
        ' one count line per step for the final message.
        Try
            'A EinAus (Einzelbuchungen - alle, aber die relevanten v.d. Anzahl einmal ansprechen, dann die Personen-ID löschen und nicht alle durchlaufen)
            SQL = " DELETE EinAus.* FROM EinAus, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND EinAus.ID__Vertrag=Vertrag.ID"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " EinAusUnreg " & vbCrLf

            'A Umsaetze (Einzelbuchungen - alle, aber die relevanten v.d. Anzahl einmal ansprechen, dann die Personen-ID löschen und nicht alle durchlaufen)
            SQL = " DELETE Umsaetze.* FROM Umsaetze, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND Vertrag.ID = Umsaetze.id__idKonto "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Umsätze " & vbCrLf

            'A Termine
            SQL = " DELETE Termine.* FROM Termine, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND Vertrag.ID=Termine.ID__idVertrag"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Termine " & vbCrLf

            'A Cash
            SQL = "DELETE Cash.* FROM Cash, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND Vertrag.ID=Cash.ID__idDepot"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Cash" & vbCrLf

            'A Vertragsdetails
            SQL = " DELETE DetailDarlehen.* FROM DetailDarlehen, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND Vertrag.ID__Vertragsdetails=Detaildarlehen.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Detaildarlehen " & vbCrLf

            SQL = " DELETE DetailGirokonto.* FROM DetailGirokonto, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND Vertrag.ID__Vertragsdetails=Detailgirokonto.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)

            SQL = " DELETE DetailImmobilie.* FROM DetailImmobilie, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND Vertrag.ID__Vertragsdetails=DetailImmobilie.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)

            SQL = " DELETE DetailImmobilie.* FROM DetailImmobilie, VermVerb " & _
                  " WHERE VermVerb.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND VermVerb.byt_Eigentuemer=" & PersNr.ToString & _
                  " AND DetailImmobilie.ID__VermVerb=VermVerb.ID"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)

            SQL = " DELETE DetailRatenkredit.* FROM DetailRatenkredit, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND Vertrag.ID__Vertragsdetails=DetailRatenkredit.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)

            SQL = " DELETE DetailSparprodukt.* FROM DetailSparprodukt, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND Vertrag.ID__Vertragsdetails=DetailSparprodukt.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)

            SQL = " DELETE DetailWertpapier.* FROM DetailWertpapier, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND Vertrag.ID__Vertragsdetails=DetailWertpapier.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)

            SQL = " DELETE DetailBausparvertrag.* FROM DetailBausparvertrag, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND Vertrag.ID__Vertragsdetails=DetailBausparvertrag.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)


            'A Dokumente- Zuerst die Pdf im Dokumente-Verzeichnis löschen, dann die Dokumente-Dateien aus DB löschen
            ' (lfd. Dokumente-Anzahl und ID lfd. Dokumente-Nr)
            SQL = " SELECT Count(Dokumente.ID) FROM Dokumente, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND Vertrag.ID=Dokumente.ID__Vertrag AND Dokumente.jn__Verknuepfung = false"
            Anz = CInt(DB_Scalar(SQL, oDB.Conn, oTa))
            ' Only when non-link documents exist are files removed: first each txt_Pfaddatei plus
            ' ".dat" under DokumentenPfad, then the rows. Documents with jn__Verknuepfung true
            ' keep both row and file.
            If Anz > 0 Then
                Dim oDBTab As New Class_DBTabelle("Dokumente", oDB.Conn)
                SQL = " SELECT Dokumente.txt_Pfaddatei FROM Dokumente, Vertrag " & _
                      " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                      " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                      " AND Vertrag.ID=Dokumente.ID__Vertrag AND Dokumente.jn__Verknuepfung = false"
                oDBTab.DT_aus_DB_fuellen(SQL, oTa)
                For Each row As DataRow In oDBTab.Get_DT.Rows
                    IO.File.Delete(IO.Path.Combine(DokumentenPfad, CStr(row.Item("txt_Pfaddatei") & ".dat")))
                Next

                SQL = " DELETE Dokumente.* FROM Dokumente, Vertrag " & _
                      " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                      " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                      " AND Vertrag.ID=Dokumente.ID__Vertrag " & _
                      " AND Dokumente.jn__Verknuepfung = false "
                Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
                Text += Anz.ToString & " Dokumente" & vbCrLf
            End If

            'A EinAusEinzeln (Pauschalbuchungen)
            SQL = " DELETE EinAusEinzeln.* FROM EinAusEinzeln, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND Vertrag.ID=EinAusEinzeln.ID__idFremd"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " EinAusEinzeln" & vbCrLf

            SQL = " DELETE Aenderungsdaten.* FROM Aenderungsdaten, VermVerb" & _
                  " WHERE VermVerb.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND VermVerb.byt_Eigentuemer=" & PersNr.ToString & _
                  " AND VermVerb.ID=Aenderungsdaten.ID__idVermVerb "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Änderungsdaten" & vbCrLf

            SQL = " DELETE KaufVerkauf.* FROM KaufVerkauf, VermVerb, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND Vertrag.ID__VermVerb=VermVerb.ID " & _
                  " AND KaufVerkauf.ID__idVermVerb=VermVerb.ID"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " KaufVerkauf" & vbCrLf

            SQL = " DELETE Grundbuch.* FROM Grundbuch, VermVerb " & _
                  " WHERE VermVerb.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND VermVerb.byt_Eigentuemer=" & PersNr.ToString & _
                  " AND VermVerb.ID=Grundbuch.ID__VVHuG "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Grundbuch" & vbCrLf

            SQL = " DELETE Sicherheiten.* FROM Sicherheiten, VermVerb, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND VermVerb.ID=Sicherheiten.ID__Verbindlichkeit " & _
                  " AND Vertrag.ID__VermVerb=VermVerb.ID"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Sicherheiten" & vbCrLf

            ' Appointments and EinAusUnreg rows that carry the person number directly rather than
            ' through a contract.
            SQL = " DELETE Termine.* FROM Termine " & _
                  " WHERE ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND byt_PersNr=" & PersNr.ToString
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Termine (manuelle) " & vbCrLf

            SQL = " DELETE EinAusUnreg.* FROM EinAusUnreg " & _
                  " WHERE ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND byt_PersNr=" & PersNr.ToString
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " EinAusUnreg " & vbCrLf

            ' Freistellungsauftraege are matched on ID__Pers equal to the customer ID together
            ' with byt_Person equal to the person number.
            Anz = db_ExecuteNonQuery("DELETE Freistellungsauftraege.* FROM Freistellungsauftraege" & _
                                          " WHERE ID__Pers={Guid {" & ID_Kunde.ToString & "}} AND byt_Person=" & PersNr.ToString _
                                          , oDB.Conn, oTa)
            Text += Anz.ToString & " Freistellungsaufträge " & vbCrLf

            ' The person row is deleted by its own ID, so the customer's other persons keep their
            ' rows.
            Anz = db_ExecuteNonQuery("DELETE FROM Personen WHERE ID={Guid {" & ID_Person.ToString & "}}", oDB.Conn, oTa)
            Text += Anz.ToString & "  Personen " & vbCrLf

            SQL = " DELETE VermVerb.* FROM VermVerb, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString & _
                  " AND Vertrag.ID__VermVerb=VermVerb.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Vermverb" & vbCrLf

            SQL = " DELETE VermVerb.* FROM VermVerb" & _
                  " WHERE VermVerb.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND VermVerb.byt_Eigentuemer=" & PersNr.ToString
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " reine Vermögenswerte " & vbCrLf

            SQL = " DELETE FROM Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.byt_Vertragseigner=" & PersNr.ToString
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Verträge" & vbCrLf

            oTa.Commit()
            oDB.Conn.Close()
            MessageBox.Show("Person wurde gelöscht. " & vbCrLf & vbCrLf & Text, " ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

        Catch ex As Exception
            ' Any exception in the block, including one from a file deletion, rolls back every
            ' database delete made so far, closes the connection and leaves the person in place.
            oTa.Rollback()
            oDB.Conn.Close()
            Fehler(ex, "Beim Löschen einer Person ist ein Fehler aufgetreten. Person wurde nicht gelöscht.")
        End Try
    End Sub
#End Region
#Region "Kunde löschen"
    ''' <summary>
    ''' Deletes a customer with all persons, contracts, assets and dependent rows in one
    ''' transaction, then optionally shows the count summary. If the deleted customer is the one
    ''' currently open in the global IDKunde, the main form is reset afterwards.
    ''' </summary>
    Public Sub Kunde_loeschen(ByVal KundenID As Guid, ByVal MitAbschlussDialog As Boolean)
        Dim Text As String = ""
        ID_Kunde = KundenID

        ' Person IDs are read before the transaction. The connection is opened only if it is not
        ' already open, and the Finally block closes it in any case.
        Dim listPersonenID As New List(Of Guid)
        Dim cmdPers As OleDbCommand
        Dim drPers As OleDbDataReader, SQLPers As String
        SQLPers = "SELECT ID FROM Personen WHERE ID__idKunden={Guid {" & ID_Kunde.ToString & "}}"
        cmdPers = New OleDbCommand(SQLPers, oDB.Conn)
        Try
            If oDB.Conn.State <> ConnectionState.Open Then
                oDB.Conn.Open()
            End If
            drPers = cmdPers.ExecuteReader
            Using drPers
                While drPers.Read
                    listPersonenID.Add(drPers.Item("ID"))
                End While
            End Using
        Finally
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try


        Dim SQL As String
        ' The reader phase left the connection closed, so it is opened again for the transaction.
        oDB.Conn.Open()
        Dim oTa As OleDbTransaction
        oTa = oDB.Conn.BeginTransaction
        ' Same child-before-parent order as Person_loeschen, widened to the whole customer, with
        ' insurance rows, EinAus and VermEntwicklung added. Vertrag goes near the end because most
        ' joins pass through it, and the Kunden row is the last one deleted.
        Try
            'A EinAus (Einzelbuchungen im Vertrag)
            SQL = " DELETE EinAus.* FROM EinAus, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND EinAus.ID__Vertrag=Vertrag.ID"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " EinAus" & vbCrLf

            'A Umsaetze (Einzelbuchungen im Vertrag)
            SQL = " DELETE Umsaetze.* FROM Umsaetze, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID = Umsaetze.id__idKonto "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Umsätze" & vbCrLf

            'A Termine
            SQL = " DELETE Termine.* FROM Termine, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID=Termine.ID__idVertrag"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Termine " & vbCrLf
            'A Cash
            SQL = "DELETE Cash.* FROM Cash, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID=Cash.ID__idDepot"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Cash" & vbCrLf

            'A Versicherungsdetails
            SQL = " DELETE VersRisiko.* " & _
                  " FROM ((Versicherung INNER JOIN " & _
                            " Vertrag ON Versicherung.ID__idVertrag = Vertrag.ID) INNER JOIN " & _
                            " VersRisiko ON Versicherung.ID = VersRisiko.ID__idVersicherung) " & _
                  " WHERE  Vertrag.ID__idKunde = {Guid {" & ID_Kunde.ToString & "}}"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " VersRisiko" & vbCrLf

            SQL = "DELETE Versicherung.* FROM Versicherung, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID = Versicherung.ID__idVertrag"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Versicherung" & vbCrLf

            'A Vertragsdetails
            SQL = " DELETE DetailDarlehen.* FROM DetailDarlehen, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID__Vertragsdetails=Detaildarlehen.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Detaildarlehen " & vbCrLf

            SQL = " DELETE DetailGirokonto.* FROM DetailGirokonto, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID__Vertragsdetails=Detailgirokonto.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " DetailGirokonto " & vbCrLf

            SQL = " DELETE DetailVersicherung.* FROM DetailVersicherung, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID__Vertragsdetails=DetailVersicherung.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " DetailVersicherung " & vbCrLf

            SQL = " DELETE DetailImmobilie.* FROM DetailImmobilie, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID__Vertragsdetails=DetailImmobilie.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)

            SQL = " DELETE DetailImmobilie.* FROM DetailImmobilie, VermVerb" & _
                  " WHERE VermVerb.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND DetailImmobilie.ID__VermVerb=VermVerb.ID"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)

            SQL = " DELETE DetailRatenkredit.* FROM DetailRatenkredit, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID__Vertragsdetails=DetailRatenkredit.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)

            SQL = " DELETE DetailSparprodukt.* FROM DetailSparprodukt, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID__Vertragsdetails=DetailSparprodukt.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)

            SQL = " DELETE DetailWertpapier.* FROM DetailWertpapier, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID__Vertragsdetails=DetailWertpapier.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            'DetailBausparvertrag
            SQL = " DELETE DetailBausparvertrag.* FROM DetailBausparvertrag, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID__Vertragsdetails=DetailBausparvertrag.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)

            'A Dokumente- Zuerst die Pdf im Dokumente-Verzeichnis löschen, dann die Dokumente-Dateien aus DB löschen
            ' (lfd. Dokumente-Anzahl und ID lfd. Dokumente-Nr)
            SQL = " SELECT Count(*) FROM Dokumente, Vertrag " & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID=Dokumente.ID__Vertrag AND Dokumente.jn__Verknuepfung = false"
            Anz = CInt(DB_Scalar(SQL, oDB.Conn, oTa))
            If Anz > 0 Then
                Dim oDBTab As New Class_DBTabelle("Dokumente", oDB.Conn)
                SQL = " SELECT Dokumente.txt_Pfaddatei FROM Dokumente, Vertrag" & _
                      " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                      " AND Vertrag.ID=Dokumente.ID__Vertrag AND Dokumente.jn__Verknuepfung = false"
                oDBTab.DT_aus_DB_fuellen(SQL, oTa)
                For Each row As DataRow In oDBTab.Get_DT.Rows
                    IO.File.Delete(IO.Path.Combine(DokumentenPfad, CStr(row.Item("txt_Pfaddatei") & ".dat")))
                Next

                SQL = " DELETE Dokumente.* FROM Dokumente, Vertrag" & _
                      " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                      " AND Vertrag.ID=Dokumente.ID__Vertrag " & _
                      " AND Dokumente.jn__Verknuepfung = false "
                Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
                Text += Anz.ToString & " Dokumente" & vbCrLf
            End If

            'A EinAusEinzeln (Einzelbuchungen an Vertrag)
            SQL = " DELETE EinAusEinzeln.* FROM EinAusEinzeln, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID=EinAusEinzeln.ID__idFremd"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " EinAusEinzeln" & vbCrLf

            SQL = " DELETE Aenderungsdaten.* FROM Aenderungsdaten, VermVerb" & _
                  " WHERE VermVerb.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND VermVerb.ID=Aenderungsdaten.ID__idVermverb "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Änderungsdaten" & vbCrLf

            SQL = " DELETE KaufVerkauf.* FROM KaufVerkauf, VermVerb, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND Vertrag.ID__VermVerb=VermVerb.ID " & _
                  " AND KaufVerkauf.ID__idVermVerb=VermVerb.ID"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " KaufVerkauf" & vbCrLf

            SQL = " DELETE Grundbuch.* FROM Grundbuch, VermVerb" & _
                  " WHERE VermVerb.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND VermVerb.ID=Grundbuch.ID__VVHuG "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Grundbuch" & vbCrLf

            SQL = " DELETE Sicherheiten.* FROM Sicherheiten, VermVerb, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}}" & _
                  " AND VermVerb.ID=Sicherheiten.ID__Verbindlichkeit " & _
                  " AND Vertrag.ID__VermVerb=VermVerb.ID"
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Sicherheiten" & vbCrLf

            SQL = " DELETE Termine.* FROM Termine " & _
                  " WHERE ID__idKunde={Guid {" & ID_Kunde.ToString & "}} "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Termine (manuelle) " & vbCrLf

            ' EinAus rows linked directly to the customer, beside those removed earlier through
            ' contracts.
            SQL = " DELETE EinAus.* FROM EinAus " & _
                  " WHERE ID__idKunde={Guid {" & ID_Kunde.ToString & "}} "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " EinAus (Pauschalen) " & vbCrLf

            SQL = " DELETE EinAusUnreg.* FROM EinAusUnreg " & _
                  " WHERE ID__idKunde={Guid {" & ID_Kunde.ToString & "}} "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " EinAusUnreg " & vbCrLf

            ' Freistellungsauftraege are matched on ID__Pers equal to the customer ID, for every
            ' person number.
            Anz = db_ExecuteNonQuery("DELETE Freistellungsauftraege.* From Freistellungsauftraege" & _
                                          " WHERE ID__Pers={Guid {" & ID_Kunde.ToString & "}}" _
                                          , oDB.Conn, oTa)
            Text += Anz.ToString & " Freistellungsaufträge " & vbCrLf

            SQL = " DELETE * FROM VermEntwicklung " & _
                  " WHERE ID__idKunde={Guid {" & ID_Kunde.ToString & "}} "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " VermEntwicklung " & vbCrLf

            Anz = db_ExecuteNonQuery("DELETE Personen.* FROM Personen WHERE ID__idKunden={Guid {" & ID_Kunde.ToString & "}}", oDB.Conn, oTa)
            Text += Anz.ToString & "  Personen " & vbCrLf

            SQL = " DELETE VermVerb.* FROM VermVerb, Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}} " & _
                  " AND Vertrag.ID__VermVerb=VermVerb.ID "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Vermverb" & vbCrLf

            SQL = " DELETE VermVerb.* FROM VermVerb" & _
                 " WHERE VermVerb.ID__idKunde={Guid {" & ID_Kunde.ToString & "}} "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " reine Vermögenswerte " & vbCrLf

            SQL = " DELETE Vertrag.* FROM Vertrag" & _
                  " WHERE Vertrag.ID__idKunde={Guid {" & ID_Kunde.ToString & "}} "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Verträge" & vbCrLf

            SQL = " DELETE Kunden.* FROM Kunden" & _
                  " WHERE ID={Guid {" & ID_Kunde.ToString & "}} "
            Anz = db_ExecuteNonQuery(SQL, oDB.Conn, oTa)
            Text += Anz.ToString & " Kunden" & vbCrLf

            oTa.Commit()
            oDB.Conn.Close()
            If MitAbschlussDialog Then
                MessageBox.Show("Kunde wurde gelöscht. " & vbCrLf & vbCrLf & Text, " ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
            ' Compared with the global IDKunde. Deleting the open customer clears it and rebuilds
            ' the main form for the no-customer state.
            If ID_Kunde = IDKunde Then
                ' aktuellen Kunden löschen, dann Oberfläche zurücksetzen und neu einrichten
                IDKunde = Guid.Empty
                MainForm.Form_Main_Einrichten(True, Entwicklung)
            End If

        Catch ex As Exception
            ' After a successful Commit the transaction's Connection is Nothing. An exception
            ' thrown later, in the dialog or the form rebuild, therefore does not try to roll back
            ' a finished transaction.
            If oTa.Connection IsNot Nothing Then oTa.Rollback()
            oDB.Conn.Close()
            Fehler(ex, "Beim Löschen eines Kunden ist ein Fehler aufgetreten. Person wurde nicht gelöscht.")
        End Try
    End Sub
#End Region
#Region "Reports erstellen"


    ''' <summary>
    ''' Builds the cover-page report from XRDeckblatt.repx in the program folder. The recipient
    ''' block comes from Get_NameAdresse(bInhaber), so loPers must already be loaded.
    ''' b1Admin2Einzel3GesDoku 1 opens the designer and 2 shows a preview dialog. Only 3 returns the
    ''' report; every other value returns Nothing.
    ''' </summary>
    Public Function Report_Deckblatt(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal bInhaber As Byte, Optional ByVal sZusatz As String = "") As DevExpress.XtraReports.UI.XtraReport
        Dim report As New DevExpress.XtraReports.UI.XtraReport
        Dim Rpt As String = "XRDeckblatt.repx"
        Dim Logo As String = ""
        Dim jnBildVerzerren As Boolean = True
        Dim bes_X As Long = 0
        Dim bes_Y As Long = 0
        Dim bes_Breite_mm As Long = 0
        Dim bes_Hoehe_mm As Long = 0
        ' Length applied to line1; it stays 1400 when DATEN row 70 is absent, and 0 hides the
        ' line.
        Dim Busschlinie_mm As Long = 1400
        report.FilterString = ""
        ' The layout is loaded into the new report, and the parameter and control names used below
        ' ("Mandant", "picturebox1", "line1" and others) must exist in it.
        report.LoadLayout(IO.Path.Combine(My.Application.Info.DirectoryPath, Rpt))
        DevExpress.XtraReports.UI.XtraReport.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, Rpt), True)
        report.Parameters("Mandant").Value = Get_NameAdresse(bInhaber)
        report.Parameters("Zusatz").Value = sZusatz

        ' With the prof bit set, sender text, handover name and logo placement come from DATEN
        ' rows 51 to 71. Otherwise those parameters are blanked and the logo and line are hidden.
        If (Funktion And PrFunc.prof) <> 0 Then
            Dim sLogoPfad As String = ""
            Dim sLogoText As String = ""

            Dim oDBTabDat As New Class_DBTabelleZumAnzeigen("Daten", oDB.Conn)
            oDBTabDat.DT_aus_DB_fuellen("SELECT * FROM DATEN WHERE int_lfdNr>=51 AND int_lfdNr<=71 ORDER BY int_lfdNr")
            ' For rows 51 to 60, lon_Zahl is an on/off flag for the text line; rows 65 to 71 hold
            ' the number itself. Row 51 starts without a line break and rows 52 to 60 each start a
            ' new line. Row 56 adds its break even when switched off.
            For Each row As DataRow In oDBTabDat.Get_DT.Rows
                Select Case row.Item("int_lfdNr")
                    Case 51          ' Ueberschrift
                        If row.Item("lon_Zahl") = True Then
                            sLogoText &= AusDB(row.Item("txt_Text"), 5)
                        End If
                    Case 52 To 55
                        If row.Item("lon_Zahl") = True Then
                            sLogoText &= vbCrLf & AusDB(row.Item("txt_Text"), 5)
                        End If
                    Case 56          'Berater
                        sLogoText &= vbCrLf
                        If row.Item("lon_Zahl") = True Then
                            'Prüfen, ob berater eingetragen ist (Demo)
                            Dim sSQL As String, orgBerater As Object
                            ' The adviser is the Benutzer linked to the global IDKunde's customer,
                            ' prefixed with "Herr " or "Frau ". If none is linked, the scalar is
                            ' Nothing or empty and nothing is added.
                            sSQL = " SELECT iif(Benutzer.jn__HerrFrau=true,'Herr ','Frau ') + Benutzer.txt_Vorname + ' ' + Benutzer.txt_Name " & _
                                   " FROM (Benutzer INNER JOIN Kunden ON Benutzer.ID = Kunden.id__idBetreuer)" & _
                                   " WHERE Kunden.ID = {Guid {" & IDKunde.ToString & "}}"
                            orgBerater = DB_Scalar(sSQL, oDB.Conn)
                            If orgBerater IsNot Nothing Then
                                If orgBerater.ToString <> "" Then sLogoText += vbCrLf & orgBerater.ToString
                            End If
                        End If
                    Case 57
                        If row.Item("lon_Zahl") = True Then
                            sLogoText &= vbCrLf & "Tel. " & AusDB(row.Item("txt_Text"), 5)
                        End If
                    Case 58
                        If row.Item("lon_Zahl") = True Then
                            sLogoText &= vbCrLf & "Fax " & AusDB(row.Item("txt_Text"), 5)
                        End If
                    Case 59
                        If row.Item("lon_Zahl") = True Then
                            sLogoText &= vbCrLf & "E-Mail: " & AusDB(row.Item("txt_Text"), 5)
                        End If
                    Case 60
                        If row.Item("lon_Zahl") = True Then
                            sLogoText &= vbCrLf & "Internet: " & AusDB(row.Item("txt_Text"), 5)
                        End If
                    Case 61    'Ueberreichtdurch
                        report.Parameters("ueberreichtdurch").Value = AusDB(row.Item("txt_Text"), 5)
                    Case 64  'Logo-Datei nachsehen, ob eine vorhanden ist
                        sLogoPfad = AusDB(row.Item("txt_Text"), 5).trim
                    Case 65  'x
                        bes_X = AusDB(row.Item("lon_Zahl"), 3)
                    Case 66    'y
                        bes_Y = AusDB(row.Item("lon_Zahl"), 3)
                    Case 67   'Hoehe
                        bes_Hoehe_mm = AusDB(row.Item("lon_Zahl"), 3)
                    Case 68   'Breite
                        bes_Breite_mm = AusDB(row.Item("lon_Zahl"), 3)
                    Case 70
                        Busschlinie_mm = AusDB(row.Item("lon_Zahl"), 3)
                    Case 71  'proportional
                        jnBildVerzerren = AusDB(row.Item("lon_Zahl"), 3)
                End Select
            Next
            'Zusammengestellte Firmenadresse an den Report weiterleiten
            report.Parameters("firmaadresse").Value = sLogoText

            'Logo einsetzen, falls vorhanden
            If sLogoPfad <> "" AndAlso IO.File.Exists(IO.Path.Combine(oDBank.DBPfad, "logo.bld")) Then
                Dim picbox As XRPictureBox = CType(report.Bands("PageHeader").Controls("picturebox1"), XRPictureBox)
                picbox.Image = New Bitmap(IO.Path.Combine(oDBank.DBPfad, "logo.bld"))
                picbox.Visible = True
                picbox.Location = New System.Drawing.Point(bes_X, bes_Y)
                ' True lets the box take the image's own size. False zooms the image into the
                ' configured width and height, keeping its proportions.
                If jnBildVerzerren Then        'verzerren erlaubt
                    picbox.Sizing = DevExpress.XtraPrinting.ImageSizeMode.AutoSize
                Else
                    picbox.Sizing = DevExpress.XtraPrinting.ImageSizeMode.ZoomImage
                    picbox.Size = New Size(bes_Breite_mm, bes_Hoehe_mm)
                End If
                picbox = Nothing
            Else        'kein Logo vorhanden
                ' Without a logo the box is emptied, hidden and given a fixed position and size.
                Dim picbox As XRPictureBox = CType(report.Bands("PageHeader").Controls("picturebox1"), XRPictureBox)
                picbox.Image = Nothing
                picbox.Visible = False
                picbox.Location = New System.Drawing.Point(1, 1)
                picbox.Size = New Size(600, 400)
                picbox = Nothing
            End If
        Else
            '****************************************************************************************************************************
            '*************************                 Demoversion                                                       ****************
            '****************************************************************************************************************************
            Dim oVtp As VtP = Vertriebspartner
            report.Parameters("ueberreichtdurch").Value = ""
            report.Parameters("firmaadresse").Value = ""
            Dim picbox As XRPictureBox = CType(report.Bands("PageHeader").Controls("picturebox1"), XRPictureBox)
            picbox.Image = Nothing
            picbox.Visible = False
            picbox = Nothing
            Busschlinie_mm = 0
        End If

        ' line1's height is set to the configured length, and 0 hides the line.
        Dim lin1 As XRLine = CType(report.Bands("PageHeader").Controls("line1"), XRLine)
        lin1.Height = Busschlinie_mm                                            'Linienlänge
        If Busschlinie_mm = 0 Then lin1.Visible = False          'Falls keine Linie vorgesehen, ausblenden

        ' Shared parameters and the demo watermark are applied after all values set above.
        StandardReportParameter(report)
        SetTextWatermarkInDemoversion(report)

        Select Case b1Admin2Einzel3GesDoku
            Case 1
                report.ShowDesignerDialog()
            Case 2
                report.ShowPreviewMarginLines = False
                Dim _F As New Form_Druckvorschau(report, True, False)
                _F.ShowDialog()
                _F.Close()
            Case 3
                Return report
            Case Else
        End Select
        ' The designer and preview paths return Nothing because the report has already been shown.
        Return Nothing
    End Function
    ''' <summary>
    ''' Builds the person-data report from XRPersDaten.repx. bInhaber 0 joins details 0 to 7, i.e.
    ''' the first person, the partner and persons 4 to 9; empty ones add only a break. 1 or 2 show
    ''' one partner, and 3 shows both. Above 3, detail Nr bInhaber - 2 is used, e.g. 4 gives Nr 2,
    ''' slot 3 and also the KINDER heading.
    ''' </summary>
    Public Function Report_Personen(ByVal b1Admin2Einzel3GesDoku As Byte, ByVal bInhaber As Byte) As DevExpress.XtraReports.UI.XtraReport
        Dim Allpersonen As String = ""
        Dim report As New DevExpress.XtraReports.UI.XtraReport
        Dim Rpt As String = "XRPersDaten.repx"

        report.FilterString = ""
        report.LoadLayout(IO.Path.Combine(My.Application.Info.DirectoryPath, Rpt))
        DevExpress.XtraReports.UI.XtraReport.FromFile(IO.Path.Combine(My.Application.Info.DirectoryPath, Rpt), True)
        Select Case bInhaber
            Case 0
                Allpersonen &= Get_Details_RTF(0) & "<br>"
                Allpersonen &= Get_Details_RTF(1) & "<br>"
                Allpersonen &= Get_Details_RTF(2) & "<br>"
                Allpersonen &= Get_Details_RTF(3) & "<br>"
                Allpersonen &= Get_Details_RTF(4) & "<br>"
                Allpersonen &= Get_Details_RTF(5) & "<br>"
                Allpersonen &= Get_Details_RTF(6) & "<br>"
                Allpersonen &= Get_Details_RTF(7)
            Case 1    'Mann
                Allpersonen &= Get_Details_RTF(0)
            Case 2    'Frau
                Allpersonen &= Get_Details_RTF(1)
            Case 3    ' Familie
                Allpersonen &= Get_Details_RTF(0) & "<br><br>"
                Allpersonen &= Get_Details_RTF(1)
            Case Is > 3 'Kinder
                Allpersonen &= Get_Details_RTF(bInhaber - 2)
        End Select
        'Text In RTF übersetzen
        Dim rtf As New Class_RTF
        ' The markup is turned into RTF: HeaderMitTab sets the stop that <tab> jumps to, Schreibe
        ' converts the text, and Ende returns the finished document string.
        rtf.HeaderMitTab(2050)
        rtf.Schreibe(Allpersonen)
        Allpersonen = rtf.Ende
        rtf = Nothing

        'Daten an den Report weiterleiten
        report.Parameters("personentext").Value = Allpersonen

        StandardReportParameter(report)
        SetTextWatermarkInDemoversion(report)

        Select Case b1Admin2Einzel3GesDoku
            Case 1
                report.ShowDesignerDialog()
            Case 2
                report.ShowPreviewMarginLines = False
                Dim _F As New Form_Druckvorschau(report, True, False)
                _F.ShowDialog()
                _F.Close()
            Case 3
                Return report
            Case Else
        End Select
        Return Nothing
    End Function
#End Region
End Class
