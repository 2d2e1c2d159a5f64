' Holds one row of the Personen table in private fields and moves it between memory and the
' database over OleDb on the shared connection oDB.Conn. DatenLesenAusDB fills the fields from the
' row with the matching ID. DatenSpeichernInDB inserts, updates or deletes that row from the
' fields, either on its own or inside a transaction the caller supplies. Unset values are held as
' sentinels: 255 for byte numbers, Double.MinValue for doubles, the Date default, Guid.Empty and
' empty strings. Reading maps NULL columns back to those same sentinels. The other methods work on
' the whole table ordered by byt_PersNr: they list the first nine names, write a combined pair
' name into the row numbered 3, and count contracts and assets per person number.
Imports vermoegensbilanz.M_Prog
Imports System.Data.OleDb

Public Class cPersonen

    ''' <summary>
    ''' Primary key of the bound row. Guid.Empty means no row is bound: reading then returns at
    ''' once, and update or delete throw an ArgumentException.
    ''' </summary>
    Private _ID As Guid
    ''' <summary>
    ''' 255 marks an unset person number. Reading a NULL byt_PersNr stores 255 again, and _AnzKinder
    ''' and _Kindvon use the same convention.
    ''' </summary>
    Private _PersNr As Byte = 255
    Private _Vorname As String = ""
    Private _Name As String = ""
    ''' <summary>
    ''' Nothing for a Date is the type's default value. Reading a NULL date column stores that same
    ''' value, here and in _beschaeftigtseit.
    ''' </summary>
    Private _GebDat As Date = Nothing
    Private _Berufsart As String = ""
    Private _Beruf As String = ""
    Private _Arbeitgeber As String = ""
    Private _beschaeftigtseit As Date = Nothing
    Private _FamStand As String = ""
    Private _Gueterstand As String = ""
    Private _AnzKinder As Byte = 255
    Private _Partnerart As String = ""
    Private _Kindvon As Byte = 255
    Private _MannFrau As Boolean = False
    Private _K1 As Boolean = False
    Private _K2 As Boolean = False
    Private _K3 As Boolean = False
    Private _KiSteuer As Boolean = False
    ''' <summary>
    ''' Double.MinValue marks an unset rate or amount, here and in the other Double fields. Reading
    ''' stores it for NULL columns.
    ''' </summary>
    Private _Kirchensteuersatz As Double = Double.MinValue
    Private _ZASTFrei As Boolean = False
    Private _Spitzensteuersatz As Double = Double.MinValue
    Private _BruttoJahreseinkommen As Double = Double.MinValue
    Private _zuVerstEink As Double = Double.MinValue
    Private _Strasse As String = ""
    Private _PLZ As String = ""
    Private _Ort As String = ""
    Private _Land As String = ""
    Private _Steuerauslaender As Boolean = False
    Private _Staatsangeh As String = ""
    ''' <summary>
    ''' Guid.Empty stands for an unset ID__idKunden. Reading a NULL column stores Guid.Empty as
    ''' well.
    ''' </summary>
    Private _idKunden As Guid = Guid.Empty
    Private _telefon As String = ""
    Private _email As String = ""
    Private _sonstiges As String = ""
    Private _Zusatz As String = ""
    Private _Fax As String = ""
    Private _Titel As String = ""

    ''' <summary>
    ''' An insert through DatenSpeichernInDB with eAenderArt.Neu overwrites this with a newly
    ''' generated Guid. Read the property after saving to get the new key.
    ''' </summary>
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property


    Public Property PersNr() As Byte
        Get
            Return _PersNr
        End Get
        Set(ByVal Value As Byte)
            _PersNr = Value
        End Set
    End Property
    Public Property Vorname() As String
        Get
            Return _Vorname
        End Get
        Set(ByVal Value As String)
            _Vorname = Value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            _Name = Value
        End Set
    End Property
    Public Property GebDat() As Date
        Get
            Return _GebDat
        End Get
        Set(ByVal Value As Date)
            _GebDat = Value
        End Set
    End Property
    Public Property Berufsart() As String
        Get
            Return _Berufsart
        End Get
        Set(ByVal Value As String)
            _Berufsart = Value
        End Set
    End Property
    Public Property Beruf() As String
        Get
            Return _Beruf
        End Get
        Set(ByVal Value As String)
            _Beruf = Value
        End Set
    End Property
    Public Property Arbeitgeber() As String
        Get
            Return _Arbeitgeber
        End Get
        Set(ByVal Value As String)
            _Arbeitgeber = Value
        End Set
    End Property
    Public Property beschaeftigtseit() As Date
        Get
            Return _beschaeftigtseit
        End Get
        Set(ByVal Value As Date)
            _beschaeftigtseit = Value
        End Set
    End Property
    Public Property FamStand() As String
        Get
            Return _FamStand
        End Get
        Set(ByVal Value As String)
            _FamStand = Value
        End Set
    End Property
    Public Property Gueterstand() As String
        Get
            Return _Gueterstand
        End Get
        Set(ByVal Value As String)
            _Gueterstand = Value
        End Set
    End Property
    Public Property AnzKinder() As Byte
        Get
            Return _AnzKinder
        End Get
        Set(ByVal Value As Byte)
            _AnzKinder = Value
        End Set
    End Property
    Public Property Partnerart() As String
        Get
            Return _Partnerart
        End Get
        Set(ByVal Value As String)
            _Partnerart = Value
        End Set
    End Property
    Public Property Kindvon() As Byte
        Get
            Return _Kindvon
        End Get
        Set(ByVal Value As Byte)
            _Kindvon = Value
        End Set
    End Property
    Public Property MannFrau() As Boolean
        Get
            Return _MannFrau
        End Get
        Set(ByVal Value As Boolean)
            _MannFrau = Value
        End Set
    End Property
    Public Property K1() As Boolean
        Get
            Return _K1
        End Get
        Set(ByVal Value As Boolean)
            _K1 = Value
        End Set
    End Property
    Public Property K2() As Boolean
        Get
            Return _K2
        End Get
        Set(ByVal Value As Boolean)
            _K2 = Value
        End Set
    End Property
    Public Property K3() As Boolean
        Get
            Return _K3
        End Get
        Set(ByVal Value As Boolean)
            _K3 = Value
        End Set
    End Property
    Public Property KiSteuer() As Boolean
        Get
            Return _KiSteuer
        End Get
        Set(ByVal Value As Boolean)
            _KiSteuer = Value
        End Set
    End Property
    Public Property Kirchensteuersatz() As Double
        Get
            Return _Kirchensteuersatz
        End Get
        Set(ByVal Value As Double)
            _Kirchensteuersatz = Value
        End Set
    End Property
    Public Property ZASTFrei() As Boolean
        Get
            Return _ZASTFrei
        End Get
        Set(ByVal Value As Boolean)
            _ZASTFrei = Value
        End Set
    End Property
    Public Property Spitzensteuersatz() As Double
        Get
            Return _Spitzensteuersatz
        End Get
        Set(ByVal Value As Double)
            _Spitzensteuersatz = Value
        End Set
    End Property
    Public Property BruttoJahreseinkommen() As Double
        Get
            Return _BruttoJahreseinkommen
        End Get
        Set(ByVal Value As Double)
            _BruttoJahreseinkommen = Value
        End Set
    End Property
    Public Property zuVerstEink() As Double
        Get
            Return _zuVerstEink
        End Get
        Set(ByVal Value As Double)
            _zuVerstEink = Value
        End Set
    End Property
    Public Property Strasse() As String
        Get
            Return _Strasse
        End Get
        Set(ByVal Value As String)
            _Strasse = Value
        End Set
    End Property
    Public Property PLZ() As String
        Get
            Return _PLZ
        End Get
        Set(ByVal Value As String)
            _PLZ = Value
        End Set
    End Property
    Public Property Ort() As String
        Get
            Return _Ort
        End Get
        Set(ByVal Value As String)
            _Ort = Value
        End Set
    End Property
    Public Property Land() As String
        Get
            Return _Land
        End Get
        Set(ByVal Value As String)
            _Land = Value
        End Set
    End Property
    Public Property Steuerauslaender() As Boolean
        Get
            Return _Steuerauslaender
        End Get
        Set(ByVal Value As Boolean)
            _Steuerauslaender = Value
        End Set
    End Property
    Public Property Staatsangeh() As String
        Get
            Return _Staatsangeh
        End Get
        Set(ByVal Value As String)
            _Staatsangeh = Value
        End Set
    End Property
    Public Property idKunden() As Guid
        Get
            Return _idKunden
        End Get
        Set(ByVal Value As Guid)
            _idKunden = Value
        End Set
    End Property
    Public Property telefon() As String
        Get
            Return _telefon
        End Get
        Set(ByVal Value As String)
            _telefon = Value
        End Set
    End Property
    Public Property email() As String
        Get
            Return _email
        End Get
        Set(ByVal Value As String)
            _email = Value
        End Set
    End Property
    Public Property sonstiges() As String
        Get
            Return _sonstiges
        End Get
        Set(ByVal Value As String)
            _sonstiges = Value
        End Set
    End Property
    Public Property Zusatz() As String
        Get
            Return _Zusatz
        End Get
        Set(ByVal Value As String)
            _Zusatz = Value
        End Set
    End Property
    Public Property Fax() As String
        Get
            Return _Fax
        End Get
        Set(ByVal Value As String)
            _Fax = Value
        End Set
    End Property
    Public Property Titel() As String
        Get
            Return _Titel
        End Get
        Set(ByVal Value As String)
            _Titel = Value
        End Set
    End Property

    ''' <summary>
    ''' Reloads with the ID already held. ID must therefore have been set or loaded beforehand, or
    ''' nothing happens.
    ''' </summary>
    Public Sub DatenLesenAusDB()
        DatenLesenAusDB1()
    End Sub
    ''' <summary>
    ''' Binds the object to the given key before reading. The key stays set even when no row
    ''' matches.
    ''' </summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        _ID = ID
        DatenLesenAusDB1()
    End Sub

    ''' <summary>
    ''' Shared body of both read overloads. It copies every column of the matching row into its
    ''' field, so a maintainer adding a column must add one line here and one parameter in the save
    ''' method.
    ''' </summary>
    Private Sub DatenLesenAusDB1()
        ' Without a key there is nothing to select. The fields stay unchanged and the connection
        ' is not touched.
        If _ID = Guid.Empty Then
            Exit Sub
        End If
        Dim SQL As String = "SELECT * FROM Personen WHERE ID = @ID"
        Dim Cmd As New OleDbCommand(SQL, oDB.Conn)
        ' The key is bound as a typed Guid parameter rather than written into the SQL text, unlike
        ' update and delete below.
        Dim P_ID As OleDbParameter = New OleDbParameter("@ID", OleDbType.Guid)
        Dim DR As OleDbDataReader = Nothing
        P_ID.Direction = ParameterDirection.Input
        P_ID.Value = _ID
        Cmd.Parameters.Add(P_ID)
        Try
            ' Opens the shared connection itself, so the connection must be closed when this is
            ' called. The Finally block closes it again.
            oDB.Conn.Open()
            ' SingleRow suffices because ID is the key. If no row matches, HasRows is false and
            ' every field keeps its previous value rather than being reset.
            DR = Cmd.ExecuteReader(CommandBehavior.SingleRow)
            If DR.HasRows Then
                DR.Read()
                ' Each column is found by name, and NULL becomes the field's starting sentinel. An
                ' unknown column name makes GetOrdinal throw, which stops the load part-way with
                ' the earlier fields already overwritten.
                If Not DR.IsDBNull(DR.GetOrdinal("byt_PersNr")) Then Me._PersNr = CByte(DR("byt_PersNr")) Else Me._PersNr = 255
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Vorname")) Then Me._Vorname = CStr(DR("txt_Vorname")) Else Me._Vorname = ""
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Name")) Then Me._Name = CStr(DR("txt_Name")) Else Me._Name = ""
                If Not DR.IsDBNull(DR.GetOrdinal("dat_GebDat")) Then Me._GebDat = CDate(DR("dat_GebDat")) Else Me._GebDat = Nothing
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Berufsart")) Then Me._Berufsart = CStr(DR("txt_Berufsart")) Else Me._Berufsart = ""
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Beruf")) Then Me._Beruf = CStr(DR("txt_Beruf")) Else Me._Beruf = ""
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Arbeitgeber")) Then Me._Arbeitgeber = CStr(DR("txt_Arbeitgeber")) Else Me._Arbeitgeber = ""
                If Not DR.IsDBNull(DR.GetOrdinal("dat_beschaeftigtseit")) Then Me._beschaeftigtseit = CDate(DR("dat_beschaeftigtseit")) Else Me._beschaeftigtseit = Nothing
                If Not DR.IsDBNull(DR.GetOrdinal("txt_FamStand")) Then Me._FamStand = CStr(DR("txt_FamStand")) Else Me._FamStand = ""
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Gueterstand")) Then Me._Gueterstand = CStr(DR("txt_Gueterstand")) Else Me._Gueterstand = ""
                If Not DR.IsDBNull(DR.GetOrdinal("byt_AnzKinder")) Then Me._AnzKinder = CByte(DR("byt_AnzKinder")) Else Me._AnzKinder = 255
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Partnerart")) Then Me._Partnerart = CStr(DR("txt_Partnerart")) Else Me._Partnerart = ""
                If Not DR.IsDBNull(DR.GetOrdinal("byt_Kindvon")) Then Me._Kindvon = CByte(DR("byt_Kindvon")) Else Me._Kindvon = 255
                If Not DR.IsDBNull(DR.GetOrdinal("jn__MannFrau")) Then Me._MannFrau = CBool(DR("jn__MannFrau")) Else Me._MannFrau = False
                If Not DR.IsDBNull(DR.GetOrdinal("jn__K1")) Then Me._K1 = CBool(DR("jn__K1")) Else Me._K1 = False
                If Not DR.IsDBNull(DR.GetOrdinal("jn__K2")) Then Me._K2 = CBool(DR("jn__K2")) Else Me._K2 = False
                If Not DR.IsDBNull(DR.GetOrdinal("jn__K3")) Then Me._K3 = CBool(DR("jn__K3")) Else Me._K3 = False
                If Not DR.IsDBNull(DR.GetOrdinal("jn__KiSteuer")) Then Me._KiSteuer = CBool(DR("jn__KiSteuer")) Else Me._KiSteuer = False
                If Not DR.IsDBNull(DR.GetOrdinal("dbl_Kirchensteuersatz")) Then Me._Kirchensteuersatz = CDbl(DR("dbl_Kirchensteuersatz")) Else Me._Kirchensteuersatz = Double.MinValue
                If Not DR.IsDBNull(DR.GetOrdinal("jn__ZASTFrei")) Then Me._ZASTFrei = CBool(DR("jn__ZASTFrei")) Else Me._ZASTFrei = False
                If Not DR.IsDBNull(DR.GetOrdinal("dbl_Spitzensteuersatz")) Then Me._Spitzensteuersatz = CDbl(DR("dbl_Spitzensteuersatz")) Else Me._Spitzensteuersatz = Double.MinValue
                If Not DR.IsDBNull(DR.GetOrdinal("wae_BruttoJahreseinkommen")) Then Me._BruttoJahreseinkommen = CDbl(DR("wae_BruttoJahreseinkommen")) Else Me._BruttoJahreseinkommen = Double.MinValue
                If Not DR.IsDBNull(DR.GetOrdinal("wae_zuVerstEink")) Then Me._zuVerstEink = CDbl(DR("wae_zuVerstEink")) Else Me._zuVerstEink = Double.MinValue
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Strasse")) Then Me._Strasse = CStr(DR("txt_Strasse")) Else Me._Strasse = ""
                If Not DR.IsDBNull(DR.GetOrdinal("txt_PLZ")) Then Me._PLZ = CStr(DR("txt_PLZ")) Else Me._PLZ = ""
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Ort")) Then Me._Ort = CStr(DR("txt_Ort")) Else Me._Ort = ""
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Land")) Then Me._Land = CStr(DR("txt_Land")) Else Me._Land = ""
                If Not DR.IsDBNull(DR.GetOrdinal("jn__Steuerauslaender")) Then Me._Steuerauslaender = CBool(DR("jn__Steuerauslaender")) Else Me._Steuerauslaender = False
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Staatsangeh")) Then Me._Staatsangeh = CStr(DR("txt_Staatsangeh")) Else Me._Staatsangeh = ""
                ' DirectCast requires the column to come back as a Guid. Any other type throws and
                ' is handed to Fehler.
                If Not DR.IsDBNull(DR.GetOrdinal("ID__idKunden")) Then Me._idKunden = DirectCast(DR("ID__idKunden"), Guid) Else Me._idKunden = Guid.Empty
                If Not DR.IsDBNull(DR.GetOrdinal("txt_telefon")) Then Me._telefon = CStr(DR("txt_telefon")) Else Me._telefon = ""
                If Not DR.IsDBNull(DR.GetOrdinal("txt_email")) Then Me._email = CStr(DR("txt_email")) Else Me._email = ""
                If Not DR.IsDBNull(DR.GetOrdinal("txt_sonstiges")) Then Me._sonstiges = CStr(DR("txt_sonstiges")) Else Me._sonstiges = ""
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Zusatz")) Then Me._Zusatz = CStr(DR("txt_Zusatz")) Else Me._Zusatz = ""
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Fax")) Then Me._Fax = CStr(DR("txt_Fax")) Else Me._Fax = ""
                If Not DR.IsDBNull(DR.GetOrdinal("txt_Titel")) Then Me._Titel = CStr(DR("txt_Titel")) Else Me._Titel = ""
            End If
        Catch ex As Exception
            ' Errors are reported and swallowed, so the caller gets no signal that a load failed.
            Fehler(ex, "cPersonen > DatenLesenAusDB1")
        Finally
            ' Runs on both the success and the error path, returning the shared connection to the
            ' closed state the next call expects.
            oDB.Conn.Close()
            If DR IsNot Nothing Then DR.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Transaction variant. The caller owns the open connection and the transaction, and must
    ''' commit or roll back.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt, ByVal TR As OleDbTransaction)
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>
    ''' Variant without a transaction. It opens and closes oDB.Conn around the single statement.
    ''' </summary>
    Friend Sub DatenSpeichernInDB(ByVal Aenderart As eAenderArt)
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub
    Friend Sub _DatenSpeichernInDB1(ByVal Aenderart As eAenderArt, ByVal TR As OleDbTransaction, ByVal MitTR As Boolean)
        ' Update and delete address the row by ID, so they need a key. A new row receives its key
        ' further down, so Guid.Empty is allowed for Neu.
        Dim fehl As Integer = If(Aenderart <> eAenderArt.Neu AndAlso _ID = Guid.Empty, 1, 0)
        ' fehl is an Integer used as a condition: 1 converts to True and throws, 0 passes.
        If fehl Then Throw New ArgumentException("_ID ist nicht initialisiert")
        Dim SQL As String = " "
        If Aenderart = eAenderArt.Neu Then
            SQL = "INSERT INTO Personen (ID, byt_PersNr, txt_Vorname, txt_Name, dat_GebDat, txt_Berufsart, txt_Beruf, txt_Arbeitgeber, dat_beschaeftigtseit, txt_FamStand, txt_Gueterstand, byt_AnzKinder, txt_Partnerart, byt_Kindvon, jn__MannFrau, jn__K1, jn__K2, jn__K3, jn__KiSteuer, dbl_Kirchensteuersatz, jn__ZASTFrei, dbl_Spitzensteuersatz, wae_BruttoJahreseinkommen, wae_zuVerstEink, txt_Strasse, txt_PLZ, txt_Ort, txt_Land, jn__Steuerauslaender, txt_Staatsangeh, ID__idKunden, txt_telefon, txt_email, txt_sonstiges, txt_Zusatz, txt_Fax, txt_Titel) VALUES (@ID, @PersNr, @Vorname, @Name, @GebDat, @Berufsart, @Beruf, @Arbeitgeber, @beschaeftigtseit, @FamStand, @Gueterstand, @AnzKinder, @Partnerart, @Kindvon, @MannFrau, @K1, @K2, @K3, @KiSteuer, @Kirchensteuersatz, @ZASTFrei, @Spitzensteuersatz, @BruttoJahreseinkommen, @zuVerstEink, @Strasse, @PLZ, @Ort, @Land, @Steuerauslaender, @Staatsangeh, @idKunden, @telefon, @email, @sonstiges, @Zusatz, @Fax, @Titel)"
        End If
        If Aenderart = eAenderArt.Aendern Then
            ' The key is written into the statement as a GUID literal instead of a parameter. The
            ' parameter list therefore holds only the SET values, in the order they appear here.
            SQL = "UPDATE Personen SET byt_PersNr = @PersNr, txt_Vorname = @Vorname, txt_Name = @Name, dat_GebDat = @GebDat, txt_Berufsart = @Berufsart, txt_Beruf = @Beruf, txt_Arbeitgeber = @Arbeitgeber, dat_beschaeftigtseit = @beschaeftigtseit, txt_FamStand = @FamStand, txt_Gueterstand = @Gueterstand, byt_AnzKinder = @AnzKinder, txt_Partnerart = @Partnerart, byt_Kindvon = @Kindvon, jn__MannFrau = @MannFrau, jn__K1 = @K1, jn__K2 = @K2, jn__K3 = @K3, jn__KiSteuer = @KiSteuer, dbl_Kirchensteuersatz = @Kirchensteuersatz, jn__ZASTFrei = @ZASTFrei, dbl_Spitzensteuersatz = @Spitzensteuersatz, wae_BruttoJahreseinkommen = @BruttoJahreseinkommen, wae_zuVerstEink = @zuVerstEink, txt_Strasse = @Strasse, txt_PLZ = @PLZ, txt_Ort = @Ort, txt_Land = @Land, jn__Steuerauslaender = @Steuerauslaender, txt_Staatsangeh = @Staatsangeh, ID__idKunden = @idKunden, txt_telefon = @telefon, txt_email = @email, txt_sonstiges = @sonstiges, txt_Zusatz = @Zusatz, txt_Fax = @Fax, txt_Titel = @Titel WHERE ID = {Guid {" & ID.ToString & "}}"
        End If
        If Aenderart = eAenderArt.Loeschen Then
            ' Delete needs only the key literal and takes no parameters.
            SQL = "DELETE FROM Personen WHERE ID = {Guid {" & ID.ToString & "}}"
        End If
        Dim Cmd As New OleDbCommand(SQL, oDB.Conn)
        ' The command joins the caller's transaction only in the transaction variant. Without a
        ' transaction, TR is Nothing and is not assigned.
        If MitTR Then Cmd.Transaction = TR
        If Aenderart <> eAenderArt.Loeschen Then
            ' OleDb binds these parameters by position, not by name. The Add order must follow the
            ' placeholder order of the INSERT and UPDATE texts exactly. @ID is added only for the
            ' insert, where it is the first placeholder; the UPDATE begins with @PersNr.
            With Cmd.Parameters
                If Aenderart = eAenderArt.Neu Then
                    ' The new key is stored in the object before the statement runs, so ID has
                    ' already changed even if the insert then fails.
                    ID = Guid.NewGuid
                    .Add("@ID", OleDbType.Guid).Value = ID
                End If
                ' Every value passes through Service.VorN before it is bound, including the
                ' sentinels the fields hold while unset.
                .Add("@PersNr", OleDbType.UnsignedTinyInt).Value = Service.VorN(_PersNr)
                .Add("@Vorname", OleDbType.VarChar).Value = Service.VorN(_Vorname)
                .Add("@Name", OleDbType.VarChar).Value = Service.VorN(_Name)
                .Add("@GebDat", OleDbType.Date).Value = Service.VorN(_GebDat)
                .Add("@Berufsart", OleDbType.VarChar).Value = Service.VorN(_Berufsart)
                .Add("@Beruf", OleDbType.VarChar).Value = Service.VorN(_Beruf)
                .Add("@Arbeitgeber", OleDbType.VarChar).Value = Service.VorN(_Arbeitgeber)
                .Add("@beschaeftigtseit", OleDbType.Date).Value = Service.VorN(_beschaeftigtseit)
                .Add("@FamStand", OleDbType.VarChar).Value = Service.VorN(_FamStand)
                .Add("@Gueterstand", OleDbType.VarChar).Value = Service.VorN(_Gueterstand)
                .Add("@AnzKinder", OleDbType.UnsignedTinyInt).Value = Service.VorN(_AnzKinder)
                .Add("@Partnerart", OleDbType.VarChar).Value = Service.VorN(_Partnerart)
                .Add("@Kindvon", OleDbType.UnsignedTinyInt).Value = Service.VorN(_Kindvon)
                .Add("@MannFrau", OleDbType.Boolean).Value = Service.VorN(_MannFrau)
                .Add("@K1", OleDbType.Boolean).Value = Service.VorN(_K1)
                .Add("@K2", OleDbType.Boolean).Value = Service.VorN(_K2)
                .Add("@K3", OleDbType.Boolean).Value = Service.VorN(_K3)
                .Add("@KiSteuer", OleDbType.Boolean).Value = Service.VorN(_KiSteuer)
                .Add("@Kirchensteuersatz", OleDbType.Double).Value = Service.VorN(_Kirchensteuersatz)
                .Add("@ZASTFrei", OleDbType.Boolean).Value = Service.VorN(_ZASTFrei)
                .Add("@Spitzensteuersatz", OleDbType.Double).Value = Service.VorN(_Spitzensteuersatz)
                ' The two wae_ amounts are bound as Currency, although the fields are Double.
                .Add("@BruttoJahreseinkommen", OleDbType.Currency).Value = Service.VorN(_BruttoJahreseinkommen)
                .Add("@zuVerstEink", OleDbType.Currency).Value = Service.VorN(_zuVerstEink)
                .Add("@Strasse", OleDbType.VarChar).Value = Service.VorN(_Strasse)
                .Add("@PLZ", OleDbType.VarChar).Value = Service.VorN(_PLZ)
                .Add("@Ort", OleDbType.VarChar).Value = Service.VorN(_Ort)
                .Add("@Land", OleDbType.VarChar).Value = Service.VorN(_Land)
                .Add("@Steuerauslaender", OleDbType.Boolean).Value = Service.VorN(_Steuerauslaender)
                .Add("@Staatsangeh", OleDbType.VarChar).Value = Service.VorN(_Staatsangeh)
                .Add("@idKunden", OleDbType.Guid).Value = Service.VorN(_idKunden)
                .Add("@telefon", OleDbType.VarChar).Value = Service.VorN(_telefon)
                .Add("@email", OleDbType.VarChar).Value = Service.VorN(_email)
                .Add("@sonstiges", OleDbType.VarChar).Value = Service.VorN(_sonstiges)
                .Add("@Zusatz", OleDbType.VarChar).Value = Service.VorN(_Zusatz)
                .Add("@Fax", OleDbType.VarChar).Value = Service.VorN(_Fax)
                .Add("@Titel", OleDbType.VarChar).Value = Service.VorN(_Titel)
            End With
        End If
        ' With a transaction the caller's connection is already open and must stay open. Opening
        ' and closing therefore happen only in the variant without a transaction.
        If Not MitTR Then oDB.Conn.Open()
        Try
            Dim AnzRec As Integer = Cmd.ExecuteNonQuery
            ' Any count other than one, including zero when the ID matched no row, only shows a
            ' message box. No exception follows, and the method returns normally.
            If AnzRec <> 1 Then MsgBox(AnzRec.ToString & " Datensätze geändert/aufgenommen/gelöscht")
        Finally
            ' There is no Catch. Exceptions reach the caller after the connection has been closed
            ' in the non-transaction case.
            If Not MitTR Then oDB.Conn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Builds display entries for the people in byt_PersNr order. Each entry is a fixed
    ''' 150-character name field followed by one digit giving its position (1 to 9), and only rows
    ''' with the needed names filled are included.
    ''' </summary>
    Public Function Get_PersonenListe() As List(Of String)
        Dim P_DR As DataRow
        Dim Result As New List(Of String)
        Dim P1_Name As String
        Dim P2_Name As String
        Dim P3_Name As String
        Dim Personen As Class_DBTabelle
        Dim P1_Vorname As String
        Dim P2_Vorname As String
        Dim sortnr As Integer = 0
        Personen = New Class_DBTabelle("Personen", oDB.Conn)
        ' The code below reads positions 0 to 8 directly, so the table must hold at least nine
        ' rows or Rows(n) throws. The appended digit is the position plus one, which matches
        ' byt_PersNr only when the numbers run from 1 to 9 without gaps.
        Personen.DT_aus_DB_fuellen("Select txt_Name, txt_Vorname From Personen ORDER BY byt_PersNr", False)
        P_DR = Personen.Get_DT.Rows(0)
        If IsDBNull(P_DR("txt_Name")) Then P1_Name = "" Else P1_Name = P_DR("txt_Name")
        If IsDBNull(P_DR("txt_Vorname")) Then P1_Vorname = "" Else P1_Vorname = P_DR("txt_Vorname")
        P_DR = Personen.Get_DT.Rows(1)
        If IsDBNull(P_DR("txt_Name")) Then P2_Name = "" Else P2_Name = P_DR("txt_Name")
        If IsDBNull(P_DR("txt_Vorname")) Then P2_Vorname = "" Else P2_Vorname = P_DR("txt_Vorname")
        ' LSet pads or cuts the name to exactly 150 characters, so the digit is always character
        ' 151. For example, Eva Mustermann is 14 characters, giving 136 spaces and then 1. An
        ' entry needs both first name and surname.
        If P1_Name <> "" And P1_Vorname <> "" Then Result.Add(LSet(P1_Vorname & " " & P1_Name, 150) & "1")
        If P2_Name <> "" And P2_Vorname <> "" Then Result.Add(LSet(P2_Vorname & " " & P2_Name, 150) & "2")
        P_DR = Personen.Get_DT.Rows(2)
        If IsDBNull(P_DR("txt_Name")) Then P3_Name = "" Else P3_Name = P_DR("txt_Name")
        ' The third row is read for its txt_Name only, the column DS_Paar_aktualisieren fills with
        ' the pair name for number 3. It is listed whenever that name is non-empty.
        If P3_Name <> "" Then Result.Add(LSet(P3_Name, 150) & "3")
        P_DR = Personen.Get_DT.Rows(3)
        ' From the fourth row on, NULL cells are replaced by empty strings in the loaded table
        ' itself, so the string comparisons below never meet DBNull.
        If IsDBNull(P_DR("txt_Name")) Then P_DR("txt_Name") = ""
        If IsDBNull(P_DR("txt_Vorname")) Then P_DR("txt_Vorname") = ""
        If P_DR("txt_Name") <> "" And P_DR("txt_Vorname") <> "" Then Result.Add(LSet(P_DR("txt_Vorname").ToString & " " & P_DR("txt_Name").ToString, 150) & "4")
        P_DR = Personen.Get_DT.Rows(4)
        If IsDBNull(P_DR("txt_Name")) Then P_DR("txt_Name") = ""
        If IsDBNull(P_DR("txt_Vorname")) Then P_DR("txt_Vorname") = ""
        If P_DR("txt_Name") <> "" And P_DR("txt_Vorname") <> "" Then Result.Add(LSet(P_DR("txt_Vorname").ToString & " " & P_DR("txt_Name").ToString, 150) & "5")
        P_DR = Personen.Get_DT.Rows(5)
        If IsDBNull(P_DR("txt_Name")) Then P_DR("txt_Name") = ""
        If IsDBNull(P_DR("txt_Vorname")) Then P_DR("txt_Vorname") = ""
        If P_DR("txt_Name") <> "" And P_DR("txt_Vorname") <> "" Then Result.Add(LSet(P_DR("txt_Vorname").ToString & " " & P_DR("txt_Name").ToString, 150) & "6")
        P_DR = Personen.Get_DT.Rows(6)
        If IsDBNull(P_DR("txt_Name")) Then P_DR("txt_Name") = ""
        If IsDBNull(P_DR("txt_Vorname")) Then P_DR("txt_Vorname") = ""
        If P_DR("txt_Name") <> "" And P_DR("txt_Vorname") <> "" Then Result.Add(LSet(P_DR("txt_Vorname").ToString & " " & P_DR("txt_Name").ToString, 150) & "7")
        P_DR = Personen.Get_DT.Rows(7)
        If IsDBNull(P_DR("txt_Name")) Then P_DR("txt_Name") = ""
        If IsDBNull(P_DR("txt_Vorname")) Then P_DR("txt_Vorname") = ""
        If P_DR("txt_Name") <> "" And P_DR("txt_Vorname") <> "" Then Result.Add(LSet(P_DR("txt_Vorname").ToString & " " & P_DR("txt_Name").ToString, 150) & "8")
        P_DR = Personen.Get_DT.Rows(8)
        If IsDBNull(P_DR("txt_Name")) Then P_DR("txt_Name") = ""
        If IsDBNull(P_DR("txt_Vorname")) Then P_DR("txt_Vorname") = ""
        If P_DR("txt_Name") <> "" And P_DR("txt_Vorname") <> "" Then Result.Add(LSet(P_DR("txt_Vorname").ToString & " " & P_DR("txt_Name").ToString, 150) & "9")
        ' When no row qualifies, the caller still gets exactly one entry: 150 spaces followed by
        ' 0.
        If Result.Count = 0 Then Result.Add(LSet(" ", 150) & "0")
        Personen = Nothing
        Return Result
    End Function

    ''' <summary>
    ''' DS zum Paar in Datenbank aktualisieren
    ''' </summary>
    Public Sub DS_Paar_aktualisieren()
        Dim P_DR As DataRow
        Dim P1_Name As String, P2_Name As String, Paar As String

        ' The first two rows in byt_PersNr order are taken as the two partners, so the table must
        ' hold at least two rows.
        Dim Personen As New Class_DBTabelle("Personen", oDB.Conn)
        Personen.DT_aus_DB_fuellen("Select txt_Name, txt_Vorname From Personen ORDER BY byt_PersNr", False)
        P_DR = Personen.Get_DT.Rows(0)
        If IsDBNull(P_DR("txt_Name")) Then P1_Name = "" Else P1_Name = P_DR("txt_Name")
        Dim P1_Vorname As String
        If IsDBNull(P_DR("txt_Vorname")) Then P1_Vorname = "" Else P1_Vorname = P_DR("txt_Vorname")
        P_DR = Personen.Get_DT.Rows(1)
        If IsDBNull(P_DR("txt_Name")) Then P2_Name = "" Else P2_Name = P_DR("txt_Name")
        Dim P2_Vorname As String
        If IsDBNull(P_DR("txt_Vorname")) Then P2_Vorname = "" Else P2_Vorname = P_DR("txt_Vorname")
        ' Both surnames must be set, or the pair name is cleared. Different surnames give
        ' initials, so Eva Mustermann and Max Beispiel become E. Mustermann und M. Beispiel. Equal
        ' surnames give Eva und Max Mustermann. An empty first name leaves only the dot before the
        ' surname.
        If P1_Name <> "" And P2_Name <> "" Then
            If P1_Name <> P2_Name Then
                Paar = Left(P1_Vorname, 1) & ". " & P1_Name & " und " & Left(P2_Vorname, 1) & ". " & P2_Name
            Else
                Paar = P1_Vorname & " und " & P2_Vorname & " " & P1_Name
            End If
        Else
            Paar = ""
        End If
        Try
            ' The name is concatenated into the SQL with single quotes doubled, keeping an
            ' apostrophe inside the literal. The update targets the row with byt_PersNr 3 wherever
            ' it sorts. Failures are only reported through Fehler.
            db_ExecuteNonQuery("UPDATE Personen SET  txt_Name = '" & Replace(Paar, "'", "''") & "' WHERE byt_PersNr = 3", oDB.Conn)
        Catch ex As Exception
            Fehler(ex)
        End Try
        Personen = Nothing
    End Sub

    ''' <summary>
    ''' Returns the number of contracts owned by the person plus the number of VermVerb rows they
    ''' own that have jn__Vermoegen set, so zero means neither. PersNr is untyped and is compared by
    ''' value in the Select Case.
    ''' </summary>
    Public Function HatPersonVertragEigentum(ByVal PersNr) As Integer
        Dim AnzVert As Integer = 0
        Dim Ergebnis As Integer = 0
        Dim SQLVertrag As String = ""
        Dim SQLVerm As String = ""
        ' Owner number 3 means joint ownership. Persons 1 and 2 also count entries owned by 3, and
        ' 3 counts entries of 1, 2 or 3. Person 1 with two contracts of owner 1, one of owner 3
        ' and one asset of owner 3 gives 3 + 1 = 4.
        Select Case PersNr
            Case 1
                SQLVertrag = "SELECT count(*) FROM Vertrag WHERE byt_Vertragseigner=1 OR byt_Vertragseigner=3"
                SQLVerm = "SELECT count(*) FROM VermVerb WHERE (byt_Eigentuemer=1 OR byt_Eigentuemer=3)  AND jn__Vermoegen = True"
            Case 2
                SQLVertrag = "SELECT count(*) FROM Vertrag WHERE byt_Vertragseigner=2 OR byt_Vertragseigner=3"
                SQLVerm = "SELECT count(*) FROM VermVerb WHERE (byt_Eigentuemer=2 OR byt_Eigentuemer=3)  AND jn__Vermoegen = True"
            Case 3
                SQLVertrag = "SELECT count(*) FROM Vertrag WHERE byt_Vertragseigner=1 OR byt_Vertragseigner=2 OR byt_Vertragseigner=3"
                SQLVerm = "SELECT count(*) FROM VermVerb WHERE (byt_Eigentuemer=1 OR byt_Eigentuemer=2 OR byt_Eigentuemer=3)  AND jn__Vermoegen = True"
            ' Numbers 4 to 9 match only their own entries. The number is concatenated into the SQL
            ' text as is.
            Case 4 To 9
                SQLVertrag = "SELECT count(*) FROM Vertrag WHERE byt_Vertragseigner = " & PersNr.ToString
                SQLVerm = "SELECT count(*) FROM VermVerb WHERE byt_Eigentuemer = " & PersNr.ToString & " AND jn__Vermoegen = True"
        End Select


        ' Both counts are fetched with DB_Scalar on the shared connection and summed into
        ' Ergebnis.
        AnzVert = DB_Scalar(SQLVertrag, oDB.Conn)
        Ergebnis += AnzVert

        AnzVert = DB_Scalar(SQLVerm, oDB.Conn)
        Ergebnis += AnzVert

        Return Ergebnis

    End Function
End Class
