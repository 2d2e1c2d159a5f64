' Edits an entry's purpose, target amount, target date and memo, then shows the remaining time and
' the monthly rate still needed to reach the target. Aufruf takes its values from the caller, who
' reads the public fields back after the dialog. AufrufDirekt loads a cVermVerb by ID and, on OK,
' saves it to the database itself; for securities it also updates every entry of the same depot.
' Both entry points fill the fields, call Daten_laden and then but_berechnen_Click. OK copies the
' controls back, validates, sets Result and hides the form.
Imports System.Data.OleDb
Public Class Form_VerwZweckDetails
    Private oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' Stays Abbruch unless OK passes validation, so the caller can check it after ShowDialog
    ''' returns.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Private Konto As String
    Private Stand As Double
    Private VP As String
    Private Rate As Double
    Public Verwendung As String
    Public ZielBetrag As Double
    Public ZielDatum As Date
    Public Memo As String
    Private Monate As Integer = 0
    ''' <summary>
    ''' 0 means Aufruf and 1 means AufrufDirekt; it decides which controls are shown, how
    ''' com_Verwendung is validated, and whether OK writes to the database.
    ''' </summary>
    Private AufrufArt As Byte
    Private cVV As cVermVerb
    ''' <summary>
    ''' Set while the combo list is being filled so that SelectedIndexChanged ignores those events.
    ''' </summary>
    Private bListenLaden As Boolean = False


    Public Sub New()
        InitializeComponent()
        oForm.FormStarten()
        lblwStand.Text = ""
    End Sub
    Public Sub Aufruf(ByVal Konto1 As String, ByVal Stand1 As Double, ByVal VP1 As String, ByVal Rate1 As Double, ByVal Verwendung1 As String, ByVal ZielBetrag1 As Double, ByVal ZielDatum1 As Date, ByVal Memo1 As String)
        '***** Aufruf aus Eingabemodul Vermögen-Verbindlichkeit (Ausfüllen der Felder für Verw., Ziel etc.)
        AufrufArt = 0
        comiVerwendung.Visible = False
        LabelVerwendung.Visible = False

        Konto = Konto1
        Stand = Stand1
        VP = VP1
        Rate = Rate1
        Verwendung = Verwendung1
        ZielBetrag = ZielBetrag1
        ZielDatum = ZielDatum1
        Memo = Memo1
        Daten_laden()
        ' Runs after Daten_laden, because the calculation reads the control texts rather than the
        ' fields.
        but_berechnen_Click(Nothing, Nothing)

        ' Blocks until OK or Cancel hides the form; the public fields hold edited values only when
        ' Result is Aendern.
        Me.ShowDialog()

    End Sub
    Public Sub AufrufDirekt(ByVal ID_VV As Guid)
        '***** direkter Aufruf, (Pflege des Verwendungszwecks für andere Objekte, z.B. Depots)
        AufrufArt = 1
        comiVerwendung.Visible = True
        LabelVerwendung.Visible = True
        lblwRate.Visible = False      'Dergleichen ist im Modus direkter Aufruf nicht vorhanden
        Label13.Visible = False       '"Rate" vor diesem Feld   
        lbl_VP.Text = ""        'direkt vor dem Anzeigefeld für VP das Trennzeichen ">" löschen

        GroupControl1.Visible = False
        GroupControl3.Visible = True

        'Lesen des Vms. bzw. VV
        cVV = New cVermVerb
        cVV.DatenLesenAusDB(ID_VV)

        Konto = cVV.Bezeichnung
        Stand = cVV.WertAktuell
        Verwendung = cVV.VerwendungText    'Bemerkung: wird später überschrieben!!!!
        ZielBetrag = cVV.Verw_ZielBetrag
        ZielDatum = cVV.Verw_ZielDatum
        Memo = cVV.Memo

        If Not cVV.Vermoegen Then
            ' Runs only for non-Vermoegen entries. It reads txt_Firma1 through VermVerb, Vertrag
            ' and Vertragspartner; if no row is found, VP keeps its previous value.
            Dim Stmt = " Select Vertragspartner.txt_Firma1  " & _
                       "FROM ((VermVerb INNER JOIN  Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) " & _
                       "INNER JOIN  Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID)  " & _
                       "WHERE (VermVerb.ID = {Guid {" & ID_VV.ToString & "}}) "

            Dim VP1 = Class_DBCmd.DB_Scalar(Stmt, M_Prog.oDB.Conn)
            If Not IsNothing(VP1) Then
                VP = VP1.ToString
            End If
        Else
            LabelVP.Visible = False
        End If

        ' The flag must wrap the fill, or each item added would toggle GroupControl1 and
        ' GroupControl3.
        bListenLaden = True
        Service.ComboFuellen_Listen(Me.comiVerwendung, "Anlagezweck", True)
        bListenLaden = False

        ' Must come after cVV is read, because Daten_laden uses cVV.Verwendung, cVV.Art and
        ' cVV.KontoNr in direct mode.
        Daten_laden()
        but_berechnen_Click(Nothing, Nothing)

        If cVV.idDepot <> System.Guid.Empty Then
            Dim v = Class_DBCmd.DB_Scalar("SELECT byt_Verwendung FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) WHERE Vertrag.ID = {Guid {" & cVV.idDepot.ToString & "}}", M_Prog.oDB.Conn)
            ' A null or non-numeric result fails IsNumeric, so the groups stay enabled unless the
            ' depot has a purpose code above 0.
            If IsNumeric(v) AndAlso v > 0 Then
                '______die Wertpapiere selber dürfen nicht verändert werden, sie bekommen einen gemeinsamen Depot Verwendungszweck
                GroupControl2.Enabled = False
                GroupControl1.Enabled = False
                GroupControl3.Enabled = False
            End If
        End If
        Me.ShowDialog()
    End Sub
    Private Sub Daten_laden()
        lbl_Konto.Tag = Konto
        lblwStand.Tag = Stand
        lbl_VP.Tag = VP
        lblwRate.Tag = Rate
        com_Verwendung.Tag = Verwendung
        txtwZielbetrag.Tag = ZielBetrag
        txtdVwzZielDatum.Tag = ZielDatum
        txt_Memo.Tag = Memo
        ' For securities a Stand of 0 or below is shown empty; the rate calculation then finds
        ' non-numeric text and leaves lbl_erfRate blank.
        If AufrufArt = 1 Then        'Aufruf direkt
            comiVerwendung.Tag = cVV.Verwendung
            If cVV.Art = M_Prog.eVermArt.Wertpapier Then 'Anzeigetext Konto: zusätzlich Kontonummer
                lbl_Konto.Tag = Konto & "  " & cVV.KontoNr
                If Stand > 0 Then lblwStand.Tag = Stand Else lblwStand.Tag = ""
            End If
        End If

        ' Comes last, because the Tags must be set before oForm.TagToSTE runs.
        oForm.TagToSTE()
    End Sub

    Private Sub comiVerwendung_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comiVerwendung.SelectedIndexChanged
        If bListenLaden Then Exit Sub
        Dim Wert = comiVerwendung.SelectedValue
        ' Code 3 shows GroupControl1; any other code hides it and shows GroupControl3.
        If Wert = 3 Then
            GroupControl1.Visible = True
        Else
            GroupControl1.Visible = False
            GroupControl3.Visible = True
        End If
    End Sub
    Private Sub but_berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_berechnen.Click
        Zeitraum_berechnen()
        Erforderliche_Rate_berechnen()
    End Sub
    Private Sub Zeitraum_berechnen()
        'sichern - und rückrechnen in Monate
        Dim Jahre As Integer
        Dim Monatsteil As Integer
        ' Reset first, so an invalid date leaves 0 and not a stale value for the rate calculation.
        Monate = 0        'Rückrechnen in Monate für ERF. Rate
        If Not IsDate(txtdVwzZielDatum.Text) Then
            LblZeitraum.Text = ""
        Else
            Jahre = 0
            Monatsteil = 0
            Allg.GetYearMonth(Today, CDate(txtdVwzZielDatum.Text), Jahre, Monatsteil)
            ' For example, 2 years and 5 months give Monate = 29 and the label "noch 2 Jahre, 5
            ' Monate"; with 0 years only "noch 5 Monate" is shown.
            Monate = Jahre * 12 + Monatsteil   'Rückrechnen in Monate für ERF. Rate

            LblZeitraum.Text = "noch " & IIf(Jahre = 0, "", Jahre.ToString & " Jahre, ") & Monatsteil.ToString & " Monate"
        End If
    End Sub

    Private Sub Erforderliche_Rate_berechnen()
        ' Monate = 0 guards the division and also covers an invalid target date.
        If Monate = 0 OrElse Not IsNumeric(txtwZielbetrag.Text) OrElse Not IsNumeric(lblwStand.Text) Then
            lbl_erfRate.Text = ""
        Else
            Dim erfRate As Double

            ' For example, a target of 10000, a Stand of 4000 and 24 months give 250. A Stand
            ' above the target gives a negative value, which is shown as 0.
            erfRate = ((CDbl(txtwZielbetrag.Text) - CDbl(lblwStand.Text))) / Monate
            If erfRate < 0 Then erfRate = 0
            lbl_erfRate.Text = FormatNumber(erfRate)
        End If
    End Sub

    Private Sub But_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' The controls are copied into the Tags before validation, because the values below are
        ' read from the Tags.
        oForm.STEtoTag()
        If Validierung() = False Then Exit Sub
        Verwendung = CStr(com_Verwendung.Tag)
        ZielBetrag = CDbl(txtwZielbetrag.Tag)
        ZielDatum = CDate(txtdVwzZielDatum.Tag)
        ' Memo is taken from the control text, not from its Tag.
        Memo = txt_Memo.Text

        If AufrufArt = 1 Then  ' Einspeicherung direkt in Obj.
            DatenFromFormToObj()

        End If

        Result = M_Prog.eAenderArt.Aendern
        Me.Hide()
    End Sub

    Private Function Validierung() As Boolean
        Validierung = False
        Dim oVal As New Validierung1

        If AufrufArt = 1 Then
            'bei der Kontrolle der com_Verwendung muss hier bei Auswahl "sonstiges" ("3") auf Bemerkung geprüft werden
            If comiVerwendung.Tag = 3 Then
                If oVal.Pruefe_Text(com_Verwendung, True, 1, 100) <> "" Then Exit Function      'Aufruf mit gesonderten Grenzen
            Else
                If oVal.Pruefe_Text(com_Verwendung, False, 1, 100) <> "" Then Exit Function      'Aufruf mit gesonderten Grenzen
            End If

        Else
            If oVal.Pruefe_Text(com_Verwendung, True, 1, 100) <> "" Then Exit Function      'Aufruf mit gesonderten Grenzen
        End If


        If oVal.Pruefe_Betrag(txtwZielbetrag, False, 2, 0, 0) <> "" Then Exit Function      'Aufruf mit gesonderten Grenzen

        ' The target date is checked against the range Today to Date.MaxValue.
        If oVal.Pruefe_Datum(txtdVwzZielDatum, False, Today, Date.MaxValue) <> "" Then Exit Function

        If oVal.Pruefe_Text(txt_Memo, False, 0, 10000) <> "" Then Exit Function      'Aufruf mit gesonderten Grenzen

        ' Each check exits at its first failure and returns False, leaving the dialog open.
        oVal = Nothing
        Validierung = True
    End Function

    Private Sub DatenFromFormToObj()
        With cVV

            .VerwendungText = CStr(com_Verwendung.Tag)
            .Verw_ZielBetrag = CDbl(txtwZielbetrag.Tag)
            .Verw_ZielDatum = CDate(txtdVwzZielDatum.Tag)
            .Verwendung = CByte(comiVerwendung.Tag)
            .Memo = txt_Memo.Text
            ' For any purpose other than Anlage, the text, target amount and target date are
            ' cleared to "", Double.MinValue and Date.MinValue before saving.
            If .Verwendung <> M_Prog.eVermVerwendung.Anlage Then .VerwendungText = "" : .Verw_ZielBetrag = Double.MinValue : .Verw_ZielDatum = Date.MinValue

            .DatenSpeichernInDB(M_Prog.eAenderArt.Aendern)

        End With

        ' Copies the same purpose fields to every VermVerb row whose ID__idDepot matches the depot
        ' Vertrag of this entry.
        If cVV.Art = M_Prog.eVermArt.Wertpapier Then    'Wertpapiere sind auf ihr Depot bezogen
            Dim idDepot As Guid
            idDepot = Class_DBCmd.DB_Scalar("SELECT ID FROM Vertrag WHERE ID__VermVerb={Guid {" & cVV.ID.ToString & "}}", M_Prog.oDB.Conn)

            Dim Stmt = "UPDATE VermVerb SET byt_Verwendung = @Verwendung, txt_VerwendungText = @VerwendungText, " & _
                        " dat_Verw_ZielDatum = @Verw_ZielDatum, wae_Verw_ZielBetrag = @Verw_ZielBetrag " & _
                        " WHERE ID__idDepot = {Guid {" & idDepot.ToString & "}}"

            Dim Cmd As New OleDbCommand(Stmt, M_Prog.oDB.Conn)
            ' OleDb binds parameters by position, so the Add order must match the order of the
            ' placeholders in Stmt.
            With Cmd.Parameters
                .Add("@Verwendung", OleDbType.UnsignedTinyInt).Value = Service.VorN(cVV.Verwendung)
                .Add("@VerwendungText", OleDbType.VarChar).Value = Service.VorN(cVV.VerwendungText)
                .Add("@Verw_ZielDatum", OleDbType.Date).Value = Service.VorN(cVV.Verw_ZielDatum)
                .Add("@Verw_ZielBetrag", OleDbType.Currency).Value = Service.VorN(cVV.Verw_ZielBetrag)
            End With
            Dim anz As Integer
            Try
                ' The connection is opened only for this update and is closed in Finally, even if
                ' ExecuteNonQuery throws.
                M_Prog.oDB.Conn.Open() : anz = Cmd.ExecuteNonQuery
            Finally
                If M_Prog.oDB.Conn.State <> ConnectionState.Closed Then M_Prog.oDB.Conn.Close()
            End Try

            ' The notice reports how many rows the update changed; nothing is shown when the count
            ' is 0.
            If anz > 0 Then
                Dim f As New Form_KurzhinweisNEU(1, "Depot-Verwendungszweck geändert", "Verwendungszweck für " & anz.ToString & " Wertpapiere gesetzt.", 2, 1)
                f.ShowDialog()
            End If
        End If
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        ' Sets Result back to Abbruch and hides the form; fields changed before a failed
        ' validation are never copied.
        Result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
    End Sub
End Class
