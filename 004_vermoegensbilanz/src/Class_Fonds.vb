''' <summary>
''' Keeps one security holding as linked contract, asset entry, security and cash-flow records and
''' moves them between database and objects. Projektdaten_Laden either assigns a fresh contract ID
''' for a new entry or reads the contract first and follows its VermVerb key to the asset entry and
''' from there to the security. WP_Daten_Laden_Bei_Neuanlage can attach an already stored security
''' by ISIN before saving. Projektdaten_Speichern writes all records in one transaction, saving the
''' security before the asset entry and that before the contract so each can store the previous ID,
''' and afterwards deletes the security once no asset entry refers to it. Daten_Aktualisieren
''' performs no work.
''' </summary>
Public Class Class_Fonds
    Implements iVVDaten, iVVDatenAktualisieren

    Public oVertrag As New cVertrag
    Public oVermVerb As New cVermVerb
    Public oWP As New cWP
    Public oEinAus As New cEinAus
    Private _AenderArt As eAenderArt
    Private _ID_Vertrag As Guid
    ''' <summary>
    ''' Private here, so only WP_Daten_Laden_Bei_Neuanlage sets it; True makes a new entry update
    ''' the found security instead of inserting it.
    ''' </summary>
    Private WPbeiNeuVorhanden As Boolean = False

    ' ____________________________________________________________ Eigenschaften ____________________________________________________
    ReadOnly Property ID_Vertrag() As Guid
        Get
            Return _ID_Vertrag
        End Get
    End Property
    #Region "Projektdaten_Laden_NEU"
    Friend Sub Projektdaten_Laden(ByVal AenderArt As M_Prog.eAenderArt, ByVal ID_Vertrag1 As Guid, ByVal ID_VermVerb1 As Guid) Implements iVVDaten.Projektdaten_Laden
        _AenderArt = AenderArt
        If AenderArt = eAenderArt.Neu Then
            _ID_Vertrag = System.Guid.NewGuid()
            oVertrag.ID = _ID_Vertrag
        Else
            _ID_Vertrag = ID_Vertrag1
        End If
        If AenderArt <> eAenderArt.Neu Then
            Dim dbEOF As String = ""
            oVertrag.DatenLesenAusDB(_ID_Vertrag, dbEOF)
            oVermVerb.ID = oVertrag.VermVerb
            oVermVerb.DatenLesenAusDB(oVertrag.VermVerb)
            oWP.DatenLesenAusDB(oVermVerb.idWP)
            oEinAus.ID_EA_anhand_ID_Vertrag_ermitteln(_ID_Vertrag, True, CByte(1), CByte(1))
            oEinAus.DatenLesenAusDB_EinAus()
        End If
    End Sub
    #End Region
    #Region "WP_Daten_Laden_Bei_Neuanlage"
    Friend Function WP_Daten_Laden_Bei_Neuanlage(ByVal ISIN As String) As Boolean
        ' Doubling single quotes keeps the trimmed ISIN inside the SQL literal; a missing or null
        ' result means the security will be inserted on save.
        Dim s As String = "SELECT ID FROM WP WHERE txt_ISIN='" & Replace(Trim(ISIN), "'", "''") & "'"
        Dim obj As Object = Class_DBCmd.DB_Scalar(s, M_Prog.oDB.Conn)
        If obj Is Nothing OrElse IsDBNull(obj) Then
            WPbeiNeuVorhanden = False
            Return False
        End If
        oWP.DatenLesenAusDB(CType(obj, Guid))
        WPbeiNeuVorhanden = True
        Return True
    End Function
    #End Region
    #Region "Projektdaten_Speichern_NEU"
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt) Implements iVVDaten.Projektdaten_Speichern
        Dim obj As Object
        Dim s As String
        ' Open sits outside the Try, so the shared connection must be closed on entry, or the
        ' exception reaches the caller without a rollback.
        M_Prog.oDB.Conn.Open()
        Dim Trans As System.Data.OleDb.OleDbTransaction = M_Prog.oDB.Conn.BeginTransaction()
        Try
            If AenderArt = eAenderArt.Neu Then
                If WPbeiNeuVorhanden = True Then
                    oWP.DatenSpeichernInDB(eAenderArt.Aendern, Trans)
                Else
                    oWP.DatenSpeichernInDB(AenderArt, Trans)
                End If
                oVermVerb.idWP = oWP.ID
                oVermVerb.DatenSpeichernInDB(AenderArt, Trans)
                oVertrag.VermVerb = oVermVerb.ID
                oVertrag.ID = _ID_Vertrag
                oVertrag.DatenSpeichernInDB(AenderArt, Trans)
                oEinAus.ID_Vertrag = _ID_Vertrag
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Trans)
            End If
            If AenderArt = eAenderArt.Aendern Then
                oVermVerb.DatenSpeichernInDB(AenderArt, Trans)
                oVertrag.DatenSpeichernInDB(AenderArt, Trans)
                oWP.DatenSpeichernInDB(AenderArt, Trans)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Trans)
            End If
            If AenderArt = eAenderArt.Loeschen Then
                oVermVerb.DatenSpeichernInDB(AenderArt, Trans)
                oVertrag.DatenSpeichernInDB(AenderArt, Trans)
                oEinAus.DatenSpeichernInDB_EinAus(AenderArt, Trans)
            End If
            Trans.Commit()
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then
                M_Prog.oDB.Conn.Close()
            End If
            ' The security cleanup runs after commit, outside the transaction; a count of zero or
            ' a non-numeric result deletes the security.
            If AenderArt = eAenderArt.Loeschen Then
                s = " Select count(*) From VermVerb WHERE ID__idWP = {guid {" & oWP.ID.ToString & "}}"
                obj = Class_DBCmd.DB_Scalar(s, M_Prog.oDB.Conn)
                If IsNumeric(obj) = True AndAlso CInt(obj) > 0 Then
                    ' Wertpapier loeschen wenn nicht mehr referenziert, bleibt sonst unsichtbar weil nicht mehr referenziert
                Else
                    oWP.DatenSpeichernInDB(AenderArt)
                End If
            End If

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Class Fonds > Projektdaten_Speichern")
            ' After Commit the transaction's Connection is Nothing, so this check skips the
            ' rollback when the error came from the steps after commit.
            If Trans.Connection IsNot Nothing Then Trans.Rollback()
            If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then
                M_Prog.oDB.Conn.Close()
            End If
        End Try
    End Sub
    #End Region
    #Region "Daten_Aktualisieren_NEU"
    ''' <summary>
    ''' Empty: no figures are derived for this kind of entry.
    ''' </summary>
    Public Sub Daten_Aktualisieren() Implements iVVDatenAktualisieren.Daten_Aktualisieren
    End Sub
    #End Region

End Class
