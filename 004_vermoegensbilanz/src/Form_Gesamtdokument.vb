''' <summary>
''' Lets the user choose report sections for one person in a two-level TreeView, builds a report
''' object for each checked node and hands the collected list to oReport, which merges and shows it
''' as one document. Nodes whose Name starts with "x" are headings and are unchecked again as soon
''' as they are checked. Both the progress counting and the report building walk only top-level
''' nodes and their direct children, in tree order, so the two walks give matching counts. A
''' selection can be saved as a named "Reportset" in table Benutzereinstellungen, with one row per
''' checked node name. Sets can be reloaded through Com_DocWahl or deleted, and owner Guid.Empty
''' marks a set shared by all users.
''' </summary>
Public Class Form_Gesamtdokument
    ''' <summary>
    ''' Collects the reports of one OK run; it is cleared at the start of every run and then filled
    ''' by STARTEN.
    ''' </summary>
    Private oReport As New Class_Report
    ''' <summary>
    ''' Created by the form itself with no container, so it is disposed explicitly in FormClosed; it
    ''' is used only to signal that a set was deleted.
    ''' </summary>
    Private ttSetGeloescht As New System.Windows.Forms.ToolTip()

    Private Sub Form_Gesamtdokument_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ttSetGeloescht.Dispose()
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

        'Init: Reports zur Entwicklung
        Me.but_ReportDesign_Deckblatt.Visible = Entwicklung
        ' The design buttons call the report builders with mode 1 instead of the 3 used by
        ' STARTEN, and are visible only when Entwicklung is True.
        Me.but_ReportDesign_PersDaten.Visible = Entwicklung
    End Sub

#Region " WIE Load "

    ''' <summary>
    ''' Order matters: the person combo must be filled before getPersNr can be read, and nodes are
    ''' styled before the feature flags remove some of them.
    ''' </summary>
    Private Sub Form_Gesamtdokument_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Com_Pers_Fuellen(Me.com_Pers) 'Füllen Personen-Combo
        ' Index 0 requires Com_Pers_Fuellen to have added at least one entry; getPersNr reads the
        ' number from the selected text.
        com_Pers.SelectedIndex = 0

        Call SetWahlFuellen()

        Dim tn As TreeNode

        ' Only top-level nodes are expanded and styled, so headings are expected at the top level.
        For Each tn In Me.TreeView1.Nodes
            tn.Expand()
            If tn.Name.StartsWith("x") Then
                tn.NodeFont = New Font("Arial", 9, FontStyle.Bold)
                tn.ForeColor = Color.Gray
            End If
        Next

        ' A node missing from its collection makes Nodes(key) return Nothing, and Remove then
        ' raises an error that is skipped here. This lets both flag blocks run even when the first
        ' has already removed a parent such as "xVV".
        On Error Resume Next
        'VEA -> Entfernen aller Produktd in NODE "Vermögen/Verbindlichkeiten"
        If Funktion And PrFunc.vea Then
            TreeView1.Nodes("xVV").Remove()
            TreeView1.Nodes("vv").Remove()
            TreeView1.Nodes("VermVerbDetails").Remove()
            TreeView1.Nodes("Anlagediagramm").Remove()
            TreeView1.Nodes("xea").Nodes("ea_netto_mon").Remove()
            TreeView1.Nodes("xea").Nodes("ea_netto_jahr").Remove()
            TreeView1.Nodes("Assetklassen 1").Remove()
            TreeView1.Nodes("Assetklassen 2").Remove()
            TreeView1.Nodes("VermEntw_Zahlen").Remove()
            TreeView1.Nodes("VermEntw_Chart").Remove()
        End If
        ' For dp only single entries below the headings are removed, while vea also removes whole
        ' top-level nodes.
        If Funktion And PrFunc.dp Then
            TreeView1.Nodes("xV").Nodes("v_versicherungen").Remove()
            TreeView1.Nodes("xVV").Nodes("VermEntw_Zahlen").Remove()
            TreeView1.Nodes("xVV").Nodes("VermEntw_Chart").Remove()
        End If
        On Error GoTo 0

        'Label und Combo zusätzlicher Text auf Deckblatt sind nur für die Prof-Version!
        If Not Funktion And PrFunc.prof Then
            Me.Label4.Visible = False
            Me.txt_ZusTextDeckblatt.Visible = False
        End If


    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Uses only the last character of the combo text: "… 2" gives 2. A non-digit last character
    ''' makes Convert.ToInt16 throw, and numbers of two or more digits are cut to their last digit.
    ''' </summary>
    Private ReadOnly Property getPersNr()
        Get
            Return Convert.ToInt16(Strings.Right(com_Pers.Text, 1))
        End Get
    End Property

