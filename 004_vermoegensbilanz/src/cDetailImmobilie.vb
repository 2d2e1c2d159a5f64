''' <summary>
''' Holds one row of the DetailImmobilie table, including a Guid reference in VermVerb, and loads or
''' saves it over oDB.Conn the same way cDetailDarlehen does. DatenLesenAusDB fills the fields from
''' the row with the held or given ID, turning DBNull into empty strings, Guid.Empty, Byte.MaxValue
''' or Double.MinValue. DatenSpeichernInDB inserts with a freshly generated ID, or updates or
''' deletes by ID. It runs either within the caller's transaction or on a connection it opens and
''' closes itself.
''' </summary>
Public Class cDetailImmobilie
#Region "private Variablen"
 Private _ID As Guid
''' <summary>
''' Stored in ID__VermVerb. Guid.Empty stands for no reference, both at start and when the column is
''' DBNull.
''' </summary>
Private _VermVerb As Guid
Private _Adresse As String = ""
Private _JahreZinsAnpassung As Byte = Byte.MaxValue
Private _ProzentErhoehung As Double = Double.MinValue
Private _Bilddatei As String = ""
Private _GBDaten As String = ""
#End Region

#Region "Eigenschaften"

Public Property ID() As Guid
Get
ID = Me._ID
End Get
Set(ByVal value As Guid)
Me._ID = value
End Set
End Property
Public Property VermVerb() As Guid
Get
VermVerb = Me._VermVerb
End Get
Set(ByVal value As Guid)
Me._VermVerb = value
End Set
End Property
Public Property Adresse() As String
Get
Adresse = Me._Adresse
End Get
Set(ByVal value As String)
Me._Adresse = value
End Set
End Property
Public Property JahreZinsAnpassung() As Byte
Get
JahreZinsAnpassung = Me._JahreZinsAnpassung
End Get
Set(ByVal value As Byte)
Me._JahreZinsAnpassung = value
End Set
End Property
Public Property ProzentErhoehung() As Double
Get
ProzentErhoehung = Me._ProzentErhoehung
End Get
Set(ByVal value As Double)
Me._ProzentErhoehung = value
End Set
End Property
Public Property Bilddatei() As String
Get
Bilddatei = Me._Bilddatei
End Get
Set(ByVal value As String)
Me._Bilddatei = value
End Set
End Property
Public Property GBDaten() As String
Get
GBDaten = Me._GBDaten
End Get
Set(ByVal value As String)
Me._GBDaten = value
End Set
End Property

#End Region

#Region "Private: Daten lesen"
    Public Sub DatenLesenAusDB()
        Call DatenLesenAusDB1()
    End Sub
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        Me._ID = ID
        Call DatenLesenAusDB1()
    End Sub
    Private Sub DatenLesenAusDB1()
        ' Without an ID there is nothing to look up, so all fields stay as they are.
        If _ID = Guid.Empty Then Exit Sub

        Dim SQLtext As String = "SELECT * FROM DetailImmobilie WHERE ID = @ID"
        Dim cmd As New OleDb.OleDbCommand(SQLtext, oDB.Conn)
        Dim dup As New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)
        Dim rdr As OleDb.OleDbDataReader = Nothing

        dup.Direction = ParameterDirection.Input
        dup.Value = Me._ID
        cmd.Parameters.Add(dup)

        Try
            oDB.Conn.Open()
            rdr = cmd.ExecuteReader(CommandBehavior.SingleRow)

            ' No matching row leaves every field unchanged. Read errors go to Class_Fehler.Fehler
            ' and are not rethrown.
            If rdr.HasRows Then
                rdr.Read()
                ' DBNull maps to the same values the fields are initialised with, so a row with
                ' empty columns looks like an unset object.
                If Not rdr.IsDBNull(rdr.GetOrdinal("ID__VermVerb")) Then
                    Me._VermVerb = rdr("ID__VermVerb")
                Else
                    Me._VermVerb = Guid.Empty
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("txt_Adresse")) Then
                    Me._Adresse = rdr("txt_Adresse")
                Else
                    Me._Adresse = ""
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("byt_JahreZinsAnpassung")) Then
                    Me._JahreZinsAnpassung = rdr("byt_JahreZinsAnpassung")
                Else
                    Me._JahreZinsAnpassung = Byte.MaxValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("dbl_ProzentErhoehung")) Then
                    Me._ProzentErhoehung = rdr("dbl_ProzentErhoehung")
                Else
                    Me._ProzentErhoehung = Double.MinValue
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("txt_Bilddatei")) Then
                    Me._Bilddatei = rdr("txt_Bilddatei")
                Else
                    Me._Bilddatei = ""
                End If
                If Not rdr.IsDBNull(rdr.GetOrdinal("txt_GBDaten")) Then
                    Me._GBDaten = rdr("txt_GBDaten")
                Else
                    Me._GBDaten = ""
                End If
            End If

        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "cDetailImmobilie > DatenLesenAusDB")
        Finally
            ' Runs whether or not the read succeeded. The reader is closed only if ExecuteReader
            ' returned one.
            oDB.Conn.Close()
            If rdr IsNot Nothing Then rdr.Close()
        End Try
    End Sub
