' Shows a dialog for one installment period (first installment date, amount and an optional month
' of the last installment), working directly on a DataRow passed in by the caller. The constructor
' loads the row's values for change or delete, then sets the title and locks the controls to match
' the mode. OK validates the input, except when deleting, and writes it into the row via
' Daten_Speichern. The form is then hidden, and the caller reads Get_Result to learn what
' happened.
Imports System
Imports DevExpress
Imports DevExpress.XtraEditors

Public Class Form_RatenZeitraeume
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mode the dialog was opened with; it decides which values are loaded and what Daten_Speichern
    ''' does to the row.
    ''' </summary>
    Private AenderArt As M_Prog.eAenderArt = M_Prog.eAenderArt.Leer
    ''' <summary>
    ''' Stays Abbruch unless OK or confirmed deletion sets it, so closing the window any other way
    ''' reports a cancel.
    ''' </summary>
    Private result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    Private DR As DataRow
    Private oForm As New Class_Fenster(Me)
    Private ID_Vertrag As Guid
    Private ID As Guid

    Friend Sub New(ByVal AenderArt1 As M_Prog.eAenderArt, ByRef DR As DataRow, ByVal ID_Vertrag1 As Guid)
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ID_Vertrag = ID_Vertrag1
        AenderArt = AenderArt1
        Me.DR = DR
        ' For change and delete, ID_Vertrag is taken from the row itself, so the passed contract
        ' ID only matters for new rows.
        If AenderArt = M_Prog.eAenderArt.Aendern Or AenderArt = M_Prog.eAenderArt.Loeschen Then
            ID = DR.Item("ID")
            ID_Vertrag = DR.Item("ID__Vertrag")
            txtdDatum.Text = CStr(CDate(DR.Item("dat_Datum")).ToShortDateString)
            txtwWert.Text = FormatNumber(CDbl(DR.Item("wae_Wert")))
            If Not IsDBNull(DR.Item("dat_DatumBis")) Then
                Dim tempDate As Date = CDate(DR.Item("dat_DatumBis"))
                ' Only month and year of the last installment are shown, e.g. 15.03.2024 becomes
                ' "03.2024".
                txtmDatumBis.Text = tempDate.Month.ToString("00") & "." & tempDate.Year.ToString("0000")
            End If
        End If
        oForm.FormEinrichten()
        If AenderArt = M_Prog.eAenderArt.Neu Then
            Me.Text = Me.Text & " | Neuanlage"
        End If
        If AenderArt = M_Prog.eAenderArt.Anzeigen Then
            Me.Text = Me.Text & " | anzeigen"
            oForm.ControlsSperren(True)
        End If
        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            lbl_Loeschfrage.Visible = True
            oForm.ControlsSperren(True)
            Me.Text = Me.Text & " | löschen"
        End If
        If AenderArt = M_Prog.eAenderArt.Aendern Then
            Me.Text = Me.Text & " | ändern"
        End If
        oForm.FormStarten()
    End Sub
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click

        'Validierung
        If Not AenderArt = M_Prog.eAenderArt.Loeschen Then
            If Not Validierung() Then Exit Sub
        End If
        'Speicher Daten in DR
        Daten_Speichern()
        'Set Result
        result = AenderArt
        ' Hidden rather than closed, so the caller can still read Get_Result afterwards.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Asks for confirmation first, with No as the default button.
    ''' </summary>
    Private Sub but_loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' MsgBox und Entscheidung
        Dim MsgAntwort As DialogResult = MessageBox.Show("Wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If MsgAntwort = DialogResult.No Then Exit Sub
        'Ausfüllen Result
        result = M_Prog.eAenderArt.Loeschen
        AenderArt = M_Prog.eAenderArt.Loeschen
        'Daten Speichern 
        Daten_Speichern()
        'Close
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Writes the Tag values that Validierung set, not the displayed text, so validation must run
    ''' before this.
    ''' </summary>
    Private Sub Daten_Speichern()
        If AenderArt = M_Prog.eAenderArt.Neu Then
            DR.Item("ID") = System.Guid.NewGuid()
            DR.Item("ID__Vertrag") = ID_Vertrag
        End If
        If AenderArt = M_Prog.eAenderArt.Neu Or AenderArt = M_Prog.eAenderArt.Aendern Then
            DR.Item("dat_Datum") = txtdDatum.Tag
            DR.Item("wae_Wert") = txtwWert.Tag
            DR.Item("dat_DatumBis") = txtmDatumBis.Tag
        ElseIf AenderArt = M_Prog.eAenderArt.Loeschen Then
            ' Marks the row as deleted in its table instead of writing any values.
            DR.Delete()
        End If
    End Sub

    Private Function Validierung() As Boolean
        ' Validierung
        Dim Inhalt_OK As Boolean = False
        Dim vali As New Validierung1
        If vali.Pruefe_Datum(txtdDatum, True, Date.MinValue, Date.MaxValue) <> "" Then
            Return Inhalt_OK
        End If
        ' erste Rate am - kein 31. irgenwelcher Monate
        If CDate(txtdDatum.Tag).Day = 31 Then
            ' Example: a first installment on 31.01.2024 is stored as 30.01.2024.
            txtdDatum.Tag = DateSerial(txtdDatum.Tag.year, txtdDatum.Tag.month, 30)
        End If
        If vali.Pruefe_Betrag(txtwWert, True, 2, 0, 0) <> "" Then
            Return Inhalt_OK
        End If
        oForm.ValiMMJJJJ(txtmDatumBis)

        ' The last-installment month is optional, so a DBNull Tag skips the order check.
        If Not IsDBNull(txtmDatumBis.Tag) Then
            Dim dtDatum As Date
            Dim dtDatumBis As Date
            dtDatum = CDate(txtdDatum.Tag)
            dtDatumBis = CDate(txtmDatumBis.Tag)
            ' Compares on the first installment's day. With a first installment on 15.05.2024,
            ' "04.2024" gives 15.04.2024 and fails, while "05.2024" passes. A day of 30 in
            ' February rolls over into March through DateSerial.
            dtDatumBis = DateSerial(dtDatumBis.Year, dtDatumBis.Month, dtDatum.Day)
            If dtDatum > dtDatumBis Then
                Class_Fehler.Validierungsfehler(txtmDatumBis, 1, "Letzte Rate am", " Letzte Rate darf nicht vor der ersten Rate liegen.")
                Return Inhalt_OK
            End If
        End If

        vali = Nothing
        Inhalt_OK = True
        Return Inhalt_OK
    End Function

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        result = M_Prog.eAenderArt.Abbruch
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Read by the caller after the dialog is hidden, giving the mode that was carried out or
    ''' Abbruch.
    ''' </summary>
    Friend ReadOnly Property Get_Result() As M_Prog.eAenderArt
        Get
            Return result
        End Get
    End Property

End Class