#End Region

#Region " WIE Shown "
    ''' <summary>
    ''' When the form is taller than the primary screen's working area, the progress bar is moved up
    ''' to the OK button's top. The label goes 2 pixels above the bar, and output in the same window
    ''' is preselected.
    ''' </summary>
    Private Sub Form_Gesamtdokument_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Me.Height > Screen.PrimaryScreen.WorkingArea.Height Then
            With Me
                ProgressBar1.Top = but_OK.Top
                LabelHW.Top = ProgressBar1.Top - LabelHW.Height - 2
                rad_ThisWindow.Checked = True
            End With
        End If
    End Sub
#End Region

#Region " TreeView1 "

    ''' <summary>
    ''' Setting Checked to False inside the handler raises AfterCheck again, but that second call
    ''' sees Checked False and stops, so there is no loop.
    ''' </summary>
    Private Sub TreeView1_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        If e.Node.Checked Then
            If e.Node.Name.StartsWith("x") Then
                e.Node.Checked = False
            End If
        End If
    End Sub

#End Region

#Region " Button OK erstellen "
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_OK.Click
        ' Memory is collected and finalizers are run before the report objects of this run are
        ' created.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        but_OK.Enabled = False

        LabelHW.Text = "Dokumente werden erstellt. Bitte warten..."
        ' Sets Maximum to the number of checked nodes; with 3 checked nodes it becomes 3 and then
        ' 4 on the next line, leaving one step beyond the STARTEN calls. The bar is passed on to
        ' ShowGesamtDokument.
        zaehler1()

        ProgressBar1.Maximum += 1
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        LabelHW.Visible = True

        ' Lets the label text and the progress bar repaint before the long-running report building
        ' blocks the UI thread.
        Application.DoEvents()
        oReport.MyReports.Clear()

        Dim tn As TreeNode
        ' A parent is handled before its children, so reports are added to MyReports in the same
        ' order as the tree.
        For Each tn In TreeView1.Nodes
            If tn.Checked Then
                Call STARTEN(tn.Name)
            End If
            Call STDWahl2(tn)
        Next

        LabelHW.Text = "Dokumente werden zusammengeführt. Bitte warten..."
        ' A return value of 0 is treated as "nothing selected"; the first argument chooses between
        ' a new window and this window.
        If oReport.ShowGesamtDokument(rad_newWindow.Checked, ProgressBar1, LabelHW) = 0 Then
            ProgressBar1.Visible = False
            LabelHW.Visible = False
            MessageBox.Show("Es wurde kein Inhalt gewählt.", "Dokument erstellen", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        but_OK.Enabled = True
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Looks only one level deep, mirroring zaehler2, so every report built here was counted in the
    ''' progress maximum.
    ''' </summary>
    Private Sub STDWahl2(ByVal tn As TreeNode)
        Dim t As TreeNode
        For Each t In tn.Nodes
            If t.Checked Then
                Call STARTEN(t.Name)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets the maximum and counts checked top-level nodes and their direct children, in the same
    ''' walk used when building the reports.
    ''' </summary>
    Private Sub zaehler1()
        Dim wert As Integer = 0
        Me.ProgressBar1.Maximum = 0

        Dim tn As TreeNode
        For Each tn In TreeView1.Nodes
            If tn.Checked Then
                ProgressBar1.Maximum += 1
            End If
            zaehler2(tn)
        Next
    End Sub

    Private Sub zaehler2(ByVal tn As TreeNode)
        Dim t As TreeNode
        For Each t In tn.Nodes
            If t.Checked Then
                ProgressBar1.Maximum += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps a node name to the report builder that belongs to it and adds the result to
    ''' oReport.MyReports. Every builder here gets 3 as its first argument. Names with no Case, such
    ''' as headings, add nothing but still advance the progress bar by one.
    ''' </summary>
    Private Sub STARTEN(ByVal sNodeName As String)
        Select Case sNodeName
