' Represents one instalment loan as a set of linked record objects: contract, asset/liability
' entry, partner, loan details, cash flow and appointments. Projektdaten_Laden fills these objects
' from the database by contract key. Projektdaten_Speichern writes them back in one OleDb
' transaction. Daten_Aktualisieren recalculates oVermVerb.WertAktuell from the payment schedule,
' and ReportdatenLesen turns the same objects into one report row. Because saving, updating and
' reporting read only the object fields, loading (or filling the objects for a new record) has to
' come first.
Imports System.Data.OleDb

Public Class Class_Ratenkredit
  Implements iVVDaten, _
             iVVDatenAktualisieren, _
             iVVReportDaten

  Public oVertrag As New cVertrag
  Public oVermVerb As New cVermVerb
  Public oVP As New cVertragspartner
  Public oDetail As New cDetailRatenkredit
  Public oEinAus As New cEinAus
  Public oTermine As New cTermine

  Private _AenderArt As eAenderArt
  ''' <summary>
  ''' Contract key shared by every save step; EinAus and Termine are linked to the contract through
  ''' it.
  ''' </summary>
  Private _ID_Vertrag As Guid

#Region "Eigenschaften"

  Public ReadOnly Property ID_Vertrag() As System.Guid
    Get
      Return _ID_Vertrag
    End Get
  End Property

#End Region

#Region "Create, Load, Save, Delete"

#Region "Projektdaten_Laden"
  Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, ByVal ID_Vertrag1 As Guid, _
                                ByVal ID_VermVerb1 As Guid) _
                                Implements iVVDaten.Projektdaten_Laden

    ' ---- var 
    _AenderArt = AenderArt
      ' A new record gets a fresh key and reads nothing; the caller fills the objects before
      ' saving.
      If AenderArt = eAenderArt.Neu Then
        _ID_Vertrag = Guid.NewGuid
        oVertrag.ID = _ID_Vertrag
      Else
        _ID_Vertrag = ID_Vertrag1
    End If

    ' ---- objekte setzen
    If AenderArt <> eAenderArt.Neu Then
      ' The contract is read first because its VermVerb, Vertragspartner and Vertragsdetails
      ' fields supply the keys for the other reads.
      oVertrag.DatenLesenAusDB(_ID_Vertrag, "")

      oVermVerb.ID = oVertrag.VermVerb
      oVermVerb.DatenLesenAusDB(oVermVerb.ID)

      oVP.DatenLesenAusDB(oVertrag.Vertragspartner)
      oDetail.DatenLesenAusDB(oVertrag.Vertragsdetails)

      ' The cash-flow record is located through the contract key before its data is read.
      oEinAus.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, False, 1, 1)
      oEinAus.DatenLesenAusDB_EinAus()

      oTermine.DatenLesenAusDB(_ID_Vertrag, 1)

    End If

  End Sub

#End Region

