' Holds one row of the Aktien table in memory and moves it to and from the database over the
' shared connection M_Prog.oDB.Conn. Reading needs a non-empty ID, either set beforehand or passed
' to the overload. It replaces every field, and a NULL column becomes the same default the field
' starts with. Saving takes a change kind: "n" inserts under a newly generated ID, "ä" updates by
' ID, and "l" deletes by ID. If the caller passes a transaction, it also owns opening and closing
' the connection. An affected-row count other than one is shown and logged, not thrown.
Imports System.Data.OleDb

Public Class cAktien

#Region "Eigenschaften"
    ''' <summary>
    ''' Primary key, where Guid.Empty means unknown: reading is then skipped and saving with "ä" or
    ''' "l" throws. Saving with "n" replaces it with a new Guid.
    ''' </summary>
    Private _ID As Guid
    Public Property ID() As Guid
        Get
            Return _ID
        End Get
        Set(ByVal Value As Guid)
            _ID = Value
        End Set
    End Property
    Private _Gruppe As Guid
    Public Property Gruppe() As Guid
        Get
            Return _Gruppe
        End Get
        Set(ByVal Value As Guid)
            _Gruppe = Value
        End Set
    End Property
    ''' <summary>
    ''' String fields start as "" rather than Nothing, and NULL text columns are read back as "".
    ''' </summary>
    Private _ISIN As String = ""
    Public Property ISIN() As String
        Get
            Return _ISIN
        End Get
        Set(ByVal Value As String)
            _ISIN = Value
        End Set
    End Property
    Private _Kuerzel As String = ""
    Public Property Kuerzel() As String
        Get
            Return _Kuerzel
        End Get
        Set(ByVal Value As String)
            _Kuerzel = Value
        End Set
    End Property
    ''' <summary>
    ''' Double.MinValue marks a missing number, both for a new object and when the column is NULL on
    ''' read, so loaded and fresh objects look the same for missing data.
    ''' </summary>
    Private _Stueck As Double = Double.MinValue
    Public Property Stueck() As Double
        Get
            Return _Stueck
        End Get
        Set(ByVal Value As Double)
            _Stueck = Value
        End Set
    End Property
    Private _Bezeichnung As String = ""
    Public Property Bezeichnung() As String
        Get
            Return _Bezeichnung
        End Get
        Set(ByVal Value As String)
            _Bezeichnung = Value
        End Set
    End Property
    Private _Kurs As Double = Double.MinValue
    Public Property Kurs() As Double
        Get
            Return _Kurs
        End Get
        Set(ByVal Value As Double)
            _Kurs = Value
        End Set
    End Property
    Private _Kurswert As Double = Double.MinValue
    Public Property Kurswert() As Double
        Get
            Return _Kurswert
        End Get
        Set(ByVal Value As Double)
            _Kurswert = Value
        End Set
    End Property
    ''' <summary>
    ''' 255 marks an unset byte code, both initially and when the byt_ column is NULL on read.
    ''' </summary>
    Private _Art As Byte = 255
    Public Property Art() As Byte
        Get
            Return _Art
        End Get
        Set(ByVal Value As Byte)
            _Art = Value
        End Set
    End Property
    Private _Art2 As Byte = 255
    Public Property Art2() As Byte
        Get
            Return _Art2
        End Get
        Set(ByVal Value As Byte)
            _Art2 = Value
        End Set
    End Property
    Private _Land As Byte = 255
    Public Property Land() As Byte
        Get
            Return _Land
        End Get
        Set(ByVal Value As Byte)
            _Land = Value
        End Set
    End Property
    Private _Branche As Byte = 255
    Public Property Branche() As Byte
        Get
            Return _Branche
        End Get
        Set(ByVal Value As Byte)
            _Branche = Value
        End Set
    End Property
    Private _Ertragsverwendung As Byte = 255
    Public Property Ertragsverwendung() As Byte
        Get
            Return _Ertragsverwendung
        End Get
        Set(ByVal Value As Byte)
            _Ertragsverwendung = Value
        End Set
    End Property
    Private _Rating As Byte = 255
    Public Property Rating() As Byte
        Get
            Return _Rating
        End Get
        Set(ByVal Value As Byte)
            _Rating = Value
        End Set
    End Property
    Private _Ziel As Byte = 255
    Public Property Ziel() As Byte
        Get
            Return _Ziel
        End Get
        Set(ByVal Value As Byte)
            _Ziel = Value
        End Set
    End Property
    Private _Bemerkungen As String = ""
    Public Property Bemerkungen() As String
        Get
            Return _Bemerkungen
        End Get
        Set(ByVal Value As String)
            _Bemerkungen = Value
        End Set
    End Property
