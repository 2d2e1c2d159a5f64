' Dialog that creates or edits one loan payout entry in a DataRow supplied by the caller. The
' constructor fills the fields from the row when editing. For new entries, the Shown event loads
' the amount not yet paid out. OK validates the input, writes it into the row and hides the form,
' so the caller can afterwards read Get_Result.
Option Explicit On 
Option Strict On

Public Class Form_Darlehensauszahlung
    Private AenderArt As eAenderArt = eAenderArt.Leer
    ''' <summary>
    ''' Starts as Abbruch, so the form reports a cancel unless OK completes successfully.
    ''' </summary>
    Private result As eAenderArt = eAenderArt.Abbruch
    Private DR As DataRow
    Private oForm As Class_Fenster = New Class_Fenster(Me)
    Private oTP As Class_TP_Annuitaetendarlehen
    ''' <summary>
    ''' Stays -1 until Shown sets it, which happens only for new entries without a fatal error in
    ''' oTP.
    ''' </summary>
    Private NichtAusbezahlt As Double = -1

    Friend Sub New(ByVal AenderArt As eAenderArt, ByRef dr1 As DataRow, ByVal otp1 As Class_TP_Annuitaetendarlehen)

        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Die Initialisierung wird nach dem InitializeComponent-Aufruf hinzugefügt

        Me.AenderArt = AenderArt
        DR = dr1
        oTP = otp1

        ' In edit mode the text boxes are filled from the existing row; new entries start empty.
        If AenderArt = eAenderArt.Aendern Then
            txtdDatum.Text = CDate(DR("dat_Datum")).ToShortDateString
            txtwBetrag.Text = FormatNumber(DR("wae_Wert"))
        End If
        oForm.FormStarten()
    End Sub

    Private Sub Form_Darlehensauszahlung_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.LblwNichtAusbezahlt.Text = ""
        If AenderArt <> eAenderArt.Neu Then
            Exit Sub
        End If
        ' On a fatal error NichtAusbezahlt stays -1, so in new mode Validierung rejects any
        ' positive amount.
        If oTP.TP_Fehler = IT_FEHLER.FATALER_FEHLER Then Exit Sub

        NichtAusbezahlt = oTP.NochNichtAusbezahlterBetrag

        LblwNichtAusbezahlt.Text = FormatNumber(CObj(NichtAusbezahlt))

        LblwNichtAusbezahlt.Visible = True
        Label10.Visible = True
    End Sub

    Private Sub txtdDatum_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdDatum.Validated
    End Sub


    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        oForm.STEtoTag()
        If Not Validierung() Then Exit Sub
        Daten_Speichern()
        result = eAenderArt.OK
        ' Hide instead of Close keeps the instance alive for the caller's Get_Result.
        Me.Hide()
    End Sub
    Private Sub Daten_Speichern()
        If AenderArt = eAenderArt.Aendern Then
            DR("dat_Datum") = TagToDR(txtdDatum)
            DR("wae_Wert") = TagToDR(txtwBetrag)
            DR("txt_Art") = "Darlehensauszahlung"
        End If
        If AenderArt = eAenderArt.Neu Then
            ' Only new rows get a fresh ID, byt_Art 1 and an empty dat_datumbis; editing keeps
            ' these values.
            DR("ID") = Guid.NewGuid
            DR("dat_Datum") = TagToDR(txtdDatum)
            DR("byt_Art") = 1
            DR("txt_Art") = "Darlehensauszahlung"
            DR("wae_Wert") = TagToDR(txtwBetrag)
            DR("dat_datumbis") = DBNull.Value
        End If
    End Sub


    Private Function Validierung() As Boolean
        Dim bReturn As Boolean = False
        With New vermoegensbilanz.Validierung1
            ' A non-empty message means invalid, and the function exits returning False.
            If .Pruefe_Datum(Me.txtdDatum, True, #1/1/1901#, #1/1/2999#) <> "" Then Exit Function
            If .Pruefe_Betrag(Me.txtwBetrag, True, 2, 0, 0) <> "" Then Exit Function

            If AenderArt = eAenderArt.Neu Then
                ' Example: with 5000 still unpaid, 6000 is rejected and 5000 is accepted.
                If CDbl(Me.txtwBetrag.Text) > NichtAusbezahlt Then
                    MessageBox.Show("Zu hohe Auszahlung. Sie können nur noch " & FormatNumber(CObj(NichtAusbezahlt)) & " auszahlen.", "Darlehensauszahlung", _
                               MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Function
                End If
            End If 
            bReturn = True
        End With
        Return bReturn
    End Function
    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        result = eAenderArt.Abbruch
        Me.Hide()
    End Sub

    ''' <summary>
    ''' OK after a successful save, otherwise Abbruch.
    ''' </summary>
    Friend ReadOnly Property Get_Result() As eAenderArt
        Get
            Return result
        End Get
    End Property
End Class
