Option Explicit On
Imports System.Data.OleDb
Imports System.Globalization

''' <summary>
''' Umwandlungen zwischen Feldwerten und Datenbankwerten und das Füllen der Auswahllisten.
''' Ein leerer Feldwert ist "" bzw. der Minimalwert seines Typs (Byte: 255); in der Datenbank ist
''' er NULL.
''' </summary>
Module Service

    ''' <summary>
    ''' Feldwert für einen Parameter: leere Werte werden DBNull ("Vor Null"). Eine Guid bleibt, wie
    ''' sie ist: die Abfragen suchen nicht verknüpfte Sätze mit Guid.Empty.
    ''' </summary>
    Public Function VorN(ByVal Wert As Object) As Object
        ' Nothing and DBNull are both turned into DBNull before any type test, so a missing value
        ' never reaches the casts below.
        If Wert Is Nothing OrElse IsDBNull(Wert) Then Return DBNull.Value
        ' Select Case True runs only the first case whose TypeOf test holds, and each case
        ' compares against that type's "empty" sentinel. For example, Double.MinValue becomes
        ' DBNull, while 0.0 is a real value and is passed on.
        Select Case True
            Case TypeOf Wert Is String
                If CStr(Wert) = "" Then Return DBNull.Value
            Case TypeOf Wert Is Date
                If CDate(Wert) = Date.MinValue Then Return DBNull.Value
            Case TypeOf Wert Is Double
                If CDbl(Wert) = Double.MinValue Then Return DBNull.Value
            Case TypeOf Wert Is Byte
                ' Byte is the one type whose sentinel is its maximum, so a Byte of 0 is written as
                ' 0.
                If CByte(Wert) = Byte.MaxValue Then Return DBNull.Value
            Case TypeOf Wert Is Long
                If CLng(Wert) = Long.MinValue Then Return DBNull.Value
            Case TypeOf Wert Is Integer
                If CInt(Wert) = Integer.MinValue Then Return DBNull.Value
            Case TypeOf Wert Is Short
                If CShort(Wert) = Short.MinValue Then Return DBNull.Value
            Case TypeOf Wert Is Decimal
                If CDec(Wert) = Decimal.MinValue Then Return DBNull.Value
        End Select
        ' Non-sentinel values and types not listed (Boolean, Single, Guid) come back unchanged.
        Return Wert
    End Function

    ''' <summary>
    ''' Datenbankwert in den Typ Wie (siehe enDBextrasWIE): 1 Byte, 2 Integer, 3 Long, 4 Double,
    ''' 5 String, 6 Datum, 7 Boolean, 8 Datum als Text. NULL wird 0, "", Date.MinValue bzw. False.
    ''' </summary>
    Public Function AusDB(ByVal Wert As Object, ByVal Wie As Integer) As Object
        ' NULL maps to 0, "" or False here, not to the sentinel VorN tests for. A NULL number read
        ' through AusDB and written back through VorN is therefore stored as 0, not NULL.
        Dim leer As Boolean = Wert Is Nothing OrElse IsDBNull(Wert)
        Select Case Wie
            Case enDBextrasWIE.als_byte
                If leer Then Return CByte(0)
                Return CByte(Wert)
            Case 2
                If leer Then Return 0
                Return CInt(Wert)
            Case 3
                If leer Then Return 0L
                Return CLng(Wert)
            Case enDBextrasWIE.als_double
                If leer Then Return 0.0
                Return CDbl(Wert)
            Case enDBextrasWIE.als_date
                ' A non-NULL value that is not a date, such as the text "abc", also yields
                ' Date.MinValue instead of throwing.
                If leer OrElse Not IsDate(Wert) Then Return Date.MinValue
                Return CDate(Wert)
            Case 7
                If leer Then Return False
                Return CBool(Wert)
            Case enDBextrasWIE.als_datum
                If leer Then Return ""
                ' Dates are formatted in the current culture's short date form; any other value,
                ' such as text already stored, is passed on through ToString.
                If TypeOf Wert Is Date Then Return CDate(Wert).ToShortDateString
                Return Wert.ToString
            ' Case Else covers 5 and any unknown Wie, so an unexpected code still returns a
            ' string.
            Case Else
                If leer Then Return ""
                Return Wert.ToString
        End Select
    End Function

    ''' <summary>
    ''' Datum als Jet-Datumsliteral #MM/dd/yyyy# (ohne Uhrzeit), für SQL und DataView-Filter.
    ''' </summary>
    Public Function DatumInSQL(ByVal Datum As Date) As String
        ' The escaped slashes and InvariantCulture keep "/" as the separator even where the
        ' current culture uses "." between day, month and year. The third of February becomes
        ' #02/03/ followed by the year and #, and any time part is dropped.
        Return "#" & Datum.ToString("MM\/dd\/yyyy", CultureInfo.InvariantCulture) & "#"
    End Function

    ''' <summary>Negative Beträge dunkelrot, sonst schwarz.</summary>
    Public Sub LabelBetragFarbeSetzen(ByVal lbl As Label)
        ' IsNumeric guards the CDbl, so an empty or non-numeric Tag gives black, and so does 0.
        If IsNumeric(lbl.Tag) AndAlso CDbl(lbl.Tag) < 0 Then
            lbl.ForeColor = Color.FromArgb(192, 0, 0)
        Else
            lbl.ForeColor = Color.Black
        End If
    End Sub

#Region "Auswahllisten"
    ''' <summary>
    ''' Each call builds a new list object and rereads it from the database; nothing is cached
    ''' between combos.
    ''' </summary>
    Public Sub ComboFuellen_Listen(ByVal com As ComboBox, ByVal sKategorie As String, ByVal mitLeerzeile As Boolean)
        Dim oListen As New cListen
        oListen.FuellenAusDB()
        oListen.ComboFuellen_Listen(com, sKategorie, mitLeerzeile)
    End Sub

    Public Sub ComboFuellen_ListenKategorie(ByVal com As ComboBox, ByVal sKategorie As String, ByVal mitLeerzeile As Boolean)
        Dim oListenKat As New cListenKategorie
        oListenKat.FuellenAusDB()
        oListenKat.ComboFuellen_Listen(com, sKategorie, "", mitLeerzeile)
    End Sub

    ''' <summary>
    ''' Vertragskategorien; ohne einfachEa nur die Kategorien, die kein eigener Dialog erfasst
    ''' (byt_Dialog leer oder 1 = Form_VEA).
    ''' </summary>
    Public Sub ComboFuellen_Vertragskategorie_EAAuswahl(ByVal com As ComboBox, ByVal mitLeerzeile As Boolean, ByVal einfachEa As Boolean)
        Dim oListenKat As New cListenKategorie
        oListenKat.FuellenAusDB()
        ' With einfachEa the filter is empty, so every "vertrag" category is listed.
        oListenKat.ComboFuellen_Listen(com, "vertrag", IIf(einfachEa, "", "(byt_Dialog IS NULL OR byt_Dialog = 1)"), mitLeerzeile)
    End Sub

    ''' <summary>Texte einer Liste (Tabelle Liste, wie Form_Listen sie führt) als einfache Einträge.</summary>
    Public Sub ComboFuellen_StringsAus_Liste(ByVal com As ComboBox, ByVal sKategorie As String, ByVal mitLeerzeile As Boolean)
        ' OleDb fills the ? by position; the name @Kat is not used for matching.
        Dim Cmd As New OleDbCommand("SELECT txt_Text FROM Liste WHERE txt_Kategorie = ? ORDER BY txt_Text", oDB.Conn)
        Cmd.Parameters.Add("@Kat", OleDbType.VarChar).Value = sKategorie
        com.Items.Clear()
        If mitLeerzeile Then com.Items.Add("")
        Try
            ' The shared connection must be closed on entry, because Open on an open connection
            ' throws. That error is reported by the Catch and leaves the combo holding only the
            ' optional empty line.
            oDB.Conn.Open()
            Dim DR As OleDbDataReader = Cmd.ExecuteReader()
            While DR.Read()
                ' Rows whose text is NULL are skipped, not shown as empty entries.
                If Not DR.IsDBNull(0) Then com.Items.Add(DR.GetValue(0).ToString)
            End While
            DR.Close()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Service > ComboFuellen_StringsAus_Liste")
        Finally
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try
    End Sub

    Public Sub ComboFuellen_Laender(ByVal com As ComboBox, ByVal mitLeerzeile As Boolean)
        com.Items.Clear()
        If mitLeerzeile Then com.Items.Add("")
        ' Tabelle_lesen returns an empty table after an error, so the combo then holds only the
        ' optional empty line.
        For Each R As DataRow In Tabelle_lesen("SELECT Land FROM Laender WHERE Land IS NOT NULL ORDER BY Land").Rows
            com.Items.Add(R("Land").ToString)
        Next
    End Sub

    ''' <summary>
    ''' Personen des geladenen Kunden (M_Prog.lPers) als cSSI mit der Personennummer als iZahl;
    ''' "alle" hat die Nummer 0, die Leerzeile ebenfalls.
    ''' </summary>
    Public Sub ComboFuellen_Personen(ByVal com As ComboBox, ByVal mitAlle As Boolean, ByVal mitLeerzeile As Boolean)
        Dim al As New ArrayList
        If mitAlle Then al.Add(New cSSI("alle", "", 0))
        If mitLeerzeile Then al.Add(New cSSI("", "", 0))
        For Each p As String In lPers
            ' Each lPers entry holds the name followed by a single digit for the person number.
            ' For example, "Mueller  2" gives the text "Mueller" and the value 2. Numbers above 9
            ' cannot be stored this way, and an empty entry throws in Substring.
            al.Add(New cSSI(Trim(p.Substring(0, p.Length - 1)), "", CInt(p.Substring(p.Length - 1, 1))))
        Next
        ' SelectedValue is the person number, so "alle" and the empty line both give 0 and cannot
        ' be told apart by value.
        ListeBinden(com, al, "iZahl")
    End Sub

    ''' <summary>Wählt Person 1 ("Ich") als Vertragseigner.</summary>
    Public Sub Vertragseigner_Voreinstellung(ByVal com As ComboBox)
        com.Tag = 1
        Class_Fenster.TagToSTE_Com(com)
    End Sub

    ''' <summary>
    ''' Girokonten des Kunden (Vertrag mit byt_Dialog 2): Text2 ist die Vertrags-ID, iZahl der
    ''' Vertragseigner.
    ''' </summary>
    Public Sub ComboFuellen_KontoNr(ByVal com As ComboBox, ByVal mitLeerzeile As Boolean)
        VertraegeInCombo(com, mitLeerzeile, "Vertrag.byt_Dialog = 2")
    End Sub

    ''' <summary>Depots des Kunden (Vertragsart 702010001), wie ComboFuellen_KontoNr.</summary>
    Public Sub ComboFuellen_DepotNr(ByVal com As ComboBox, ByVal mitLeerzeile As Boolean)
        VertraegeInCombo(com, mitLeerzeile, "Vertrag.lon_VArt = 702010001")
    End Sub

    Private Sub VertraegeInCombo(ByVal com As ComboBox, ByVal mitLeerzeile As Boolean, ByVal Bedingung As String)
        Dim al As New ArrayList
        ' Text2 is the ValueMember, so the empty line yields the text form of Guid.Empty, which
        ' VorN does not turn into NULL.
        If mitLeerzeile Then al.Add(New cSSI("", Guid.Empty.ToString, 0))
        ' Bedingung is inserted into the SQL as text, and only the customer ID is a parameter. The
        ' LEFT JOIN keeps contracts without a partner, whose NULL Firma1 becomes "".
        Dim SQL As String = "SELECT Vertrag.ID, Vertrag.txt_Vertragsnummer, Vertrag.byt_Vertragseigner, Vertragspartner.txt_Firma1 " & _
                            "FROM Vertrag LEFT JOIN Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID " & _
                            "WHERE " & Bedingung & " AND Vertrag.jn__geloescht = False AND Vertrag.ID__idKunde = ? " & _
                            "ORDER BY Vertrag.txt_Vertragsnummer"
        For Each R As DataRow In Tabelle_lesen(SQL, IDKunde).Rows
            ' Trim removes the trailing space left when Firma1 is empty; "4711 " becomes "4711".
            Dim sText As String = Trim(AusDB(R("txt_Vertragsnummer"), 5) & " " & AusDB(R("txt_Firma1"), 5))
            ' A NULL owner becomes 0 through AusDB.
            al.Add(New cSSI(sText, R("ID").ToString, CInt(AusDB(R("byt_Vertragseigner"), enDBextrasWIE.als_byte))))
        Next
        ListeBinden(com, al, "Text2")
    End Sub

    ''' <summary>
    ''' Benutzer als cSG (Vorname Name, ID).
    ''' </summary>
    Public Sub ComboFuellen_Benutzer(ByVal com As ComboBox, ByVal mitLeerzeile As Boolean, ByVal ohneGeloeschte As Boolean, _
                                     ByVal ohneAktivenBenutzer As Boolean, ByVal nurChef As Boolean)
        Dim al As New ArrayList
        If mitLeerzeile Then al.Add(New cSG("", Guid.Empty))
        For Each R As DataRow In Tabelle_lesen("SELECT ID, txt_Vorname, txt_Name, jn__geloescht, jn__jnChef FROM Benutzer ORDER BY txt_Name, txt_Vorname").Rows
            ' The filters run in code on every user row, not in the SQL, so all users are always
            ' read.
            If ohneGeloeschte AndAlso CBool(AusDB(R("jn__geloescht"), 7)) Then Continue For
            If ohneAktivenBenutzer AndAlso CType(R("ID"), Guid) = ActiveBenutzerID Then Continue For
            If nurChef AndAlso Not CBool(AusDB(R("jn__jnChef"), 7)) Then Continue For
            al.Add(New cSG(Trim(AusDB(R("txt_Vorname"), 5) & " " & AusDB(R("txt_Name"), 5)), CType(R("ID"), Guid)))
        Next
        ListeBinden(com, al, "gZahl")
    End Sub

    ''' <summary>
    ''' Text und Guid-Schlüssel einer Tabelle als cSG; sWhere enthält die Bedingung und Sortierung.
    ''' </summary>
    Public Sub ComboFuellen_GuidSchluessel(ByVal com As ComboBox, ByVal mitLeerzeile As Boolean, ByVal sTextFeld As String, _
                                           ByVal sIDFeld As String, ByVal sTabelle As String, ByVal sWhere As String)
        Dim al As New ArrayList
        If mitLeerzeile Then al.Add(New cSG("", Guid.Empty))
        ' The columns are read by position, so the text field must come first and the ID field
        ' second. The ID column must hold a non-NULL Guid, or the CType throws.
        For Each R As DataRow In Tabelle_lesen("SELECT " & sTextFeld & ", " & sIDFeld & " FROM " & sTabelle & " " & sWhere).Rows
            al.Add(New cSG(AusDB(R(0), 5), CType(R(1), Guid)))
        Next
        ListeBinden(com, al, "gZahl")
    End Sub

    Private Sub ListeBinden(ByVal com As ComboBox, ByVal al As ArrayList, ByVal sValueMember As String)
        ' DataSource is cleared first because Items.Clear throws while a DataSource is bound. The
        ' items must expose Text1 and the property named in sValueMember, as cSSI and cSG do.
        com.DataSource = Nothing
        com.Items.Clear()
        com.DataSource = al
        com.DisplayMember = "Text1"
        com.ValueMember = sValueMember
    End Sub

    ''' <summary>
    ''' Errors are reported and an empty or partly filled table is returned, so callers simply see
    ''' fewer rows.
    ''' </summary>
    Private Function Tabelle_lesen(ByVal SQL As String, Optional ByVal ID As Object = Nothing) As DataTable
        Dim DT As New DataTable
        Try
            Dim Cmd As New OleDbCommand(SQL, oDB.Conn)
            ' The optional ID fills the first ? of the SQL as a Guid. SQL without a placeholder
            ' must be called without an ID.
            If ID IsNot Nothing Then Cmd.Parameters.Add("@ID", OleDbType.Guid).Value = ID
            Dim DA As New OleDbDataAdapter(Cmd)
            DA.Fill(DT)
            DA.Dispose()
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Service > Tabelle_lesen")
        Finally
            ' Fill opens and closes a closed connection itself. If the connection was already open
            ' on entry, this Finally closes it anyway.
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try
        Return DT
    End Function
#End Region

End Module
