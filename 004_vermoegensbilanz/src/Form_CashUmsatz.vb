''' <summary>
''' Dialog for creating, editing or deleting a single cash movement of a depot. The constructor
''' receives the mode, record ID, depot ID and current balance; edit and delete modes load the
''' record through cCash into the control Tags and then into the visible controls. On OK, the
''' controls are copied back into their Tags, validated, moved into the cCash object and saved in
''' the chosen mode, while delete skips validation. Exactly one of debit, credit or target balance
''' may be entered; a target balance is turned into a debit or credit equal to its difference from
''' the old balance. The form only hides itself, so the caller reads the outcome through Get_Result.
''' </summary>
Public Class Form_CashUmsatz

#Region "Member"
    ''' <summary>
    ''' Starts as Abbruch, so a dialog left without pressing OK reports a cancel.
    ''' </summary>
    Private Result As eAenderArt = eAenderArt.Abbruch
    Private Aenderart As eAenderArt
    Private oForm As New Class_Fenster(Me)
    Private oCash As New cCash
    Private id_Depot As Guid
    Private ID As Guid
    Private SaldoAlt As Double
    Private Umsatz As Double = 0.0R

#End Region 'MEMBER

#Region "Eigenschaften"

    Friend ReadOnly Property Get_Result() As eAenderArt
        Get
            Return Result
        End Get
    End Property

    Friend ReadOnly Property Get_Aenderart() As eAenderArt
        Get
            Return Aenderart
        End Get
    End Property

