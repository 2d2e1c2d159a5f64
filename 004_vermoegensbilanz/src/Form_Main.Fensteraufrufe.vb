' Switches the view shown inside the main window's panel PanelF. Each ...Aufruf method creates a
' child form, turns it into a borderless, fill-docked control of PanelF, starts it, and then hands
' the previous view to FensterSchliessen to be closed. Two shared fields carry the state:
' ActiveWindow1 holds the view now shown and ActiveWindowAlt the one being replaced. In the usual
' path both are set before the old view is closed, so the new form is already in front when the
' old one disappears. Most methods return early when the current view's Name already matches the
' requested one. A few menu handlers run a data refresh, an export, file encryption or a modal
' test dialog.
Imports System.Data.OleDb
Imports vb = Microsoft.VisualBasic
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Export


Partial Public Class Form_Main
    Inherits System.Windows.Forms.Form

#Region "Fensteraufrufe"
    ''' <summary>
    ''' Opens the Form_Zukunft view. It shows the wait cursor while the new form is built and
    ''' started, and resets it once the old view has been closed.
    ''' </summary>
    Private Sub Form_EA_Entwicklung_Aufruf()
        ' The guard compares only the Name of the current view. If it already matches, nothing is
        ' rebuilt and the open form keeps its state. When no view is open yet, the check is
        ' skipped and a form is always created.
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_Zukunft" Then Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_Zukunft
        ActiveWindow1 = f
        With f
            ' A Form can only be added to another control's Controls collection when TopLevel is
            ' False. Without border and with Dock Fill, it looks like part of the main window.
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Aufruf()
            f.BringToFront()
        End With
        Me.Activate()
        ' The old view is closed only after the new one is in the panel and in front, so PanelF
        ' never shows an empty area during the switch.
        FensterSchliessen(ActiveWindowAlt)
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same sequence as the method above but without the wait cursor. The form is started through
    ''' its own Aufruf method rather than through Show.
    ''' </summary>
    Private Sub Form_HH_EinAus_Aufruf()
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_HHEinAus" Then Exit Sub
        End If
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_HHEinAus
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Aufruf()
            f.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    Private Sub Form_HH_Diagramme_Aufruf()
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_HHDiagramm" Then Exit Sub
        End If
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_HHDiagramm
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Aufruf()
            f.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    Private Sub Form_HH_Auswertung_Aufruf()
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_HHAuswertung" Then Exit Sub
        End If
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_HHAuswertung
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Aufruf()
            f.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    ''' <summary>
    ''' Opens the list view Form_HHAuswListe. The guard uses that form's name even though the method
    ''' name says AHS.
    ''' </summary>
    Private Sub Form_HH_AHS_Aufruf()
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_HHAuswListe" Then Exit Sub
        End If
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_HHAuswListe
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Aufruf()
            f.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    ''' <summary>
    ''' This group of views is made visible with plain Show, so no start-up method of the form is
    ''' called from here.
    ''' </summary>
    Private Sub Form_Vertraege_Aufruf()
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_Vertraege" Then Exit Sub
        End If

        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_Vertraege
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Show()
            f.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    Private Sub Form_Versicherungen_Aufruf()
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_Versicherungen" Then Exit Sub
        End If

        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_Versicherungen
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Show()
            f.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    Private Sub Form_Vertragspartner_Aufruf()
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_Vertragspartner" Then Exit Sub
        End If

        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_Vertragspartner
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Show()
            f.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    ''' <summary>
    ''' Starts the form through Aufruf2. The name in the guard differs from the Form_Kundenwahl
    ''' class that is created, so repeated calls are decided by whatever Name the current view
    ''' carries.
    ''' </summary>
    Public Sub Form_so_PersDaten_Aufruf()
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_Kunden" Then Exit Sub
        End If
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_Kundenwahl
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Aufruf2()
            f.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    Public Sub Form_so_PersDaten_AufrufA()
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_PersonenWahl" Then Exit Sub
        End If
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_PersonenWahl
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Aufruf_aus_Form_Main()
            f.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    ''' <summary>
    ''' No guard here: every call builds a fresh Form_Ziele with argument 1 and replaces even
    ''' another Form_Ziele view. Form_AY_Analyse_Strategie_Aufruf does the same with argument 2.
    ''' </summary>
    Public Sub Form_AY_ZI_Aufruf()
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_Ziele(1)
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            .Show()
            .BringToFront()
            ' DoEvents processes the pending window messages, so the new form is drawn before the
            ' old one is closed. Here the old view is closed first and the main window is
            ' activated afterwards.
            Application.DoEvents()
        End With
        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    Private Sub Form_AY_Analyse_Aufruf()
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_Analyse" Then Exit Sub
        End If
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_Analyse  'ohne MDI
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Show()
            f.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    Public Sub Form_AY_Analyse_Strategie_Aufruf()
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_Ziele(2)
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            .Show()
            .BringToFront()
            Application.DoEvents()
        End With
        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Generic variant: the caller supplies a ready-made form. If a view with the same Name is
    ''' already active, the method returns and the passed form is never added to the panel.
    ''' </summary>
    Public Sub Form_Report_Aufruf(ByVal f As System.Windows.Forms.Form)        ' generell
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = f.Name Then Exit Sub
        End If
        ActiveWindowAlt = ActiveWindow1
        ActiveWindow1 = f

        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Show()
            f.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    ''' <summary>
    ''' Embeds a print preview in a Form_Report_Einbettung. It changes neither ActiveWindow1 nor
    ''' ActiveWindowAlt and closes nothing, so the report lies on top of the current view. The next
    ''' FensterSchliessen call removes it by its name.
    ''' </summary>
    Public Sub Form_Report_Aufruf(ByVal FDV As Form_Druckvorschau)      ' Einbettung
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_Report_Einbettung" Then Exit Sub
        End If
        Dim f As New Form_Report_Einbettung
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Aufruf(FDV)
            f.BringToFront()
        End With
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Opens Form_Gesamtdokument. It follows the same guarded pattern as the other views.
    ''' </summary>
    Private Sub Form_ReportAuswahl_Aufruf()
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_Gesamtdokument" Then Exit Sub
        End If
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_Gesamtdokument
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Show()
            f.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    ''' <summary>
    ''' Opens the settings view and starts it through its Aufruf method.
    ''' </summary>
    Private Sub Form_so_Einstellungen_Aufruf()
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_Einstellungen" Then Exit Sub
        End If
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_Einstellungen
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Aufruf()
            f.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub

    ''' <summary>
    ''' Unguarded: choosing the securities list again replaces it with a new instance.
    ''' </summary>
    Private Sub Form_WP_Aufruf()
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_WPListe
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Show()
            f.BringToFront()
            Application.DoEvents()
        End With
        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    ''' <summary>
    ''' The currency form is started through Aufruf_Als_Devisenliste, and no guard applies, so each
    ''' call rebuilds it.
    ''' </summary>
    Private Sub Form_Waehrungen_Aufruf()
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_Devisenkurse_auto
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Aufruf_Als_Devisenliste()
            f.BringToFront()
            Application.DoEvents()
        End With
        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    ''' <summary>
    ''' Public and unguarded, so other code can force a fresh offers view.
    ''' </summary>
    Public Sub Form_EI_VersAng_Aufruf()
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_Versicherungsangebote
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Aufruf_aus_Einstellungen()
            f.BringToFront()
            Application.DoEvents()
        End With
        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    ''' <summary>
    ''' sArt is passed unchanged to Form_Internet.Aufruf, which decides what the browser view shows.
    ''' </summary>
    Private Sub Form_Browser_Aufruf(ByVal sArt As String)
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_Internet
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Aufruf(sArt)
            f.BringToFront()
            Application.DoEvents()
        End With
        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub

    ''' <summary>
    ''' The heading and the file path are handed to Form_RTF.Aufruf. Any problem with the path is
    ''' handled by that form.
    ''' </summary>
    Private Sub Form_RTF_Aufruf(ByVal Ueberschrift As String, ByVal Pfad As String)
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_RTF
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Aufruf(Ueberschrift, Pfad)
            f.BringToFront()
            Application.DoEvents()
        End With
        FensterSchliessen(ActiveWindowAlt)
        Me.Activate()
    End Sub
    ''' <summary>
    ''' Does two cleanup steps. First it closes every embedded report form in PanelF, found by name.
    ''' Then, while a current view exists, it removes, closes and disposes FormAlt. Callers set
    ''' ActiveWindow1 to the new form before calling, so the new view is kept and only the old one
    ''' goes.
    ''' </summary>
    Private Sub FensterSchliessen(ByVal FormAlt As System.Windows.Forms.Form)
        Dim f As System.Windows.Forms.Form
        ' Closing and disposing a child form takes it out of PanelF.Controls, so the loop runs
        ' over a copy rather than the live collection. With 0 controls the bound is -1, which
        ' gives an empty array, and the loop does nothing.
        Dim aControls(PanelF.Controls.Count - 1) As Object
        PanelF.Controls.CopyTo(aControls, 0)
        For Each f In aControls
            ' Example: PanelF holds the old view and a Form_Report_Einbettung. The report is
            ' closed here, and the old view is then handled below.
            If f.Name = "Form_Report_PDF" Or f.Name = "Form_Report_Einbettung" Then
                f.Close()
                f.Dispose()
            End If
        Next
        ' From here on, every error is ignored. For example, on the first switch FormAlt is
        ' Nothing, and the failing Close call is simply skipped.
        On Error Resume Next
        ' Form_keine_Aufruf relies on this check: it clears ActiveWindow1 only after this call, so
        ' the old view is still removed.
        If Not ActiveWindow1 Is Nothing Then
            PanelF.Controls.Remove(FormAlt)
            FormAlt.Close()
            FormAlt.Dispose()
            ' FormAlt is passed ByVal, so this clears only the local copy. ActiveWindowAlt still
            ' refers to the disposed form.
            FormAlt = Nothing
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Closes the current view and opens none. ActiveWindow1 is set to Nothing afterwards.
    ''' </summary>
    Private Sub Form_keine_Aufruf()
        ' The order matters. If ActiveWindow1 were set to Nothing before FensterSchliessen runs,
        ' its check would fail and the old view would stay in the panel.
        ActiveWindowAlt = ActiveWindow1
        FensterSchliessen(ActiveWindowAlt)
        ActiveWindow1 = Nothing
    End Sub
    ''' <summary>
    ''' Shows an empty placeholder form. It uses the same guarded pattern, so repeated calls keep
    ''' the existing Form_Dummy.
    ''' </summary>
    Public Sub Form_Dummy_Aufruf()
        If Not ActiveWindow1 Is Nothing Then
            If ActiveWindow1.Name = "Form_Dummy" Then Exit Sub
        End If
        ActiveWindowAlt = ActiveWindow1
        Dim f As New Form_Dummy
        ActiveWindow1 = f
        With f
            .TopLevel = False
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .Dock = DockStyle.Fill
            PanelF.Controls.Add(f)
            f.Show()
            f.BringToFront()
        End With
        Me.Activate()
        FensterSchliessen(ActiveWindowAlt)
    End Sub