#End Region

#Region "Datenbank schreiben"
    ''' <summary>
    ''' Enlists the command in the caller's transaction, leaving opening, closing, commit and
    ''' rollback to the caller.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
        Call _DatenSpeichernInDB1(AenderArt, TR, True)
    End Sub
    ''' <summary>
    ''' Opens and closes oDB.Conn itself, so the connection must be closed when this is called.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt)
        Call _DatenSpeichernInDB1(AenderArt, Nothing, False)
    End Sub


    Private Sub _DatenSpeichernInDB1(ByVal AenderArt As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        Dim AnzDS As Integer

        ' Errormeldung, wenn _ID nicht geladen oder generiert wurde
        If Not ((AenderArt = eAenderArt.Neu) OrElse (Not (_ID = Guid.Empty))) Then AnzDS = 1

        Dim cmd As OleDb.OleDbCommand
        Dim par As OleDb.OleDbParameterCollection
        Dim SQLtext As String

        ' Throws before any SQL is built when the action is not Neu and _ID is Guid.Empty, for
        ' example Loeschen on a never-loaded object. This and any database error propagate
        ' uncaught.
        If AnzDS = 1 Then Throw New ArgumentException("_ID ist nicht initialisiert")
        SQLtext = " "
        ' OLE DB fills placeholders by position, so the column list, the VALUES list and the
        ' par.Add order below must match.
        If AenderArt = eAenderArt.Neu Then _
            SQLtext = _
                "INSERT INTO DetailImmobilie (ID, ID__VermVerb,  txt_Adresse, byt_JahreZinsAnpassung, dbl_ProzentErhoehung, txt_Bilddatei, txt_GBDaten) VALUES (@ID, @VermVerb, @Adresse, @JahreZinsAnpassung, @ProzentErhoehung, @Bilddatei, @GBDaten)"

        ' The ID is embedded as a {Guid {...}} literal, so an update binds only the six SET
        ' parameters, in SET order.
        If AenderArt = eAenderArt.Aendern Then _
            SQLtext = _
                "UPDATE DetailImmobilie SET ID__VermVerb = @VermVerb,  txt_Adresse = @Adresse, byt_JahreZinsAnpassung = @JahreZinsAnpassung, dbl_ProzentErhoehung = @ProzentErhoehung, txt_Bilddatei = @Bilddatei, txt_GBDaten = @GBDaten WHERE ID = {Guid {" & Me.ID.ToString & "}}"


        If AenderArt = eAenderArt.Loeschen Then _
            SQLtext = "DELETE FROM DetailImmobilie WHERE ID = {Guid {" & Me.ID.ToString & "}}"

        ' Befehl erzeugen
        cmd = New OleDb.OleDbCommand(SQLtext, oDB.Conn)

        If MitTR = True Then
            cmd.Transaction = TR
        End If

        If AenderArt <> eAenderArt.Loeschen Then
            ' Parameter/Werte erzeugen
            par = cmd.Parameters

            ' Every insert generates a new Guid and replaces any ID the object already had.
            If AenderArt = eAenderArt.Neu Then
                'JedeNeueID einmalig erzeugen und nur einmal hinzufügen
                Me.ID = Guid.NewGuid
                par.Add("@ID", OleDb.OleDbType.Guid).Value = Me.ID
            End If
            ' Strings are bound as VarChar. Every value passes through VorN before binding.
            par.Add("@VermVerb", OleDb.OleDbType.Guid).Value = VorN(Me._VermVerb)
            par.Add("@Adresse", OleDb.OleDbType.VarChar).Value = VorN(Me._Adresse)
            par.Add("@JahreZinsAnpassung", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(Me._JahreZinsAnpassung)
            par.Add("@ProzentErhoehung", OleDb.OleDbType.Double).Value = VorN(Me._ProzentErhoehung)
            par.Add("@Bilddatei", OleDb.OleDbType.VarChar).Value = VorN(Me._Bilddatei)
            par.Add("@GBDaten", OleDb.OleDbType.VarChar).Value = VorN(Me._GBDaten)
            par = Nothing

        End If

        ' Only the non-transaction path opens the connection here. With TR, it must already be
        ' open.
        If MitTR = False Then oDB.Conn.Open()

        Try
            AnzDS = cmd.ExecuteNonQuery()
            ' A row count other than one shows a message box instead of raising an exception. The
            ' Finally still closes a connection opened here.
            If AnzDS <> 1 Then _
                MsgBox(AnzDS.ToString & " Datensätze geändert/aufgenommen/gelöscht")
        Finally
            If MitTR = False Then oDB.Conn.Close()
        End Try
    End Sub
#End Region

End Class
