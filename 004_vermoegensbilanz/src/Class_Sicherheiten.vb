' Builds text blocks for a report in which each entry starts with "<br>", describing the
' collaterals of an asset, the land-register entries of a property and the collaterals of a
' liability. Each builder fills DataTables or runs scalar queries on the shared oDB.Conn. GUIDs
' are inlined into the SQL as {Guid {...}} literals. Every method that opens the connection for a
' reader also closes it in Finally. Sicherheit_anzeigen instead looks up a collateral for an asset
' and shows it read-only in Form_Kreditsicherheit.
Imports System.Data.OleDb
Imports System.Text   ' wg. StringBuilder für die Bilanz
Public Class Class_Sicherheiten

#Region "Formular anzeigen, wenn Button geklicket"
  '--------------------------------------------------------
  Public Shared Sub Sicherheit_anzeigen(ByVal ID_Verm As Guid)

    ' An empty asset ID ends the method before any query or form is created.
    If ID_Verm = Guid.Empty Then Exit Sub

    Dim ID_Sich As Object
    Dim sComm As String = "SELECT id FROM SICHERHEITEN Where ID__Vermoegen = {Guid {" & ID_Verm.ToString & "}}"
    ' DB_Scalar yields the first column of the first row; per the comment below, it gives Nothing
    ' when no row matches, so only the first collateral of an asset is ever shown.
    ID_Sich = Class_DBCmd.DB_Scalar(sComm, oDB.Conn)
    ' gibt null zurück, wenn nichts drin steht, warum auch immer
    '-----------------------------------------------------------------------------------------------------
    If ID_Sich Is Nothing Then      ' also kein Eintrag gefunden
      Exit Sub
    Else
      ' Eintrag ist da, also kann man fortfahren
      If CType(ID_Sich, Guid) = Guid.Empty Then
        'leere ID -> probabel Datensatz leer, kein Datensatz in DB
        Exit Sub
      End If
    End If
    '-----------------------------------------------------------------------------------------------------

    ' Bewegungssatz füllen --------------------------------------
    Dim Dlg As New Form_Kreditsicherheit()

    'so kann man feststellen ob der Button "Aendern" eingeblendet werden soll. Wenn ja->Label disabled (siehe Form.Aufruf)
    Dlg.Label15.Visible = False

    ' The empty first argument and eAenderArt.Anzeigen open the form for viewing only; the dialog
    ' is disposed right after Aufruf returns.
    Dlg.Aufruf(Guid.Empty, CType(ID_Sich, Guid), eAenderArt.Anzeigen)    'Call
    Dlg.Dispose()
  End Sub