#End Region

    Friend Sub New(ByVal Aenderart1 As eAenderArt, ByVal ID1 As Guid, ByVal IDDepot As Guid, ByVal AktuellerSaldo As Double)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        Aenderart = Aenderart1
        ID = ID1
        id_Depot = IDDepot
        SaldoAlt = AktuellerSaldo

        'Evtl. fertiges Layout einlesen
        oForm.FormStarten()

        ' In delete mode the loaded values are shown locked, and OK saves without validation.
        If Aenderart = eAenderArt.Loeschen Then
            Daten_laden()
            oForm.ControlsSperren(True)
            lbl_LoeschFrage.Visible = True
        End If

        If Aenderart = eAenderArt.Aendern Then
            Daten_laden()
            ' In edit mode the target balance field is hidden, so a balance reconciliation is only
            ' possible for new entries.
            TxtwStand.Visible = False
            Label6.Visible = False
        End If
        Select Case Aenderart
            Case eAenderArt.Neu
                Text = Text & " | neu"
            Case eAenderArt.Aendern
                Text = Text & " | ändern"
            Case eAenderArt.Loeschen
                Text = Text & " | löschen"
        End Select
    End Sub

    Private Sub Daten_laden()

        oCash.DatenLesenAusDB(ID)
        With oCash
            txtdDatum.Tag = .Datum
            txtwSoll.Tag = .Soll
            txtwHaben.Tag = .Haben
            ComsSText.Tag = .Text
        End With

        oForm.TagToSTE()

        ' An amount of zero is shown as an empty field instead of 0.
        If txtwSoll.Tag = 0 Then
            txtwSoll.Text = ""
        End If
        If txtwHaben.Tag = 0 Then
            txtwHaben.Text = ""
        End If
    End Sub

    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_OK.Click
        If Not Aenderart = eAenderArt.Loeschen Then
            oForm.STEtoTag()

            ' On failed validation the dialog stays open and nothing is saved.
            If Not Validierung() Then Exit Sub

            DatenFromFormToObj()
        End If
        '------------------------------------
        ' Daten speichern in DB
        '------------------------------------
        oCash.DatenSpeichernInDB(Aenderart)
        Result = Aenderart

        ' Hide keeps the instance alive, so the caller can still read Get_Result afterwards.
        Me.Hide()
    End Sub

    Private Function Validierung() As Boolean
        Validierung = False

        Dim p As New Validierung1

        If p.Pruefe_Datum(txtdDatum, True, Date.MinValue, Today.Date) <> "" Then
            Exit Function
        End If
        If p.Pruefe_Betrag(txtwSoll, False, 2, 0.0R, 0.0R) <> "" Then
            Exit Function
        End If
        If p.Pruefe_Betrag(txtwHaben, False, 2, 0.0R, 0.0R) <> "" Then
            Exit Function
        End If
        If p.Pruefe_Text(ComsSText, True, 1, 30) <> "" Then
            Exit Function
        End If
        If p.Pruefe_Betrag(TxtwStand, False, 2, 0.0R, 0.0R) <> "" Then
            Exit Function
        End If
        p = Nothing

        Dim i As Integer

        ' Double.MinValue in a Tag is counted as an empty amount field.
        If txtwSoll.Tag = Double.MinValue Then i += 1
        If txtwHaben.Tag = Double.MinValue Then i += 1
        If TxtwStand.Tag = Double.MinValue Then i += 1

        ' i = 3 means no amount at all; i below 2 means two or three fields are filled, so exactly
        ' one must be filled to pass.
        If i = 3 Then
            MessageBox.Show("Bitte einen Betrag erfassen", "", MessageBoxButtons.OK)
            Exit Function
        End If
        If i < 2 Then
            MessageBox.Show("Bitte nur Belastung oder Gutschrift oder Saldoabgleich erfassen", "Zu viele Felder erfasst", MessageBoxButtons.OK)
            Exit Function

        End If
        If TxtwStand.Text <> "" Then
            If CType(txtdDatum.Tag, Date).Date <> Today.Date Then
                MessageBox.Show("Saldoabgleich ist nur zum Tagesdatum möglich", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If
            ' Example: old balance 1000 and target 1200 give 200, which DatenFromFormToObj books
            ' as credit; a target of 800 gives -200, booked as a debit of 200.
            Umsatz = CType(TxtwStand.Tag, Double) - SaldoAlt

        End If

        Return True
    End Function

    Private Sub DatenFromFormToObj()

        With oCash
            If Aenderart = eAenderArt.Neu Then
                .idDepot = id_Depot
            End If
            .Datum = CDate(txtdDatum.Tag)
            .Soll = CDbl(txtwSoll.Tag)
            .Haben = CDbl(txtwHaben.Tag)
            .Text = CStr(ComsSText.Tag)
        End With
        ' A target balance replaces the booked amount with the difference computed in Validierung.
        If TxtwStand.Text <> "" Then
            If Umsatz < 0.0R Then
                oCash.Soll = Umsatz * -1
            End If
            If Umsatz > 0.0R Then
                oCash.Haben = Umsatz
            End If
            If Umsatz = 0 Then
                oCash.Haben = 0.0R
            End If
        End If
        ' Zero amounts are stored as Double.MinValue, the same empty marker that Validierung
        ' checks.
        If oCash.Haben = 0.0R Then
            oCash.Haben = Double.MinValue
        End If
        If oCash.Soll = 0.0R Then
            oCash.Soll = Double.MinValue
        End If
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        Result = eAenderArt.Abbruch

        Me.Hide()
    End Sub

    Private Sub txtwSoll_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwSoll.Validated
        ' Entering a debit clears the other two amount fields, keeping the one-field rule.
        If txtwSoll.Text <> "" Then
            txtwHaben.Text = ""
            TxtwStand.Text = ""
        End If
    End Sub

    Private Sub txtwHaben_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtwHaben.Validated
        If txtwHaben.Text <> "" Then
            TxtwStand.Text = ""
            txtwSoll.Text = ""
        End If
    End Sub

    Private Sub TxtwStand_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtwStand.TextChanged
        If TxtwStand.Text <> "" Then
            txtwSoll.Text = ""
            txtwHaben.Text = ""
            ' The description is preset so a reconciliation entry passes the required text check.
            ComsSText.Text = "Saldoabgleich"
        End If
    End Sub
End Class