#Region "Projektdaten_Speichern"
  Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt) _
                                    Implements iVVDaten.Projektdaten_Speichern

    ' zuerst eine Transaction starten, dann jede Tabelle einzeln speichern.
    ' am Ende commit ausführen

    Dim myTransaction As OleDbTransaction

    ' The connection is opened here and closed again on both the commit path and the error path.
    oDB.Conn.Open()

    myTransaction = oDB.Conn.BeginTransaction           ' #####

    Try

      ' VermVerb and Detail are saved before the contract so that their IDs exist to be written
      ' into the contract's link fields; EinAus and Termine then receive the contract key.
      If AenderArt = eAenderArt.Neu Then
        oVermVerb.DatenSpeichernInDB(eAenderArt.Neu, myTransaction)
        oDetail.DatenSpeichernInDB(eAenderArt.Neu, myTransaction)

        oVertrag.Vertragspartner = oVP.ID
        oVertrag.VermVerb = oVermVerb.ID
        oVertrag.Vertragsdetails = oDetail.ID

        oVertrag.ID = _ID_Vertrag
        oVertrag.DatenSpeichernInDB(eAenderArt.Neu, myTransaction)

        oEinAus.ID_Vertrag = _ID_Vertrag
        oEinAus.DatenSpeichernInDB_EinAus(eAenderArt.Neu, myTransaction)

        oTermine.idVertrag = _ID_Vertrag
        oTermine.DatenSpeichernInDB(eAenderArt.Neu, myTransaction)
      End If

      ' On change, only the partner link is refreshed, and a contract flagged as deleted also
      ' marks its appointment as done.
      If AenderArt = eAenderArt.Aendern Then
        oDetail.DatenSpeichernInDB(eAenderArt.Aendern, myTransaction)
        oVermVerb.DatenSpeichernInDB(eAenderArt.Aendern, myTransaction)

        oVertrag.Vertragspartner = oVP.ID
        oVertrag.DatenSpeichernInDB(eAenderArt.Aendern, myTransaction)
        oEinAus.DatenSpeichernInDB_EinAus(eAenderArt.Aendern, myTransaction)
        If oVertrag.geloescht Then
          oTermine.erledigt = True
        End If
        oTermine.DatenSpeichernInDB(eAenderArt.Aendern, myTransaction)
      End If

      If AenderArt = eAenderArt.Loeschen Then
        oDetail.DatenSpeichernInDB(AenderArt, myTransaction)
        oVermVerb.DatenSpeichernInDB(AenderArt, myTransaction)

        oVertrag.DatenSpeichernInDB(AenderArt, myTransaction)
        oEinAus.DatenSpeichernInDB_EinAus(AenderArt, _
                                           myTransaction)
        ' An appointment whose memo is blank or only spaces is deleted with the contract;
        ' otherwise it is kept as an internal, done entry detached from the contract (Guid.Empty),
        ' so its memo survives.
        If Trim(oTermine.Memo).Length = 0 Then
          oTermine.DatenSpeichernInDB(eAenderArt.Loeschen, _
                                   myTransaction)
        Else
          oTermine.idVertrag = Guid.Empty
          oTermine.intern = True
          oTermine.erledigt = True
          oTermine.DatenSpeichernInDB(eAenderArt.Aendern, _
                                   myTransaction)
        End If
      End If

      ' All table writes become visible together only here; any exception before this point rolls
      ' every one of them back.
      myTransaction.Commit()
      '    -----
      If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()

    Catch myException As Exception
      ' The error is reported and rolled back, then passed on to the caller.
      Class_Fehler.Fehler(myException, "cLV > LV_Projektdaten_Speichern")

      myTransaction.Rollback()

      If oDB.Conn.State <> ConnectionState.Closed Then oDB.Conn.Close()

      Throw

    End Try

  End Sub
#End Region

#End Region

#Region "Erweiterte Eigenschaften und Methoden"

#Region "Daten_Aktualisieren"
  Public Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren

    Dim dat_ab, dat_bis, Startdatum As Date
    Dim Abz_alle_x_Monate As Integer
    Dim Saldo_Vergangen As Double = 0
    Dim i_monate As Long
    Dim iZaehler As Integer
    Dim Betrag As Double
    Dim dat_lauf As Date

    Abz_alle_x_Monate = oEinAus.Intervallallmon

    ' When automatic recalculation is off, the stored current value is left unchanged.
    If Not oDetail.RSBerAuto Then
      Return
    End If

    dat_ab = oEinAus.Ab
    dat_bis = oEinAus.Bis
    Startdatum = oVermVerb.Startdatum

    ' rsDatum setzen, damit der Ratenkredit bis zu diesem Datum ausgewiesen
    ' wird
    oVermVerb.Wertdatum = Today

    ' Wenn das Ende des Ratenkredites vorbei ist, auf 0 setzen
    If dat_bis < Today Then
      ' A loan whose last payment date is before today owes nothing.
      oVermVerb.WertAktuell = 0
      Return
    End If

    ' Wenn der Ratenkredit in der Zukunft liegt, alle Zahlungen verbuchen
    If dat_ab > Today Then
      ' No instalment is due yet, so once the start date has passed, the whole sum of instalments
      ' is owed. Double.MinValue marks "no deviating rate". Example: Betrag 200, 10 instalments
      ' and a first rate of 150 give 2000 - 200 + 150 = 1950.
      If Startdatum <= Today Then
        oVermVerb.WertAktuell = oEinAus.Betrag * oDetail.Ratenanzahl
        '------------------------------------------------
        ' falls erste Rate abweicht
        If oDetail.AbwErsteRate <> Double.MinValue Then
          oVermVerb.WertAktuell = oVermVerb.WertAktuell - oEinAus.Betrag
          oVermVerb.WertAktuell = oVermVerb.WertAktuell + oDetail.AbwErsteRate
        End If
        '------------------------------------------------
        ' falls letzte Rate abweicht
        If oDetail.AbwLetzteRate <> Double.MinValue Then
          oVermVerb.WertAktuell = oVermVerb.WertAktuell - oEinAus.Betrag
          oVermVerb.WertAktuell = oVermVerb.WertAktuell + oDetail.AbwLetzteRate
        End If
      Else
        ' The start date lies in the future, so nothing is owed yet.
        oVermVerb.WertAktuell = 0
      End If
      Exit Sub
    End If

    ' ---------------------------------------------------------------
    ' Zahlungen werden langsam weniger:
    '    die Zahlungen in der Vergangenheit NICHT berücksichtigen. 
    '    die Zahlungen in der Zukunft berücksichtigen.

    ' Ratenkredit war noch nicht komplett fällig

    Saldo_Vergangen = 0
    ' From here on Ab is today or earlier, so the first instalment is already in the past and a
    ' deviating first rate no longer affects the open sum.
    i_monate = 0
    iZaehler = oEinAus.Intervallallmon
    Betrag = oEinAus.Betrag
    dat_lauf = dat_ab

    ' Steps through the payment dates from Ab every Intervallallmon months up to Bis and sums
    ' Betrag for each date strictly after today. Example: Ab 15 Jan, Bis 15 Dec, interval 3 and
    ' today 1 May give Jan, Apr, Jul and Oct, so 2 × Betrag is open.
    Do While dat_lauf <= dat_bis

      If dat_lauf > Today Then
        Saldo_Vergangen = Saldo_Vergangen + Betrag
      End If
      i_monate = i_monate + iZaehler
      ' Each date is computed from Ab using the cumulative month count, so month-end days do not
      ' drift (31 Jan gives 28/29 Feb, then 31 Mar).
      dat_lauf = dat_ab.AddMonths(CInt(i_monate))
    Loop

    '------------------------------------------------
    ' falls letzte Rate abweicht
    If oDetail.AbwLetzteRate <> Double.MinValue Then
      ' One regular instalment in the open sum is replaced by the deviating last rate.
      Saldo_Vergangen = Saldo_Vergangen - Betrag
      Saldo_Vergangen = Saldo_Vergangen + oDetail.AbwLetzteRate
    End If

    ' auf zwei Nachkommastellen runden
    Saldo_Vergangen = Class_KfmRechnen.KfmRunden(Saldo_Vergangen, 2)

    oVermVerb.WertAktuell = Saldo_Vergangen

  End Sub
