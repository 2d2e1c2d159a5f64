' Edits an existing annuity-change row, or fills a new one, in the DataRow that the caller passes
' in. In Aendern mode the constructor loads the row's date and amount into the text boxes. OK
' copies the box contents to their tags, validates them, writes them back into the row in place
' and sets the result to OK. The caller reads Get_Result once the form is hidden.
Option Strict On
Option Explicit On
Imports System.Data.OleDb
Public Class Form_Annuitaetenaenderung
    Private AenderArt As eAenderArt = eAenderArt.Leer
    ''' <summary>
    ''' Starts as Abbruch, so closing the window without pressing OK reports a cancel.
    ''' </summary>
    Private result As eAenderArt = eAenderArt.Abbruch

    Private oForm As Class_Fenster = New Class_Fenster(Me)
    Private dr As DataRow

    Friend Sub New(ByVal AenderArt As eAenderArt, ByRef dr1 As DataRow)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        Call Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.AenderArt = AenderArt
        dr = dr1
        oForm.FormStarten()
        If AenderArt = eAenderArt.Aendern Then
            'korrigieren
            txtdDatum.Text = CDate(dr.Item("dat_Datum")).ToShortDateString
            ' A value of -1 for the digits argument means the regional default number of decimal
            ' places is used.
            txtwBetrag.Text = FormatNumber(dr.Item("wae_Wert"), -1)
        End If
    End Sub
    Friend ReadOnly Property Get_Result() As eAenderArt
        Get
            Return result
        End Get
    End Property
#Region "Buttons"
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' This must run before validation and saving, because Daten_Speichern reads the value from
        ' txtwBetrag.Tag.
        Call oForm.STEtoTag()
        ' If validation fails, the form stays open and the result is left unchanged.
        If Not Validierung() Then Exit Sub
        Call Daten_Speichern()
        result = eAenderArt.OK
        Me.Hide()
    End Sub
    Private Sub Daten_Speichern()
        If AenderArt = eAenderArt.Aendern Then
            dr.Item("dat_Datum") = M_Prog.TagToDR(txtdDatum)
            dr.Item("wae_Wert") = M_Prog.TagToDR(txtwBetrag)
            ' With a tag of 1234.5 the "n" format gives "1.234,50" under German culture settings.
            dr.Item("txt_Art") = "Neue Annuität: " & Format(txtwBetrag.Tag, "n")
        End If
        If AenderArt = eAenderArt.Neu Then
            ' A new row gets a fresh Guid and byt_Art 6, while any other AenderArt leaves the row
            ' untouched.
            dr.Item("ID") = System.Guid.NewGuid
            dr.Item("dat_Datum") = M_Prog.TagToDR(txtdDatum)
            dr.Item("byt_Art") = 6
            dr.Item("wae_Wert") = M_Prog.TagToDR(txtwBetrag)
            dr.Item("txt_Art") = "Neue Annuität: " & Format(txtwBetrag.Tag, "n")
        End If
    End Sub
    Private Function Validierung() As Boolean
        Dim Pruef As Validierung1
        Validierung = False
        Pruef = New Validierung1
        ' Each check returns an empty string on success, and any message aborts with False. The
        ' date is required and must be no earlier than 1 January 1901.
        If Pruef.Pruefe_Datum(txtdDatum, True, #1/1/1901#, Date.MaxValue) <> "" Then Exit Function
        If Pruef.Pruefe_Betrag(txtwBetrag, True, 1, 0, 0) <> "" Then Exit Function
        Pruef = Nothing
        Validierung = True
    End Function

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Abbrechen.Click
        result = eAenderArt.Abbruch
        ' Hiding lets the caller still read Get_Result after the dialog returns.
        Me.Hide()
    End Sub
#End Region

End Class
