' Stand-in for the Jet SQL dialect of the Jet database engine: the statements 004 sends stay as they
' are and are translated here where SQLite differs: {Guid {…}} and '{…}' GUIDs, #date# literals, "text" strings,
' TRUE/FALSE (-1/0), ? and @name parameters (bound by position), DISTINCTROW, TOP n, + between texts,
' DELETE * / DELETE t.* FROM …, UPDATE A, B SET …, Jet DDL types (text columns compare without case
' as in Jet, Yes/No columns hold No for Null, COUNTER), ALTER COLUMN, DROP CONSTRAINT and CREATE INDEX … WITH PRIMARY (table rebuilt).
' Jet's functions Year, Month, LCase and CStr are SQLite functions of the same names; Left, Mid and Chr
' become substr and char.
Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Uebersetzen tokenizes a statement with Zerlegen and rewrites the tokens in place, with
    ''' Leeren blanking a token so that Zusammen can join the rest again. It then reshapes DELETE,
    ''' UPDATE and DDL statements. Umbau itself runs, on the command's connection and transaction,
    ''' the statements SQLite has no form for. JetFunktionen registers YEAR, MONTH, LCASE and CSTR
    ''' once, guarded by mRegistriert. Where this translation gives other results than Jet, it is
    ''' noted at that step.
    ''' </summary>
    Friend Module JetSql

        Private Enum Art
            Leer
            Wort
            Zahl
            Text
            Klammer
            Param
            Zeichen
        End Enum

        Private Class Token
            Public Art As Art
            Public Text As String
            Public Sub New(ByVal a As Art, ByVal t As String)
                Art = a
                Text = t
            End Sub
            Public ReadOnly Property Gross() As String
                Get
                    Return Text.ToUpperInvariant
                End Get
            End Property
        End Class

        Private ReadOnly GuidMuster As New Regex("\G\{\s*(?:guid\s*\{)?([0-9a-fA-F]{8}-[0-9a-fA-F]{4}-[0-9a-fA-F]{4}-[0-9a-fA-F]{4}-[0-9a-fA-F]{12})\}(?:\s*\})?", RegexOptions.IgnoreCase)
        Private ReadOnly TextTypen As String() = {"TEXT", "VARCHAR", "CHAR", "CHARACTER", "MEMO", "LONGTEXT", "LONGCHAR", "NOTE", "NVARCHAR", "NCHAR", "STRING", "ALPHANUMERIC"}
        Private ReadOnly TextFunktionen As String() = {"CHR", "CHAR", "LEFT", "MID", "SUBSTR", "LCASE", "UCASE", "CSTR", "TRIM", "IIF"}

        Private Function Zerlegen(ByVal sql As String) As List(Of Token)
            Dim l As New List(Of Token)
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                Dim j As Integer = i + 1
                If Char.IsWhiteSpace(c) Then
                    While j < sql.Length AndAlso Char.IsWhiteSpace(sql(j))
                        j += 1
                    End While
                    l.Add(New Token(Art.Leer, sql.Substring(i, j - i)))
                ElseIf c = "'"c OrElse c = """"c Then
                    Dim Inhalt As New Text.StringBuilder
                    While j < sql.Length
                        If sql(j) = c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = c Then
                                Inhalt.Append(c)
                                j += 2
                                Continue While
                            End If
                            Exit While
                        End If
                        Inhalt.Append(sql(j))
                        j += 1
                    End While
                    j = Math.Min(j + 1, sql.Length)
                    ' Jet reads a text that is a whole {…} GUID as that GUID, as stored here
                    Dim g As Match = GuidMuster.Match(Inhalt.ToString)
                    If g.Success AndAlso g.Length = Inhalt.Length Then Inhalt = New Text.StringBuilder(g.Groups(1).Value.ToLowerInvariant)
                    l.Add(New Token(Art.Text, "'" & Inhalt.ToString.Replace("'", "''") & "'"))
                ElseIf c = "["c Then
                    j = sql.IndexOf("]"c, i)
                    If j < 0 Then j = sql.Length - 1
                    j += 1
                    l.Add(New Token(Art.Klammer, sql.Substring(i, j - i)))
                ElseIf c = "#"c AndAlso sql.IndexOf("#"c, j) > 0 AndAlso Datumsliteral(sql.Substring(j, sql.IndexOf("#"c, j) - j)) IsNot Nothing Then
                    Dim Ende As Integer = sql.IndexOf("#"c, j)
                    l.Add(New Token(Art.Text, Datumsliteral(sql.Substring(j, Ende - j))))
                    j = Ende + 1
                ElseIf c = "{"c AndAlso GuidMuster.Match(sql, i).Success Then
                    Dim m As Match = GuidMuster.Match(sql, i)
                    l.Add(New Token(Art.Text, "'" & m.Groups(1).Value.ToLowerInvariant & "'"))
                    j = i + m.Length
                ElseIf c = "?"c Then
                    l.Add(New Token(Art.Param, "?"))
                ElseIf c = "@"c AndAlso j < sql.Length AndAlso (Char.IsLetter(sql(j)) OrElse sql(j) = "_"c) Then
                    While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                        j += 1
                    End While
                    l.Add(New Token(Art.Param, sql.Substring(i, j - i)))
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                        j += 1
                    End While
                    l.Add(New Token(Art.Wort, sql.Substring(i, j - i)))
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso j < sql.Length AndAlso Char.IsDigit(sql(j))) Then
                    While j < sql.Length AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c)
                        j += 1
                    End While
                    l.Add(New Token(Art.Zahl, sql.Substring(i, j - i)))
                Else
                    If j < sql.Length AndAlso {"<>", "<=", ">=", "||", "!="}.Contains(sql.Substring(i, 2)) Then j += 1
                    l.Add(New Token(Art.Zeichen, sql.Substring(i, j - i)))
                End If
                i = j
            End While
            Return l
        End Function

        ''' <summary>A Jet date literal (#01/31/2020#, as Service.DatumInSQL writes it) as stored text.</summary>
        Private Function Datumsliteral(ByVal s As String) As String
            Dim d As Date
            If Not Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.None, d) AndAlso
               Not Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return Nothing
            Return "'" & d.ToString(DatumsFormat, CultureInfo.InvariantCulture) & "'"
        End Function

        Private Function Zusammen(ByVal l As List(Of Token), ByVal Von As Integer, ByVal Bis As Integer) As String
            Dim sb As New Text.StringBuilder
            For i As Integer = Von To Bis - 1
                sb.Append(l(i).Text)
            Next
            Return sb.ToString.Trim
        End Function

        ''' <summary>Index of the next/previous token that is not blank, or -1.</summary>
        Private Function Naechstes(ByVal l As List(Of Token), ByVal i As Integer, ByVal Schritt As Integer) As Integer
            i += Schritt
            While i >= 0 AndAlso i < l.Count
                If l(i).Art <> Art.Leer Then Return i
                i += Schritt
            End While
            Return -1
        End Function

        Private Function Ist(ByVal l As List(Of Token), ByVal i As Integer, ByVal Wort As String) As Boolean
            Return i >= 0 AndAlso i < l.Count AndAlso l(i).Gross = Wort
        End Function

        ''' <summary>Index of the first token Wort at bracket depth 0 from Von on, or -1.</summary>
        Private Function Suchen(ByVal l As List(Of Token), ByVal Von As Integer, ByVal ParamArray Woerter As String()) As Integer
            Dim Tiefe As Integer = 0
            For i As Integer = Von To l.Count - 1
                If l(i).Text = "(" Then Tiefe += 1
                If l(i).Text = ")" Then Tiefe -= 1
                If Tiefe = 0 AndAlso Woerter.Contains(l(i).Gross) Then Return i
            Next
            Return -1
        End Function

        Private Sub Leeren(ByVal l As List(Of Token), ByVal i As Integer)
            l(i) = New Token(Art.Leer, If(i > 0 AndAlso l(i - 1).Art = Art.Leer, "", " "))
        End Sub

        ''' <summary>Jet SQL as SQLite SQL; Anzahl = number of parameter places (renamed @p1, @p2 …).</summary>
        Friend Function Uebersetzen(ByVal sql As String, ByRef Anzahl As Integer) As String
            Dim l As List(Of Token) = Zerlegen(sql)
            Anzahl = 0
            Dim Top As String = Nothing
            For i As Integer = 0 To l.Count - 1
                Select Case l(i).Art
                    Case Art.Param
                        Anzahl += 1
                        l(i) = New Token(Art.Param, "@p" & Anzahl.ToString)
                    Case Art.Wort
                        Select Case l(i).Gross
                            Case "LEFT", "MID", "CHR"
                                Funktion(l, i)
                            Case "TRUE" : l(i) = New Token(Art.Zahl, "-1")
                            Case "FALSE" : l(i) = New Token(Art.Zahl, "0")
                            ' Dropping DISTINCTROW lets a join return repeated rows that Jet would
                            ' fold into one. On a single table it changes nothing.
                            Case "DISTINCTROW" : Leeren(l, i)
                            ' Jet's TOP n also returns the rows tied with the last one on ORDER
                            ' BY, while LIMIT n stops at n rows. In TOP n PERCENT the word PERCENT
                            ' stays in the statement. A TOP inside a subquery becomes a LIMIT on
                            ' the whole statement.
                            Case "TOP"
                                Dim n As Integer = Naechstes(l, i, 1)
                                If Top Is Nothing AndAlso n > 0 AndAlso l(n).Art = Art.Zahl Then
                                    Top = l(n).Text
                                    Leeren(l, i)
                                    Leeren(l, n)
                                End If
                        End Select
                    Case Art.Zeichen
                        If l(i).Text = "+" AndAlso (IstText(l, Naechstes(l, i, -1), -1) OrElse IstText(l, Naechstes(l, i, 1), 1)) Then l(i) = New Token(Art.Zeichen, "||")
                End Select
            Next

            Dim Erstes As Integer = Naechstes(l, -1, 1)
            Dim Ergebnis As String = Nothing
            If Ist(l, Erstes, "DELETE") Then
                Ergebnis = Loeschen(l, Erstes)
            ElseIf Ist(l, Erstes, "UPDATE") Then
                Ergebnis = Aendern(l, Erstes)
            ElseIf Ist(l, Erstes, "CREATE") OrElse Ist(l, Erstes, "ALTER") Then
                Ddl(l, Erstes)
            End If
            If Ergebnis Is Nothing Then Ergebnis = Zusammen(l, 0, l.Count)
            If Top IsNot Nothing Then Ergebnis = Ergebnis.TrimEnd(";"c, " "c) & " LIMIT " & Top
            Return Ergebnis
        End Function

        ''' <summary>Left(s, n) as substr(s, 1, n) (LEFT is a word of SQLite's joins), Mid as substr, Chr as char.</summary>
        Private Sub Funktion(ByVal l As List(Of Token), ByVal i As Integer)
            Dim Auf As Integer = Naechstes(l, i, 1)
            If Auf < 0 OrElse l(Auf).Text <> "(" Then Exit Sub
            If l(i).Gross = "CHR" Then
                l(i) = New Token(Art.Wort, "char")
                Exit Sub
            End If
            If l(i).Gross = "LEFT" Then
                Dim Tiefe As Integer = 0
                For k As Integer = Auf To l.Count - 1
                    If l(k).Text = "(" Then Tiefe += 1
                    If l(k).Text = ")" Then Tiefe -= 1
                    If Tiefe = 0 Then Exit Sub
                    If Tiefe = 1 AndAlso l(k).Text = "," Then
                        l(k) = New Token(Art.Zeichen, ", 1,")
                        Exit For
                    End If
                Next
            End If
            l(i) = New Token(Art.Wort, "substr")
        End Sub

        ''' <summary>Whether the operand next to a + is text (string literal, txt_/mem_ column, text function).</summary>
        Private Function IstText(ByVal l As List(Of Token), ByVal i As Integer, ByVal Richtung As Integer) As Boolean
            If i < 0 Then Return False
            If l(i).Art = Art.Text Then Return True
            If Richtung > 0 Then
                ' Tabelle.Spalte: die Spalte zählt; Funktion( …: der Name zählt
                While Naechstes(l, i, 1) > 0 AndAlso l(Naechstes(l, i, 1)).Text = "." AndAlso Naechstes(l, Naechstes(l, i, 1), 1) > 0
                    i = Naechstes(l, Naechstes(l, i, 1), 1)
                End While
                Dim n As Integer = Naechstes(l, i, 1)
                If n > 0 AndAlso l(n).Text = "(" Then Return TextFunktionen.Contains(l(i).Gross)
            ElseIf l(i).Text = ")" Then
                Dim Tiefe As Integer = 0
                For k As Integer = i To 0 Step -1
                    If l(k).Text = ")" Then Tiefe += 1
                    If l(k).Text = "(" Then Tiefe -= 1
                    If Tiefe = 0 Then
                        Dim f As Integer = Naechstes(l, k, -1)
                        Return f >= 0 AndAlso TextFunktionen.Contains(l(f).Gross)
                    End If
                Next
                Return False
            End If
            Dim Name As String = l(i).Text.Trim("["c, "]"c).ToLowerInvariant
            Return Name.StartsWith("txt_") OrElse Name.StartsWith("mem_")
        End Function

        ''' <summary>DELETE * FROM t; DELETE t.* FROM t, u … WHERE … (rows of t only).</summary>
        Private Function Loeschen(ByVal l As List(Of Token), ByVal Erstes As Integer) As String
            Dim a As Integer = Naechstes(l, Erstes, 1)
            If a > 0 AndAlso l(a).Text = "*" Then
                Leeren(l, a)
                Return Nothing
            End If
            Dim Punkt As Integer = Naechstes(l, a, 1), Stern As Integer = Naechstes(l, Punkt, 1), Von As Integer = Naechstes(l, Stern, 1)
            If Punkt < 0 OrElse l(Punkt).Text <> "." OrElse Stern < 0 OrElse l(Stern).Text <> "*" OrElse Not Ist(l, Von, "FROM") Then Return Nothing
            Dim Tabelle As String = l(a).Text
            Dim Wo As Integer = Suchen(l, Von + 1, "WHERE")
            Dim s As String = "DELETE FROM " & Tabelle & " WHERE rowid IN (SELECT " & Tabelle & ".rowid FROM "
            If Wo < 0 Then Return s & Zusammen(l, Von + 1, l.Count) & ")"
            Return s & Zusammen(l, Von + 1, Wo) & " WHERE " & Zusammen(l, Wo + 1, l.Count) & ")"
        End Function

        ''' <summary>UPDATE A [, B …] SET A.x = … WHERE …: targets unqualified, further tables into FROM.</summary>
        Private Function Aendern(ByVal l As List(Of Token), ByVal Erstes As Integer) As String
            Dim SetPos As Integer = Suchen(l, Erstes + 1, "SET")
            If SetPos < 0 Then Return Nothing
            Dim Wo As Integer = Suchen(l, SetPos + 1, "WHERE")
            If Wo < 0 Then Wo = l.Count
            ' Ziele der Zuweisungen ohne Tabellennamen
            Dim Ziel As String = Nothing
            Dim Anfang As Integer = Naechstes(l, SetPos, 1)
            Dim Tiefe As Integer = 0
            For i As Integer = SetPos + 1 To Wo - 1
                If l(i).Text = "(" Then Tiefe += 1
                If l(i).Text = ")" Then Tiefe -= 1
                If i = Anfang Then
                    Dim p As Integer = Naechstes(l, i, 1)
                    If p > 0 AndAlso l(p).Text = "." Then
                        If Ziel Is Nothing Then Ziel = l(i).Text.Trim("["c, "]"c)
                        Leeren(l, i)
                        Leeren(l, p)
                    End If
                End If
                If Tiefe = 0 AndAlso l(i).Text = "," Then Anfang = Naechstes(l, i, 1)
            Next
            Dim Tabellen As New List(Of String)
            Dim Start As Integer = Erstes + 1
            For i As Integer = Erstes + 1 To SetPos
                If i = SetPos OrElse l(i).Text = "," Then
                    Tabellen.Add(Zusammen(l, Start, i))
                    Start = i + 1
                End If
            Next
            If Tabellen.Count < 2 Then Return Nothing
            If Ziel Is Nothing Then Ziel = Tabellen(0).Trim("["c, "]"c)
            Dim Andere As New List(Of String)
            For Each t As String In Tabellen
                If Not String.Equals(t.Trim("["c, "]"c), Ziel, StringComparison.OrdinalIgnoreCase) Then Andere.Add(t)
            Next
            Dim s As String = "UPDATE [" & Ziel & "] SET " & Zusammen(l, SetPos + 1, Wo) & " FROM " & String.Join(", ", Andere)
            If Wo < l.Count Then s &= " WHERE " & Zusammen(l, Wo + 1, l.Count)
            Return s
        End Function

        ''' <summary>
        ''' CREATE TABLE / ALTER TABLE … ADD: text columns get Jet's case-blind comparison; COUNTER
        ''' becomes SQLite's INTEGER PRIMARY KEY AUTOINCREMENT where it is (or can be) the key.
        ''' CREATE INDEX: the Jet options DISALLOW NULL / IGNORE NULL are dropped.
        ''' </summary>
        Private Sub Ddl(ByVal l As List(Of Token), ByVal Erstes As Integer)
            Dim Zweites As Integer = Naechstes(l, Erstes, 1)
            If Ist(l, Erstes, "CREATE") AndAlso Ist(l, Zweites, "TABLE") Then
                Dim Auf As Integer = l.FindIndex(Function(t) t.Text = "(")
                If Auf < 0 Then Exit Sub
                Dim Definitionen As New List(Of List(Of Integer))
                Dim d As New List(Of Integer)
                Dim Tiefe As Integer = 0
                For i As Integer = Auf + 1 To l.Count - 1
                    If l(i).Text = "(" Then Tiefe += 1
                    If l(i).Text = ")" Then Tiefe -= 1
                    If Tiefe < 0 OrElse (Tiefe = 0 AndAlso l(i).Text = ",") Then
                        Definitionen.Add(d)
                        d = New List(Of Integer)
                        If Tiefe < 0 Then Exit For
                    ElseIf l(i).Art <> Art.Leer Then
                        d.Add(i)
                    End If
                Next
                Dim Zaehler As List(Of Integer) = Nothing
                Dim TabellenSchluessel As List(Of Integer) = Nothing
                Dim AndererSchluessel As Boolean = False
                For Each d In Definitionen
                    If d.Count = 0 Then Continue For
                    If {"CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK"}.Contains(l(d(0)).Gross) Then
                        If d.Exists(Function(k) l(k).Gross = "PRIMARY") Then TabellenSchluessel = d
                    ElseIf d.Count > 1 Then
                        Spaltentyp(l, d(1))
                        If {"COUNTER", "AUTOINCREMENT"}.Contains(l(d(1)).Gross) Then
                            Zaehler = d
                        ElseIf d.Exists(Function(k) l(k).Gross = "PRIMARY") Then
                            AndererSchluessel = True
                        End If
                    End If
                Next
                If Zaehler Is Nothing Then Exit Sub
                Dim Name As String = l(Zaehler(0)).Text.Trim("["c, "]"c)
                If TabellenSchluessel IsNot Nothing Then
                    Dim Spalten As List(Of Integer) = TabellenSchluessel.FindAll(Function(k) l(k).Art = Art.Wort OrElse l(k).Art = Art.Klammer)
                    Dim Letzte As Token = l(Spalten(Spalten.Count - 1))
                    If TabellenSchluessel.Exists(Function(k) l(k).Text = ",") OrElse Not String.Equals(Letzte.Text.Trim("["c, "]"c), Name, StringComparison.OrdinalIgnoreCase) Then AndererSchluessel = True
                End If
                If AndererSchluessel Then
                    ' The counter becomes a plain INTEGER that SQLite does not number, whereas Jet
                    ' numbers a COUNTER even when another column is the key.
                    l(Zaehler(1)) = New Token(Art.Wort, "INTEGER")
                    Exit Sub
                End If
                ' der Zähler wird der Schlüssel: andere Schlüsselangaben entfallen
                For Each k As Integer In Zaehler.Skip(2)
                    Leeren(l, k)
                Next
                l(Zaehler(1)) = New Token(Art.Wort, "INTEGER PRIMARY KEY AUTOINCREMENT")
                If TabellenSchluessel IsNot Nothing Then
                    Dim Komma As Integer = Naechstes(l, TabellenSchluessel(0), -1)
                    For k As Integer = Komma To TabellenSchluessel(TabellenSchluessel.Count - 1)
                        Leeren(l, k)
                    Next
                End If
            ElseIf Ist(l, Erstes, "ALTER") AndAlso Ist(l, Zweites, "TABLE") Then
                Dim Add As Integer = Naechstes(l, Naechstes(l, Zweites, 1), 1)
                If Not Ist(l, Add, "ADD") Then Exit Sub
                Dim Name As Integer = Naechstes(l, Add, 1)
                If Ist(l, Name, "COLUMN") Then Name = Naechstes(l, Name, 1)
                If Ist(l, Name, "CONSTRAINT") Then Exit Sub
                Dim Typ As Integer = Naechstes(l, Name, 1)
                If Typ < 0 Then Exit Sub
                Spaltentyp(l, Typ)
                ' An added COUNTER is a plain INTEGER here, so existing and new rows get Null,
                ' where Jet numbers the existing rows and each new one.
                If {"COUNTER", "AUTOINCREMENT"}.Contains(l(Typ).Gross) Then l(Typ) = New Token(Art.Wort, "INTEGER")
            ElseIf Ist(l, Erstes, "CREATE") Then
                Dim w As Integer = Suchen(l, Erstes, "WITH")
                ' Without DISALLOW NULL, the index accepts Null in its columns, which Jet would
                ' reject.
                If w > 0 AndAlso (Ist(l, Naechstes(l, w, 1), "DISALLOW") OrElse Ist(l, Naechstes(l, w, 1), "IGNORE")) Then
                    For k As Integer = w To l.Count - 1
                        Leeren(l, k)
                    Next
                End If
            End If
        End Sub

        ''' <summary>A text type (with its size) is followed by COLLATE NOCASE; a Yes/No column holds No instead of Null, as in Jet.</summary>
        Private Sub Spaltentyp(ByVal l As List(Of Token), ByVal Typ As Integer)
            If {"BIT", "YESNO", "LOGICAL", "LOGICAL1", "BOOLEAN"}.Contains(l(Typ).Gross) Then l(Typ) = New Token(l(Typ).Art, l(Typ).Text & " NOT NULL ON CONFLICT REPLACE DEFAULT 0")
            If Not TextTypen.Contains(l(Typ).Gross) Then Exit Sub
            Dim Ende As Integer = Typ
            Dim n As Integer = Naechstes(l, Typ, 1)
            If n > 0 AndAlso l(n).Text = "(" Then
                Ende = n
                While Ende < l.Count - 1 AndAlso l(Ende).Text <> ")"
                    Ende += 1
                End While
            End If
            ' SQLite's NOCASE folds only the ASCII letters, so Ä and ä still differ here, while
            ' Jet treats them as equal. The size in TEXT(n) is kept, but SQLite does not enforce
            ' it, where Jet rejects longer text.
            l(Ende) = New Token(l(Ende).Art, l(Ende).Text & " COLLATE NOCASE")
        End Sub

        ''' <summary>
        ''' Carries out what SQLite has no statement for, on the command's connection and transaction:
        ''' ALTER TABLE t ALTER [COLUMN] c type, CREATE [UNIQUE] INDEX i ON t (…) WITH PRIMARY (both
        ''' rebuild the table), ALTER TABLE t DROP CONSTRAINT i (drops the index). True when done.
        ''' </summary>
        Friend Function Umbau(ByVal sql As String, ByVal cmd As SqliteCommand) As Boolean
            Dim l As List(Of Token) = Zerlegen(sql)
            Dim w As New List(Of Integer)
            For i As Integer = 0 To l.Count - 1
                If l(i).Art <> Art.Leer Then w.Add(i)
            Next
            If w.Count < 5 Then Return False
            Dim Wort As Func(Of Integer, String) = Function(k) If(k < w.Count, l(w(k)).Gross, "")
            Dim Name As Func(Of Integer, String) = Function(k) l(w(k)).Text.Trim("["c, "]"c)
            If Wort(0) = "ALTER" AndAlso Wort(1) = "TABLE" AndAlso Wort(3) = "ALTER" Then
                Dim s As Integer = If(Wort(4) = "COLUMN", 5, 4)
                Neuaufbau(cmd, Name(2), Name(s), Zusammen(l, w(s + 1), l.Count), Nothing)
                Return True
            End If
            If Wort(0) = "ALTER" AndAlso Wort(1) = "TABLE" AndAlso Wort(3) = "DROP" AndAlso Wort(4) = "CONSTRAINT" Then
                If Zeilen(cmd, "SELECT name FROM sqlite_master WHERE type='index' AND name='" & Name(5).Replace("'", "''") & "'").Count = 0 Then
                    ' A key made by CREATE INDEX … WITH PRIMARY lives in the rebuilt table's
                    ' definition, not as an index of that name. Dropping it by name therefore
                    ' raises this error here, while Jet drops the key.
                    Throw New OleDbException("Die Einschränkung '" & Name(5) & "' ist nicht vorhanden.", OleDbConnection.E_FAIL)
                End If
                Ausfuehren(cmd, "DROP INDEX [" & Name(5) & "]")
                Return True
            End If
            Dim Index As Integer = If(Wort(1) = "UNIQUE", 2, 1)
            If Wort(0) = "CREATE" AndAlso Wort(Index) = "INDEX" AndAlso Wort(w.Count - 1) = "PRIMARY" AndAlso Wort(w.Count - 2) = "WITH" Then
                Dim Spalten As New List(Of String)
                For k As Integer = Index + 4 To w.Count - 3
                    If l(w(k)).Art = Art.Wort OrElse l(w(k)).Art = Art.Klammer Then Spalten.Add(Name(k))
                Next
                Neuaufbau(cmd, Name(Index + 3), Nothing, Nothing, Spalten)
                Return True
            End If
            Return False
        End Function

        Private Function Zeilen(ByVal cmd As SqliteCommand, ByVal sql As String) As List(Of Object())
            Dim Liste As New List(Of Object())
            Using c As New SqliteCommand(sql, cmd.Connection, cmd.Transaction)
                Using rd As SqliteDataReader = c.ExecuteReader()
                    While rd.Read()
                        Dim z(rd.FieldCount - 1) As Object
                        For i As Integer = 0 To z.Length - 1
                            z(i) = rd.GetValue(i)
                        Next
                        Liste.Add(z)
                    End While
                End Using
            End Using
            Return Liste
        End Function

        Private Sub Ausfuehren(ByVal cmd As SqliteCommand, ByVal sql As String)
            Using c As New SqliteCommand(sql, cmd.Connection, cmd.Transaction)
                c.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>Rebuilds table t with column c of a new type and/or a new primary key; data and indexes stay.</summary>
        Private Sub Neuaufbau(ByVal cmd As SqliteCommand, ByVal t As String, ByVal Spalte As String, ByVal NeuerTyp As String, ByVal Schluessel As List(Of String))
            Dim Info As List(Of Object()) = Zeilen(cmd, "PRAGMA table_info([" & t & "])")
            If Info.Count = 0 Then Throw New OleDbException("Die Tabelle '" & t & "' ist nicht vorhanden.", OleDbConnection.E_FAIL)
            Dim Erstellt As String = Convert.ToString(Zeilen(cmd, "SELECT sql FROM sqlite_master WHERE type='table' AND name='" & t.Replace("'", "''") & "'")(0)(0))
            Dim Indizes As List(Of Object()) = Zeilen(cmd, "SELECT sql FROM sqlite_master WHERE type='index' AND tbl_name='" & t.Replace("'", "''") & "' AND sql IS NOT NULL")
            If Schluessel Is Nothing Then
                Schluessel = (From z In Info Where Convert.ToInt64(z(5)) > 0 Order By Convert.ToInt64(z(5)) Select CStr(z(1))).ToList
            End If
            Dim Zaehler As Boolean = Erstellt.ToUpperInvariant.Contains("AUTOINCREMENT") AndAlso Schluessel.Count = 1
            Dim Def As New List(Of String), Namen As New List(Of String)
            For Each z As Object() In Info
                Dim n As String = CStr(z(1))
                Dim Typ As String = If(String.Equals(n, Spalte, StringComparison.OrdinalIgnoreCase), NeuerTyp, Convert.ToString(z(2)))
                Dim s As String = "[" & n & "] " & Typ
                If NetTyp(Typ) Is GetType(String) Then s &= " COLLATE NOCASE"
                If Zaehler AndAlso String.Equals(n, Schluessel(0), StringComparison.OrdinalIgnoreCase) AndAlso Typ.ToUpperInvariant = "INTEGER" Then
                    s &= " PRIMARY KEY AUTOINCREMENT"
                    Schluessel.Clear()
                End If
                If Convert.ToInt64(z(3)) <> 0 Then s &= " NOT NULL"
                If Not TypeOf z(4) Is DBNull Then s &= " DEFAULT " & Convert.ToString(z(4))
                Def.Add(s)
                Namen.Add("[" & n & "]")
            Next
            If Schluessel.Count > 0 Then Def.Add("PRIMARY KEY ([" & String.Join("], [", Schluessel) & "])")
            Dim Neu As String = "[" & t & "__Umbau]"
            Ausfuehren(cmd, "CREATE TABLE " & Neu & " (" & String.Join(", ", Def) & ")")
            Ausfuehren(cmd, "INSERT INTO " & Neu & " (" & String.Join(", ", Namen) & ") SELECT " & String.Join(", ", Namen) & " FROM [" & t & "]")
            Ausfuehren(cmd, "DROP TABLE [" & t & "]")
            Ausfuehren(cmd, "ALTER TABLE " & Neu & " RENAME TO [" & t & "]")
            For Each z As Object() In Indizes
                Ausfuehren(cmd, CStr(z(0)))
            Next
        End Sub

    End Module

    ''' <summary>Jet's VBA functions that the SQL of 004 calls, as SQLite functions.</summary>
    Friend Module JetFunktionen
        Private mRegistriert As Boolean

        Friend Sub Registrieren()
            If mRegistriert Then Exit Sub
            mRegistriert = True
            For Each t As Type In {GetType(JetYear), GetType(JetMonth), GetType(JetLCase), GetType(JetCStr)}
                SqliteFunction.RegisterFunction(t)
            Next
        End Sub

        Friend Function Leer(ByVal args As Object()) As Boolean
            Return args.Any(Function(a) a Is Nothing OrElse TypeOf a Is DBNull)
        End Function
    End Module

    <SqliteFunction(Name:="YEAR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetYear
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args As Object()) As Object
            If Leer(args) Then Return DBNull.Value
            Return Datum(args(0)).Year
        End Function
    End Class

    <SqliteFunction(Name:="MONTH", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetMonth
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args As Object()) As Object
            If Leer(args) Then Return DBNull.Value
            Return Datum(args(0)).Month
        End Function
    End Class

    <SqliteFunction(Name:="LCASE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetLCase
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args As Object()) As Object
            If Leer(args) Then Return DBNull.Value
            Return Convert.ToString(args(0), CultureInfo.CurrentCulture).ToLower
        End Function
    End Class




    <SqliteFunction(Name:="CSTR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args As Object()) As Object
            ' CStr of Null gives Null here. In Jet's expression service, as in VBA, it is an
            ' "Invalid use of Null" error.
            If Leer(args) Then Return DBNull.Value
            Return Convert.ToString(args(0), CultureInfo.CurrentCulture)
        End Function
    End Class

End Namespace
