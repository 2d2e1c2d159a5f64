' Holds one row of the Sicherheiten table in memory and copies it to and from the database over
' the shared connection oDB.Conn. The row has four Guid reference columns, an amount, a kind byte,
' two texts and a contract date. Reading loads the fields for the current _ID, and NULL columns
' become the same sentinels the fields start with: Guid.Empty, Double.MinValue, Byte.MaxValue,
' Date.MinValue or an empty string. Saving chooses INSERT, UPDATE or DELETE from AenderArt and
' binds the fields in the order the SQL text lists them. It either joins a caller's transaction on
' an open connection or manages the connection itself.
Option Explicit On
Option Strict On

Imports System.Data
Imports System.Data.OleDb
Imports System.Exception

Public Class cSicherheiten
  ''' <summary>
  ''' Key of the row. Guid.Empty makes reading a no-op and update or delete throw, and a Neu save
  ''' replaces it with a new Guid.
  ''' </summary>
  Private _ID As Guid
  ''' <summary>
  ''' Each of the four reference fields is Guid.Empty when its column is NULL or it was never set.
  ''' </summary>
  Private _Vermoegen As Guid
  Private _Verbindlichkeit As Guid
  Private _Vertragspartner As Guid
  Private _Grundbuch As Guid
  ''' <summary>
  ''' Double.MinValue marks no amount and Byte.MaxValue (255) marks no kind; both are also what a
  ''' NULL column reads as.
  ''' </summary>
  Private _Betrag As Double = Double.MinValue
  Private _Art As Byte = Byte.MaxValue
  Private _sText As String = ""
  Private _Sicherheitenbeschreibung As String = ""
  Private _Vertragsdatum As Date = [Date].MinValue
  Public Property ID() As Guid
    Get
      Return _ID
    End Get
    Set(ByVal value As Guid)
      _ID = value
    End Set
  End Property
  Public Property Vermoegen() As Guid
    Get
      Return _Vermoegen
    End Get
    Set(ByVal value As Guid)
      _Vermoegen = value
    End Set
  End Property
  Public Property Verbindlichkeit() As Guid
    Get
      Return _Verbindlichkeit
    End Get
    Set(ByVal value As Guid)
      _Verbindlichkeit = value
    End Set
  End Property
  Public Property Vertragspartner() As Guid
    Get
      Return _Vertragspartner
    End Get
    Set(ByVal value As Guid)
      _Vertragspartner = value
    End Set
  End Property
  Public Property Grundbuch() As Guid
    Get
      Return _Grundbuch
    End Get
    Set(ByVal value As Guid)
      _Grundbuch = value
    End Set
  End Property
  Public Property Betrag() As Double
    Get
      Return _Betrag
    End Get
    Set(ByVal value As Double)
      _Betrag = value
    End Set
  End Property
  Public Property Art() As Byte
    Get
      Return _Art
    End Get
    Set(ByVal value As Byte)
      _Art = value
    End Set
  End Property
  Public Property sText() As String
    Get
      Return _sText
    End Get
    Set(ByVal value As String)
      _sText = value
    End Set
  End Property
  Public Property Sicherheitenbeschreibung() As String
    Get
      Return _Sicherheitenbeschreibung
    End Get
    Set(ByVal value As String)
      _Sicherheitenbeschreibung = value
    End Set
  End Property
  Public Property Vertragsdatum() As Date
    Get
      Return _Vertragsdatum
    End Get
    Set(ByVal value As Date)
      _Vertragsdatum = value
    End Set
  End Property
  Public Sub DatenLesenAusDB()
    DatenLesenAusDB1()
  End Sub
  ''' <summary>
  ''' The given key is kept even when no row matches, so later saves use it.
  ''' </summary>
  Public Sub DatenLesenAusDB(ByVal ID As Guid)
    _ID = ID
    DatenLesenAusDB1()
  End Sub
  ''' <summary>
  ''' Without a key nothing is read and every field stays as it is.
  ''' </summary>
  Private Sub DatenLesenAusDB1()
    If _ID = Guid.Empty Then
      Exit Sub
    End If
    Dim sSQL As String = "SELECT * FROM Sicherheiten WHERE ID = @ID"
    Dim objCommand As New OleDbCommand(sSQL, oDB.Conn)
    Dim objParameterID As New OleDbParameter("@ID", OleDbType.Guid)
    Dim objDatareader As OleDbDataReader = Nothing
    objParameterID.Direction = ParameterDirection.Input
    objParameterID.Value = _ID
    objCommand.Parameters.Add(objParameterID)
    Try
      ' Opened here and closed in Finally, so the shared connection must be closed when this is
      ' called.
      oDB.Conn.Open()
      objDatareader = objCommand.ExecuteReader(CommandBehavior.SingleRow)
      ' No matching row leaves all fields with their earlier values.
      If objDatareader.HasRows Then
        objDatareader.Read()
        ' Each column is guarded with IsDBNull, since converting DBNull with CType, CDbl, CByte or
        ' CDate throws. A NULL ID__Vermoegen, for example, becomes Guid.Empty.
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("ID__Vermoegen")) Then
          _Vermoegen = CType(objDatareader.Item("ID__Vermoegen"), Guid)
        Else
          _Vermoegen = Guid.Empty
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("ID__Verbindlichkeit")) Then
          _Verbindlichkeit = CType(objDatareader.Item("ID__Verbindlichkeit"), Guid)
        Else
          _Verbindlichkeit = Guid.Empty
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("ID__Vertragspartner")) Then
          _Vertragspartner = CType(objDatareader.Item("ID__Vertragspartner"), Guid)
        Else
          _Vertragspartner = Guid.Empty
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("ID__Grundbuch")) Then
          _Grundbuch = CType(objDatareader.Item("ID__Grundbuch"), Guid)
        Else
          _Grundbuch = Guid.Empty
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("wae_Betrag")) Then
          _Betrag = CDbl(objDatareader.Item("wae_Betrag"))
        Else
          _Betrag = Double.MinValue
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("byt_Art")) Then
          _Art = CByte(objDatareader.Item("byt_Art"))
        Else
          _Art = Byte.MaxValue
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("txt_sText")) Then
          _sText = CStr(objDatareader.Item("txt_sText"))
        Else
          _sText = ""
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("dat_Vertragsdatum")) Then
          _Vertragsdatum = CDate(objDatareader.Item("dat_Vertragsdatum"))
        Else
          _Vertragsdatum = [Date].MinValue
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("txt_Sicherheitenbeschreibung")) Then
          _Sicherheitenbeschreibung = CStr(objDatareader.Item("txt_Sicherheitenbeschreibung"))
        Else
          _Sicherheitenbeschreibung = ""
        End If
      End If
    Catch ex As Exception
      ' Failures are handed to Fehler and not rethrown. Fields assigned before the error keep
      ' their new values.
      Fehler(ex, "cSicherheiten > DatenLesenAusDB")
    Finally
      oDB.Conn.Close()
      If objDatareader IsNot Nothing Then
        objDatareader.Close()
      End If
    End Try
  End Sub
  ''' <summary>
  ''' Runs inside TR, so the caller owns the open connection and the commit or rollback.
  ''' </summary>
  Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt, ByVal TR As OleDbTransaction)
    _DatenSpeichernInDB1(AenderArt, TR, True)
  End Sub
  ''' <summary>
  ''' Opens and closes oDB.Conn itself for this one statement.
  ''' </summary>
  Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt)
    _DatenSpeichernInDB1(AenderArt, Nothing, False)
  End Sub
  Private Sub _DatenSpeichernInDB1(ByVal AenderArt As eAenderArt, ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
    ' Only Neu may start without a key, because it creates one below.
    If (AenderArt <> eAenderArt.Neu) AndAlso (_ID = Guid.Empty) Then
      Throw New ArgumentException("cSicherheiten > _DatenSpeichernInDB1 > ID=empty")
    End If
    Dim sSQL As String = " "
    If AenderArt = eAenderArt.Neu Then
      sSQL = "INSERT INTO Sicherheiten (ID, ID__Vermoegen, ID__Verbindlichkeit, ID__Vertragspartner, ID__Grundbuch, wae_Betrag, byt_Art, txt_sText, dat_Vertragsdatum, txt_Sicherheitenbeschreibung) VALUES (@ID, @Vermoegen, @Verbindlichkeit, @Vertragspartner, @Grundbuch, @Betrag, @Art, @sText, @Vertragsdatum, @Sicherheitenbeschreibung)"
    End If
    If AenderArt = eAenderArt.Aendern Then
      sSQL = "UPDATE Sicherheiten SET ID__Vermoegen = @Vermoegen, ID__Verbindlichkeit = @Verbindlichkeit, ID__Vertragspartner = @Vertragspartner, ID__Grundbuch = @Grundbuch, wae_Betrag = @Betrag, byt_Art = @Art, txt_sText = @sText, dat_Vertragsdatum = @Vertragsdatum, txt_Sicherheitenbeschreibung = @Sicherheitenbeschreibung WHERE ID = @ID"
    End If
    If AenderArt = eAenderArt.Loeschen Then
      sSQL = "DELETE FROM Sicherheiten WHERE ID = @ID"
    End If
    Dim objCommand As OleDbCommand = New OleDbCommand(sSQL, oDB.Conn)
    If MitTR Then
      objCommand.Transaction = TR
    End If
    ' Parameters bind by position under OleDb, so the Adds must follow placeholder order. INSERT
    ' takes @ID and then nine data values, UPDATE takes the nine data values and then @ID for the
    ' WHERE clause, and DELETE takes just @ID.
    If Not AenderArt = eAenderArt.Loeschen Then
      With objCommand.Parameters
        If AenderArt = eAenderArt.Neu Then
          ' The fresh key is stored on the object before the INSERT runs, so the caller can read
          ' it afterwards, even if execution fails.
          ID = System.Guid.NewGuid
          .Add("@ID", System.Data.OleDb.OleDbType.Guid).Value = ID
        End If
        .Add("@Vermoegen", System.Data.OleDb.OleDbType.Guid).Value = VorN(_Vermoegen)
        .Add("@Verbindlichkeit", System.Data.OleDb.OleDbType.Guid).Value = VorN(_Verbindlichkeit)
        .Add("@Vertragspartner", System.Data.OleDb.OleDbType.Guid).Value = VorN(_Vertragspartner)
        .Add("@Grundbuch", System.Data.OleDb.OleDbType.Guid).Value = VorN(_Grundbuch)
        .Add("@Betrag", System.Data.OleDb.OleDbType.Currency).Value = VorN(_Betrag)
        .Add("@Art", System.Data.OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_Art)
        .Add("@sText", System.Data.OleDb.OleDbType.VarChar).Value = VorN(_sText)
        .Add("@Vertragsdatum", System.Data.OleDb.OleDbType.Date).Value = VorN(_Vertragsdatum)
        .Add("@Sicherheitenbeschreibung", System.Data.OleDb.OleDbType.VarChar).Value = VorN(_Sicherheitenbeschreibung)
      End With
    End If
    ' Appended last to match the trailing WHERE ID = @ID of UPDATE and the only placeholder of
    ' DELETE.
    If AenderArt <> eAenderArt.Neu Then
      objCommand.Parameters.Add("@ID", System.Data.OleDb.OleDbType.Guid).Value = ID
    End If
    If Not MitTR Then oDB.Conn.Open()
    Try
      Dim RecordsAffected As Integer = objCommand.ExecuteNonQuery
      ' Any count other than one, e.g. 0 for an UPDATE whose row no longer exists, only raises a
      ' message box and no exception follows.
      If RecordsAffected <> 1 Then
        MsgBox(RecordsAffected.ToString & " Datensätze geändert/aufgenommen/gelöscht")
      End If
    Finally
      ' Closes only a connection this method opened; an exception from ExecuteNonQuery still
      ' reaches the caller.
      If Not MitTR Then oDB.Conn.Close()
    End Try
  End Sub
End Class