#Region " Vermögen+Verbindlichkeiten "
            Case "vv"   'Gesamtdokument
                Dim oVermVerb As New Class_VermVerb
                ' Only this call and the details report pass My.Settings.WPimDepot through.
                oReport.MyReports.Add(oVermVerb.Report_VermVerb(3, 3, Nothing, Me.getPersNr, My.Settings.WPimDepot, 1))

#Region " Vermoegen "
            Case "vermoegen"
                Dim oVermVerb As New Class_VermVerb
                oReport.MyReports.Add(oVermVerb.Report_VermVerb_D(3, 1, Nothing, Me.getPersNr, Nothing, 1))
#End Region
#Region " Verbindlichkeiten "
            Case "verbindlichkeiten"
                Dim oVermVerb As New Class_VermVerb
                oReport.MyReports.Add(oVermVerb.Report_VermVerb_D(3, 2, Nothing, Me.getPersNr, Nothing, 1))
#End Region
#Region " Vermoegen Verbindlichkeiten Details "
            Case "VermVerbDetails"
                Dim oVV As New Class_VVProdukte
                oReport.MyReports.Add(oVV.Report_VermVerb(3, 3, Nothing, Me.getPersNr, My.Settings.WPimDepot))
#End Region
#Region " Chart Anlagen "
            Case "Anlagediagramm"
                Dim oChartLZ As New Class_Chartlaufzeiten
                oReport.MyReports.Add(oChartLZ.Report_Bild(3, "", Me.getPersNr))
                ' Repaints the form after the chart report is built.
                Me.Update()
#End Region
#End Region
#Region " 3. Document Risiko Ertrag Verfügbarkeit "
#Region " Sicherheit "
            ' The three Report_SLV_Einzel cases differ only in the last character argument: "r",
            ' "l" or "v".
            Case "VV_Sicherheit"        'gibt es doppelt
                Dim oLVR As New Class_RLV
                oReport.MyReports.Add(oLVR.Report_SLV_Einzel(3, 1, Nothing, Me.getPersNr, "r"c))
                oLVR = Nothing
#End Region
#Region " Liquidtaet "
            Case "VV_Verfuegbarkeit"        'gibt es doppelt
                Dim oLVR As New Class_RLV
                oReport.MyReports.Add(oLVR.Report_SLV_Einzel(3, 1, Nothing, Me.getPersNr, "l"c))
                oLVR = Nothing
#End Region
#Region " Verwendungszweck "
            Case "VV_Verwendungszweck"        'gibt es doppelt
                Dim oLVR As New Class_RLV
                oReport.MyReports.Add(oLVR.Report_SLV_Einzel(3, 1, Nothing, Me.getPersNr, "v"c))
                oLVR = Nothing
#End Region
#Region " Rendite "
            Case "VV_Rendite"        'gibt es doppelt
                Dim oLVR As New Class_RLV
                oReport.MyReports.Add(oLVR.Report_Rendite(3, 1, Nothing, Me.getPersNr))
                oLVR = Nothing
#End Region
#Region " Assetklasse1 "
            ' Both asset-class cases use Report_Assets1 and differ only in the character "1" or
            ' "2".
            Case "Assetklassen 1"
                Dim oAsset As New Class_Assets
                oReport.MyReports.Add(oAsset.Report_Assets1(3, 3, Nothing, Me.getPersNr, "1"c))
                oAsset = Nothing
#End Region
#Region " Assetklasse2 "
            Case "Assetklassen 2"
                Dim oAsset As New Class_Assets
                oReport.MyReports.Add(oAsset.Report_Assets1(3, 3, Nothing, Me.getPersNr, "2"c))
                oAsset = Nothing
#End Region
#Region " Vermoegensentwicklung1-Chart "
            Case "vermentw1_chart"
                Dim oVemo As New Class_Vermoegensentwicklung
                ' The period runs from January 1 of the previous year up to today; a run in year Y
                ' covers Y-1 and the part of Y up to today.
                oReport.MyReports.Add(oVemo.Report_VermEntwicklung(3, 4, Me.getPersNr, 4, New Date(Today.Year - 1, 1, 1), Today.Date))
                oVemo = Nothing
#End Region
#Region " Vermoegensentwicklung2-Chart "
            Case "VermEntw_Chart"
                Dim oVemo As New Class_Vermoegensentwicklung
                oReport.MyReports.Add(oVemo.Report_VermEntwicklung(3, 1, Me.getPersNr, 2, New Date(Today.Year - 1, 1, 1), Today.Date))
                oVemo = Nothing
