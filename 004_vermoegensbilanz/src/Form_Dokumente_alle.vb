''' <summary>
''' Shows every document of one customer in a grouped list view and opens, adds, edits or deletes
''' them. Listen_laden fills the customer combo during Load, and the start flag blocks loading until
''' Load ends. After that, each customer change runs three steps in order. Daten_Lesen fills ot with
''' the customer's documents, Kategorien_inLVGroups_einlesen builds one list view group per
''' customer, contract or asset entry, and Daten_einlesen_inListView turns each row into an item and
''' finds its group by the ID__Vertrag text. The display and edit handlers read back the item's Tag
''' and its fixed sub-item positions.
''' </summary>
Public Class Form_Dokumente_alle
    ' One hint tooltip for the whole form, made on first use and released with components.
    Private ttHinweis As ToolTip

    ''' <summary>
    ''' Holds the document rows of the selected customer. Daten_Lesen replaces it on each reload,
    ''' and Daten_einlesen_inListView reads it through Get_DT.
    ''' </summary>
    Dim ot As Class_DBTabelle
    ''' <summary>
    ''' Stays True until Load has filled the combo. Until then Daten_Lesen and
    ''' ComgKunde_SelectedIndexChanged return at once, so filling the combo does not start a load
    ''' for each entry it adds.
    ''' </summary>
    Dim start As Boolean = True
    ''' <summary>
    ''' Keeps only the text of the last query that Daten_Lesen built.
    ''' </summary>
    Dim SQL As String = ""

    Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        M_Prog.SetGradientToPanel(PanelUEBS, System.Drawing.Color.FromArgb(92, 135, 207), System.Drawing.Color.FromArgb(16, 67, 157), 90)   ' statt startColor, endColor, gradientMode)
    End Sub

    Private Sub Form_Dokumente_alle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Listen_laden()
        start = False
    End Sub
    ''' <summary>
    ''' Fills the customer combo with Kunden.ID as value and txt_Name as text. The WHERE clause
    ''' depends on the user's role.
    ''' </summary>
    Private Sub Listen_laden()
        ' With fewer than two users there is no role filter, and every customer is listed by name.
        If M_Prog.MaxUser < 2 Then
            Service.ComboFuellen_GuidSchluessel(ComgKunde, False, "txt_Name", "ID", "Kunden", " ORDER BY txt_Name")
        Else
            Dim oBenutzer As New Class_Benutzer
            ' This text is put into the WHERE clause as it stands, right after the check on the
            ' user's own ID, so it can add further conditions for other advisers.
            Dim sNurEigeneBetreuer As String = oBenutzer.VertreterIDString
            oBenutzer = Nothing

            Dim SQLBet As String = " "
            ' An adviser who is not a chief sees customers assigned to himself, customers without
            ' an adviser (empty Guid or NULL), and whatever sNurEigeneBetreuer adds. An adviser
            ' who is also a chief keeps SQLBet as a single space and sees all customers.
            If M_Prog.ActiveBetreuer And M_Prog.ActiveChef = False Then  'nur Betreuer und kein Chef -> nur eigene Kunden anzeigen
                SQLBet = " WHERE (Kunden.id__idBetreuer={Guid {" & M_Prog.ActiveBenutzerID.ToString & "}} " & sNurEigeneBetreuer & " OR Kunden.id__idBetreuer={Guid {" & Guid.Empty.ToString & "}} OR Kunden.id__idBetreuer IS NULL )"
            End If

            ' 1=2 is never true, so a user who is not an adviser gets an empty combo. Example: not
            ' adviser, not chief gives " WHERE(1=2) ORDER BY txt_Name".
            If M_Prog.ActiveBetreuer = False Then SQLBet &= " WHERE(1=2)"     'kein Betreuer -> keine Kunden lesen! (Case an, falls ein ReadOnly-Modus eingeführt würde!)
            SQLBet &= " ORDER BY txt_Name"

            Service.ComboFuellen_GuidSchluessel(ComgKunde, False, "txt_Name", "ID", "Kunden", SQLBet)
        End If
    End Sub

    Private Sub Form_Dokumente_alle_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Preselects the customer held in M_Prog.IDKunde. With fewer than two allowed customers
        ' the combo and its label are hidden, and that customer stays fixed.
        ComgKunde.SelectedValue = M_Prog.IDKunde
        If M_Prog.MaxKunden < 2 Then
            ComgKunde.Visible = False
            ComgKunde.Enabled = False
            Label1.Visible = False
            but_NeuDocKunde.Text = "      Neues Dokument (vertragsübergreifend)"
        End If

        ' The three load steps must run in this order. The groups must exist before items can be
        ' assigned to them by name.
        If ComgKunde.SelectedValue IsNot Nothing Then
            Daten_Lesen()
            Kategorien_inLVGroups_einlesen()
            Daten_einlesen_inListView()
        End If
    End Sub


    ''' <summary>
    ''' Reads the customer's documents in three queries. The first passes False and the next two
    ''' pass True to DT_aus_DB_fuellen, and later the list view shows every current row of ot.
    ''' </summary>
    Private Sub Daten_Lesen()
        If start = True Then
            Exit Sub
        End If

        ot = New Class_DBTabelle("Dokumente", M_Prog.oDB.Conn)

        ' Documents attached to the customer's contracts, with the contract's jn__geloescht flag,
        ' sorted by contract name, then date, then description.
        SQL = " SELECT Dokumente.ID, Dokumente.ID__Vertrag, Dokumente.txt_Bezeichnung, Dokumente.txt_pfaddatei, Dokumente.dat_Datum, Dokumente.jn__anKunde,  Dokumente.jn__Verknuepfung, Vertrag.jn__geloescht  FROM (Vertrag INNER JOIN  Dokumente ON Vertrag.ID = Dokumente.ID__Vertrag) WHERE Vertrag.ID__idKunde={Guid {" & ComgKunde.SelectedValue.ToString & "}} " & _
               "ORDER BY Vertrag.txt_Vertragsbezeichnung, Dokumente.dat_Datum, Dokumente.txt_Bezeichnung "
        ot.DT_aus_DB_fuellen(SQL, False)

        ' Documents attached to the customer's VermVerb entries. Those entries have no deleted
        ' flag, so the column is set to FALSE to keep the same columns as the first query.
        SQL = " SELECT Dokumente.ID, Dokumente.ID__Vertrag, Dokumente.txt_Bezeichnung, Dokumente.txt_pfaddatei, Dokumente.dat_Datum, Dokumente.jn__anKunde,  Dokumente.jn__Verknuepfung, FALSE AS jn__geloescht  FROM (VermVerb INNER JOIN  Dokumente ON VermVerb.ID = Dokumente.ID__Vertrag) WHERE VermVerb.ID__idKunde={Guid {" & ComgKunde.SelectedValue.ToString & "}} " & _
             "ORDER BY VermVerb.txt_Bezeichnung, Dokumente.dat_Datum, Dokumente.txt_Bezeichnung "
        ot.DT_aus_DB_fuellen(SQL, True)

        ' Documents attached to the customer directly. Their ID__Vertrag holds the customer ID
        ' itself, and jn__anKunde is True. Their group key is therefore the customer ID, which is
        ' the group that Kategorien_inLVGroups_einlesen always adds first.
        SQL = " SELECT ID, ID__Vertrag, txt_Bezeichnung, txt_pfaddatei, dat_Datum, jn__anKunde, jn__Verknuepfung, FALSE AS jn__geloescht  FROM Dokumente  WHERE ID__Vertrag={Guid {" & ComgKunde.SelectedValue.ToString & "}} AND Dokumente.jn__anKunde=True " & _
             "ORDER BY dat_Datum, txt_Bezeichnung "
        ot.DT_aus_DB_fuellen(SQL, True)
    End Sub

    ''' <summary>
    ''' Builds the list view groups. Each group's Name is the ID__Vertrag text of its documents, so
    ''' Daten_einlesen_inListView can find it by key.
    ''' </summary>
    Private Sub Kategorien_inLVGroups_einlesen()
        LiV.Groups.Clear()

        'Kategorie KUNDE hinzufügen
        Dim grpListViewGroup As New ListViewGroup
        grpListViewGroup.Name = ComgKunde.SelectedValue.ToString
        grpListViewGroup.Header = "Mandant / Kunde"
        LiV.Groups.Add(grpListViewGroup)


        ' One group per customer contract that has documents. The header is the contract name and
        ' the partner firm. The inner join to Vertragspartner leaves out contracts whose partner
        ' has no matching row.
        Dim h As String = " SELECT Distinct Vertrag.txt_Vertragsbezeichnung AS VERTRAG, Vertragspartner.txt_Firma1 AS FIRMA, Dokumente.ID__Vertrag  " & _
                          "FROM ((Vertrag INNER JOIN  Dokumente ON Vertrag.ID = Dokumente.ID__Vertrag) INNER JOIN  Vertragspartner ON Vertrag.ID__Vertragspartner = Vertragspartner.ID)  WHERE Vertrag.ID__idKunde={Guid {" & ComgKunde.SelectedValue.ToString & "}}"
        Dim DBAdapter = New OleDb.OleDbCommand(h, M_Prog.oDB.Conn)
        Dim DBReader As OleDb.OleDbDataReader = Nothing
        Try
            ' Opens the connection only when needed. The Finally always closes it afterwards, so
            ' every query leaves the connection closed.
            If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()

            DBReader = DBAdapter.ExecuteReader()
            Using DBReader
                While DBReader.Read
                    grpListViewGroup = New ListViewGroup
                    grpListViewGroup.Name = DBReader.Item("ID__Vertrag").ToString
                    ' A missing name or firm counts as empty text.
                    grpListViewGroup.Header = DBReader.Item("VERTRAG").ToString & " " & DBReader.Item("FIRMA").ToString
                    LiV.Groups.Add(grpListViewGroup)
                End While
            End Using
        Finally
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try

        ' One group per VermVerb entry of the customer with category 6 or 7 that has documents.
        ' The header is only the entry's name.
        h = " SELECT Distinct VermVerb.txt_Bezeichnung AS VERTRAG, Dokumente.ID__Vertrag  " & _
                          "FROM (VermVerb INNER JOIN  Dokumente ON VermVerb.ID = Dokumente.ID__Vertrag)  WHERE VermVerb.ID__idKunde={Guid {" & ComgKunde.SelectedValue.ToString & "}} AND (VermVerb.byt_bKategorie=6 OR VermVerb.byt_bKategorie=7)"
        DBAdapter = New OleDb.OleDbCommand(h, M_Prog.oDB.Conn)
        Try
            If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()

            DBReader = DBAdapter.ExecuteReader()
            Using DBReader
                While DBReader.Read
                    grpListViewGroup = New ListViewGroup
                    grpListViewGroup.Name = DBReader.Item("ID__Vertrag").ToString
                    grpListViewGroup.Header = DBReader.Item("VERTRAG")
                    LiV.Groups.Add(grpListViewGroup)
                End While
            End Using
        Finally
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try
        ' Adds the contracts left out above, namely those whose partner ID is the empty Guid. The
        ' header is only the contract name, because there is no firm.
        h = " SELECT Distinct Vertrag.txt_Vertragsbezeichnung AS VERTRAG, Dokumente.ID__Vertrag  " & _
                 "FROM (Vertrag INNER JOIN  Dokumente ON Vertrag.ID = Dokumente.ID__Vertrag)  WHERE Vertrag.ID__idKunde={Guid {" & ComgKunde.SelectedValue.ToString & "}} " & _
                 "AND Vertrag.ID__Vertragspartner = {Guid {" & Guid.Empty.ToString & "}}"
        DBAdapter = New OleDb.OleDbCommand(h, M_Prog.oDB.Conn)
        Try
            If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()

            DBReader = DBAdapter.ExecuteReader()
            Using DBReader
                While DBReader.Read
                    grpListViewGroup = New ListViewGroup
                    grpListViewGroup.Name = DBReader.Item("ID__Vertrag").ToString
                    grpListViewGroup.Header = DBReader.Item("VERTRAG")
                    LiV.Groups.Add(grpListViewGroup)
                End While
            End Using
        Finally
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Turns every current row of ot into one item. The columns are date, description, file path,
    ''' link mark "X" and customer mark "K". Dokument_anzeigen and Dokument_NeuAendernLoeschen read
    ''' back sub-items 2, 3 and 4 at exactly these positions.
    ''' </summary>
    Private Sub Daten_einlesen_inListView()
        Dim exSort As String = ""
        Dim dvSicht As DataView
        Dim itmLVEinzeilen As ListViewItem

        'Daten einlesen
        Dim Column As String = ""
        Dim Rowstate As String = ""

        LiV.ShowGroups = True

        ' An empty filter and an empty sort keep the rows in table order, which is the ORDER BY of
        ' each query in Daten_Lesen.
        dvSicht = New DataView(ot.Get_DT, Column, Rowstate, DataViewRowState.CurrentRows)

        LiV.Items.Clear()

        ' listview einlesen....
        Try
            LiV.BeginUpdate()
            For i As Integer = 0 To dvSicht.Count - 1
                ' The item text is the date in short form. A NULL date makes CDate throw. The
                ' Catch then reports the error, and only the items added before that row stay in
                ' the list.
                itmLVEinzeilen = New ListViewItem(CDate(dvSicht.Item(i)("dat_Datum")).ToShortDateString)
                ' Looks up the group by the ID__Vertrag text, the same key
                ' Kategorien_inLVGroups_einlesen used as the group Name.
                itmLVEinzeilen.Group = LiV.Groups.Item(dvSicht.Item(i)("ID__Vertrag").ToString)
                'nun die restlichen Datenbankfelder in die weiteren Spalten schreiben
                If Not IsDBNull(dvSicht.Item(i)("txt_Bezeichnung")) Then
                    itmLVEinzeilen.SubItems.Add(dvSicht.Item(i)("txt_Bezeichnung"))
                Else
                    ' A missing description or path is shown as a single space, not an empty
                    ' string. So Dokument_anzeigen sees an empty path only when no row is
                    ' selected.
                    itmLVEinzeilen.SubItems.Add(" ")
                End If
                If Not IsDBNull(dvSicht.Item(i)("txt_pfaddatei")) Then
                    itmLVEinzeilen.SubItems.Add(dvSicht.Item(i)("txt_pfaddatei"))
                Else
                    itmLVEinzeilen.SubItems.Add(" ")
                End If

                ' NULL counts as False. Only a True link flag sets "X", which Dokument_anzeigen
                ' uses to open the path as a normal file.
                If IsDBNull(dvSicht.Item(i)("jn__Verknuepfung")) OrElse CBool(dvSicht.Item(i)("jn__Verknuepfung")) = False Then
                    itmLVEinzeilen.SubItems.Add("")
                Else
                    itmLVEinzeilen.SubItems.Add("X")
                End If

                If IsDBNull(dvSicht.Item(i)("jn__anKunde")) OrElse CBool(dvSicht.Item(i)("jn__anKunde")) = False Then
                    itmLVEinzeilen.SubItems.Add("")
                Else
                    itmLVEinzeilen.SubItems.Add("K")
                End If
                ' The Tag holds the document ID. Dokument_NeuAendernLoeschen casts it to Guid for
                ' editing or deleting.
                itmLVEinzeilen.Tag = dvSicht.Item(i)("ID") 'an DataRow eine eigenschaft anhängen, die Auskunft über den Datensatz in der Datenbank gibt
                LiV.Items.Add(itmLVEinzeilen)
            Next

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        Finally
            LiV.EndUpdate()
        End Try

    End Sub


    Private Sub ComgKunde_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComgKunde.SelectedIndexChanged
        If M_Prog.MaxKunden < 2 Then Exit Sub
        ' Ignores changes made while Load fills the combo, and changes where no customer is
        ' selected.
        If start = True OrElse ComgKunde.SelectedValue Is Nothing Then Exit Sub

        Try
            Daten_Lesen()
            Kategorien_inLVGroups_einlesen()
            Daten_einlesen_inListView()
        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        End Try
    End Sub

    Private Sub but_NeuDocKunde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuDocKunde.Click
        Dokument_NeuAendernLoeschen(M_Prog.eAenderArt.Neu)
    End Sub

    Private Sub DokumentNeuAnlegenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DokumentNeuAnlegenToolStripMenuItem.Click
        Dokument_NeuAendernLoeschen(M_Prog.eAenderArt.Neu)
    End Sub

    Private Sub DokumentAnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DokumentAnzeigenToolStripMenuItem.Click
        Dokument_anzeigen()
    End Sub

    Private Sub LiV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LiV.DoubleClick
        Dokument_anzeigen()
    End Sub

    ''' <summary>
    ''' Opens the last selected document. When nothing is selected, Daten stays empty and a short
    ''' tooltip warning is shown instead.
    ''' </summary>
    Sub Dokument_anzeigen()
        Dim i As Integer
        Dim LVItem As ListViewItem = Nothing
        Dim Daten As String = ""
        Try
            For i = 0 To LiV.SelectedItems.Count - 1 '  Durchläuft alle markierten Zeilen
                LVItem = LiV.SelectedItems.Item(i)
                Daten = LVItem.SubItems.Item(2).Text
            Next i
            If Daten = "" Then
                ' Makes the shared tooltip on first use and adds it to components, so it is
                ' released with the form.
                If ttHinweis Is Nothing Then ttHinweis = New System.Windows.Forms.ToolTip(components)
                ttHinweis.ToolTipTitle = "Keine Zeile markiert"
                ttHinweis.ToolTipIcon = ToolTipIcon.Warning
                ttHinweis.Show("Bitte wählen Sie zuerst eine Zeile.", LiV, 50, 50, 1500)
                Exit Sub
            End If

            ' An "X" item stores a full file path, which is checked for existence and then started
            ' with the file's associated program. Any other item stores a path relative to the
            ' document folder.
            If LVItem.SubItems.Item(3).Text = "X" Then  'Verknüpfung mit Windows
                If System.IO.File.Exists(Daten) = False Then
                    MessageBox.Show("Datei " & vbNewLine & Daten & vbNewLine & " wurde nicht gefunden.", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Dim objProcess As System.Diagnostics.Process
                    Try
                        objProcess = System.Diagnostics.Process.Start(Daten) 'Starten des Dokuments 
                    Catch ex As Exception
                        MessageBox.Show(ex.Message & vbNewLine & vbNewLine & Daten, "Anzeige ist nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            Else    'Verknüpfung mit Datenbank
                ' Example: DokumentenPfad C:\Dok and stored a.pdf give C:\Dok\a.pdf. A stored path
                ' that is already rooted is returned as it is by Path.Combine.
                Daten = IO.Path.Combine(M_Prog.DokumentenPfad, Daten)

                Class_Dokumente.Dokument_aufrufen(Daten, False)
            End If


        Catch e As Exception
            MessageBox.Show("Fehler aufgetreten", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub DokumentAendernTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DokumentAendernTSMI.Click
        Dokument_NeuAendernLoeschen(M_Prog.eAenderArt.Aendern)
    End Sub
    Private Sub VerknüpfungLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerknüpfungLöschenToolStripMenuItem.Click
        Dokument_NeuAendernLoeschen(M_Prog.eAenderArt.Loeschen)
    End Sub

    ''' <summary>
    ''' Handles new, change and delete in one place. A new document needs a selected customer and a
    ''' confirmation first. Change and delete need a selected row, and the last selected row is
    ''' used.
    ''' </summary>
    Private Sub Dokument_NeuAendernLoeschen(ByVal Aenderart As M_Prog.eAenderArt)
        Dim i As Integer, LVItem As ListViewItem = Nothing, Daten As String = ""

        If Aenderart = M_Prog.eAenderArt.Neu Then
            If CType(ComgKunde.SelectedValue, Guid) = Guid.Empty Then Exit Sub

            ' The wording of the note depends on whether the prof bit is set in M_Prog.Funktion.
            ' Cancel ends the action before any dialog is opened.
            If (M_Prog.Funktion And M_Prog.PrFunc.prof) = 0 Then
                Daten = "Neue Dokumente werden hier nicht mit einem bestimmten Vertrag verknüpft. Dokumente, die mit einem Vertrag verknüpft werden sollen, müssen über den Vertragsdialog angebunden werden."
            Else
                Daten = "Neue Dokumente werden hier immer nur mit dem Kunden verknüpft, nicht jedoch mit einem Vertrag. Dokumente, die mit einem Vertrag verknüpft werden sollen, müssen über den Vertragsdialog angebunden werden."
            End If

            If MessageBox.Show(Daten, "Dokumente", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then Exit Sub


        Else
            For i = 0 To LiV.SelectedItems.Count - 1 '  Durchläuft alle markierten Zeilen
                LVItem = LiV.SelectedItems.Item(i)
            Next i
            If LVItem Is Nothing Then
                If ttHinweis Is Nothing Then ttHinweis = New System.Windows.Forms.ToolTip(components)
                ttHinweis.ToolTipTitle = "Keine Zeile markiert"
                ttHinweis.ToolTipIcon = ToolTipIcon.Warning
                ttHinweis.Show("Bitte wählen Sie zuerst eine Zeile.", LiV, 50, 50, 1500)
                Exit Sub
            End If
        End If

        Try
            Dim objDokument_Aendern As Form_Dokument
            If Aenderart = M_Prog.eAenderArt.Neu Then

                ' A new document gets an empty document ID and the customer ID, so it is attached
                ' to the customer and not to a contract.
                objDokument_Aendern = New Form_Dokument(Aenderart, Guid.Empty, CType(ComgKunde.SelectedValue, Guid), True)

            Else
                ' An existing document is passed by the Guid from its Tag, with an empty customer
                ' ID. The "K" column tells the dialog whether it is attached to the customer.
                objDokument_Aendern = New Form_Dokument(Aenderart, CType(LVItem.Tag, Guid), Guid.Empty, CType(IIf(LVItem.SubItems(4).Text = "K", True, False), Boolean))
            End If

            objDokument_Aendern.ShowDialog()

            ' Reloads the rows only when the dialog was not cancelled. The groups are kept,
            ' because a document made here goes into the customer group, which always exists.
            If objDokument_Aendern.GetResult <> M_Prog.eAenderArt.Abbruch Then
                Daten_Lesen()
                Daten_einlesen_inListView()
            End If
            objDokument_Aendern.Dispose()

        Catch ex As Exception
            MessageBox.Show("Fehler aufgetreten", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub but_Dokumentenverzeichnis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Admin.Click
        ' Opens the admin menu at the admin button.
        With ContextmenuStrip2
            .SetBounds(but_Admin.Location.X, but_Admin.Location.Y, 100, 100)
            .Show(but_Admin, New Point(1, 1))
        End With
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' The document folder may not exist before the first document is stored, so that case
            ' only shows a note.
            If Not System.IO.Directory.Exists(M_Prog.DokumentenPfad) Then
                MessageBox.Show("Derzeit noch keine Dokumente vorhanden. Ordner ist daher noch nicht vorhanden:" & vbNewLine & vbNewLine & M_Prog.DokumentenPfad, "")
                Exit Sub
            End If
            MessageBox.Show("Bitte verändern Sie keine Dateien im Dokumentenverzeichnis!" & vbNewLine & "Die Dateien müssen mit den Daten der Datenbank übereinstimmen und dürfen daher nicht editiert, verändert oder gelöscht werden!", "Bitte unbedingt beachten", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Opens the document folder in Windows Explorer. The path is put in quotes so that
            ' spaces in it survive.
            Shell("explorer """ & M_Prog.DokumentenPfad & """", AppWinStyle.NormalFocus)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim DokB As New Class_Dokumente

        Dim s As String = ""
        ' Runs the document check with True as its first argument. The text returned in s is not
        ' used here.
        DokB.Dokumente_Pruefen(True, s)
        DokB = Nothing
    End Sub

    Private Sub DokumenteWiederherstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DokumenteWiederherstellenToolStripMenuItem.Click
        Dim V_DB As New Class_Dokumente

        ' Restores the documents only for the customer selected in the combo, passing its ID and
        ' its shown name.
        V_DB.Dokumente_im_Orig_wiederherstellen(CType(ComgKunde.SelectedValue, Guid), ComgKunde.Text)      'Wiederherstellen der Dokumente für den gewählten Mandanten
        V_DB = Nothing

    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the help page for the document list from the program's help file.
        Help.ShowHelp(Me, M_Prog.HilfePfad, "dokumentenliste.htm")
    End Sub
End Class
