''' <summary>
''' Dialog that creates or edits one repayment entry of a loan, writing into a DataRow handed in by
''' the caller. The constructor fills the fields from that row when editing and hides the annuity
''' controls for a Festdarlehen. For new entries, leaving the date field looks up the outstanding
''' balance in the plan held by oTP. OK runs STEtoTag, Validierung and Daten_Speichern in that order
''' and only then sets result to OK; both buttons just hide the form, so the caller reads Get_Result
''' afterwards.
''' </summary>
Public Class Form_Sondertilgung
    Inherits System.Windows.Forms.Form
    Private AenderArt As M_Prog.eAenderArt = M_Prog.eAenderArt.Leer
    ''' <summary>
    ''' Starts as Abbruch, so Get_Result reports a cancel unless OK passes validation.
    ''' </summary>
    Private result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Private dr As DataRow
    Private oForm As New Class_Fenster(Me)
    Private Festdarlehen As Boolean
    Private oTP As Class_TP_Annuitaetendarlehen
    ''' <summary>
    ''' Balance at the entered date; -1 means not found, which Validierung rejects for new entries.
    ''' </summary>
    Private Stand As Double = -1
    Friend Sub New(ByVal AenderArt As M_Prog.eAenderArt, ByVal DR1 As DataRow, ByVal Festdarlehen1 As Boolean, ByVal oTP1 As Class_TP_Annuitaetendarlehen)
        MyBase.New()
        InitializeComponent()
        oTP = oTP1
        Festdarlehen = Festdarlehen1

        oForm.FormStarten()

        Me.AenderArt = AenderArt
        dr = DR1

        If Festdarlehen = True Then
            Label3.Visible = False
            Label4.Visible = False
            RaB_NichtAnpassen.Visible = False
            RaB_Anpassung.Visible = False
            txtwAnnuitaet.Visible = False
            Me.Height = 325
        End If

        If AenderArt = M_Prog.eAenderArt.Aendern Then
            ' When editing, wae_Wert2 is shown only if adjustment was stored and the column is not
            ' DBNull.
            If CBool(dr.Item("jn__Aend")) Then
                RaB_Anpassung.Checked = True
            Else
                RaB_NichtAnpassen.Checked = True
            End If
            txtdDatum.Text = CDate(dr.Item("dat_Datum")).ToShortDateString
            txtwBetrag.Text = FormatNumber(dr.Item("wae_Wert"))
            If RaB_Anpassung.Checked = True And Not IsDBNull(dr.Item("wae_Wert2")) Then
                txtwAnnuitaet.Text = FormatNumber(dr.Item("wae_Wert2"))
            End If
        End If
    End Sub
    Private Sub RaB_NichtAnpassen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RaB_NichtAnpassen.CheckedChanged
        If RaB_NichtAnpassen.Checked = True Then
            ' Clearing the annuity keeps the disabled field from holding a stale value.
            txtwAnnuitaet.Text = ""
            txtwAnnuitaet.Enabled = False
        Else
            txtwAnnuitaet.Enabled = True
        End If
    End Sub
    Private Sub txtdDatum_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdDatum.Validated
        ' The balance is only looked up for new entries, so when editing Stand stays -1 and the
        ' balance check in Validierung is skipped.
        If AenderArt = M_Prog.eAenderArt.Neu Then
            LblwStand.Text = ""
            Stand = -1
            If IsDate(txtdDatum.Text) Then
                txtdDatum.Tag = CDate(txtdDatum.Text)
            Else
                Exit Sub
            End If

            ' Without a computed plan Stand stays -1, so OK will be refused.
            If oTP.TP_berechnet = False Then
                Exit Sub
            End If

            'Standbetrag ermitteln
            For i As Integer = 0 To oTP.GetDV.Count - 1 Step 1
                ' Takes Kapital from the row before the first later-dated row. With plan rows on
                ' 1.1., 1.2. and 1.3. and the date 15.2., i is 2 and Stand is the 1.2. balance. A
                ' date before the first row, or after the last, leaves -1.
                If oTP.GetDV(i).Item("Datum") > txtdDatum.Tag Then
                    If i > 0 Then
                        Stand = oTP.GetDV(i - 1).Item("Kapital")

                        'Wenn Sondertilgung zu dem Datum existiert
                        If oTP.GetDV(i - 1).Item("Art") = 10 And oTP.GetDV(i - 1).Item("datum") = txtdDatum.Tag And i > 1 Then
                            Stand = oTP.GetDV(i - 2).Item("Kapital")
                        End If
                    End If
                    Exit For
                End If
            Next
            LblwStand.Visible = True
            Label6.Visible = True
            If Stand >= 0 Then
                LblwStand.Text = FormatNumber(Stand)
            Else
                LblwStand.Text = "Ausserhalb Darlehenslaufzeit"
            End If
        End If

    End Sub
    Friend ReadOnly Property Get_Result() As M_Prog.eAenderArt
        Get
            Return result
        End Get
    End Property
    Private Sub but_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' The checks and the save work on the Tag values, so STEtoTag must run first.
        oForm.STEtoTag()
        If Validierung() = False Then
            Exit Sub
        End If

        Daten_Speichern()

        result = M_Prog.eAenderArt.OK
        Me.Hide()
    End Sub
    Private Sub Daten_Speichern()
        If AenderArt = M_Prog.eAenderArt.Aendern Then
            dr.Item("dat_Datum") = M_Prog.TagToDR(txtdDatum)
            dr.Item("wae_Wert") = M_Prog.TagToDR(txtwBetrag)

            dr.Item("jn__Aend") = RaB_Anpassung.Checked

            ' The display text is rebuilt from the Tag values on every save.
            dr.Item("txt_Art") = "Sondertilgung: " & FormatNumber(txtwBetrag.Tag)
            If dr.Item("jn__Aend") = True Then
                dr.Item("txt_Art") += "  (neue Annuität " & FormatNumber(txtwAnnuitaet.Tag) & ")"
                dr.Item("wae_Wert2") = M_Prog.TagToDR(txtwAnnuitaet)
            Else
                ' Without adjustment wae_Wert2 is stored as 0, not DBNull.
                dr.Item("wae_Wert2") = 0
            End If
        End If

        If AenderArt = M_Prog.eAenderArt.Neu Then
            ' A new row gets a fresh Guid and the fixed type code 4.
            dr.Item("ID") = Guid.NewGuid
            dr.Item("dat_Datum") = M_Prog.TagToDR(txtdDatum)
            dr.Item("byt_Art") = 4
            dr.Item("wae_Wert") = M_Prog.TagToDR(txtwBetrag)

            dr.Item("jn__Aend") = RaB_Anpassung.Checked

            dr.Item("txt_Art") = "Sondertilgung: " & FormatNumber(txtwBetrag.Tag)
            If dr.Item("jn__Aend") = True Then
                dr.Item("txt_Art") += "  (neue Annuität " & FormatNumber(txtwAnnuitaet.Tag) & ")"
                dr.Item("wae_Wert2") = M_Prog.TagToDR(txtwAnnuitaet)
            Else
                dr.Item("wae_Wert2") = 0
            End If
        End If
    End Sub
    Private Function Validierung() As Boolean
        Validierung = False
        Dim oVali As Validierung1 = New Validierung1
        ' Each Pruefe call returns an empty string on success; any message ends the check with
        ' False.
        If Not oVali.Pruefe_Datum(txtdDatum, True, New DateTime(1901, 1, 1), New DateTime(2999, 1, 1)) = "" Then
            Exit Function
        End If
        If Not oVali.Pruefe_Betrag(txtwBetrag, True, 2, 0, 0) = "" Then
            Exit Function
        End If

        ' A Festdarlehen never adjusts the annuity, so the choice and the annuity Tag are reset
        ' before the later checks.
        If Festdarlehen = True Then
            RaB_NichtAnpassen.Checked = True
            txtwAnnuitaet.Text = ""
            txtwAnnuitaet.Tag = Double.MinValue
        End If

        If AenderArt = M_Prog.eAenderArt.Neu Then
            If Stand < 0 Then
                MessageBox.Show("Erfasstes Datum liegt ausserhalb der berechneten Darlehenslaufzeit." & vbNewLine _
                            & "Bitte berichtigen Sie das Datum.", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            ElseIf Stand < txtwBetrag.Tag Then
                MessageBox.Show("Tilgungsbetrag ist größer als der berechnete Darlehensstand zum erfaßten Datum." & vbNewLine _
                            & "Bitte berichtigen Sie den Tilgungsbetrag.", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Function
            End If
        End If

        Dim Leer As Boolean
        ' The annuity is checked with the same second argument True as the date and amount only
        ' when adjustment is chosen.
        If RaB_Anpassung.Checked = True Then
            Leer = True
        Else
            Leer = False
        End If

        If Not oVali.Pruefe_Betrag(txtwAnnuitaet, Leer, 2, 0, 0) = "" Then
            Exit Function
        End If
        oVali = Nothing
        Validierung = True
    End Function
    Private Sub but_Abbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
    End Sub
End Class