#End Region
#Region " VermoegensentwicklungNZSK "
            Case "VermEntw_Zahlen"
                Dim oVemo As New Class_Vermoegensentwicklung
                ' The first build serves only to test for Nothing. The report that is added comes
                ' from a second, separate call with the same arguments.
                Dim tn As Object = oVemo.Report_VermEntwicklung(3, 3, Me.getPersNr, 1, New Date(Today.Year - 1, 1, 1), Today.Date)
                If Not IsNothing(tn) Then
                    oReport.MyReports.Add(oVemo.Report_VermEntwicklung(3, 3, Me.getPersNr, 1, New Date(Today.Year - 1, 1, 1), Today.Date))
                End If
                oVemo = Nothing
#End Region
#End Region

#Region " 4. Document Einnahmen Ausgaben "

            ' Matched but adds no report; it still uses up one progress step.
            Case "ad"

            ' The four income and expense cases differ only in the last two flags: the netto nodes
            ' pass True first, and the monthly nodes pass True second.
            Case "ea_netto_jahr"
                Dim oEA As New Class_EinAus
                oReport.MyReports.Add(oEA.Report_EinAus(3, 3, Nothing, Me.getPersNr, True, False))
            Case "ea_brutto_jahr"
                Dim oEA As New Class_EinAus
                oReport.MyReports.Add(oEA.Report_EinAus(3, 3, Nothing, Me.getPersNr, False, False))
            Case "ea_netto_mon"
                Dim oEA As New Class_EinAus
                oReport.MyReports.Add(oEA.Report_EinAus(3, 3, Nothing, Me.getPersNr, True, True))
            Case "ea_brutto_mon"
                Dim oEA As New Class_EinAus
                oReport.MyReports.Add(oEA.Report_EinAus(3, 3, Nothing, Me.getPersNr, False, True))
            Case "ea_fsta"
                Dim oFSt As New Class_FStA
                ' Built for the current calendar year and, unlike the cases around it, without the
                ' person number.
                oReport.MyReports.Add(oFSt.Report_FStA(3, Today.Year))
                oFSt = Nothing
#End Region

#Region " 5. Document Vertraege "
            Case "v_kat"
                Dim oVertraege As New Class_Vertraege
                oReport.MyReports.Add(oVertraege.Report_Vertraege(3, Me.getPersNr, Nothing, 1))
            Case "v_vp"
                Dim oVertraege As New Class_Vertraege
                oReport.MyReports.Add(oVertraege.Report_Vertraege(3, Me.getPersNr, Nothing, 2))
            Case "v_versicherungen"
                Dim oVertraege As New Class_Vertraege
                oReport.MyReports.Add(oVertraege.Report_Versicherungen(3, Me.getPersNr))
            Case "v_vertragspartner"
                ' Independent of the selected person; only the mode is passed.
                Dim oVP As New Class_Vertragspartner()
                oReport.MyReports.Add(oVP.Report_Vertragspartner(3))
#End Region

#Region " 6. Document Termine "
            Case "tt"
                Dim oTT As New Class_Termine(False)
                oReport.MyReports.Add(oTT.Report_Termine(3, Me.getPersNr, True, False))
#End Region
#Region " Document Deckblatt "
            Case "deckblatt"
                ' The extra cover text is trimmed first. The text box is hidden outside the prof
                ' version, but its content is still passed.
                oReport.MyReports.Add(oPersonen.Report_Deckblatt(3, Me.getPersNr, txt_ZusTextDeckblatt.Text.Trim))
#End Region
#Region " Document Personen "
            Case "persdaten"
                oReport.MyReports.Add(oPersonen.Report_Personen(3, Me.getPersNr))
#End Region
        End Select


        ' Extra steps beyond Maximum would throw an ArgumentOutOfRangeException; it is swallowed
        ' so that report building goes on.
        Try
            Me.ProgressBar1.Value += 1
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region " Button Hilfe "

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        '##################################### Hilfe #####################################
        Help.ShowHelp(Me, HilfePfad, "gesamtdokument.htm")
        '##################################### Hilfe #####################################
    End Sub

#End Region

