''' <summary>
''' Holds one row of the KaufVerkauf table as typed fields and moves it to and from the database
''' through the shared connection oDB.Conn. Loading goes through DatenLesenAusDB, which either uses
''' the ID already set or takes one, then fills each field from the row with that key. Saving goes
''' through DatenSpeichernInDB, which builds an INSERT, UPDATE or DELETE from the Aenderart value.
''' It runs that statement either inside a caller's transaction or on a connection it opens and
''' closes itself. Empty values are carried as sentinels (Guid.Empty, "", Byte.MaxValue,
''' Date.MinValue, Double.MinValue), both as field defaults and when a column reads as NULL.
''' </summary>
Public Class cKaufVerkauf
	''' <summary>
	''' _ID is the row key used by every load, update and delete; an insert replaces it with a
	''' freshly generated Guid.
	''' </summary>
	Private _ID As Guid
	Private _idVermVerb As Guid = Guid.Empty
	Private _ISIN As String = ""
	''' <summary>
	''' Byte.MaxValue (255) marks "not set", the same value a NULL byt_Kauf column loads as.
	''' </summary>
	Private _Kauf As Byte = Byte.MaxValue
	Private _Datum As Date = Date.MinValue
	Private _Art As String = ""
	''' <summary>
	''' Double.MinValue is the "not set" marker for this and every numeric field below. It matches
	''' what a NULL column loads as, so a fresh object and one read from a row with NULLs look
	''' alike.
	''' </summary>
	Private _Stueck As Double = Double.MinValue
	Private _Kurs As Double = Double.MinValue
	Private _WhrgKurs As Double = Double.MinValue
	Private _SpesenEUR As Double = Double.MinValue
	Private _SpesenWhrg As Double = Double.MinValue
	Private _SpesenGesamt As Double = Double.MinValue
	Private _soEAEUR As Double = Double.MinValue
	Private _soEAWhrg As Double = Double.MinValue
	Private _Boni As Double = Double.MinValue
	Private _Gesamt As Double = Double.MinValue
	''' <summary>
	''' Kept as plain text in txt_Timestamp; no date parsing happens here.
	''' </summary>
	Private _Timestamp As String = ""
	Private _soEAGesamt As Double = Double.MinValue
	Private _Abgeltungssteuer As Double = Double.MinValue
	Private _Kirchensteuer As Double = Double.MinValue
	Private _Soli As Double = Double.MinValue
	Private _Stueckzins As Double = Double.MinValue


	Public Property ID() As Guid
		Get
			Return _ID
		End Get
		Set(ByVal Value As Guid)
			_ID = Value
		End Set
	End Property
	Public Property idVermVerb() As Guid
		Get
			Return _idVermVerb
		End Get
		Set(ByVal Value As Guid)
			_idVermVerb = Value
		End Set
	End Property
	Public Property ISIN() As String
		Get
			Return _ISIN
		End Get
		Set(ByVal Value As String)
			_ISIN = Value
		End Set
	End Property
	Public Property Kauf() As Byte
		Get
			Return _Kauf
		End Get
		Set(ByVal Value As Byte)
			_Kauf = Value
		End Set
	End Property
	Public Property Datum() As Date
		Get
			Return _Datum
		End Get
		Set(ByVal Value As Date)
			_Datum = Value
		End Set
	End Property
	Public Property Art() As String
		Get
			Return _Art
		End Get
		Set(ByVal Value As String)
			_Art = Value
		End Set
	End Property
	Public Property Stueck() As Double
		Get
			Return _Stueck
		End Get
		Set(ByVal Value As Double)
			_Stueck = Value
		End Set
	End Property
	Public Property Kurs() As Double
		Get
			Return _Kurs
		End Get
		Set(ByVal Value As Double)
			_Kurs = Value
		End Set
	End Property
	Public Property WhrgKurs() As Double
		Get
			Return _WhrgKurs
		End Get
		Set(ByVal Value As Double)
			_WhrgKurs = Value
		End Set
	End Property
	Public Property SpesenEUR() As Double
		Get
			Return _SpesenEUR
		End Get
		Set(ByVal Value As Double)
			_SpesenEUR = Value
		End Set
	End Property
	Public Property SpesenWhrg() As Double
		Get
			Return _SpesenWhrg
		End Get
		Set(ByVal Value As Double)
			_SpesenWhrg = Value
		End Set
	End Property
	Public Property SpesenGesamt() As Double
		Get
			Return _SpesenGesamt
		End Get
		Set(ByVal Value As Double)
			_SpesenGesamt = Value
		End Set
	End Property
	Public Property soEAEUR() As Double
		Get
			Return _soEAEUR
		End Get
		Set(ByVal Value As Double)
			_soEAEUR = Value
		End Set
	End Property
	Public Property soEAWhrg() As Double
		Get
			Return _soEAWhrg
		End Get
		Set(ByVal Value As Double)
			_soEAWhrg = Value
		End Set
	End Property
	Public Property Boni() As Double
		Get
			Return _Boni
		End Get
		Set(ByVal Value As Double)
			_Boni = Value
		End Set
	End Property
	Public Property Gesamt() As Double
		Get
			Return _Gesamt
		End Get
		Set(ByVal Value As Double)
			_Gesamt = Value
		End Set
	End Property
	Public Property Timestamp() As String
		Get
			Return _Timestamp
		End Get
		Set(ByVal Value As String)
			_Timestamp = Value
		End Set
	End Property
	Public Property soEAGesamt() As Double
		Get
			Return _soEAGesamt
		End Get
		Set(ByVal Value As Double)
			_soEAGesamt = Value
		End Set
	End Property
	Public Property Abgeltungssteuer() As Double
		Get
			Return _Abgeltungssteuer
		End Get
		Set(ByVal Value As Double)
			_Abgeltungssteuer = Value
		End Set
	End Property
	Public Property Kirchensteuer() As Double
		Get
			Return _Kirchensteuer
		End Get
		Set(ByVal Value As Double)
			_Kirchensteuer = Value
		End Set
	End Property
	Public Property Soli() As Double
		Get
			Return _Soli
		End Get
		Set(ByVal Value As Double)
			_Soli = Value
		End Set
	End Property
	Public Property Stueckzins() As Double
		Get
			Return _Stueckzins
		End Get
		Set(ByVal Value As Double)
			_Stueckzins = Value
		End Set
	End Property

	''' <summary>
	''' Loads using the ID already assigned through the ID property; with no ID set it does nothing.
	''' </summary>
	Public Sub DatenLesenAusDB()
		DatenLesenAusDB1()
	End Sub

	''' <summary>
	''' Sets the key first, then loads, so afterwards ID holds the passed value even if no row
	''' matches.
	''' </summary>
	Public Sub DatenLesenAusDB(ByVal ID As Guid)
		_ID = ID
		DatenLesenAusDB1()
	End Sub

	Private Sub DatenLesenAusDB1()
		Dim BefehlsText As String
		Dim Befehl As OleDb.OleDbCommand
		Dim IDParameter As OleDb.OleDbParameter
		Dim IDReader As OleDb.OleDbDataReader
		'---------------------------------------------------------------
		If _ID = Guid.Empty Then Exit Sub

		' The @ID placeholder is filled from IDParameter below rather than concatenated into the
		' text.
		BefehlsText = "SELECT * FROM KaufVerkauf WHERE ID = @ID"
		Befehl = New OleDb.OleDbCommand(BefehlsText, oDB.Conn)
		IDParameter = New OleDb.OleDbParameter("@ID", OleDb.OleDbType.Guid)

		IDReader = Nothing

		'# Parameterrichtung auf Eingabe setzen
		IDParameter.Direction = System.Data.ParameterDirection.Input
		'# Den Parameterwert setzen
		IDParameter.Value = _ID

		'# Parameter dem Befehlsobjekt zufügen
		Befehl.Parameters.Add(IDParameter)

		Try
			oDB.Conn.Open()
			' SingleRow asks the provider for at most one row, since ID is the key.
			IDReader = Befehl.ExecuteReader(CommandBehavior.SingleRow)

			' When no row matches, nothing is assigned, so the fields keep their prior values
			' rather than being reset to the sentinels.
			If IDReader.HasRows Then
				IDReader.Read()

				' Each column is checked for DBNull before conversion, and a NULL maps to the
				' sentinel the field starts with. Columns are looked up by name, so a missing
				' column throws here and lands in the Catch.
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("ID__idVermVerb")) Then _idVermVerb = IDReader("ID__idVermVerb") Else _idVermVerb = Guid.Empty
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("txt_ISIN")) Then _ISIN = IDReader("txt_ISIN") Else _ISIN = ""
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("byt_Kauf")) Then _Kauf = IDReader("byt_Kauf") Else _Kauf = Byte.MaxValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("dat_Datum")) Then _Datum = IDReader("dat_Datum") Else _Datum = Date.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("txt_Art")) Then _Art = IDReader("txt_Art") Else _Art = ""
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("dbl_Stueck")) Then _Stueck = IDReader("dbl_Stueck") Else _Stueck = Double.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("dbl_Kurs")) Then _Kurs = IDReader("dbl_Kurs") Else _Kurs = Double.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("dbl_WhrgKurs")) Then _WhrgKurs = IDReader("dbl_WhrgKurs") Else _WhrgKurs = Double.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("wae_SpesenEUR")) Then _SpesenEUR = IDReader("wae_SpesenEUR") Else _SpesenEUR = Double.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("wae_SpesenWhrg")) Then _SpesenWhrg = IDReader("wae_SpesenWhrg") Else _SpesenWhrg = Double.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("wae_SpesenGesamt")) Then _SpesenGesamt = IDReader("wae_SpesenGesamt") Else _SpesenGesamt = Double.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("wae_soEAEUR")) Then _soEAEUR = IDReader("wae_soEAEUR") Else _soEAEUR = Double.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("wae_soEAWhrg")) Then _soEAWhrg = IDReader("wae_soEAWhrg") Else _soEAWhrg = Double.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("wae_Boni")) Then _Boni = IDReader("wae_Boni") Else _Boni = Double.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("wae_Gesamt")) Then _Gesamt = IDReader("wae_Gesamt") Else _Gesamt = Double.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("txt_Timestamp")) Then _Timestamp = IDReader("txt_Timestamp") Else _Timestamp = ""
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("wae_soEAGesamt")) Then _soEAGesamt = IDReader("wae_soEAGesamt") Else _soEAGesamt = Double.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("wae_Abgeltungssteuer")) Then _Abgeltungssteuer = IDReader("wae_Abgeltungssteuer") Else _Abgeltungssteuer = Double.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("wae_Kirchensteuer")) Then _Kirchensteuer = IDReader("wae_Kirchensteuer") Else _Kirchensteuer = Double.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("wae_Soli")) Then _Soli = IDReader("wae_Soli") Else _Soli = Double.MinValue
				If Not IDReader.IsDBNull(IDReader.GetOrdinal("wae_Stueckzins")) Then _Stueckzins = IDReader("wae_Stueckzins") Else _Stueckzins = Double.MinValue
			End If
		Catch ex As Exception
			' Errors go to Fehler and are not rethrown, so a caller cannot tell a failed read from
			' a missing row. Fields assigned before the failing column keep their new values.
			Fehler(ex, "cKaufVerkauf > DatenLesenAusDB1")
		Finally
			' Runs on success and failure, so the shared connection is closed after each load.
			oDB.Conn.Close()
			If IDReader IsNot Nothing Then IDReader.Close()
		End Try
	End Sub

	''' <summary>
	''' Used when several writes must commit together. The caller owns TR and must have opened
	''' oDB.Conn, since this path neither opens nor closes it.
	''' </summary>
	Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction)
		_DatenSpeichernInDB1(Aenderart, TR, True)
	End Sub

	''' <summary>
	''' Standalone save: the connection is opened and closed around the single statement.
	''' </summary>
	Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
		_DatenSpeichernInDB1(Aenderart, Nothing, False)
	End Sub

	''' <summary>
	''' Picks the SQL by Aenderart, binds the fields as parameters for insert and update, executes,
	''' and reports when the affected row count is not exactly one.
	''' </summary>
	Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
		Dim REC As Integer
		Dim BefehlsText As String
		Dim Befehl As OleDb.OleDbCommand
		Dim Parameters As OleDb.OleDbParameterCollection
		'---------------------------------------------------------------
		If Aenderart <> eAenderArt.Neu Then If _ID = Guid.Empty Then Throw New ArgumentException("cKaufVerkauf > _DatenSpeichernInDB1 > ID=empty")

		BefehlsText = " "

		If Aenderart = eAenderArt.Neu Then BefehlsText = "INSERT INTO KaufVerkauf (ID, ID__idVermVerb, txt_ISIN, byt_Kauf, dat_Datum, txt_Art, dbl_Stueck, dbl_Kurs, dbl_WhrgKurs, wae_SpesenEUR, wae_SpesenWhrg, wae_SpesenGesamt, wae_soEAEUR, wae_soEAWhrg, wae_Boni, wae_Gesamt, txt_Timestamp, wae_soEAGesamt, wae_Abgeltungssteuer, wae_Kirchensteuer, wae_Soli, wae_Stueckzins) VALUES (@ID, @idVermVerb, @ISIN, @Kauf, @Datum, @Art, @Stueck, @Kurs, @WhrgKurs, @SpesenEUR, @SpesenWhrg, @SpesenGesamt, @soEAEUR, @soEAWhrg, @Boni, @Gesamt, @Timestamp, @soEAGesamt, @Abgeltungssteuer, @Kirchensteuer, @Soli, @Stueckzins)"
		' The key is embedded as a {Guid {...}} literal rather than a parameter. For that reason
		' @ID is not added for updates, and the 21 parameters below line up with the 21 SET
		' placeholders.
		If Aenderart = eAenderArt.Aendern Then BefehlsText = "UPDATE KaufVerkauf SET ID__idVermVerb = @idVermVerb, txt_ISIN = @ISIN, byt_Kauf = @Kauf, dat_Datum = @Datum, txt_Art = @Art, dbl_Stueck = @Stueck, dbl_Kurs = @Kurs, dbl_WhrgKurs = @WhrgKurs, wae_SpesenEUR = @SpesenEUR, wae_SpesenWhrg = @SpesenWhrg, wae_SpesenGesamt = @SpesenGesamt, wae_soEAEUR = @soEAEUR, wae_soEAWhrg = @soEAWhrg, wae_Boni = @Boni, wae_Gesamt = @Gesamt, txt_Timestamp = @Timestamp, wae_soEAGesamt = @soEAGesamt, wae_Abgeltungssteuer = @Abgeltungssteuer, wae_Kirchensteuer = @Kirchensteuer, wae_Soli = @Soli, wae_Stueckzins = @Stueckzins WHERE ID = {Guid {" & _ID.ToString & "}}"
		If Aenderart = eAenderArt.Loeschen Then BefehlsText = "DELETE FROM KaufVerkauf WHERE ID = {Guid {" & _ID.ToString & "}}"

		Befehl = New OleDb.OleDbCommand(BefehlsText, oDB.Conn)
		' A command run on a connection with a pending local transaction must be enlisted in it,
		' or OleDb refuses to execute it.
		If MitTR Then Befehl.Transaction = TR

		If Aenderart <> eAenderArt.Loeschen Then
			Parameters = Befehl.Parameters
			' ############## INSERT und UPDATE
			If Aenderart = eAenderArt.Neu Then
				' A new Guid is generated on every insert, overwriting any ID set before. After
				' saving, the object carries the key of the row it created, and a second Neu save
				' on the same object inserts another row.
				_ID = Guid.NewGuid
				Parameters.Add("@ID", OleDb.OleDbType.Guid).Value = _ID
			End If
			' OleDb binds parameters by position, not by name, so the Add order here must match
			' the column order in both the INSERT and UPDATE texts. A new column needs its
			' parameter added at the same place. Values pass through VorN before binding.
			Parameters.Add("@idVermVerb", OleDb.OleDbType.Guid).Value = VorN(_idVermVerb)
			Parameters.Add("@ISIN", OleDb.OleDbType.VarChar).Value = VorN(_ISIN)
			Parameters.Add("@Kauf", OleDb.OleDbType.UnsignedTinyInt).Value = VorN(_Kauf)
			Parameters.Add("@Datum", OleDb.OleDbType.Date).Value = VorN(_Datum)
			Parameters.Add("@Art", OleDb.OleDbType.VarChar).Value = VorN(_Art)
			Parameters.Add("@Stueck", OleDb.OleDbType.Double).Value = VorN(_Stueck)
			Parameters.Add("@Kurs", OleDb.OleDbType.Double).Value = VorN(_Kurs)
			Parameters.Add("@WhrgKurs", OleDb.OleDbType.Double).Value = VorN(_WhrgKurs)
			' Amounts in the wae_ columns are bound as Currency, while the dbl_ columns above use
			' Double.
			Parameters.Add("@SpesenEUR", OleDb.OleDbType.Currency).Value = VorN(_SpesenEUR)
			Parameters.Add("@SpesenWhrg", OleDb.OleDbType.Currency).Value = VorN(_SpesenWhrg)
			Parameters.Add("@SpesenGesamt", OleDb.OleDbType.Currency).Value = VorN(_SpesenGesamt)
			Parameters.Add("@soEAEUR", OleDb.OleDbType.Currency).Value = VorN(_soEAEUR)
			Parameters.Add("@soEAWhrg", OleDb.OleDbType.Currency).Value = VorN(_soEAWhrg)
			Parameters.Add("@Boni", OleDb.OleDbType.Currency).Value = VorN(_Boni)
			Parameters.Add("@Gesamt", OleDb.OleDbType.Currency).Value = VorN(_Gesamt)
			Parameters.Add("@Timestamp", OleDb.OleDbType.VarChar).Value = VorN(_Timestamp)
			Parameters.Add("@soEAGesamt", OleDb.OleDbType.Currency).Value = VorN(_soEAGesamt)
			Parameters.Add("@Abgeltungssteuer", OleDb.OleDbType.Currency).Value = VorN(_Abgeltungssteuer)
			Parameters.Add("@Kirchensteuer", OleDb.OleDbType.Currency).Value = VorN(_Kirchensteuer)
			Parameters.Add("@Soli", OleDb.OleDbType.Currency).Value = VorN(_Soli)
			Parameters.Add("@Stueckzins", OleDb.OleDbType.Currency).Value = VorN(_Stueckzins)
		Else
			' ############## DELETE
		End If

		' With a transaction the connection is already open and must stay so for the caller's
		' later commands; otherwise it is opened just for this statement.
		If Not MitTR Then oDB.Conn.Open()
		Try

			' Exceptions from the execute are not caught here. They reach the caller after Finally
			' has closed the connection in the standalone case.
			REC = Befehl.ExecuteNonQuery()

			' Exactly one affected row is expected for each kind of change. For example, an UPDATE
			' or DELETE whose ID no longer exists returns 0. That is shown to the user and written
			' to the error file, but no exception is raised, so the caller carries on as if saved.
			If REC <> 1 Then
				' KEIN FEHLER MEHR --> SQL HATTE KEINE AUSWIRKUNG AUF DB UND BLIEB EBENFALLS OHNE FEHLER
				MessageBox.Show(REC.ToString & " Datensätze geändert/aufgenommen/gelöscht in cKaufVerkauf." & vbCrLf & "Bitte informieren Sie den Softwaresupport.", "Es ist ein Fehler aufgetreten.")
				SchreibeInFehlerdatei(REC.ToString & " Datensätze geändert/aufgenommen/gelöscht" & vbCrLf & "cKaufVerkauf" & vbCrLf & "ID: " & _ID.ToString)
			End If

		Finally
			' Closing only in the standalone case leaves a caller's transaction on its open
			' connection intact.
			If Not MitTR Then oDB.Conn.Close()
		End Try
	End Sub
End Class
