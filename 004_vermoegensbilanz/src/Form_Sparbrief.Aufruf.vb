' Edit form for a savings certificate (Sparbrief), opened modally for new entry through AufrufNEU
' or for an existing contract through Aufruf. Both entry points set the edit mode and caller, fill
' the selection lists with Listenladen, load the data with Daten_Laden, adjust which buttons are
' shown or locked, pick the starting tab and then call ShowDialog. Form_Shown runs once the dialog
' is visible and acts on the mode stored in AenderArt: it warns about a missing depot or a matured
' paper, or starts the dissolve or delete action directly. The mode must therefore be set before
' ShowDialog.
Imports DevExpress.XtraNavBar     'NavBar-Steuerelement
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls 'Bearbeitungs-Event Buttonsteuerelement
Imports System.Runtime.Serialization.Formatters.Binary
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Security.Cryptography
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGauges.Core.Model
Imports System.Math

Partial Public Class Form_Sparbrief
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Caller-visible outcome, which starts as Abbruch and stays so unless other form code changes
    ''' it before the dialog closes.
    ''' </summary>
    Friend Result As M_Prog.eAenderArt = M_Prog.eAenderArt.Abbruch
    ''' <summary>
    ''' Current edit mode, which drives title suffix, button visibility and the actions in
    ''' Form_Shown.
    ''' </summary>
    Private AenderArt As M_Prog.eAenderArt = M_Prog.eAenderArt.Leer
    Private FormNr As Long = 19L
    Private IDDepotbank As Guid = Guid.Empty
    Private oForm As New Class_Fenster(Me)
    Private oSpBr As New Class_Sparbrief()
    ''' <summary>
    ''' True only while Listenladen fills the combo boxes.
    ''' </summary>
    Private bListenLaden As Boolean = False
    Private CZWahl As Integer = 1

    Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Window setup runs before the title, header gradient and validation are applied.
        oForm.FormStarten()
        Me.Text = " Sparbrief, Sparkassenbrief"
        M_Prog.SetGradientToLabel(lbl_Uebs, Color.FromArgb(&HFFFAF9F5), Color.FromArgb(&HFFC0C0A8), 90) '(Labelbezeichnung, Basis, von-nach als Farbcodes)
        StartValidierung()

        oForm.ForSmallScreens(True)
    End Sub

    Friend Sub AufrufNEU(ByVal Absender_ As M_Prog.eAbsender,
                         ByVal Kategorie As String,
                         ByVal Art1 As String,
                         ByVal sDepotID As String)

        Me.Text = Me.Text & " | Neuanlage"
        AenderArt = M_Prog.eAenderArt.Neu
        ' The mode and caller must be set before the lists and data are loaded, because the rest
        ' of the sequence reads them.
        Me.Absender = Absender_

        Listenladen()
        Depot_Lesen_VerwZweck_Setzen()

        Dim dialogseite As Byte

        If Me.comiDepot.Items.Count = 0 Then
            ' Without any depot in the list the paper can only be held as a physical certificate,
            ' so the choice is forced and locked.
            Me.chk_effStuecke.Checked = True 'dann isses selbstverständlich, das es sich um ein effektives Stück handelt. Ohne Bankdepot möglich!
            Me.chk_effStuecke.Enabled = False
        End If
        '-----------------------------------------------------
        Daten_Laden() 'neue ungespeicherte Daten
        '-----------------------------------------------------
        If sDepotID <> "" Then 'Depotauswahl vorbereiten              
            ' Runs after Daten_Laden, so the preselected depot is not overwritten by the loaded
            ' defaults.
            Me.comiDepot.SelectedValue = sDepotID
        End If

        ' Errors from setting the interval text are swallowed, so a list without the entry
        ' "jährlich" does not stop the dialog from opening.
        Try
            Me.comiIntervallAllMon.Text = "jährlich"
        Catch ex As Exception
        End Try

        '--------------------------------------------------------
        If AenderArt = M_Prog.eAenderArt.Neu Then
            ' Both branches give page 1, so a new entry always starts on the first tab.
            If Me.Absender = M_Prog.eAbsender.Vertrag Then
                dialogseite = 1
            Else
                dialogseite = 1
            End If
        End If

        but_KontoAufloesen.Visible = False
        ' AenderArt is Neu here, so dialogseite is 1 and the first tab opens.
        Me.TabControl1.SelectedIndex = dialogseite - 1
        but_loeschen.Visible = False

        ' Blocks until the dialog closes.
        Me.ShowDialog()

    End Sub

    Friend Sub Aufruf(ByVal ID_ As Guid,
                      ByVal ID_Vertrag_ As Guid,
                      ByVal AenderArt_ As String,
                      ByVal DialogSeite As Byte,
                      ByVal Absender_ As M_Prog.eAbsender)

        Me.ID_Vertrag = ID_Vertrag_
        ' The mode comes in as a numeric string and is converted with CByte; a non-numeric string
        ' throws here before any list is loaded.
        Me.AenderArt = CByte(AenderArt_)
        Me.Absender = Absender_
        Listenladen()

        Daten_Laden()
        ' Purpose code 3 narrows the combo to make room for the details button; other codes hide
        ' the button.
        If Me.oSpBr.oVermVerb.Verwendung = 3 Then
            comiVerwendung.Width = 190
            Me.but_VwzDetails.Visible = True
        Else
            comiVerwendung.Width = 240
            Me.but_VwzDetails.Visible = False
        End If
        Dim scalar As Object
        scalar = Class_DBCmd.DB_Scalar("SELECT byt_Verwendung FROM (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) WHERE Vertrag.ID = {Guid {" & GuidDepot.ToString & "}}", M_Prog.oDB.Conn)
        ' A stored purpose greater than 0 locks the purpose combo and its details button; a
        ' non-numeric or empty result leaves them editable.
        If IsNumeric(scalar) AndAlso scalar > 0 Then
            Me.comiVerwendung.Enabled = False
            Me.but_VwzDetails.Enabled = False
        End If

        ' Empty fields get defaults in the German number format: no purchase costs and a rate of
        ' 100 %.
        If Me.txtwKaufspesen.Text = "" Then Me.txtwKaufspesen.Text = "0,00"
        If Me.txtpZinssatz2.Text = "" Then Me.txtpZinssatz2.Text = "100,00"
        oForm.ValiBetrag(txtwNominalbetrag)
        oForm.ValiProzent(txtpZinssatz2)


        Dim X As Decimal
        ' Purchase value = rate × nominal / 100, rounded to 2 places using the Tag values of both
        ' fields, e.g. 98,50 and 10.000,00 give 9.850,00.
        X = Class_KfmRechnen.KfmRunden(((txtpZinssatz2.Tag * txtwNominalbetrag.Tag) / 100), 2)
        txtwKurswertKauf.Text = Format(X, "n")

        Ertrag_Stand_Berechnen()
        EffStuecke_STEeinstellen()
        lbl_Uebs.Text = " " & Me.txt_Bezeichnung.Text
        If chk_KontoAufgeloest.Checked = True Then
            lbl_Uebs.Text &= "  | erloschen"
        End If


        If AenderArt = M_Prog.eAenderArt.Aendern Then
            Me.Text = Me.Text & " | ändern"
        End If
        If AenderArt = M_Prog.eAenderArt.Anzeigen Then
            Me.Text = Me.Text & " | anzeigen"
        End If
        ' AnzeigenAendern shares the "anzeigen" title with Anzeigen but keeps the buttons and
        ' controls usable.
        If AenderArt = M_Prog.eAenderArt.AnzeigenAendern Then
            Me.Text = Me.Text & " | anzeigen"
        End If

        If AenderArt = M_Prog.eAenderArt.Loeschen Then
            Me.but_loeschen.Visible = False
        End If

        ' Pure display mode hides every action button and locks all inputs.
        If AenderArt = M_Prog.eAenderArt.Anzeigen Then
            Me.but_loeschen.Visible = False
            Me.but_berechnen.Visible = False
            Me.but_ok.Visible = False
            oForm.ControlsSperren(True)


        End If
        If AenderArt = M_Prog.eAenderArt.Aendern Then


        End If

        ' A closed account locks the whole form, but the closed checkbox itself is re-enabled
        ' after the lock.
        If Me.chk_KontoAufgeloest.Checked = True Then
            Me.but_KontoAufloesen.Visible = False
            lbl_Uebs.ForeColor = Color.DarkRed
            oForm.ControlsSperren(True)
            chk_KontoAufgeloest.Enabled = True
            Me.but_WahlNeu.Enabled = False
            Me.but_VP_loeschen.Enabled = False
            Me.but_Stuckzinsrechnen.Enabled = False
        End If

        ' DialogSeite is 1-based while SelectedIndex is 0-based.
        Me.TabControl1.SelectedIndex = DialogSeite - 1

        If JN_Kreditsicherheit Then
            lbl_KreditSicherheit.Visible = True
        Else
            lbl_KreditSicherheit.Visible = False
        End If

        Me.ShowDialog()

    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        '-----------------------------------------------------------------------------------------------

        If AenderArt = M_Prog.eAenderArt.Neu Then
            ' The question is asked after the window is visible; answering Yes closes the new
            ' entry before anything is entered.
            If Me.comiDepot.Items.Count = 0 Then
                Dim antwort As DialogResult = MessageBox.Show("Es wurde noch kein Wertpapierdepot angelegt. " + Chr(13) + Chr(10) +
                        "Vor der Erfassung eines Wertpapiers, das im Depot einer Bank verwahrt wird, muss das Depot erfasst werden. " + Chr(13) + Chr(10) +
                        "Das Wertpapier kann daher nur als ""effektives Stück (Wertpapierurkunde in Eigenverwahrung) angelegt werden." + Chr(13) + Chr(10) +
        Chr(13) + Chr(10) + "Möchten Sie jetzt abbrechen um ein Wertpapierdepot anzulegen?", "Kein Depot vorhanden",
                             MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                If antwort = DialogResult.Yes Then
                    Me.Close()
                End If
            End If
        End If

        If AenderArt = M_Prog.eAenderArt.Aendern Then
            If IsDate(txtdEnddatum.Tag) Then
                ' Only in change mode, and only when the end date in Tag is a valid date before
                ' today and the account is not yet closed, does the maturity hint appear.
                If (txtdEnddatum.Tag < Today) And chk_KontoAufgeloest.Checked = False Then
                    MessageBox.Show("Das Wertpapier ist fällig." + Chr(13) + Chr(10) +
                    "Sie sollten jetzt das Wertpapier ausbuchen." + Chr(13) + Chr(10) +
                    "Klicken Sie hierzu auf den Button [ausbuchen]", "Hinweis auf fälliges Wertpapier", MessageBoxButtons.OK)
                End If
            End If
        End If


        ' Dissolve and delete modes trigger their button handlers directly with Nothing as sender
        ' and event arguments, so those handlers must not use either.
        If AenderArt = M_Prog.eAenderArt.aufloesen Then
            Call but_KontoAufloesen_Click(Nothing, Nothing)
        ElseIf AenderArt = M_Prog.eAenderArt.Loeschen Then
            Call but_loeschen_Click(Nothing, Nothing)
        Else

        End If
    End Sub
    '--------------------------------------------------------------------------------------

    Private Sub Listenladen()
        ' Marks the span during which the combo boxes are being filled.
        bListenLaden = True

        Dim cmd As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        '---------------------------------------------
        Dim oListen As New cListen
        oListen.FuellenAusDB()
        ' Depot and owner lists are filled through Service, while the keyword lists come from
        ' cListen, which is released once filled.
        Service.ComboFuellen_DepotNr(Me.comiDepot, True)
        Service.ComboFuellen_Personen(Me.comiVertragseigner, False, False)
        oListen.ComboFuellen_Listen(Me.comiSicherheit_SpBr, "Sicherheit", True)
        oListen.ComboFuellen_Listen(Me.comiVerwendung, "Anlagezweck", True)
        oListen.ComboFuellen_Listen(Me.comiIntervallAllMon, "Intervallow", False)
        oListen = Nothing
        '----------------------------------------------------------        
        Dim SQL As String
        ' Collects the distinct portfolio names from the current customer's contracts that are not
        ' deleted, to offer them as choices.
        SQL = " SELECT DISTINCT txt_Portfolio " &
                " FROM (DetailWertpapier INNER JOIN Vertrag ON DetailWertpapier.ID = Vertrag.ID__Vertragsdetails) " &
                " WHERE Vertrag.ID__idKunde = {Guid {" & M_Prog.IDKunde.ToString & "}} AND Vertrag.jn__geloescht=False "
        cmd = New OleDb.OleDbCommand(SQL, M_Prog.oDB.Conn)
        Try
            ' The connection is opened only when needed, but the Finally block closes it whenever
            ' it is open, including a connection that was already open on entry.
            If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()
            dr = cmd.ExecuteReader
            Using dr
                While dr.Read
                    ' Items are appended without clearing the list first.
                    Com_Portfolio.Items.Add(dr("txt_portfolio"))

                End While
            End Using
        Finally
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try

        '------------------------------------------------------------------------------------------
        Try
            ' Preselects the first entry; on an empty combo the assignment throws and the Catch
            ' ignores it.
            comiSicherheit_SpBr.SelectedIndex = 0
            comiVerwendung.SelectedIndex = 0
        Catch ex As Exception
        End Try
        ' Reset only on this path; an exception from the portfolio query leaves the flag set to
        ' True.
        bListenLaden = False

    End Sub

End Class
