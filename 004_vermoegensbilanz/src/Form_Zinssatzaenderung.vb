Imports System.Data.OleDb
Public Class Form_Zinssatzaenderung
    ''' <summary>
    ''' Daten_Speichern writes only in Aendern or Neu mode, so any other mode leaves the row
    ''' untouched even after a successful OK.
    ''' </summary>
    Private AenderArt As eAenderArt = eAenderArt.Leer
    ''' <summary>
    ''' Starts as Abbruch, so closing the window without either button reports a cancel.
    ''' </summary>
    Private result As eAenderArt = eAenderArt.Abbruch
    Private DR As DataRow
    Private oForm As New Class_Fenster(Me)
    Private Festdarlehen As Boolean


    ''' <summary>
    ''' The row is edited in place. In Aendern mode jn__Aend, dat_Datum and wae_Wert are converted
    ''' without a DBNull check, so they must hold values.
    ''' </summary>
    Friend Sub New(ByVal AenderArt As eAenderArt, ByRef dr1 As DataRow, ByVal Festdarlehen1 As Boolean)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Festdarlehen = Festdarlehen1
        oForm.FormStarten()
        Me.AenderArt = AenderArt
        DR = dr1

        ' Fixed loans have no annuity adjustment, so its choice and field are hidden and the form
        ' is shortened.
        If Festdarlehen Then
            Label3.Visible = False
            Label4.Visible = False
            RaB_Anpassung.Visible = False
            RaB_NichtAnpassen.Visible = False
            txtwAnnuitaet.Visible = False
            Me.Height = 180
        End If

        If AenderArt = eAenderArt.Aendern Then

            If CBool(DR("jn__Aend")) Then
                RaB_Anpassung.Checked = True
            Else
                RaB_NichtAnpassen.Checked = True
            End If
            txtdDatum.Text = CDate(DR("dat_Datum")).ToShortDateString
            txtpBetrag.Text = Format(DR("wae_Wert"), "f")
            If Not IsDBNull(DR("dat_DatumBis")) Then
                txtdDatumBis.Text = CDate(DR("dat_DatumBis")).ToShortDateString
            End If
            ' The stored annuity is shown only when adjustment is on; otherwise the field stays
            ' empty.
            If RaB_Anpassung.Checked And Not IsDBNull(DR("wae_Wert2")) Then
                txtwAnnuitaet.Text = Format(DR("wae_Wert2"), "f")
            End If
        End If

    End Sub

    Friend ReadOnly Property Get_Result() As eAenderArt
        Get
            Return result
        End Get
    End Property

    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' Runs before validation and saving, which both work from the controls' Tag values.
        oForm.STEtoTag()
        If Not Validierung() Then Exit Sub

        Daten_Speichern()
        result = eAenderArt.OK
        ' Hide keeps the instance alive, so the caller can still read Get_Result.
        Me.Hide()
    End Sub

    Private Sub Daten_Speichern()
        If AenderArt = eAenderArt.Aendern Then
            DR("Dat_Datum") = TagToDR(txtdDatum)
            DR("wae_Wert") = TagToDR(txtpBetrag)
            DR("dat_DatumBis") = TagToDR(txtdDatumBis)
            DR("jn__Aend") = RaB_Anpassung.Checked
            ' The display text is built from the Tag values. For example, a rate of 4.25 with no
            ' end date and no adjustment gives "Zinssatzänderung: 4.250%  Zins variabel", using
            ' the current culture's decimal separator.
            DR("txt_Art") = "Zinssatzänderung: " & Format(txtpBetrag.Tag, "#0.000") & "%"
            ' This tests the value just written to the row, so the suffix follows what TagToDR
            ' stored rather than the raw textbox.
            If Not IsDBNull(DR("dat_datumBis")) Then
                DR("txt_Art") += "  Zins fest bis " & CDate(DR("dat_datumBis")).ToShortDateString
            Else
                DR("txt_Art") += "  Zins variabel"
            End If
            If DR("jn__Aend") = True Then
                DR("txt_Art") += "  (neue Annuität " & Format(txtwAnnuitaet.Tag, "n") & ")"
                DR("wae_Wert2") = TagToDR(txtwAnnuitaet)
            Else
                ' Without adjustment, wae_Wert2 holds 0 rather than the old annuity.
                DR("wae_Wert2") = 0
            End If
        End If

        ' Same field mapping as Aendern, plus a fresh ID and a fixed byt_Art, applied to a row the
        ' caller supplies.
        If AenderArt = eAenderArt.Neu Then
            DR("ID") = Guid.NewGuid
            DR("dat_Datum") = TagToDR(txtdDatum)
            DR("byt_Art") = 3
            DR("wae_Wert") = TagToDR(txtpBetrag)
            DR("dat_datumBis") = TagToDR(txtdDatumBis)
            DR("jn__Aend") = RaB_Anpassung.Checked
            DR("txt_Art") = "Zinssatzänderung: " & Format(txtpBetrag.Tag, "#0.000") & "%"
            If Not IsDBNull(DR("dat_datumBis")) Then
                DR("txt_Art") += "  Zins fest bis " & CDate(DR("dat_datumBis")).ToShortDateString
            Else
                DR("txt_Art") += "  Zins variabel"
            End If
            If DR("jn__Aend") = True Then
                DR("txt_Art") += "  (neue Annuität " & Format(txtwAnnuitaet.Tag, "n") & ")"
                DR("wae_Wert2") = TagToDR(txtwAnnuitaet)
            Else
                DR("wae_Wert2") = 0
            End If
        End If

    End Sub

    Private Function Validierung() As Boolean
        Dim IsOK As Boolean = False
        Dim oVal As New Validierung1

        ' Each check returns a non-empty text on failure. Exit Function then leaves the result
        ' False, so the OK click returns and the form stays open.
        If oVal.Pruefe_Datum(txtdDatum, True, #1/1/1901#, #1/1/2999#) <> "" Then Exit Function
        If oVal.Pruefe_DoubleZahl(txtpBetrag, True, 1, 0, 100) <> "" Then Exit Function
        If oVal.Pruefe_Datum(txtdDatumBis, False, #1/1/1901#, #1/1/2999#) <> "" Then Exit Function

        ' For fixed loans the annuity is forced off and its Tag set to Double.MinValue.
        ' MussGefuellt below is then False, and saving takes the branch that stores 0.
        If Festdarlehen Then
            RaB_NichtAnpassen.Checked = True
            txtwAnnuitaet.Text = ""
            txtwAnnuitaet.Tag = Double.MinValue
        End If

        Dim MussGefuellt As Boolean
        ' The annuity is mandatory only when adjustment is chosen.
        If RaB_Anpassung.Checked Then
            MussGefuellt = True
        Else
            MussGefuellt = False
        End If
        If oVal.Pruefe_Betrag(txtwAnnuitaet, MussGefuellt, 1, 0, 0) <> "" Then
            Exit Function
        End If

        oVal = Nothing
        IsOK = True
        Return IsOK
    End Function

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        result = eAenderArt.Abbruch
        Me.Hide()
    End Sub

    Private Sub RaB_NichtAnpassen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaB_NichtAnpassen.CheckedChanged
        If RaB_NichtAnpassen.Checked Then
            ' Clearing drops the typed annuity; switching back re-enables the field without
            ' restoring it.
            txtwAnnuitaet.Text = ""
            txtwAnnuitaet.Enabled = False
        Else
            txtwAnnuitaet.Enabled = True
        End If
    End Sub
End Class