#End Region


  Public Function Sicherheit(ByVal ID_Verm As Guid) As String
    '--------------------------------------------------------
    ' schreibt alle Sicherheiten, die das Vermögen hat

    If ID_Verm = Guid.Empty Then Return ""

    Dim sText As New System.Text.StringBuilder("", 200)
    Dim oTab As New Class_DBTabelleZumAnzeigen("Sicherheiten", oDB.Conn)
    oTab.DT_aus_DB_fuellen("SELECT * FROM SICHERHEITEN Where ID__Vermoegen = {Guid {" & ID_Verm.ToString & "}}")
    ' An asset without collaterals yields "", just like an empty ID.
    If oTab.Get_DT.Rows.Count = 0 Then Return ""
    Dim R As DataRow, s1 As String
    Dim obj1 As Object
    For Each R In oTab.Get_DT.Rows

      ' One lookup query per collateral turns the numeric type code byt_Art into its display text
      ' from the Listen table.
      obj1 = Class_DBCmd.DB_Scalar("SELECT txt_Text FROM Listen WHERE txt_Kategorie ='Sicherheitenart' AND lon_IdentNr=" & R("byt_Art").ToString, oDB.Conn)

      s1 = IIf(obj1 Is Nothing, "", obj1.ToString)

      ' FormatNumber with -1 uses the regional default number of decimals, so 5000 renders as
      ' "5,000.00" under en-US settings.
      sText.Append("<br>" & "- " & s1 & "  " & _
                                FormatNumber(R("wae_Betrag"), -1) & " EUR " & _
                                " vom " & R("dat_Vertragsdatum").toshortdatestring)
      ' AndAlso keeps the string comparison from running on DBNull; the free text goes on its own
      ' indented line.
      If Not IsDBNull(R("txt_sText")) AndAlso R("txt_sText") <> "" Then sText.Append("<br>" & " " & " " & R("txt_sText").ToString)

      If Not IsDBNull(R("ID__Verbindlichkeit")) Then

        Dim sSQL As String   '-------------
        ' The left joins keep the liability even without a contract or partner; the missing fields
        ' then print as "" because DBNull.ToString is empty. Each matching contract adds one "für"
        ' line.
        sSQL = " SELECT  Vertragspartner.txt_Firma1, Vertrag.txt_Vertragsnummer, " & _
               "Vertrag.txt_Vertragsbezeichnung, VermVerb.txt_Bezeichnung " & _
               "FROM ((VermVerb LEFT OUTER JOIN  Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) " & _
               "LEFT OUTER JOIN  Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID) " & _
               "WHERE VermVerb.ID={Guid {" & R("ID__Verbindlichkeit").ToString & "}}"

        Dim oDBCmd As New  _
             OleDbCommand(sSQL, _
             oDB.Conn)
        Try
          ' The connection is opened only if needed, but the Finally below always closes it, so it
          ' is closed after every linked collateral even if it was open before.
          If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
          Dim oDR = oDBCmd.ExecuteReader        'OK  15:32
          'wenn Select-Kriterien treffen .read sonst nicht
          '-----------------------------------------------
          Using (oDR)

            Do While oDR.Read()
              sText.Append("<br>" & " " & " " & "für " & oDR("txt_Bezeichnung").ToString & "  Kto.Nr." & _
                           oDR("txt_Vertragsnummer").ToString & " bei " & oDR("txt_Firma1").ToString)
            Loop
          End Using
        Finally
          If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try
      End If

    Next               '-------------------------------------------------
    Return sText.ToString

  End Function
  '--------------------------------------------------------

  Public Function SicherheitenImmo(ByVal id_Verm As Guid) As String

    ' Any exception in the query or the formatting makes the whole method return "" rather than a
    ' partial text.
    Dim sText As New System.Text.StringBuilder("", 200)
    Try
      Dim sSQL As String   '-------------
      ' The inner join omits entries without a creditor. The left join repeats an entry once per
      ' collateral row linked to it; the loop skips these repeats. Entries are ordered by division, then rank.
      sSQL = " SELECT     Vertragspartner.txt_Firma1, Grundbuch.byt_Abteilung, Grundbuch.byt_Rangstelle, " & _
             "Grundbuch.byt_Art, Grundbuch.wae_Betrag," & _
             "            Grundbuch.ID, Grundbuch.dat_DatumEintrag, Grundbuch.txt_sText, Sicherheiten.byt_Art AS Expr1, Sicherheiten.txt_sText AS Expr2, Sicherheiten.dat_Vertragsdatum, " & _
             "            Sicherheiten.wae_Betrag AS ZwErklBetrag, Sicherheiten.txt_Sicherheitenbeschreibung " & _
             "FROM       ((Vertragspartner INNER JOIN Grundbuch ON Vertragspartner.ID = Grundbuch.ID__GSGlaeubiger) LEFT OUTER JOIN Sicherheiten ON Grundbuch.ID = Sicherheiten.ID__Grundbuch) " & _
             " WHERE      Grundbuch.ID__VVHuG={Guid {" & id_Verm.ToString & "}} " & _
             "ORDER BY   Grundbuch.byt_Abteilung, Grundbuch.byt_Rangstelle, Grundbuch.ID"

      Dim oTab As New Class_DBTabelleZumAnzeigen("Grundbuch", oDB.Conn)
      oTab.DT_aus_DB_fuellen(sSQL)

      Dim oTab_2 As New Class_DBTabelleZumAnzeigen("Sicherheiten", oDB.Conn)
      ' Its rows are the candidates scanned below for purpose declarations belonging to each
      ' division-3 entry.
      oTab_2.DT_aus_DB_fuellen("")
      Dim R As DataRow, R1 As DataRow
      Dim ID_Vorher As Object = Nothing
      For Each R In oTab.Get_DT.Rows
        ' Because ORDER BY ends with Grundbuch.ID, the repeated rows of one entry are adjacent, so
        ' comparing with the previous ID is enough; an entry with two collaterals yields two rows
        ' and the second is skipped.
        If ID_Vorher IsNot Nothing AndAlso R("ID").Equals(ID_Vorher) Then Continue For
        ID_Vorher = R("ID")
        ' A division-3, rank-2 land charge of 50000 for creditor firm "X" renders as "<br>Abt3
        ' 2.Rang:  50,000.00 Grundschuld (mit Brief) z.G. X" under en-US settings.
        sText.Append("<br>Abt" & R("byt_Abteilung").ToString & "  " & R("byt_Rangstelle").ToString & ".Rang:  " & _
                     Betrag(R("wae_Betrag")) & " " & GBEintragArt(R("byt_Art").ToString) & " z.G. " & _
                     R("txt_firma1"))
        If Trim(R("txt_sText").ToString) <> "" Then sText.Append("<br>" & R("txt_sText"))

        ' Only division 3 entries get their purpose declarations listed.
        If R("Byt_Abteilung") = 3 Then
          ' jetzt alle Zweckererklärungen suchen
          For Each R1 In oTab_2.Get_DT.Rows
            ' Each matching collateral becomes one declaration line wrapped in "<9>" markers, with
            ' the liability details fetched per row by VerbindlkDaten.
            If Not IsDBNull(R1("ID__Grundbuch")) AndAlso R1("ID__Grundbuch") = R("ID") Then sText.Append("<9>" & "<br>" & " - Zweckerklärung über " & _
                                                               Betrag(R1("wae_Betrag")) & " EUR v. " & _
                                                               R1("dat_Vertragsdatum").toshortdatestring & _
                                                               " für " & VerbindlkDaten(R1("ID__Verbindlichkeit")) & "<9>")
          Next
        End If
      Next
      Return sText.ToString

    Catch ex As Exception
      Return ""
    End Try

  End Function

  ''' <summary>
  ''' Lists every collateral whose ID__Verbindlichkeit equals the given liability ID.
  ''' </summary>
  Public Function Sicherheit_Verbindlichkeit(ByVal ID_Verb As Guid) As String
    '--------------------------------------------------------
    ' schreibt alle Sicherheiten zu dieser Verbindlichkeik

    If ID_Verb = Guid.Empty Then Return ""
    Dim sText As New System.Text.StringBuilder("", 200)
    Dim oTab As New Class_DBTabelleZumAnzeigen("Sicherheiten", oDB.Conn)


    Dim sSQL As String    '----------------

    ' The right join keeps collaterals with no linked asset, and the left join adds land-register
    ' amount, type and text where one is referenced.
    sSQL = " SELECT Sicherheiten.wae_Betrag, Sicherheiten.byt_Art, Sicherheiten.txt_sText, " & _
           "Sicherheiten.dat_Vertragsdatum, Sicherheiten.txt_Sicherheitenbeschreibung, " & _
           "         VermVerb.wae_WertAktuell, VermVerb.byt_Eigentuemer, Grundbuch.byt_Art AS GrubuArt, Grundbuch.wae_Betrag AS GrubuBetrag, Grundbuch.txt_sText as GrubuText " & _
           " FROM  ((VermVerb RIGHT OUTER JOIN Sicherheiten ON VermVerb.ID = Sicherheiten.ID__Vermoegen) LEFT OUTER JOIN Grundbuch ON Sicherheiten.ID__Grundbuch = Grundbuch.ID) " & _
           " WHERE  Sicherheiten.ID__Verbindlichkeit={Guid {" & ID_Verb.ToString & "}}"
    oTab.DT_aus_DB_fuellen(sSQL)

    If oTab.Get_DT.Rows.Count = 0 Then Return ""
    Dim R As DataRow, s1 As String
    Dim obj1 As Object
    For Each R In oTab.Get_DT.Rows

      obj1 = Class_DBCmd.DB_Scalar("SELECT txt_Text FROM Listen WHERE txt_Kategorie ='Sicherheitenart' AND lon_IdentNr=" & R("byt_Art").ToString, oDB.Conn)

      s1 = IIf(obj1 Is Nothing, "", obj1.ToString)

      ' Type codes below 21 are printed with their own description and amount. Other codes take
      ' the land-register branch, which shows the list text, the land-register amount read through
      ' AusDB, and the declared amount in parentheses.
      If R("byt_Art") < 21 Then         ' Bürgschaft etc.
        sText.Append("<br>" & "- " & R("txt_Sicherheitenbeschreibung") & "  " & _
                                  FormatNumber(R("wae_Betrag"), -1) & " EUR " & _
                                  " vom " & R("dat_Vertragsdatum").toshortdatestring)
      Else      ' -gr-
        sText.Append("<br>" & "- " & s1 & "  " & _
                                  FormatNumber(AusDB(R("GrubuBetrag"), 4), -1) & " EUR " & _
                                  "(Zweckerkl. " & FormatNumber(R("wae_Betrag"), -1) & _
                                  " vom " & R("dat_Vertragsdatum").toshortdatestring & ")")

        If Not IsDBNull(R("GrubuText")) AndAlso R("GrubuText") <> "" Then sText.Append("<br>" + " " + " " + R("GrubuText").ToString)
      End If

      ' The collateral's own free text comes last in both branches, after any land-register text.
      If Not IsDBNull(R("txt_sText")) AndAlso R("txt_sText") <> "" Then sText.Append("<br>" + " " + " " + R("txt_sText").ToString)
    Next
    Return sText.ToString
  End Function
  '--------------------------------------------------------

  Private Function GBEintragArt(ByVal nr As Object) As String
    ' Maps land-register entry type codes to labels, with "???" for any unlisted code. Callers
    ' pass the code as a string, which Select Case compares numerically against the numeric cases.
    Select Case nr
      Case 21 : Return "Grundschuld (ohne Brief)"
      Case 22 : Return "Grundschuld (mit Brief)"
      Case 23 : Return "abgetretene(r) Grundschuld(-anteil)"
      Case 24 : Return "Hypothek"
      Case 1 : Return "Erbbaurecht"
      Case 2 : Return "Wegerecht"
      Case 3 : Return "Wohnrecht"
      Case 4 : Return "Vorkaufsrecht"
      Case 5 : Return "Wiederkaufsrecht"
      Case 9 : Return "sonstiges Recht"
      Case Else : Return "???"
    End Select
  End Function

  ''' <summary>
  ''' Returns "" when no match is found. The inner joins require both a contract and a partner, and
  ''' SingleRow limits the reader to one row.
  ''' </summary>
  Private Function VerbindlkDaten(ByVal ID__Verbindlichkeit As Guid)
    Dim sText As String = ""
    Dim sSQL As String = " SELECT  Vertragspartner.txt_Firma1, Vertragspartner.txt_Kurzbezeichnung, " & _
           "VermVerb.txt_Bezeichnung, VermVerb.wae_WertAktuell, " & _
           " Vertrag.txt_Vertragsnummer " & _
           " FROM  ((VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) INNER JOIN Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID) " & _
           " WHERE VermVerb.ID={Guid {" & ID__Verbindlichkeit.ToString & "}}"
    Dim oDBCmd As New  _
         OleDbCommand(sSQL, _
         oDB.Conn)
    Try
      If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
      Dim oDR = oDBCmd.ExecuteReader(CommandBehavior.SingleRow)
      'wenn Select-Kriterien treffen .read sonst nicht
      '-----------------------------------------------
      Using (oDR)

        Do While oDR.Read()
          ' A match renders as "Kto.<contract number> <short name> (<current value>)", with the
          ' value formatted to regional default decimals.
          sText = "Kto." & oDR("txt_Vertragsnummer") & " " & oDR("txt_Kurzbezeichnung") & " (" & _
                   FormatNumber(oDR("wae_Wertaktuell"), -1) & ")"
        Loop
      End Using
    Finally
      ' The connection is closed even if the caller had it open.
      If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
    End Try
    Return sText
  End Function
  ''' <summary>
  ''' Double.MinValue and non-numeric input such as DBNull both print as "", so missing amounts
  ''' leave a blank instead of raising an error.
  ''' </summary>
  Private Function Betrag(ByVal o As Object) As String
    If IsNumeric(o) Then
      If CDbl(o) = Double.MinValue Then Return ""
      Return FormatNumber(CDbl(o), -1)
    Else
      Return ""
    End If
  End Function
End Class
