''' <summary>
''' Two parallel lookup classes find a security in the database file "vbdaten.mdb" and hand its data
''' back to the caller through ByRef parameters. The first use of either lookup method runs DBINIT,
''' which initialises the shared odbWP access object; every later call reuses it. A direct lookup
''' queries by ISIN or WKN, opens the connection, reads one row and closes the connection again. The
''' dialog variant passes the same access object to Form_WPSuche and copies the user's choice. The
''' fund class reads table Fonds and returns a currency; the XETRA class reads table WP and returns
''' Kuerzel.
''' </summary>
Public Class Class_WP_FONDS_DB


    Private odbWP As vermoegensbilanz.DB.Class_DB_Access
    ''' <summary>
    ''' Stays False after a failed DBINIT, so each later call retries the initialisation and shows
    ''' the error box again.
    ''' </summary>
    Private DBok As Boolean

    Sub New()
        odbWP = New vermoegensbilanz.DB.Class_DB_Access
        DBok = False
    End Sub

    ''' <summary>
    ''' A nonzero return from InitDBnurLesen counts as failure, and the text from HatFehler is shown
    ''' above the fixed message.
    ''' </summary>
    Private Sub DBINIT()

        If odbWP.InitDBnurLesen("vbdaten.mdb", oDBank.DBPfad, "") <> 0 Then
            MessageBox.Show(odbWP.HatFehler & vbCrLf & vbCrLf & "Die Wertpapierdatenbank steht nicht zur Verfügung.", "Es ist ein Fehler aufgetreten", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DBok = False
            Exit Sub
        End If
        DBok = True


    End Sub

    ''' <summary>
    ''' Output parameters are overwritten only for non-null columns, so callers keep their own
    ''' values for missing fields; on no match it returns False, but WKN and ISIN come back trimmed.
    ''' </summary>
    Function WPinWPDatenbankSuchen(ByRef ISIN As String, ByRef WKN As String, ByRef Bezeichnung As String, ByRef Waehrung As String) As Boolean

        Dim oleWPCmd As System.Data.OleDb.OleDbCommand
        Dim oleRead As OleDb.OleDbDataReader
        Dim sSQL As String
        Dim bIstinWPDB As Boolean
        bIstinWPDB = False

        If Not DBok Then DBINIT()

        'Prüfun, ob Wertpapier in der WP-Datenbank steht
        If Not DBok Then Return False

        WKN = Trim(WKN)
        ISIN = Trim(ISIN)

        ' Trimming runs first, so input made only of blanks also ends here.
        If WKN = "" And ISIN = "" Then
            MessageBox.Show("Eine ISIN und keine WKN übergeben.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Try

            sSQL = ""
            If WKN <> "" Then sSQL = "SELECT Bezeichnung, WKN, ISIN, waehrung FROM Fonds WHERE WKN = ?"
            ' This assignment overwrites the WKN query, so when both values are given the lookup
            ' goes by ISIN alone.
            If ISIN <> "" Then sSQL = "SELECT Bezeichnung, WKN, ISIN, Waehrung FROM Fonds WHERE ISIN = ?"
            oleWPCmd = New OleDb.OleDbCommand(sSQL, odbWP.Conn)
            If ISIN <> "" Then
                ' OLE DB binds parameters by position to the single "?", so the name given here
                ' does not select the column.
                oleWPCmd.Parameters.AddWithValue("@ISIN", ISIN)
            Else
                oleWPCmd.Parameters.AddWithValue("@WKN", WKN)
            End If
            ' Opening only when needed keeps a connection opened elsewhere on odbWP from raising
            ' an error here.
            If odbWP.Conn.State <> ConnectionState.Open Then
                odbWP.Conn.Open()
            End If

            ' SingleRow means only the first match is read; further rows with the same key are
            ' ignored.
            oleRead = oleWPCmd.ExecuteReader(CommandBehavior.SingleRow)

            If oleRead.HasRows Then
                oleRead.Read()
                If Not oleRead.IsDBNull(oleRead.GetOrdinal("Bezeichnung")) Then
                    Bezeichnung = oleRead.Item("Bezeichnung")
                    ' Caps the name at 50 characters, e.g. a 60-character name is cut to its first
                    ' 50.
                    Bezeichnung = Left(Bezeichnung, 50)
                End If
                If Not oleRead.IsDBNull(oleRead.GetOrdinal("WKN")) Then
                    ' A nine-character value padded with "000" is shortened: "000123456" becomes
                    ' "123456" via Mid from position 4; any other length or prefix is kept as
                    ' stored.
                    If oleRead.Item("WKN").Length = 9 And oleRead.Item("WKN").StartsWith("000") Then
                        WKN = Mid(oleRead.Item("WKN"), 4)
                    Else
                        WKN = oleRead.Item("WKN")
                    End If

                End If
                If Not oleRead.IsDBNull(oleRead.GetOrdinal("ISIN")) Then ISIN = Trim(oleRead.Item("ISIN"))
                If Not oleRead.IsDBNull(oleRead.GetOrdinal("Waehrung")) Then Waehrung = oleRead.Item("Waehrung")


                bIstinWPDB = True

            End If

            oleRead.Close()
            If odbWP.Conn.State = ConnectionState.Open Then
                odbWP.Conn.Close()
            End If

            oleWPCmd.Dispose()
            WPinWPDatenbankSuchen = bIstinWPDB

        Catch ex As Exception
            ' Any database error is passed to Class_Fehler.Fehler and reported to the caller as
            ' not found.
            Class_Fehler.Fehler(ex)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The caller's values are ignored on input; all four outputs are set only when the dialog
    ''' reports "ok", otherwise they are left untouched.
    ''' </summary>
    Function WPinWPDatenbankSuchen_Mit_Dialog(ByRef ISIN As String, ByRef WKN As String, ByRef Bezeichnung As String, ByRef Waehrung As String) As Boolean

        Dim frmWPSuche As Form_WPSuche

        If Not DBok Then DBINIT()

        'Prüfun, ob Wertpapier in der WP-Datenbank steht
        If Not DBok Then
            Return False
        End If

        ' The dialog searches through this class's own odbWP, so DBINIT must have succeeded first.
        frmWPSuche = New Form_WPSuche(odbWP, 2)
        frmWPSuche.ShowDialog()

        If frmWPSuche.Result = "ok" Then
            Bezeichnung = frmWPSuche.Bezeichnung
            ISIN = Trim(frmWPSuche.ISIN)
            ' The same nine-character "000" stripping as in the direct lookup keeps both paths
            ' returning the same WKN form.
            If frmWPSuche.WKN.Length = 9 And frmWPSuche.WKN.StartsWith("000") Then
                WKN = Mid(frmWPSuche.WKN, 4)
            Else
                WKN = frmWPSuche.WKN
            End If

            Waehrung = frmWPSuche.Waehrung
            ' Both branches close and dispose the form, so no dialog stays alive after the call.
            frmWPSuche.Close()
            frmWPSuche.Dispose()
            Return True
        Else
            frmWPSuche.Close()
            frmWPSuche.Dispose()
            Return False
        End If

    End Function

End Class

''' <summary>
''' Mirrors the fund class step for step; only the table, the fourth output (Kuerzel) and the dialog
''' argument differ.
''' </summary>
Public Class Class_WP_XETRA_DB

    ''' <summary>
    ''' Separate from the fund class's odbWP, so each class initialises its own access object.
    ''' </summary>
    Private odbWP As vermoegensbilanz.DB.Class_DB_Access
    Private DBok As Boolean

    Sub New()
        odbWP = New vermoegensbilanz.DB.Class_DB_Access
        DBok = False
    End Sub

    Private Sub DBINIT()

        If odbWP.InitDBnurLesen("vbdaten.mdb", oDBank.DBPfad, "") <> 0 Then
            MessageBox.Show(odbWP.HatFehler & vbCrLf & vbCrLf & "Die Wertpapierdatenbank steht nicht zur Verfügung.", "Es ist ein Fehler aufgetreten", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DBok = False
            Exit Sub
        End If
        DBok = True


    End Sub

    Function WPinWPDatenbankSuchen(ByRef ISIN As String, ByRef WKN As String, ByRef Bezeichnung As String, ByRef Kuerzel As String) As Boolean

        Dim oleWPCmd As System.Data.OleDb.OleDbCommand
        Dim oleRead As OleDb.OleDbDataReader
        Dim sSQL As String
        Dim bIstinWPDB As Boolean
        bIstinWPDB = False

        If Not DBok Then DBINIT()

        'Prüfun, ob Wertpapier in der WP-Datenbank steht
        If Not DBok Then Return False

        WKN = Trim(WKN)
        ISIN = Trim(ISIN)

        If WKN = "" And ISIN = "" Then
            MessageBox.Show("Eine ISIN und keine WKN übergeben.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        Try

            sSQL = ""
            If WKN <> "" Then sSQL = "SELECT Bezeichnung, WKN, ISIN, Kuerzel FROM WP WHERE WKN = ?"
            ' As in the fund lookup, a non-empty ISIN replaces the WKN query.
            If ISIN <> "" Then sSQL = "SELECT Bezeichnung, WKN, ISIN, Kuerzel FROM WP WHERE ISIN = ?"
            oleWPCmd = New OleDb.OleDbCommand(sSQL, odbWP.Conn)
            If ISIN <> "" Then
                oleWPCmd.Parameters.AddWithValue("@ISIN", ISIN)
            Else
                oleWPCmd.Parameters.AddWithValue("@WKN", WKN)
            End If
            If odbWP.Conn.State <> ConnectionState.Open Then
                odbWP.Conn.Open()
            End If

            oleRead = oleWPCmd.ExecuteReader(CommandBehavior.SingleRow)

            If oleRead.HasRows Then
                oleRead.Read()
                If Not oleRead.IsDBNull(oleRead.GetOrdinal("Bezeichnung")) Then
                    Bezeichnung = oleRead.Item("Bezeichnung")
                    Bezeichnung = Left(Bezeichnung, 50)
                End If
                If Not oleRead.IsDBNull(oleRead.GetOrdinal("WKN")) Then
                    ' "000123456" again becomes "123456"; shorter values are returned unchanged.
                    If oleRead.Item("WKN").Length = 9 And oleRead.Item("WKN").StartsWith("000") Then
                        WKN = Mid(oleRead.Item("WKN"), 4)
                    Else
                        WKN = oleRead.Item("WKN")
                    End If

                End If
                If Not oleRead.IsDBNull(oleRead.GetOrdinal("ISIN")) Then ISIN = Trim(oleRead.Item("ISIN"))
                ' Kuerzel keeps the caller's value when the column is null.
                If Not oleRead.IsDBNull(oleRead.GetOrdinal("Kuerzel")) Then Kuerzel = oleRead.Item("Kuerzel")


                bIstinWPDB = True

            End If

            oleRead.Close()
            If odbWP.Conn.State = ConnectionState.Open Then
                odbWP.Conn.Close()
            End If

            oleWPCmd.Dispose()
            WPinWPDatenbankSuchen = bIstinWPDB

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
            Return False
        End Try

    End Function

    Function WPinWPDatenbankSuchen_Mit_Dialog(ByRef ISIN As String, ByRef WKN As String, ByRef Bezeichnung As String, ByRef Kuerzel As String) As Boolean

        Dim frmWPSuche As Form_WPSuche

        If Not DBok Then DBINIT()

        'Prüfun, ob Wertpapier in der WP-Datenbank steht
        If Not DBok Then
            Return False
        End If

        ' Passes 1 where the fund class passes 2; the form's Kuerzel property is read instead of
        ' Waehrung.
        frmWPSuche = New Form_WPSuche(odbWP, 1)
        frmWPSuche.ShowDialog()

        If frmWPSuche.Result = "ok" Then
            Bezeichnung = frmWPSuche.Bezeichnung
            ISIN = Trim(frmWPSuche.ISIN)
            If frmWPSuche.WKN.Length = 9 And frmWPSuche.WKN.StartsWith("000") Then
                WKN = Mid(frmWPSuche.WKN, 4)
            Else
                WKN = frmWPSuche.WKN
            End If

            Kuerzel = frmWPSuche.Kuerzel
            frmWPSuche.Close()
            frmWPSuche.Dispose()
            Return True
        Else
            frmWPSuche.Close()
            frmWPSuche.Dispose()
            Return False
        End If

    End Function


End Class
