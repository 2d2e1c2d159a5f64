''' <summary>
''' A dialog for entering or changing one "Disagio, Damnum" or "Gebühr" entry (a date and an amount)
''' directly in the DataRow passed in. When editing, the constructor loads the row's values into the
''' controls. OK calls STEtoTag, validates, writes the values back into the same row and hides the
''' form. The caller then reads Get_Result to learn whether OK or Abbruch was chosen.
''' </summary>
Public Class Form_DamnumGebuehr
    Private AenderArt As eAenderArt = eAenderArt.Leer
    ''' <summary>
    ''' result starts as Abbruch, so any way of leaving the dialog other than OK reports a cancel.
    ''' </summary>
    Private result As eAenderArt = eAenderArt.Abbruch
    Private DR As DataRow
    Dim oForm As Class_Fenster = New Class_Fenster(Me) 'zum Formstarten/beenden

    '   AenderArt:  unwichtig, War ursprünglich zum Unterscheiden, ob neue Daten erfasst oder vorhandene Daten geändert werden sollten
    Friend Sub New(ByVal AenderArt As eAenderArt, ByRef dr1 As DataRow)
        InitializeComponent() 'Windows Form-Designer

        Me.AenderArt = AenderArt
        DR = dr1

        oForm.FormStarten()

        If AenderArt = eAenderArt.Aendern Then
            'bestehende Position ändern:
            txtdDatum.Text = CDate(DR("dat_Datum")).ToShortDateString
            txtwBetrag.Text = FormatNumber(DR("wae_Wert"))
            ' Any txt_Art starting with "D" selects the Damnum radio, which matches the "Disagio,
            ' Damnum" text written on save; anything else counts as Gebühr.
            If DR("txt_Art").ToString.StartsWith("D") Then
                rad_D.Checked = True
            Else
                rad_G.Checked = True
            End If
            txtwBetrag.Text = FormatNumber(DR("wae_Wert"))
        End If

    End Sub


    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        oForm.STEtoTag()
        ' If validation fails, the sub exits before saving, so the row stays untouched and the
        ' form stays open.
        If Not Validierung() Then Exit Sub
        Daten_Speichern()
        result = eAenderArt.OK
        Hide()
    End Sub


    Private Sub Daten_Speichern()
        ' Only Aendern and Neu write to the row; any other AenderArt, such as Leer, leaves DR
        ' unchanged.
        If AenderArt = eAenderArt.Aendern Then
            DR("dat_Datum") = TagToDR(txtdDatum)
            DR("wae_Wert") = TagToDR(txtwBetrag)
            If rad_D.Checked Then
                DR("txt_Art") = "Disagio, Damnum"
            Else
                DR("txt_Art") = "Gebühr"
            End If
        End If
        If AenderArt = eAenderArt.Neu Then
            ' A new row gets a fresh Guid key, byt_Art fixed at 2, and dat_datumbis cleared to
            ' DBNull.
            DR("ID") = System.Guid.NewGuid
            DR("dat_Datum") = TagToDR(txtdDatum)
            DR("byt_Art") = 2
            If rad_D.Checked Then
                DR("txt_Art") = "Disagio, Damnum"
            Else
                DR("txt_Art") = "Gebühr"
            End If
            DR("wae_Wert") = TagToDR(txtwBetrag)
            DR("dat_datumbis") = System.DBNull.Value

        End If

    End Sub

    Private Function Validierung() As Boolean
        Dim validieren As Validierung1
        Validierung = False

        validieren = New Validierung1
        ' Each Pruefe_ call returns "" on success; any non-empty text ends the function with the
        ' preset False.
        If validieren.Pruefe_Datum(txtdDatum, True, Date.MinValue, Date.MaxValue) <> "" Then Exit Function
        If validieren.Pruefe_Betrag(txtwBetrag, True, 1, 0, 0) <> "" Then Exit Function
        validieren = Nothing

        Return True
    End Function

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        result = eAenderArt.Abbruch
        Hide()
    End Sub

    ''' <summary>
    ''' Returns eAenderArt.OK or eAenderArt.Abbruch, boxed as Object.
    ''' </summary>
    Public ReadOnly Property Get_Result() As Object 'Resultate an aufrufende Routine übergeben
        Get
            Return result
        End Get
    End Property

End Class