#End Region '// Eigenschaften

#Region "DatenLesenAusDB"
    '#########################################################################################################
    '################################################## DatenLesen ###########################################
    '#########################################################################################################
    ''' <summary>Daten lesen. ID muss schon vorgegeben sein. Es wird nur ein Datensatz gelesen.</summary>
    Public Sub DatenLesenAusDB()
        ' Uses whatever _ID already holds, for example after a save with "n" has set it.
        DatenLesenAusDB1()
    End Sub
    ''' <summary>Daten lesen. Es wird nur ein Datensatz (ID) gelesen.</summary>
    Public Sub DatenLesenAusDB(ByVal ID As Guid)
        ' The key is replaced before loading. If no row matches, this new key stays but every
        ' other field keeps its old value.
        _ID = ID

        DatenLesenAusDB1()
    End Sub
    ''' <summary>Daten lesen. Es wird ein Datensatz (ID) gelesen.</summary>
    Private Sub DatenLesenAusDB1()
        ' An empty key returns silently and leaves all fields untouched.
        If _ID = Guid.Empty Then Exit Sub

        Dim sql As String = "SELECT * FROM Aktien WHERE ID = @ID"

        ' The shared connection is opened and closed here, so it is expected to be closed on
        ' entry.
        Dim cmd As New OleDbCommand(sql, M_Prog.oDB.Conn)
        Dim param As New OleDbParameter("@ID", OleDbType.Guid)

        Dim MyDataReader As OleDbDataReader = Nothing

        param.Direction = ParameterDirection.Input
        param.Value = _ID

        cmd.Parameters.Add(param)

        Try
            M_Prog.oDB.Conn.Open()

            ' SingleRow because the key selects at most one record.
            MyDataReader = cmd.ExecuteReader(CommandBehavior.SingleRow)
            If MyDataReader.HasRows Then
                MyDataReader.Read()

                ' Each column is tested for DBNull first, because assigning DBNull to a typed
                ' field fails. The Object from Item is converted implicitly to the field's type.
                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("ID__Gruppe")) Then
                    _Gruppe = MyDataReader.Item("ID__Gruppe")
                Else
                    _Gruppe = Guid.Empty
                End If

                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("txt_ISIN")) Then
                    _ISIN = MyDataReader.Item("txt_ISIN")
                Else
                    _ISIN = ""
                End If

                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("txt_Kuerzel")) Then
                    _Kuerzel = MyDataReader.Item("txt_Kuerzel")
                Else
                    _Kuerzel = ""
                End If

                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("dbl_Stueck")) Then
                    _Stueck = MyDataReader.Item("dbl_Stueck")
                Else
                    _Stueck = Double.MinValue
                End If

                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("txt_Bezeichnung")) Then
                    _Bezeichnung = MyDataReader.Item("txt_Bezeichnung")
                Else
                    _Bezeichnung = ""
                End If

                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("dbl_Kurs")) Then
                    _Kurs = MyDataReader.Item("dbl_Kurs")
                Else
                    _Kurs = Double.MinValue
                End If

                ' The save below binds this column as Currency, while the field holds a Double, so
                ' the value is converted on assignment.
                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("wae_Kurswert")) Then
                    _Kurswert = MyDataReader.Item("wae_Kurswert")
                Else
                    _Kurswert = Double.MinValue
                End If

                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("byt_Art")) Then
                    _Art = MyDataReader.Item("byt_Art")
                Else
                    _Art = 255
                End If

                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("byt_Art2")) Then
                    _Art2 = MyDataReader.Item("byt_Art2")
                Else
                    _Art2 = 255
                End If

                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("byt_Land")) Then
                    _Land = MyDataReader.Item("byt_Land")
                Else
                    _Land = 255
                End If

                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("byt_Branche")) Then
                    _Branche = MyDataReader.Item("byt_Branche")
                Else
                    _Branche = 255
                End If

                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("byt_Ertragsverwendung")) Then
                    _Ertragsverwendung = MyDataReader.Item("byt_Ertragsverwendung")
                Else
                    _Ertragsverwendung = 255
                End If

                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("byt_Rating")) Then
                    _Rating = MyDataReader.Item("byt_Rating")
                Else
                    _Rating = 255
                End If

                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("byt_Ziel")) Then
                    _Ziel = MyDataReader.Item("byt_Ziel")
                Else
                    _Ziel = 255
                End If

                If Not MyDataReader.IsDBNull(MyDataReader.GetOrdinal("txt_Bemerkungen")) Then
                    _Bemerkungen = MyDataReader.Item("txt_Bemerkungen")
                Else
                    _Bemerkungen = ""
                End If

            End If

        Catch ex As Exception
            ' Exceptions are passed to Class_Fehler.Fehler and not rethrown, so a caller sees no
            ' difference between a failed read and a missing row.
            Class_Fehler.Fehler(ex, "cAktien > DatenLesenAusDB")

        Finally
            ' Runs after success, a missing row or an error alike, so the connection is always
            ' closed again on leaving.
            M_Prog.oDB.Conn.Close()
            If MyDataReader IsNot Nothing Then MyDataReader.Close()

        End Try

    End Sub
#End Region '// DatenLesenAusDB

#Region "DatenSpeichernInDB"
    '#########################################################################################################
    '################################################## DatenSpeichern #######################################
    '#########################################################################################################
    ''' <summary>Daten speichern. Es wird nur ein Datensatz (ID) gespeichert.</summary>
    Public Sub DatenSpeichernInDB(ByVal Aenderart As String, ByVal TR As OleDb.OleDbTransaction)
        ' For use inside a caller's transaction: the connection must already be open and belong to
        ' TR, and this path neither opens nor closes it.
        _DatenSpeichernInDB1(Aenderart, TR, True)
    End Sub
    ''' <summary>Daten speichern. Es wird nur ein Datensatz (ID) gespeichert.</summary>
    Public Sub DatenSpeichernInDB(ByVal Aenderart As String)
        ' Stand-alone save that opens and closes the connection itself.
        _DatenSpeichernInDB1(Aenderart, Nothing, False)
    End Sub
    ''' <summary>Daten speichern. </summary>
    Private Sub _DatenSpeichernInDB1(ByVal Aenderart As String, ByVal TR As OleDb.OleDbTransaction, ByVal MitTR As Boolean)
        ' N is 1 only when the kind is not "n" and the key is empty. For example, "ä" with
        ' Guid.Empty gives 1 and throws, while "n" with any key gives 0.
        Dim N As Integer = If(Aenderart = "n" OrElse Not _ID.Equals(Guid.Empty), 0, 1)

        If N = 1 Then Throw New ArgumentException("cAktien > _DatenSpeichernInDB1 > ID=empty")

        Dim sql As String = " "
        ' Only "n", "ä" and "l" pick a statement. Their lists of placeholders decide the order in
        ' which parameters are added below.
        If Aenderart = "n" Then
            sql = "INSERT INTO Aktien (ID, ID__Gruppe, txt_ISIN, txt_Kuerzel, dbl_Stueck, txt_Bezeichnung, dbl_Kurs, wae_Kurswert, byt_Art, byt_Art2, byt_Land, byt_Branche, byt_Ertragsverwendung, byt_Rating, byt_Ziel, txt_Bemerkungen) VALUES (@ID, @Gruppe, @ISIN, @Kuerzel, @Stueck, @Bezeichnung, @Kurs, @Kurswert, @Art, @Art2, @Land, @Branche, @Ertragsverwendung, @Rating, @Ziel, @Bemerkungen)"
        End If
        If Aenderart = "ä" Then
            sql = "UPDATE Aktien SET ID__Gruppe = @Gruppe, txt_ISIN = @ISIN, txt_Kuerzel = @Kuerzel, dbl_Stueck = @Stueck, txt_Bezeichnung = @Bezeichnung, dbl_Kurs = @Kurs, wae_Kurswert = @Kurswert, byt_Art = @Art, byt_Art2 = @Art2, byt_Land = @Land, byt_Branche = @Branche, byt_Ertragsverwendung = @Ertragsverwendung, byt_Rating = @Rating, byt_Ziel = @Ziel, txt_Bemerkungen = @Bemerkungen WHERE ID = @ID"
        End If
        If Aenderart = "l" Then
            sql = "DELETE FROM Aktien WHERE ID = @ID"
        End If

        Dim cmd As New OleDbCommand(sql, M_Prog.oDB.Conn)
        If MitTR Then
            cmd.Transaction = TR
        End If

        With cmd.Parameters
            ' OleDb binds parameters by position, not by name, so the order of Add calls must
            ' follow the placeholders. For "n", @ID is added first, matching the first VALUES
            ' slot. For "ä", it is added last, matching the trailing WHERE ID = @ID. For "l", it
            ' is the only parameter.
            If Aenderart <> "l" Then
                'Primary-Key
                If Aenderart = "n" Then
                    '// Neuen Guid generieren
                    ID = System.Guid.NewGuid
                    '// Speicher reservieren und Wert zuweisen
                    .Add("@ID", OleDbType.Guid).Value = ID
                End If

                ' The thirteen data values are bound in the same column order as both the INSERT
                ' and the UPDATE statements.
                .Add("@Gruppe", OleDbType.Guid).Value = Service.VorN(_Gruppe)
                .Add("@ISIN", OleDbType.VarChar).Value = Service.VorN(_ISIN)
                .Add("@Kuerzel", OleDbType.VarChar).Value = Service.VorN(_Kuerzel)
                .Add("@Stueck", OleDbType.Double).Value = Service.VorN(_Stueck)
                .Add("@Bezeichnung", OleDbType.VarChar).Value = Service.VorN(_Bezeichnung)
                .Add("@Kurs", OleDbType.Double).Value = Service.VorN(_Kurs)
                ' Kurswert is held as a Double but bound as Currency, matching the wae_ column
                ' prefix.
                .Add("@Kurswert", OleDbType.Currency).Value = Service.VorN(_Kurswert)
                .Add("@Art", OleDbType.UnsignedTinyInt).Value = Service.VorN(_Art)
                .Add("@Art2", OleDbType.UnsignedTinyInt).Value = Service.VorN(_Art2)
                .Add("@Land", OleDbType.UnsignedTinyInt).Value = Service.VorN(_Land)
                .Add("@Branche", OleDbType.UnsignedTinyInt).Value = Service.VorN(_Branche)
                .Add("@Ertragsverwendung", OleDbType.UnsignedTinyInt).Value = Service.VorN(_Ertragsverwendung)
                .Add("@Rating", OleDbType.UnsignedTinyInt).Value = Service.VorN(_Rating)
                .Add("@Ziel", OleDbType.UnsignedTinyInt).Value = Service.VorN(_Ziel)
                .Add("@Bemerkungen", OleDbType.VarChar).Value = Service.VorN(_Bemerkungen)

                If Aenderart = "ä" Then
                    .Add("@ID", OleDbType.Guid).Value = ID
                End If
            Else
                .Add("@ID", OleDbType.Guid).Value = ID
            End If
        End With

        ' The connection is opened outside the Try block, so a failed Open reaches the caller
        ' without running the Finally block.
        If Not MitTR Then
            M_Prog.oDB.Conn.Open()
        End If

        Try
            ' Exceptions from execution are not caught here and propagate to the caller. A caller
            ' holding a transaction decides whether to roll back.
            Dim zahl As Integer = cmd.ExecuteNonQuery()

            ' Exactly one row is expected. For example, an "ä" or "l" whose ID matches no row
            ' returns 0: this is shown to the user and logged, but the method still returns
            ' normally.
            If Not zahl = 1 Then
                MessageBox.Show(zahl.ToString & " Datensätze geändert/aufgenommen/gelöscht in cAktien." & vbNewLine & "Bitte informieren Sie den Softwaresupport.", "Es ist ein Fehler aufgetreten.")
                Class_Fehler.SchreibeInFehlerdatei(zahl.ToString & " Datensätze geändert/aufgenommen/gelöscht" & vbNewLine & "cAktien" & vbNewLine & "ID: " & _ID.ToString)
            End If

        Finally
            ' Closes only what this method opened, leaving a caller's transactional connection
            ' open.
            If Not MitTR Then
                M_Prog.oDB.Conn.Close()
            End If
        End Try

    End Sub
#End Region '// DatenSpeichernInDB

End Class