#Region " ReportDesign "

    ''' <summary>
    ''' Opens the cover report in mode 1 for design work; the return value is discarded.
    ''' </summary>
    Private Sub but_ReportDesign_Deckblatt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ReportDesign_Deckblatt.Click
        oPersonen.Report_Deckblatt(1, Me.getPersNr, txt_ZusTextDeckblatt.Text.Trim)
    End Sub

    Private Sub but_ReportDesign_PersDaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ReportDesign_PersDaten.Click
        oPersonen.Report_Personen(1, Me.getPersNr)
    End Sub

#End Region

#Region " Script : SET "

    ''' <summary>
    ''' Refills the set combo with an empty first entry, so that choosing it clears all checks. The
    ''' query returns the distinct names of sets owned by Guid.Empty (shared) or by the active user,
    ''' sorted by name, using GUID literals in {Guid {...}} form. The connection is opened if needed
    ''' and closed in Finally, even when it was already open before the call.
    ''' </summary>
    Private Sub SetWahlFuellen()
        Dim dbcmd As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader

        Com_DocWahl.Items.Clear()
        Com_DocWahl.Items.Add("")

        'Alle Objekte auslesen
        Dim strsql As String = _
        "SELECT DISTINCT txt_Bezeichnung " & _
        "FROM Benutzereinstellungen " & _
        "WHERE txt_Art = 'Reportset' " & _
        " AND (ID__idBenutzer={Guid {" & System.Guid.Empty.ToString & "}} OR ID__idBenutzer={Guid {" & _
        ActiveBenutzerID.ToString & "}} )  " & _
        "ORDER BY txt_Bezeichnung "

        dbcmd = New OleDb.OleDbCommand(strsql, oDB.Conn)
        Try
            If Not oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Open()
            End If
            dr = dbcmd.ExecuteReader()
            Using dr
                While dr.Read()
                    Com_DocWahl.Items.Add(dr("txt_Bezeichnung"))
                End While
            End Using
        Finally
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Checks that something is selected, decides whether the set is shared, asks for a valid and
    ''' unique name, and then writes one row per checked node. Outside the prof version every set is
    ''' shared.
    ''' </summary>
    Private Sub but_SetAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_SetAnlegen.Click
        Dim setallesUser As Boolean = False

        If Me.EinsSelectiert = False Then
            MessageBox.Show("Bitte markieren Sie zuerst alle Inhalte (Einzelreports), die in das Set aufgenommen werden sollen!", "Neues Set", MessageBoxButtons.OK, MessageBoxIcon.None)

        Else
            'Nur der Administrator kann Set für alle User anlegen
            If ActiveAdmin Then
                If (MessageBox.Show("Soll das neue Set allen Benutzern zur Verfügung stehen?", "Neues Set", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes) Then
                    setallesUser = True
                End If
            End If

            If MessageBox.Show("Wurden bereits alle Inhalte (Einzelreports) gewählt, die in das Set aufgenommen werden sollen?", "Neues Set", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                MessageBox.Show("Bitte markieren Sie zuerst alle Reports, die in das Set aufgenommen werden sollen!", "Neues Set", MessageBoxButtons.OK, MessageBoxIcon.None)

            Else
                If (Funktion And PrFunc.prof) = False Then
                    setallesUser = True
                End If

                '# Set-Bezeichnung eingeben
Neu:
                ' Invalid input jumps back to this label, so the prompt repeats until the name is
                ' valid or empty; an empty name or Cancel ends the method.
                Dim exname As String = InputBox("Bitte erfassen Sie eine Bezeichnung für das Set:", "Set-Bezeichnung")
                exname = Trim(exname)
                If exname = "" Then
                    Exit Sub
                End If
                ' The limit applies before the "- " prefix, so a shared set name can reach 49
                ' characters.
                If exname.Length > 47 Then
                    MessageBox.Show("Bitte erfassen Sie eine kürzere Bezeichnung (maximal 47 Stellen)", "fehlerhafte Eingabe", MessageBoxButtons.OK)
                    GoTo Neu
                End If

                ' A leading "-" is reserved for the "- " prefix of shared sets, which keeps
                ' user-typed names apart from shared ones.
                If exname.StartsWith("-") Then
                    MessageBox.Show("An der ersten Stelle der Bezeichnung darf kein '-' (Bindestrich) sein." & vbCrLf & "Bitte erfassen Sie eine amdere Bezeichnung.", "fehlerhafte Eingabe", MessageBoxButtons.OK)
                    GoTo Neu
                End If

                If setallesUser Then
                    exname = "- " & exname
                End If

                ' Compares lower-cased names across all owners, so "Abc" clashes with an existing
                ' "abc". If the scalar result is not numeric, the duplicate check is skipped.
                Dim result As Object = Class_DBCmd.DB_Scalar("Select count(*) FROM Benutzereinstellungen WHERE txt_Art='Reportset' AND LCase(txt_Bezeichnung)='" & exname.ToLower.Replace("'", "''") & "'", oDB.Conn)
                If IsNumeric(result) Then
                    If CType(result, Integer) > 0 Then
                        MessageBox.Show("Bezeichnung existiert bereits. " & vbCrLf & "Bitte andere Bezeichnung wählen oder Set zuerst löschen")
                        GoTo Neu
                    End If
                End If
                Dim tn As TreeNode
                Try
                    ' Uses the same two-level walk as the OK button. Each row gets a new Guid as
                    ' ID and stores the node Name in txt_Einstellung; headings are never stored
                    ' because they cannot stay checked.
                    For Each tn In TreeView1.Nodes
                        If tn.Checked Then
                            Dim strsql As String
                            strsql = "INSERT INTO Benutzereinstellungen " & _
                            "(ID, ID__idBenutzer, txt_Art, txt_Bezeichnung, txt_Einstellung) " & _
                            "VALUES " & _
                            "({Guid {" & System.Guid.NewGuid.ToString & "}}, {Guid {" & _
                            IIf(setallesUser, System.Guid.Empty.ToString, ActiveBenutzerID.ToString) & "}}, 'Reportset', '" & _
                            exname.Replace("'", "''") & "', '" & tn.Name.ToString & "')"
                            Class_DBCmd.db_ExecuteNonQuery(strsql, oDB.Conn)
                        End If
                        Dim t As TreeNode
                        For Each t In tn.Nodes
                            If t.Checked Then
                                Dim strsql As String
                                strsql = "INSERT INTO Benutzereinstellungen " & _
                                "(ID, ID__idBenutzer, txt_Art, txt_Bezeichnung, txt_Einstellung) " & _
                                "VALUES " & _
                                "({Guid {" & System.Guid.NewGuid.ToString & "}}, {Guid {" & _
                                IIf(setallesUser, System.Guid.Empty.ToString, ActiveBenutzerID.ToString) & "}}, 'Reportset', '" & _
                                exname.Replace("'", "''") & "', '" & t.Name.ToString & "')"
                                Class_DBCmd.db_ExecuteNonQuery(strsql, oDB.Conn)
                            End If
                        Next
                    Next

                    ' Reloads the combo and selects the new name; a failure to set the text is
                    ' ignored.
                    Call SetWahlFuellen()
                    Try
                        Com_DocWahl.Text = exname
                    Catch ex As Exception
                    End Try


                    Dim sAddon As String

                    ' Outside the prof version the confirmation names no owner.
                    If (Funktion And PrFunc.prof) = False Then
                        sAddon = "."
                    Else
                        If setallesUser Then
                            sAddon = " für alle Benutzer."
                        Else
                            sAddon = " für " & ActiveUserVorname & " " & ActiveUserName & "."
                        End If
                    End If
                    MessageBox.Show("Set '" & exname & "' wurde gespeichert" & sAddon, "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    MessageBox.Show("Fehler beim Speichern aufgetreten")
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True at the first checked node found among top-level nodes and their direct
    ''' children; deeper nodes are not inspected.
    ''' </summary>
    Private Function EinsSelectiert() As Boolean
        Dim t As TreeNode
        Dim t2 As TreeNode
        For Each t In TreeView1.Nodes
            If t.Checked Then
                Return True
            Else
                For Each t2 In t.Nodes
                    If t2.Checked Then
                        Return True
                    End If
                Next
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Loads the node names of the chosen set, matched by name only and not by owner, and replaces
    ''' the whole tree selection with them. The empty first entry returns no rows, so every node
    ''' ends up unchecked. A name stored twice makes SortedDictionary.Add throw; this Try has no
    ''' Catch, so the exception leaves the handler.
    ''' </summary>
    Private Sub Com_DocWahl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Com_DocWahl.SelectedIndexChanged
        Dim adcmd As OleDb.OleDbCommand
        Dim dr As OleDb.OleDbDataReader
        Dim sd As New SortedDictionary(Of String, String)

        'Alle Objekte auslesen
        Dim strsql As String = "SELECT txt_Einstellung " & _
        "FROM Benutzereinstellungen " & _
        "WHERE txt_Art = 'Reportset' AND txt_Bezeichnung = ?"

        adcmd = New OleDb.OleDbCommand(strsql, oDB.Conn)
        ' The name is passed as a positional parameter; OleDb matches it to the ? by position, not
        ' by the "@Bezeichnung" label.
        adcmd.Parameters.AddWithValue("@Bezeichnung", Me.Com_DocWahl.Text)
        Try
            If Not oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Open()
            End If
            dr = adcmd.ExecuteReader()
            Using dr
                While dr.Read()
                    sd.Add(dr("txt_Einstellung"), dr("txt_Einstellung"))
                End While
            End Using
        Finally
            If oDB.Conn.State = ConnectionState.Open Then
                oDB.Conn.Close()
            End If
        End Try

        Try
            Dim tn As TreeNode
            For Each tn In TreeView1.Nodes
                ' Every node is cleared first so that checks from an earlier selection do not
                ' remain; a stored heading name would be unchecked again by AfterCheck.
                tn.Checked = False
                If sd.ContainsValue(tn.Name) Then
                    tn.Checked = True
                End If
                Dim t As TreeNode
                For Each t In tn.Nodes
                    t.Checked = False
                    If sd.ContainsValue(t.Name) Then
                        t.Checked = True
                    End If
                Next
            Next
            sd.Clear()
        Catch ex As Exception

            MessageBox.Show("Fehler beim Lesen aufgetreten")
        End Try
    End Sub

    ''' <summary>
    ''' Needs a selected set and a confirmation. In the prof version the owner of a matching row
    ''' decides: non-admins may not delete shared sets, and admins must confirm once more. The
    ''' DELETE removes every row with that name, whatever its owner.
    ''' </summary>
    Private Sub but_SetLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_SetLoeschen.Click
        If Com_DocWahl.Text = "" Then
            MessageBox.Show("Stellen Sie zuerst im oberen Auswahlfeld das zu löschende Set ein!", "Löschen", MessageBoxButtons.OK)
            Exit Sub
        End If
        If MessageBox.Show("Soll wirklich das Report-Set: '" & Com_DocWahl.Text & "'  gelöscht werden?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            If (Funktion And PrFunc.prof) = False Then
            Else
                ' The scalar returns the owner of one matching row; Guid.Empty means the set is
                ' shared.
                Dim existUser As Guid = Class_DBCmd.DB_Scalar("Select ID__idBenutzer from Benutzereinstellungen WHERE txt_Art = 'Reportset' AND txt_Bezeichnung = '" & Me.Com_DocWahl.Text.Replace("'", "''") & "'", oDB.Conn)
                If Not ActiveAdmin Then
                    If existUser = System.Guid.Empty Then
                        MessageBox.Show("Dieses Set kann nur von einem Administrator gelöscht werden, da es allen Benutzern zur Verfügung steht.", "Löschen", MessageBoxButtons.OK)
                        Exit Sub
                    End If
                Else
                    If existUser = System.Guid.Empty Then
                        If (MessageBox.Show("Dieses Set steht allen Benutzern zur Verfügung." & vbCrLf & "Soll es trotzdem gelöscht werden?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No) Then
                            Exit Sub
                        End If
                    End If

                End If

            End If
            Class_DBCmd.db_ExecuteNonQuery("DELETE FROM Benutzereinstellungen WHERE txt_Art = 'Reportset' AND txt_Bezeichnung = '" & Me.Com_DocWahl.Text.Replace("'", "''") & "'", oDB.Conn)
            Call SetWahlFuellen()

            ttSetGeloescht.ToolTipTitle = "Set wurde gelöscht"
            ttSetGeloescht.ToolTipIcon = ToolTipIcon.Info
            ' Shows the tooltip for 2000 ms at offset 10,20 relative to the combo. Its text is a
            ' single space, so the title and icon carry the message.
            ttSetGeloescht.Show(" ", Com_DocWahl, 10, 20, 2000)
        Catch ex As Exception
            ' Any error in the checks, the delete or the refresh is passed to Class_Fehler.Fehler
            ' with a context text.
            Class_Fehler.Fehler(ex, "Fehler Form_Gesamtdokument > but_SetLoeschen")
        End Try
    End Sub

#End Region

End Class
