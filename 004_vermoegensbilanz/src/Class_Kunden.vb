' Loads, saves and reports customers, each paired with a person record held in oKunden and
' oPersonen. Projektdaten_Laden fills both objects from the database according to the edit mode.
' Projektdaten_Speichern writes whatever the two objects currently hold inside one transaction on
' the shared connection oDB.Conn, so callers load or fill them first. Report_Kunden loads a report
' layout and binds it to the customer list that Get_Kundendaten builds for the active user.
Option Strict Off
Option Explicit On 
Imports System.Windows.Forms
Imports System.Data
Imports System
Imports System.IO
Imports DevExpress.XtraReports.UI

Public Class Class_Kunden
	
	Public oKunden As New cKunden
    Public oPersonen As New cPersonen
    Private _AenderArt As eAenderArt
    Private _ID_Kunde As System.Guid
    Private _ID_Person As System.Guid

    Public ReadOnly Property ID_Kunde() As System.Guid
        Get
            Return _ID_Kunde
        End Get
    End Property

    ''' <summary>
    ''' In Neu mode an empty id_Kunde leaves both objects unread, and a customer ID with an empty
    ''' person ID reads only the customer. In every other mode the person is read first and its
    ''' idKunden picks the customer, so the id_Kunde passed in is overwritten.
    ''' </summary>
    Friend Sub Projektdaten_Laden(ByVal AenderArt As eAenderArt, ByVal ID_Person As Guid, ByVal id_Kunde As System.Guid)

        _AenderArt = AenderArt
        _ID_Person = ID_Person
        _ID_Kunde = id_Kunde

        If AenderArt = eAenderArt.Neu Then

            If id_Kunde = Guid.Empty Then
                Exit Sub
            Else
                oKunden.ID = id_Kunde
                oKunden.DatenLesenAusDB(_ID_Kunde)

                If ID_Person = Guid.Empty Then
                    Exit Sub
                Else
                    oPersonen.DatenLesenAusDB(_ID_Person)
                End If

            End If

        End If

        If AenderArt <> eAenderArt.Neu Then
            oPersonen.DatenLesenAusDB(_ID_Person)
            _ID_Kunde = oPersonen.idKunden
            oKunden.DatenLesenAusDB(_ID_Kunde)

        End If

    End Sub

    ''' <summary>
    ''' Art picks the variant. For Neu, 1 inserts customer and person, while any other value updates
    ''' the existing customer and inserts a new person under it. For Loeschen, 2 deletes customer
    ''' and person, while any other value deletes only the person. Aendern ignores Art.
    ''' </summary>
    Friend Sub Projektdaten_Speichern(ByVal AenderArt As eAenderArt, ByVal Art As Byte)
        Dim Trans As OleDb.OleDbTransaction
        Dim ex As System.Exception

        oDB.Conn.Open()

        Trans = oDB.Conn.BeginTransaction()


        Try
            If AenderArt = eAenderArt.Neu Then

                If Art = 1 Then

                    oKunden.DatenSpeichernInDB(eAenderArt.Neu, Trans)
                    ' The person takes the customer's ID after the customer is saved, so the new
                    ' person row points at that customer.
                    oPersonen.idKunden = oKunden.ID
                    _ID_Kunde = oKunden.ID
                    oPersonen.DatenSpeichernInDB(eAenderArt.Neu, Trans)

                Else
                    oKunden.DatenSpeichernInDB(eAenderArt.Aendern, Trans)
                    oPersonen.idKunden = oKunden.ID
                    oPersonen.DatenSpeichernInDB(eAenderArt.Neu, Trans)


                End If
            End If

            If AenderArt = eAenderArt.Aendern Then
                oKunden.DatenSpeichernInDB(AenderArt, Trans)
                oPersonen.DatenSpeichernInDB(AenderArt, Trans)
            End If

            If AenderArt = eAenderArt.Loeschen Then

                If Art = 2 Then

                    oKunden.DatenSpeichernInDB(AenderArt, Trans)
                    MsgBox("todo")
                    oPersonen.DatenSpeichernInDB(AenderArt, Trans)
                Else
                    oPersonen.DatenSpeichernInDB(AenderArt, Trans)

                End If
            End If

            ' The connection is closed only after the commit, so both records are written
            ' together.
            Trans.Commit()
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If

        Catch ex
            ' The error is reported and passed on to the caller.
            Class_Fehler.Fehler(ex, "class_Kunden > Projektdaten_Speichern")
            ' Rolling back discards whichever of the two writes already ran before the error.
            Trans.Rollback()
            If oDB.Conn.State <> ConnectionState.Closed Then
                oDB.Conn.Close()
            End If
            Throw

        End Try

    End Sub
	
	''' <summary>
	''' A chef sees every customer, and any other Betreuer sees only customers assigned to them, to
	''' the IDs in VertreterIDString, to the empty GUID, or to no one. Only persons with byt_PersNr
	''' 1 are joined.
	''' </summary>
	Private Function Get_Kundendaten() As DataTable
        Dim oTable As New Class_DBTabelleZumAnzeigen("Kunden", oDB.Conn)
        Dim SQLstring As String

		If ActiveBetreuer Then
			
			If ActiveChef Then
				SQLstring = " SELECT   Kunden.*, Personen.*, Benutzer.txt_Name + ' ' + Benutzer.txt_Vorname AS Betreuer " & " FROM ((Kunden INNER JOIN  Personen ON Kunden.ID = Personen.ID__idKunden) LEFT OUTER JOIN " & " Benutzer ON Kunden.id__idBetreuer = Benutzer.ID) " & " WHERE        (Personen.byt_PersNr = 1) " & " ORDER BY Kunden.txt_name "
			Else
                Dim oBenutzer As New Class_Benutzer
                Dim s As String

                ' s is placed straight after the active-user condition inside the parentheses, so
                ' it must be empty or start with its own OR terms.
                s = oBenutzer.VertreterIDString
                oBenutzer = Nothing

                SQLstring = " SELECT   Kunden.*, Personen.*, Benutzer.txt_Name + ' ' + Benutzer.txt_Vorname AS Betreuer " & " FROM ((Kunden INNER JOIN  Personen ON Kunden.ID = Personen.ID__idKunden) LEFT OUTER JOIN " & " Benutzer ON Kunden.id__idBetreuer = Benutzer.ID) " & _
                                                                    " WHERE  (Personen.byt_PersNr = 1)  AND  (Kunden.id__idBetreuer={Guid {" & ActiveBenutzerID.ToString() & "}} " & s & " OR Kunden.id__idBetreuer={Guid {" & Guid.Empty.ToString() & "}} OR Kunden.id__idBetreuer IS NULL ) ORDER BY Kunden.txt_name "
            End If
			Else
				' The 1=2 condition returns no rows but the same columns, so a report bound to the
				' result still finds its fields.
				SQLstring = " SELECT   Kunden.*, Personen.*, Benutzer.txt_Name + ' ' + Benutzer.txt_Vorname AS Betreuer " & " FROM ((Kunden INNER JOIN  Personen ON Kunden.ID = Personen.ID__idKunden) LEFT OUTER JOIN " & " Benutzer ON Kunden.id__idBetreuer = Benutzer.ID) " & " WHERE (Personen.byt_PersNr = 250) AND 1=2 "
		End If
		
		oTable.DT_aus_DB_fuellen(SQLstring)
		
		Get_Kundendaten = oTable.Get_DT
		
	End Function
	
	''' <summary>
	''' b1Designer2Einzel 1 opens the report designer and 2 opens the print preview; any other value
	''' builds the report and shows nothing.
	''' </summary>
	Public Sub Report_Kunden(ByVal b1Designer2Einzel As Byte)
		Dim sFileName As String = ""
        Dim frmWaiting As Form_warten
		Dim oXtrareportKunden As XtraReport
		
        sFileName = "XRKunden.repx"
		
		frmWaiting = New Form_warten("Vorschau wird erstellt ...", True)
		
		frmWaiting.Show()
		frmWaiting.Refresh()

        oXtrareportKunden = New XtraReport() With {.FilterString = ""}

        oXtrareportKunden.LoadLayout(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sFileName))
        oXtrareportKunden.DataSource = Get_Kundendaten

        DevExpress.XtraReports.UI.XtraReport.FromFile(System.IO.Path.Combine(My.Application.Info.DirectoryPath, sFileName), True)
        Class_Report.StandardReportParameter(oXtrareportKunden)
        Class_Report.SetTextWatermarkInDemoversion(oXtrareportKunden)

        ' The wait form is ended before the modal designer or preview opens, so it does not stay
        ' on screen behind them.
        frmWaiting.Ende()

        Dim formPreview As Form_Druckvorschau

        Select Case b1Designer2Einzel

            Case 1

                oXtrareportKunden.ShowDesignerDialog()

            Case 2
                oXtrareportKunden.ShowPreviewMarginLines = False
                formPreview = New Form_Druckvorschau(oXtrareportKunden, True, False)
                formPreview.ShowDialog()
                formPreview.Close()

        End Select

    End Sub

End Class