#End Region

#Region "Reportdaten laden / ReportDatenLesen"
  Friend Sub ReportdatenLesen(ByRef DT_Report As DataTable, ByVal bInhaberx As Byte) _
                              Implements iVVReportDaten.ReportDatenLesen
    Dim DR As DataRow
    Dim sSich As String
    Dim cSich As Class_Sicherheiten
    Dim sAnzeige As String

    ' The text carries HTML tags (b, br, u) and goes into the txtText column.
    Dim sText As New System.Text.StringBuilder("", 200)

    sAnzeige = ""

    sText.Append("<b>Ratenkredit</b>  " & FormatNumber(oVermVerb.Startwert))
    sText.Append("<br>" & oVermVerb.Bezeichnung)

    sText.Append("<br>Zinssatz: " & Format(oDetail.Zinssatz, "#0.000") & _
      "%,    Eff.Zinssatz: " & Format(oVermVerb.Rendite, "#0.000") & "% ")

    sText.Append("<br>Raten " & GetIntervall(oEinAus.Intervallallmon) & _
      "  " & FormatNumber(oEinAus.Betrag) & " EUR  ab " & _
      oEinAus.Ab.ToShortDateString & " bis " & oEinAus.Bis.ToShortDateString)

    sText.Append("<br>" & _
      "Nr. " & oVertrag.Vertragsnummer & "  ")

    ' The bank code is shown only when it is greater than zero.
    sText.Append(oVP.Firma1 & IIf(oVP.BLZ > 0, "  " & _
       "BLZ: " & oVP.BLZ.ToString, ""))

    ' ---- weitere Infos zum Kredit
    cSich = New Class_Sicherheiten
    sSich = cSich.Sicherheit_Verbindlichkeit(oVermVerb.ID)
    ' The loan securities section is added only when that lookup returns any text.
    If sSich <> "" Then
      sText.Append("<br><u>Kreditsicherheiten</u>")
      sText.Append(sSich)
    End If

    cSich = Nothing

    ' DT_Report must already contain every column filled below.
    DR = DT_Report.NewRow

    ' This is the value Daten_Aktualisieren computed, if it has run.
    DR("WertAktuell") = oVermVerb.WertAktuell
    DR("Vertragseigner") = oVertrag.Vertragseigner
    DR("Art") = oVertrag.VArt
    DR("txtText") = sText.ToString
    DR("jnVermFord") = oVermVerb.VermFord

    DR("txt_Kategorie") = oVermVerb.Kategorie
    DR("byt_bKategorie") = oVermVerb.bKategorie

    DR("sInhaber") = oPersonen.Get_Name(oVertrag.Vertragseigner)
    ' The boolean VermFord is shown as the label "Vermögen" (asset) or "Verbindlichkeiten"
    ' (liability).
    DR("sVermFord") = IIf(oVermVerb.VermFord, "Vermögen", "Verbindlichkeiten")

    ' ---- Datensatz hinzufügen
    DT_Report.Rows.Add(DR)
  End Sub
#End Region

#End Region

End Class
