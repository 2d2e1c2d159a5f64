' Holds one row of the Grundbuch table in memory and copies it to and from the database over the
' shared connection oDB.Conn. Fields start at sentinel values: Byte.MaxValue, Double.MinValue,
' Date.MinValue, an empty Guid or an empty string. These are the same values DatenLesenAusDB1
' writes for a NULL column, so an unset field looks the same as a NULL one. Reading fills the
' fields from the row whose ID matches _ID. Saving builds an INSERT, UPDATE or DELETE from
' AenderArt and binds the fields in the exact order the SQL text names them. It either joins a
' caller-supplied transaction on an already open connection or opens and closes the connection
' itself.
Option Explicit On
Option Strict On

Imports System.Data
Imports System.Data.OleDb
Imports System.Exception

Public Class cGrundbuch
  ''' <summary>
  ''' Primary key. Guid.Empty makes reading a no-op and makes update or delete throw, and a Neu save
  ''' overwrites it with a fresh Guid.
  ''' </summary>
  Private _ID As Guid
  Private _VVHuG As Guid
  ''' <summary>
  ''' Byte.MaxValue (255) means no value in this and the other two Byte fields, and it is also what
  ''' a NULL column reads as.
  ''' </summary>
  Private _Abteilung As Byte = Byte.MaxValue
  Private _Rangstelle As Byte = Byte.MaxValue
  Private _GSGlaeubiger As Guid
  Private _GSGlaeubiger1 As Guid
  Private _Art As Byte = Byte.MaxValue
  ''' <summary>
  ''' Double.MinValue is the no-value sentinel for the three amount fields, which are saved as OleDb
  ''' Currency.
  ''' </summary>
  Private _Betrag As Double = Double.MinValue
  Private _beansprucht As Double = Double.MinValue
  Private _Wertminderung As Double = Double.MinValue
  ''' <summary>
  ''' Date.MinValue marks an unset date in both date fields.
  ''' </summary>
  Private _DatumEintrag As Date = [Date].MinValue
  Private _DatumBis As Date = [Date].MinValue
  Private _sText As String = ""
  Public Property ID() As Guid
    Get
      Return _ID
    End Get
    Set(ByVal value As Guid)
      _ID = value
    End Set
  End Property
  Public Property VVHuG() As Guid
    Get
      Return _VVHuG
    End Get
    Set(ByVal value As Guid)
      _VVHuG = value
    End Set
  End Property
  Public Property Abteilung() As Byte
    Get
      Return _Abteilung
    End Get
    Set(ByVal value As Byte)
      _Abteilung = value
    End Set
  End Property
  Public Property Rangstelle() As Byte
    Get
      Return _Rangstelle
    End Get
    Set(ByVal value As Byte)
      _Rangstelle = value
    End Set
  End Property
  Public Property GSGlaeubiger() As Guid
    Get
      Return _GSGlaeubiger
    End Get
    Set(ByVal value As Guid)
      _GSGlaeubiger = value
    End Set
  End Property
  Public Property GSGlaeubiger1() As Guid
    Get
      Return _GSGlaeubiger1
    End Get
    Set(ByVal value As Guid)
      _GSGlaeubiger1 = value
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
  Public Property Betrag() As Double
    Get
      Return _Betrag
    End Get
    Set(ByVal value As Double)
      _Betrag = value
    End Set
  End Property
  Public Property beansprucht() As Double
    Get
      Return _beansprucht
    End Get
    Set(ByVal value As Double)
      _beansprucht = value
    End Set
  End Property
  Public Property Wertminderung() As Double
    Get
      Return _Wertminderung
    End Get
    Set(ByVal value As Double)
      _Wertminderung = value
    End Set
  End Property
  Public Property DatumEintrag() As Date
    Get
      Return _DatumEintrag
    End Get
    Set(ByVal value As Date)
      _DatumEintrag = value
    End Set
  End Property
  Public Property DatumBis() As Date
    Get
      Return _DatumBis
    End Get
    Set(ByVal value As Date)
      _DatumBis = value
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
  ''' <summary>
  ''' Reloads using the current _ID, so ID must be set first; with an empty ID nothing happens.
  ''' </summary>
  Public Sub DatenLesenAusDB()
    DatenLesenAusDB1()
  End Sub
  ''' <summary>
  ''' Sets the key before loading, and the key stays set even if no row matches it.
  ''' </summary>
  Public Sub DatenLesenAusDB(ByVal ID As Guid)
    _ID = ID
    DatenLesenAusDB1()
  End Sub
  ''' <summary>
  ''' An empty key returns before any database access, leaving every field unchanged.
  ''' </summary>
  Private Sub DatenLesenAusDB1()
    If _ID = Guid.Empty Then
      Exit Sub
    End If
    Dim sSQL As String = "SELECT * FROM Grundbuch WHERE ID = @ID"
    Dim objCommand As New OleDbCommand(sSQL, oDB.Conn)
    Dim objParameterID As New OleDbParameter("@ID", OleDbType.Guid)
    Dim objDatareader As OleDbDataReader = Nothing
    objParameterID.Direction = ParameterDirection.Input
    objParameterID.Value = _ID
    objCommand.Parameters.Add(objParameterID)
    Try
      ' The shared connection is opened here and closed in Finally, so it must be closed on entry.
      ' OleDbConnection.Open throws if the connection is already open, and that exception goes to
      ' Fehler like any other.
      oDB.Conn.Open()
      objDatareader = objCommand.ExecuteReader(CommandBehavior.SingleRow)
      ' When no row matches, every field keeps its previous value rather than being reset to its
      ' sentinel, so a missed lookup cannot be seen from the fields alone.
      If objDatareader.HasRows Then
        objDatareader.Read()
        ' Each column is checked with IsDBNull before conversion, because CType, CByte, CDbl or
        ' CDate on DBNull would throw. NULL maps to the field's sentinel, e.g. a NULL
        ' byt_Abteilung gives 255.
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("ID__VVHuG")) Then
          _VVHuG = CType(objDatareader.Item("ID__VVHuG"), Guid)
        Else
          _VVHuG = Guid.Empty
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("byt_Abteilung")) Then
          _Abteilung = CByte(objDatareader.Item("byt_Abteilung"))
        Else
          _Abteilung = Byte.MaxValue
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("byt_Rangstelle")) Then
          _Rangstelle = CByte(objDatareader.Item("byt_Rangstelle"))
        Else
          _Rangstelle = Byte.MaxValue
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("ID__GSGlaeubiger")) Then
          _GSGlaeubiger = CType(objDatareader.Item("ID__GSGlaeubiger"), Guid)
        Else
          _GSGlaeubiger = Guid.Empty
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("ID__GSGlaeubiger1")) Then
          _GSGlaeubiger1 = CType(objDatareader.Item("ID__GSGlaeubiger1"), Guid)
        Else
          _GSGlaeubiger1 = Guid.Empty
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("byt_Art")) Then
          _Art = CByte(objDatareader.Item("byt_Art"))
        Else
          _Art = Byte.MaxValue
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("wae_Betrag")) Then
          _Betrag = CDbl(objDatareader.Item("wae_Betrag"))
        Else
          _Betrag = Double.MinValue
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("wae_beansprucht")) Then
          _beansprucht = CDbl(objDatareader.Item("wae_beansprucht"))
        Else
          _beansprucht = Double.MinValue
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("wae_Wertminderung")) Then
          _Wertminderung = CDbl(objDatareader.Item("wae_Wertminderung"))
        Else
          _Wertminderung = Double.MinValue
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("dat_DatumEintrag")) Then
          _DatumEintrag = CDate(objDatareader.Item("dat_DatumEintrag"))
        Else
          _DatumEintrag = [Date].MinValue
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("dat_DatumBis")) Then
          _DatumBis = CDate(objDatareader.Item("dat_DatumBis"))
        Else
          _DatumBis = [Date].MinValue
        End If
        If Not objDatareader.IsDBNull(objDatareader.GetOrdinal("txt_sText")) Then
          _sText = CStr(objDatareader.Item("txt_sText"))
        Else
          _sText = ""
        End If
      End If
    Catch ex As Exception
      ' Errors are reported through Fehler and not rethrown, so the caller cannot tell a failed
      ' read from a successful one. Fields assigned before the failure keep their new values.
      Fehler(ex, "cGrundbuch > DatenLesenAusDB")
    Finally
      oDB.Conn.Close()
      If objDatareader IsNot Nothing Then
        objDatareader.Close()
      End If
    End Try
  End Sub
  ''' <summary>
  ''' Transactional overload: the command joins TR and the connection is neither opened nor closed
  ''' here. The caller must open it, commit or roll back, and close it.
  ''' </summary>
  Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt, ByVal TR As OleDbTransaction)
    _DatenSpeichernInDB1(AenderArt, TR, True)
  End Sub
  ''' <summary>
  ''' Stand-alone overload: opens and closes oDB.Conn around the single statement.
  ''' </summary>
  Friend Sub DatenSpeichernInDB(ByVal AenderArt As eAenderArt)
    _DatenSpeichernInDB1(AenderArt, Nothing, False)
  End Sub
  Private Sub _DatenSpeichernInDB1(ByVal AenderArt As eAenderArt, ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
    ' Update and delete need an existing key. A new record gets its key further down, so an empty
    ' ID is allowed only for Neu.
    If (AenderArt <> eAenderArt.Neu) AndAlso (_ID = Guid.Empty) Then
      Throw New ArgumentException("_ID ist nicht initialisiert")
    End If
    Dim sSQL As String = " "
    If AenderArt = eAenderArt.Neu Then
      sSQL = "INSERT INTO Grundbuch (ID, ID__VVHuG, byt_Abteilung, byt_Rangstelle, ID__GSGlaeubiger, ID__GSGlaeubiger1, byt_Art, wae_Betrag, wae_beansprucht, wae_Wertminderung, dat_DatumEintrag, dat_DatumBis, txt_sText) VALUES (@ID, @VVHuG, @Abteilung, @Rangstelle, @GSGlaeubiger, @GSGlaeubiger1, @Art, @Betrag, @beansprucht, @Wertminderung, @DatumEintrag, @DatumBis, @sText)"
    End If
    If AenderArt = eAenderArt.Aendern Then
      sSQL = "UPDATE Grundbuch SET ID__VVHuG = @VVHuG, byt_Abteilung = @Abteilung, byt_Rangstelle = @Rangstelle, ID__GSGlaeubiger = @GSGlaeubiger, ID__GSGlaeubiger1 = @GSGlaeubiger1, byt_Art = @Art, wae_Betrag = @Betrag, wae_beansprucht = @beansprucht, wae_Wertminderung = @Wertminderung, dat_DatumEintrag = @DatumEintrag, dat_DatumBis = @DatumBis, txt_sText = @sText WHERE ID = @ID"
    End If
    If AenderArt = eAenderArt.Loeschen Then
      sSQL = "DELETE FROM Grundbuch WHERE ID = @ID"
    End If
    Dim objCommand As OleDbCommand = New OleDbCommand(sSQL, oDB.Conn)
    If MitTR Then
      objCommand.Transaction = TR
    End If
    ' OleDb binds these parameters by position, not by name, so they must be added in the order
    ' the placeholders appear. INSERT takes @ID first and then the twelve data fields, UPDATE
    ' takes the twelve data fields and @ID last for the WHERE clause, and DELETE takes only @ID.
    ' Reordering any Add silently shifts values into the wrong columns.
    If Not AenderArt = eAenderArt.Loeschen Then
      With objCommand.Parameters
        If AenderArt = eAenderArt.Neu Then
          ' The new key is assigned through the property before execution, so the caller can read
          ' it afterwards. It stays set on the object even if the INSERT then fails.
          ID = System.Guid.NewGuid
          .Add("@ID", System.Data.OleDb.OleDbType.Guid).Value = ID
        End If
        ' Every data value, sentinels included, passes through VorN before it is bound.
        .Add("@VVHuG", System.Data.OleDb.OleDbType.Guid).Value = VorN(_VVHuG)
        .Add("@Abteilung", System.Data.OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_Abteilung)
        .Add("@Rangstelle", System.Data.OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_Rangstelle)
        .Add("@GSGlaeubiger", System.Data.OleDb.OleDbType.Guid).Value = VorN(_GSGlaeubiger)
        .Add("@GSGlaeubiger1", System.Data.OleDb.OleDbType.Guid).Value = VorN(_GSGlaeubiger1)
        .Add("@Art", System.Data.OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_Art)
        .Add("@Betrag", System.Data.OleDb.OleDbType.Currency).Value = VorN(_Betrag)
        .Add("@beansprucht", System.Data.OleDb.OleDbType.Currency).Value = VorN(_beansprucht)
        .Add("@Wertminderung", System.Data.OleDb.OleDbType.Currency).Value = VorN(_Wertminderung)
        .Add("@DatumEintrag", System.Data.OleDb.OleDbType.Date).Value = VorN(_DatumEintrag)
        .Add("@DatumBis", System.Data.OleDb.OleDbType.Date).Value = VorN(_DatumBis)
        .Add("@sText", System.Data.OleDb.OleDbType.VarChar).Value = VorN(_sText)
      End With
    End If
    ' For UPDATE and DELETE, @ID is added after all data values so that it binds to the WHERE
    ' placeholder at the end of the statement.
    If AenderArt <> eAenderArt.Neu Then
      objCommand.Parameters.Add("@ID", System.Data.OleDb.OleDbType.Guid).Value = ID
    End If
    If Not MitTR Then oDB.Conn.Open()
    Try
      ' Exactly one row is expected. Any other count, e.g. 0 when an UPDATE or DELETE finds no row
      ' with this ID, only shows a message box, and the method returns normally.
      Dim RecordsAffected As Integer = objCommand.ExecuteNonQuery
      If RecordsAffected <> 1 Then
        MsgBox(RecordsAffected.ToString & " Datensätze geändert/aufgenommen/gelöscht")
      End If
    Finally
      ' Closes only a connection this method opened; with a transaction the caller keeps it open.
      ' An exception from ExecuteNonQuery still reaches the caller after this close.
      If Not MitTR Then oDB.Conn.Close()
    End Try
  End Sub
End Class