#End Region

    ''' <summary>
    ''' Empty handler: choosing this menu item does nothing, and so does the import item below.
    ''' </summary>
    Private Sub DatenbankExportierenTSMI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatenbankExportierenTSMI.Click

    End Sub

    Private Sub DatenbankImportierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenbankImportierenToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Forwards the query and table name, together with the connection string of the shared oDB
    ''' connection, to Class_Import_Export.ExportTable. The target folder and the two names are
    ''' fixed literals.
    ''' </summary>
    Private Sub ExportHinzu(ByVal sql As String, ByVal Tabellenname As String)
        Class_Import_Export.ExportTable(oDB.Conn.ConnectionString, sql, Tabellenname, "x:\", "VBExport", "vbDataSet", True, True)
    End Sub

    ''' <summary>
    ''' Encrypts one fixed source file into one fixed target file through Class_DateiVerschluesseln.
    ''' Clearing clas afterwards affects only the local variable.
    ''' </summary>
    Private Sub VerschluesselnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim clas As New Class_DateiVerschluesseln
        clas.Datei_verschluesseln("x:\test.pdf", "x:\test1")
        clas = Nothing
    End Sub

    ''' <summary>
    ''' Reverses the step above with the two fixed paths swapped, restoring the file from the
    ''' encrypted copy.
    ''' </summary>
    Private Sub EntschluesselnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim clas As New Class_DateiVerschluesseln
        clas.Datei_entschluesseln("x:\test1", "x:\test.pdf")
    End Sub

    Private Sub DbsqlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DatenAktualisierenKundeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenAktualisierenKundeToolStripMenuItem.Click
        ' Runs only when a person is selected. Any exception from the refresh is caught and
        ' its message is shown to the user.
        If IDKunde <> Guid.Empty Then
            Try
                oDBank.Daten_aktualisieren_ProPerson(0)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the test form modally and blocks until it is closed. A form shown with ShowDialog is
    ''' not disposed when it closes, so Dispose is called explicitly.
    ''' </summary>
    Private Sub TEST_TSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TEST_TSMI.Click
        Dim F As New Form_TESTEN
        F.ShowDialog()
        F.Dispose()
    End Sub

    ''' <summary>
    ''' Empty handler: validation of the main form never cancels anything.
    ''' </summary>
    Private Sub Form_Main_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating

    End Sub
End Class
