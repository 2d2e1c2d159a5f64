''' <summary>
''' Lets the user pick a customer from a grid and manage that customer's linked persons (first
''' person, partner, children, other person). Aufruf1 opens it modally with the customer list;
''' Aufruf2 opens it modelessly for the current customer only, with the customer panels hidden. Both
''' set the flags AktivenKundenVorbelegen and ohneKundenLaden before showing, because Form_Load
''' reads them through Daten_Einlesen. Selecting a customer row sets KundenID and reloads the
''' persons grid; Person_aufrufen and Kunde_aufrufen open Form_Person or delete through
''' Class_Personen, then reload. Kundenwahl and but_schliessen only hide the form, so the caller can
''' still read Get_Result, Get_ResultID and get_Resultname afterwards.
''' </summary>
Public Class Form_Kundenwahl

    ''' <summary>
    ''' Both table wrappers are created at field initialisation with oDB.Conn, so the global
    ''' connection must exist before this form is constructed.
    ''' </summary>
    Dim oKunden As New Class_DBTabelleZumAnzeigen("Kunden", oDB.Conn)
    Dim oPersonen As New Class_DBTabelleZumAnzeigen("Personen", oDB.Conn)

    Dim oForm As New Class_Fenster(Me)
    ''' <summary>
    ''' True from construction until Form_Shown ends, and again while Person_aufrufen reloads the
    ''' customers; while set, DGV_Ku_SelectionChanged and DGV_Suche do nothing.
    ''' </summary>
    Dim Start As Boolean = True

    ''' <summary>
    ''' Starts as Abbruch, so hiding or closing the form any way other than through Kundenwahl
    ''' reports a cancel to the caller.
    ''' </summary>
    Friend Result As eAenderArt = eAenderArt.Abbruch
    Friend ReadOnly Property Get_Result() As eAenderArt
        Get
            Return Result
        End Get
    End Property

    ''' <summary>
    ''' The customer whose persons are listed in DGV_Pers; Person_aufrufen and the partner and child
    ''' buttons act on it.
    ''' </summary>
    Dim KundenID As Guid = Guid.Empty
    Public ReadOnly Property Get_ResultID() As Guid
        Get
            Return KundenID
        End Get
    End Property
    ''' <summary>
    ''' Set from the selected person row before a change or deletion; it stays empty for a new
    ''' person.
    ''' </summary>
    Dim PersonenID As Guid = Guid.Empty


    Dim ResultName As String = ""
    Public ReadOnly Property get_Resultname() As String
        Get
            Return ResultName
        End Get
    End Property

    Dim DV As DataView
    ''' <summary>
    ''' True in Aufruf2 mode: the customer list is not loaded and the persons come from the global
    ''' IDKunde.
    ''' </summary>
    Dim AktivenKundenVorbelegen As Boolean
    ''' <summary>
    ''' True in Aufruf2 mode; after a person change, the global person data are reloaded instead of
    ''' the customer grid.
    ''' </summary>
    Dim ohneKundenLaden As Boolean
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        '  ### Zusätzliche Anweisungen sind nach dem Aufruf InitializeComponent() hinzuzufügen.
        but_RepDesign.Visible = Entwicklung
        ' The report design and test buttons are visible only when Entwicklung is set.
        but_Test.Visible = Entwicklung
        oForm.ForSmallScreens(False)
    End Sub
    ''' <summary>
    ''' Modal entry: ShowDialog returns once Kundenwahl or but_schliessen hides the form.
    ''' </summary>
    Sub Aufruf1()
        but_Wahl.Visible = True
        AktivenKundenVorbelegen = False
        ohneKundenLaden = False
        ShowDialog()
    End Sub

    Sub Aufruf2() ' nach Anlage des Kunden von Neuperson aufgerufen
        ' The flags are set before Me.Show because Form_Load runs during Show and reads them.
        SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

        LabelUEBS.ForeColor = Color.White
        LabelUEBS.Text = "Persönliche Daten"
        AktivenKundenVorbelegen = True
        but_Wahl.Visible = False
        but_schliessen.Visible = False
        PanelKunden.Visible = False
        PanelPersonen.Visible = False
        Panel_unten.Visible = False

        ' PanelVerbundenePersonen is moved into Panel1, so the persons list stays visible while
        ' the customer panels are hidden.
        Panel1.Controls.Add(PanelVerbundenePersonen)
        Label2.Visible = False
        PanelPersonen.Width = 600
        PanelVerbundenePersonen.Left = 100
        PanelVerbundenePersonen.Width = 500
        ohneKundenLaden = True
        Me.Show()

    End Sub

    Private Sub Form_Kunden_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Daten_Einlesen binds DGV_KU and sets up its columns. In Aufruf2 mode DGV_KU is never
        ' bound, so the setup is skipped.
        Daten_Einlesen()
        ' The label is shown only in multi-user operation, MaxUser > 1.
        Label3Prof.Visible = MaxUser > 1
        DataGridViewPers_Einrichten()
    End Sub

    Private Sub Daten_Einlesen()
        Dim sSQL As String
        ' Chooses one of four customer queries, all with the same column list and one row per
        ' customer (the person with byt_PersNr 1). A Betreuer who is not Chef sees customers
        ' assigned to the active user, to the IDs in VertreterListe, to the empty Guid, or to
        ' nobody. A Chef, and every user in single-user operation, sees all customers.
        If Not AktivenKundenVorbelegen Then
            Dim oBenutzer = New Class_Benutzer
            Dim VertreterListe As String = oBenutzer.VertreterIDString()
            oBenutzer = Nothing ' wird nicht mehr benötigt
            If ActiveBetreuer Then
                If Not ActiveChef Then
                    sSQL = " SELECT   Kunden.ID, Kunden.txt_name, Kunden.txt_kategorie, Kunden.byt_bkategorie, " & _
                      "Kunden.dat_Anlage, Kunden.dat_LAenderung, Kunden.txt_LUser,           " & _
                      "Kunden.txt_UserAnlage, Personen.txt_PLZ, Personen.txt_Ort, " & _
                      "Benutzer.txt_Name + ' ' + Benutzer.txt_Vorname AS Betreuer " & _
                      "  FROM ((Kunden INNER JOIN  Personen ON Kunden.ID = Personen.ID__idKunden) " & _
                      "LEFT OUTER JOIN  Benutzer ON Kunden.id__idBetreuer = Benutzer.ID)  " & _
                      "WHERE  (Personen.byt_PersNr = 1)  " & _
                      "AND  (Kunden.id__idBetreuer={Guid {" & ActiveBenutzerID.ToString & "}} " & _
                      VertreterListe & " OR Kunden.id__idBetreuer={Guid {" & Guid.Empty.ToString & "}} " & _
                      "OR Kunden.id__idBetreuer IS NULL ) " & _
                      "ORDER BY Kunden.txt_name "
                Else
                    sSQL = " SELECT   Kunden.ID, Kunden.txt_name, Kunden.txt_kategorie, Kunden.byt_bkategorie, " & _
                     "Kunden.dat_Anlage, Kunden.dat_LAenderung, Kunden.txt_LUser,           " & _
                     "Kunden.txt_UserAnlage, Personen.txt_PLZ, Personen.txt_Ort, " & _
                     "Benutzer.txt_Name + ' ' + Benutzer.txt_Vorname AS Betreuer " & _
                     "  FROM ((Kunden INNER JOIN  Personen ON Kunden.ID = Personen.ID__idKunden) " & _
                     "LEFT OUTER JOIN  Benutzer ON Kunden.id__idBetreuer = Benutzer.ID)  " & _
                     "WHERE        (Personen.byt_PersNr = 1)  " & _
                     "ORDER BY Kunden.txt_name "
                End If

            Else
                If MaxUser < 2 Then 'nur bei Betrieb ohne Betreuer sollen Kunden vorhanden sein
                    sSQL = " SELECT   Kunden.ID, Kunden.txt_name, Kunden.txt_kategorie, Kunden.byt_bkategorie, " & _
                        "Kunden.dat_Anlage, Kunden.dat_LAenderung, Kunden.txt_LUser,           " & _
                        "Kunden.txt_UserAnlage, Personen.txt_PLZ, Personen.txt_Ort, " & _
                        "Benutzer.txt_Name + ' ' + Benutzer.txt_Vorname AS Betreuer " & _
                        "  FROM ((Kunden INNER JOIN  Personen ON Kunden.ID = Personen.ID__idKunden) " & _
                        "LEFT OUTER JOIN  Benutzer ON Kunden.id__idBetreuer = Benutzer.ID)  " & _
                        "WHERE        (Personen.byt_PersNr = 1)  " & _
                        "ORDER BY Kunden.txt_name "
                Else
                    ' A non-Betreuer in multi-user operation gets a query whose condition 1=2
                    ' returns no rows, but the table still gets the columns that
                    ' DataGridView_KU_Einrichten looks up by name.
                    sSQL = " SELECT   Kunden.ID, Kunden.txt_name, Kunden.txt_kategorie, Kunden.byt_bkategorie, " & _
                      "Kunden.dat_Anlage, Kunden.dat_LAenderung, Kunden.txt_LUser,           " & _
                      "Kunden.txt_UserAnlage, Personen.txt_PLZ, Personen.txt_Ort, " & _
                      "Benutzer.txt_Name + ' ' + Benutzer.txt_Vorname AS Betreuer " & _
                      "  FROM ((Kunden INNER JOIN  Personen ON Kunden.ID = Personen.ID__idKunden) " & _
                      "LEFT OUTER JOIN  Benutzer ON Kunden.id__idBetreuer = Benutzer.ID)  " & _
                      "WHERE        (Personen.byt_PersNr = 250) AND 1=2  " & _
                      "ORDER BY Kunden.txt_name "
                End If
            End If

            oKunden.DT_aus_DB_fuellen(sSQL)
            ' DV is sorted by name, and the grid sort in DataGridView_KU_Einrichten also uses
            ' txt_name.
            DV = oKunden.Get_DataView
            DV.Sort = "txt_Name"
            ' Each new view gets its columns anew (Mono keeps none of the old ones), then their set-up.
            DGV_KU.AutoGenerateColumns = True
            DGV_KU.DataSource = DV
            DataGridView_KU_Einrichten()

            ' The same column list as Personen_inDGV_einlesen, so DGV_Pers has the columns that
            ' DataGridViewPers_Einrichten (called from Form_Load) looks up by name.
            sSQL = " SELECT ID, byt_PersNr, txt_Name, txt_Vorname  " & _
            "FROM Personen  " & _
            "WHERE id = {Guid {" & Guid.Empty.ToString & "}} AND byt_PersNr <> 3  " & _
            "ORDER BY byt_PersNr "

            With oPersonen
                .DT_aus_DB_fuellen(sSQL)
                ' PersArt is added only while the table has just the four queried columns, so a
                ' reload that keeps the table does not add it twice.
                If .Get_DT.Columns.Count = 4 Then .Get_DT.Columns.Add("PersArt", GetType(String))
                DGV_Pers.DataSource = .Get_DT
            End With

        End If
        ' In Aufruf2 mode this is the only loading step: KundenID comes from the global IDKunde
        ' and its persons are listed.
        If AktivenKundenVorbelegen Then
            KundenID = IDKunde
            Personen_inDGV_einlesen()
        End If

    End Sub

    Private Sub Form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Clears the first row's selection that the grid sets on binding, so no customer or person
        ' starts out selected; exceptions here are ignored.
        If Not AktivenKundenVorbelegen Then
            Try
                If DGV_KU.Rows.Count > 0 Then DGV_KU.Rows(0).Selected = False
            Catch ex As Exception
            End Try
        End If
        Try
            If DGV_Pers.Rows.Count > 0 Then DGV_Pers.Rows(0).Selected = False
        Catch ex As Exception
        End Try

        ' In multi-user operation a non-Betreuer may only view the list: creating, deleting and
        ' choosing are disabled.
        If MaxUser > 1 And Not ActiveBetreuer Then
            but_NeuKunde.Enabled = False
            but_Loeschen.Enabled = False
            but_Wahl.Enabled = False
        End If

        ' From here on, selection changes and the search box take effect.
        Start = False


    End Sub

#Region "Kunden"

    Private Sub but_NeuKunde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuKunde.Click
        Kunde_aufrufen(eAenderArt.Neu)
    End Sub

    Private Sub but_Loeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Loeschen.Click
        Kunde_aufrufen(eAenderArt.Loeschen)
    End Sub

    ''' <summary>
    ''' Kunde_aufrufen is only called with Neu or Loeschen. For Loeschen, three confirmations are
    ''' needed before Class_Personen deletes the customer, its partner and its children. For Neu,
    ''' Form_Person is opened, and afterwards the new customer row is selected.
    ''' </summary>
    Private Sub Kunde_aufrufen(ByVal AenderArt As eAenderArt)

        ' Start from the selected row so a failed or cancelled action leaves KundenID matching the
        ' listed persons.
        KundenID = DGV_GewaehlteZeile_IDx(DGV_KU)

        If AenderArt <> eAenderArt.Neu Then
            KundenID = oForm.DGV_GewaehlteZeile_ID(DGV_KU)
            If KundenID = Guid.Empty Then Exit Sub
        End If

        Dim nForm_Neuanlage As Form_Person


        If AenderArt = eAenderArt.Loeschen Then
            ' For deletion, a row is selected here because the ID read above was not empty.
            Dim KundenNameVorname As String = DGV_KU.SelectedRows(0).Cells("txt_name").Value.ToString
            Dim antwortDialog As DialogResult = MessageBox.Show(KundenNameVorname & " komplett mit allen Daten, auch des Partners und aller Kinder löschen ?", "Kunde löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If antwortDialog = System.Windows.Forms.DialogResult.No Then Exit Sub
            antwortDialog = MessageBox.Show("Wenn Sie jetzt 'Ja' wählen, dann werden alle Vermögen, Verbindlichkeiten, Verträge, Einnahmen, Ausgaben etc.," & vbNewLine & _
            "also alle Daten von " & KundenNameVorname & " und dessen Partner und Kinder unwiderrufbar gelöscht!", "Kunde löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If antwortDialog = System.Windows.Forms.DialogResult.No Then Exit Sub
            Dim antwort As Object
            ' Repeats until the answer is "JA" in any letter case; an empty answer, as Cancel
            ' gives, ends the deletion without deleting anything.
            Do
                antwort = InputBox("Bitte endgültiges Löschen mit 'JA' bestätigen")
                If UCase(antwort) = "JA" Then Exit Do
                If antwort = "" Then Exit Sub
            Loop
            Dim oPe As New Class_Personen
            oPe.Kunde_loeschen(KundenID, True)
            ' Reloads the customer table after the deletion, then reloads the persons for
            ' KundenID.
            oKunden.DT_aus_DB_Aktualisieren()
            Personen_inDGV_einlesen()


        Else
            nForm_Neuanlage = New Form_Person

            If AenderArt = eAenderArt.Neu Then
                ' The licence check Class_Lizenz.KundenNeuanlage runs only when MaxKunden > 1, and
                ' a False result stops the creation.
                If MaxKunden > 1 Then
                    If Not Class_Lizenz.KundenNeuanlage Then Exit Sub
                End If
                nForm_Neuanlage.Aufruf(AenderArt, Guid.Empty, Guid.Empty, 1, 1)
            End If
            If nForm_Neuanlage.Get_Result <> eAenderArt.Abbruch Then
                oKunden.DT_aus_DB_Aktualisieren()
                ' Only a creation takes the new customer's ID from Form_Person; the loop below
                ' then selects the row with that ID.
                If AenderArt = eAenderArt.Neu Then KundenID = nForm_Neuanlage.id_Kunde
                If nForm_Neuanlage.Get_Result = eAenderArt.Aendern Or _
                   nForm_Neuanlage.Get_Result = eAenderArt.Neu Then
                    For Each ZeileDGV As DataGridViewRow In DGV_KU.Rows
                        If CType(ZeileDGV.Cells("ID").Value, Guid) = KundenID Then
                            ZeileDGV.Selected = True
                            ' Cells(1) is txt_name in query order; Cells(0) is the hidden ID
                            ' column, which the grid will not accept as current cell.
                            DGV_KU.CurrentCell = ZeileDGV.Cells(1)
                            Exit For
                        End If
                    Next
                End If
            End If
            ' Form_Person is closed and disposed here after its result was read, because Aufruf
            ' returns before that.
            nForm_Neuanlage.Close()
            nForm_Neuanlage.Dispose()
        End If


    End Sub

    ''' <summary>
    ''' Runs after every new binding of DGV_KU. It makes the grid read-only with single full-row
    ''' selection, and shows name, postcode, town, Betreuer and the change and creation dates with
    ''' their users, in that display order.
    ''' </summary>
    Private Sub DataGridView_KU_Einrichten()
        With Me.DGV_KU
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .BackgroundColor = Color.White
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            ' Turning auto-generation off after binding keeps the columns already generated, which
            ' the lookups below rely on.
            .AutoGenerateColumns = False
            .MultiSelect = False


            Dim C As DataGridViewColumn
            ' All columns are hidden first, and only those set below are shown. A name that the
            ' query does not return yields Nothing here and fails on the next line.
            For Each C In .Columns
                C.Visible = False
            Next
            Dim c_ID = .Columns("ID")
            c_ID.DisplayIndex = 0
            c_ID.Visible = False
            c_ID.Width = 10
            c_ID = Nothing

            Dim c_Name = .Columns("txt_name")
            c_Name.DisplayIndex = 1
            c_Name.Visible = True
            c_Name.Width = 150
            c_Name.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c_Name.HeaderText = "Name, Vorname"
            c_Name.Frozen = True
            c_Name = Nothing

            Dim C_PLZ = .Columns("txt_PLZ")
            C_PLZ.DisplayIndex = 2
            C_PLZ.Visible = True
            C_PLZ.Width = 80
            C_PLZ.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            C_PLZ.HeaderText = "PLZ"
            C_PLZ = Nothing


            Dim c_Ort = .Columns("txt_Ort")
            c_Ort.DisplayIndex = 3
            c_Ort.Visible = True
            c_Ort.Width = 100
            c_Ort.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c_Ort.HeaderText = "Ort"
            c_Ort = Nothing

            Dim c_betreuer = .Columns("Betreuer")
            c_betreuer.DisplayIndex = 4
            c_betreuer.Visible = True
            c_betreuer.Width = 150
            c_betreuer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c_betreuer.HeaderText = "Betreuer"
            c_betreuer = Nothing


            Dim c_bKategorie = .Columns("byt_bkategorie")
            c_bKategorie.DisplayIndex = 5
            ' byt_bkategorie stays hidden, like ID and txt_kategorie, which is hidden by the loop
            ' above.
            c_bKategorie.Visible = False
            c_bKategorie.Width = 10
            c_bKategorie.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c_bKategorie.HeaderText = ""
            c_bKategorie = Nothing

            Dim c_lAenderung = .Columns("dat_LAenderung")
            c_lAenderung.DisplayIndex = 6
            c_lAenderung.Visible = True
            c_lAenderung.Width = 75
            c_lAenderung.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c_lAenderung.HeaderText = ("letzter Aufruf")
            ' Both date columns show only the day, e.g. 05.03.2021, without the time.
            c_lAenderung.DefaultCellStyle.Format = "dd.MM.yyyy"
            c_lAenderung = Nothing


            Dim c_lUser = .Columns("txt_LUser")
            c_lUser.DisplayIndex = 7
            c_lUser.Visible = True
            c_lUser.Width = 90
            c_lUser.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c_lUser.HeaderText = "durch"
            c_lUser = Nothing

            Dim c_lAnlage = .Columns("dat_Anlage")
            c_lAnlage.DisplayIndex = 8
            c_lAnlage.Visible = True
            c_lAnlage.Width = 75
            c_lAnlage.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c_lAnlage.HeaderText = ("Anlage am")
            c_lAnlage.DefaultCellStyle.Format = "dd.MM.yyyy"

            c_lAnlage = Nothing

            Dim c_lUserAnlage = .Columns("txt_UserAnlage")
            c_lUserAnlage.DisplayIndex = 9
            c_lUserAnlage.Visible = True
            c_lUserAnlage.Width = 90
            c_lUserAnlage.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c_lUserAnlage.HeaderText = ("durch")
            c_lUserAnlage = Nothing

            ' Sorts the grid itself by name, in addition to DV.Sort.
            .Sort(.Columns("txt_name"), System.ComponentModel.ListSortDirection.Ascending)
        End With
    End Sub

    Private Sub DGV_KU_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV_KU.CellMouseDown
        ' A right click also selects the row under the pointer. A click on the header row gives
        ' RowIndex -1, which makes Rows throw, and that exception is ignored.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                DGV_KU.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub DGV_Ku_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV_KU.SelectionChanged
        ' Mono's grid clears its selection while the form is disposed; nothing is read then.
        If Start Or Disposing Then Exit Sub
        ' When the selection is cleared, as the search does, KundenID becomes empty.
        ' The persons list is then emptied, as Personen_inDGV_einlesen returns early.
        KundenID = DGV_GewaehlteZeile_IDx(DGV_KU)
        ' The rows of the person table are removed, so the persons grid shows no persons while no
        ' customer is selected.
        If KundenID = Guid.Empty Then oPersonen.Get_DT.Rows.Clear()
        Personen_inDGV_einlesen()
    End Sub

    ''' <summary>
    ''' Loads the persons of KundenID, leaving out byt_PersNr 3, ordered by number. Each row gets a
    ''' PersArt label, e.g. byt_PersNr 5 gives " 2. Kind " and 9 gives " sonstige Person ". The grid
    ''' is then rebound and set up, with no person selected.
    ''' </summary>
    Private Sub Personen_inDGV_einlesen()
        If KundenID = Guid.Empty Then Exit Sub
        Dim sSQL As String = " SELECT ID, byt_PersNr, txt_Name, txt_Vorname  " & _
                "FROM Personen  " & _
                "WHERE id__IDKunden = {Guid {" & KundenID.ToString & "}} AND byt_PersNr <> 3  " & _
                "ORDER BY byt_PersNr "
        With oPersonen
            .DT_aus_DB_fuellen(sSQL)
            If .Get_DT.Columns.Count = 4 Then .Get_DT.Columns.Add("PersArt", GetType(String))

            For Each R As DataRow In oPersonen.Get_DT.Rows
                ' The comparison of the Object value with integer cases relies on late binding.
                Select Case R("byt_PersNr")
                    Case 1 : R("PersArt") = " 1. Person "
                    Case 2 : R("PersArt") = " Ehegatte / Partner "
                    Case 3 : R("PersArt") = "  "
                    Case 4 : R("PersArt") = " 1. Kind "
                    Case 5 : R("PersArt") = " 2. Kind "
                    Case 6 : R("PersArt") = " 3. Kind "
                    Case 7 : R("PersArt") = " 4. Kind "
                    Case 8 : R("PersArt") = " 5. Kind "
                    Case 9 : R("PersArt") = " sonstige Person "
                    Case Else : R("PersArt") = "  "
                End Select
            Next
            DGV_Pers.DataSource = .Get_DT
        End With
        DataGridViewPers_Einrichten()
        ' No person starts out selected, so editing or deleting requires the user to pick a row
        ' first.
        DGV_Pers.ClearSelection()
    End Sub


    ''' <summary>
    ''' Unlike oForm.DGV_GewaehlteZeile_ID, this returns Guid.Empty when no row is selected. Any
    ''' error, such as an ID cell that cannot be cast to Guid, is logged through Class_Fehler and
    ''' also gives Guid.Empty.
    ''' </summary>
    Private Function DGV_GewaehlteZeile_IDx(ByVal DGV As DataGridView) As Guid
        With DGV
            Try
                If .SelectedRows.Count = 0 Then Return Guid.Empty
                Return CType(.SelectedRows(0).Cells("ID").Value, Guid)
            Catch ex As Exception
                Class_Fehler.Fehler(ex, "Form_Kunden > DGV_GewaehlteZeile_IDx")
                Return Guid.Empty
            End Try
        End With
    End Function

#End Region

#Region "Personen"
    ''' <summary>
    ''' Like DataGridView_KU_Einrichten, this is run after each binding. All columns are made not
    ''' sortable, so the rows keep the byt_PersNr order of the query; Person_aufrufen treats row
    ''' index 0 as the first person.
    ''' </summary>
    Private Sub DataGridViewPers_Einrichten()
        With Me.DGV_Pers
            .RowTemplate.Height = 18
            .GridColor = SystemColors.Control
            .BackgroundColor = Color.White
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            .AutoGenerateColumns = False
            .MultiSelect = False

            Dim C As DataGridViewColumn
            For Each C In .Columns
                C.Visible = False
            Next C
            Dim c_ID = .Columns("ID")
            c_ID.DisplayIndex = 0
            c_ID.Visible = False
            c_ID.Width = 10
            c_ID = Nothing

            Dim c_Nummer = .Columns("byt_PersNr")
            c_Nummer.DisplayIndex = 1
            c_Nummer.Visible = False
            c_Nummer.Width = 20
            c_Nummer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c_Nummer.HeaderText = ""
            c_Nummer.SortMode = DataGridViewColumnSortMode.NotSortable
            c_Nummer = Nothing

            Dim c_Art = .Columns("PersArt")
            c_Art.DisplayIndex = 2
            c_Art.Visible = True
            c_Art.Width = 120
            c_Art.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c_Art.HeaderText = ""
            c_Art.SortMode = DataGridViewColumnSortMode.NotSortable
            c_Art = Nothing

            Dim c_name = .Columns("txt_Name")
            c_name.DisplayIndex = 3
            c_name.Visible = True
            c_name.Width = 125
            c_name.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c_name.HeaderText = "Familienname"
            c_name.SortMode = DataGridViewColumnSortMode.NotSortable
            c_name = Nothing

            Dim c_vorname = .Columns("txt_Vorname")
            ' Fill mode lets the first-name column take the grid's remaining width.
            c_vorname.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            c_vorname.DisplayIndex = 4
            c_vorname.Visible = True
            c_vorname.Width = 125
            c_vorname.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            c_vorname.HeaderText = "Vorname"
            c_vorname.SortMode = DataGridViewColumnSortMode.NotSortable
            c_vorname = Nothing
        End With
    End Sub
    Private Sub but_NeuPartner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuPartner.Click
        ' In Aufruf2 mode DGV_KU is not bound, so only KundenID is checked.
        If Not AktivenKundenVorbelegen Then
            If DGV_KU.SelectedRows.Count = 0 Then
                MessageBox.Show("Bitte markieren Sie zuerst in der linken Tabelle eine Person.", "Partner anlegen", MessageBoxButtons.OK)
                Exit Sub
            End If
        End If
        If KundenID = Guid.Empty Then

            MessageBox.Show("Bitte markieren Sie zuerst in der linken Tabelle eine Person.", "Partner anlegen", MessageBoxButtons.OK)
        Else
            ' byt_PersNr 2 is the partner; only one partner per customer is allowed.
            For Each R As DataRow In oPersonen.Get_DT.Rows
                If R("byt_PersNr") = 2 Then
                    MessageBox.Show("Ein Partner wurde bereits angelegt. Bitte doppelklicken Sie auf die entspr. Zeile zum bearbeiten.", "Partner neu anlegen", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub

                End If
            Next
            Person_aufrufen(eAenderArt.Neu, 2)
        End If

    End Sub

    Private Sub but_NeuKind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_NeuKind.Click
        Dim i As Byte = 0
        Dim KindeingetragenJN As Boolean = False
        If Not AktivenKundenVorbelegen Then
            If DGV_KU.SelectedRows.Count = 0 Then
                MessageBox.Show("Bitte markieren Sie zuerst in der linken Tabelle eine Person.", "Neuanlage Kind", MessageBoxButtons.OK)
                Exit Sub
            End If
        End If
        If KundenID = Guid.Empty Then
            MessageBox.Show("Bitte markieren Sie zuerst in der linken Tabelle eine Person.", "Neuanlage Kind", MessageBoxButtons.OK)
        Else
            ' Looks for the lowest free child number from 4 to 8. Example: rows with 4 and 5 give
            ' i = 6, labelled " 3. Kind ". If all five are taken, i stays 0 and the maximum
            ' message is shown.
            For x As Byte = 4 To 8 Step 1
                KindeingetragenJN = False
                For Each ZeileDGV As DataGridViewRow In DGV_Pers.Rows
                    If ZeileDGV.Cells("byt_PersNr").Value = x Then
                        KindeingetragenJN = True
                        Exit For
                    End If
                Next
                If Not KindeingetragenJN Then
                    i = x
                    Exit For
                End If
            Next
            If i = 0 Then
                MessageBox.Show("Es wurden bereits 5 Kinder (=Maximum) angelegt.", "Neuanlage Kind", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Else
                Person_aufrufen(eAenderArt.Neu, i)
            End If
        End If
    End Sub

    Private Sub But_PersAendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_PersAendern.Click
        Person_aufrufen(eAenderArt.Aendern, 0)
    End Sub
    Private Sub DGV_Pers_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Pers.CellDoubleClick
        If e.RowIndex > -1 Then
            Person_aufrufen(eAenderArt.Aendern, 0)
        End If
    End Sub
    Private Sub but_PersLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_PersLoeschen.Click
        Person_aufrufen(eAenderArt.Loeschen, 0)
    End Sub
    ''' <summary>
    ''' PArt is the person number for a new person (2 for a partner, 4 to 8 for a child); change and
    ''' deletion pass 0 and act on the selected row in DGV_Pers.
    ''' </summary>
    Private Sub Person_aufrufen(ByVal AenderArt As eAenderArt, ByVal PArt As Byte)

        If AenderArt <> eAenderArt.Neu Then
            PersonenID = oForm.DGV_GewaehlteZeile_ID(DGV_Pers)
            If PersonenID = Guid.Empty Then Exit Sub
        End If
        ' For these three fixed customer IDs, outside Entwicklung, the message about sample data
        ' is shown and nothing is changed or deleted.
        If KundenID = New Guid("7A1D96A4-37FA-4A7B-AA2D-67E546DBB030") _
        Or KundenID = New Guid("07FF8E3B-9AD0-46C7-AE2E-7E3B5395FB94") _
        Or KundenID = New Guid("14169599-27C1-4898-B120-4859A81A150B") Then
            If Not Entwicklung Then
                MessageBox.Show(("Musterdaten dürfen nicht geändert werden." & vbNewLine & _
                "Bitte wechseln Sie zu Ihren Daten über Menü ""Datei > öffnen.."" "), "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
        If AenderArt = eAenderArt.Loeschen Then
            ' Row 0 holds the lowest byt_PersNr, which is the first person in the rows the query
            ' returns; it can only be removed by deleting the whole customer.
            If DGV_Pers.SelectedRows(0).Index = 0 Then
                MessageBox.Show(" Die 1. Person kann nicht gelöscht werden, hierzu müssen Sie den gesamten Kunden löschen.", _
                "Person löschen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Dim PersonNameVorname As String = DGV_Pers.SelectedRows(0).Cells("txt_Vorname").Value.ToString
                PersonNameVorname = PersonNameVorname & " " & DGV_Pers.SelectedRows(0).Cells("txt_Name").Value.ToString & " "
                Dim antwortDialog As DialogResult = MessageBox.Show(PersonNameVorname & "komplett mit allen Daten löschen ?", "Person löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                If antwortDialog = System.Windows.Forms.DialogResult.No Then Exit Sub
                antwortDialog = MessageBox.Show("Wenn Sie jetzt 'Ja' wählen, dann werden alle Vermögen, Verbindlichkeiten, Verträge, " & _
                                         "Einnahmen, Ausgaben etc., also alle Daten von " & PersonNameVorname & " unwiderrufbar gelöscht!", "Person löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
                If antwortDialog = System.Windows.Forms.DialogResult.No Then Exit Sub
                Dim oPe As New Class_Personen
                oPe.Person_loeschen(PersonenID)
                Personen_inDGV_einlesen()
                If ohneKundenLaden Then  ' wird im 2. Interview nur die Person bearbeitet, wird die Kundenliste
                    M_Prog.oPersonen.NachPersonenAenderungNeuEinlesen() ' nicht aktualisiert
                End If
            End If

        Else
            Dim nForm_Neuanlage As Form_Person = New Form_Person

            If AenderArt = eAenderArt.Neu Then nForm_Neuanlage.Aufruf(AenderArt, KundenID, Guid.Empty, PArt, 0)
            If AenderArt = eAenderArt.Aendern Then nForm_Neuanlage.Aufruf(AenderArt, KundenID, PersonenID, PArt, 0)

            If nForm_Neuanlage.Get_Result <> eAenderArt.Abbruch Then
                If ohneKundenLaden Then ' wird im 2. Interview nur die Person bearbeitet, wird die Kundenliste 
                    M_Prog.oPersonen.NachPersonenAenderungNeuEinlesen() ' nicht aktualisiert
                    Personen_inDGV_einlesen()
                Else
                    ' Normal mode reloads the whole customer list. Start is set True so that
                    ' rebinding DGV_KU does not overwrite KundenID through
                    ' DGV_Ku_SelectionChanged. It is set False before the row is selected again,
                    ' so that this selection reloads that customer's persons.
                    Dim NeKID As Guid = KundenID
                    Start = True
                    Daten_Einlesen()
                    For Each ZeileDGV As DataGridViewRow In DGV_KU.Rows
                        If CType(ZeileDGV.Cells("ID").Value, Guid) = NeKID Then
                            Start = False
                            ZeileDGV.Selected = True
                            Exit For
                        End If
                    Next
                    ' Start is also reset if the customer is no longer in the list, e.g. when it
                    ' is no longer in the filtered list.
                    Start = False
                End If
            End If
            nForm_Neuanlage.Close()
            nForm_Neuanlage.Dispose()
        End If


    End Sub


#End Region
    Private Sub but_Wahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Wahl.Click
        Kundenwahl()
    End Sub

    Private Sub DGV_KU_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_KU.CellDoubleClick
        ' Choosing by double-click is possible only for an active Betreuer; the button path has no
        ' such check.
        If Not ActiveBetreuer Then Exit Sub
        If e.RowIndex > -1 Then Kundenwahl()
    End Sub

    ''' <summary>
    ''' Reads the selected customer's ID and trimmed name, sets Result to OK and hides the form.
    ''' Hiding ends the ShowDialog call of Aufruf1, and the form object stays, so the caller can
    ''' read the results. Without a selection, nothing changes and the form stays open.
    ''' </summary>
    Private Sub Kundenwahl()
        KundenID = oForm.DGV_GewaehlteZeile_ID(DGV_KU)
        If KundenID <> Guid.Empty Then
            ResultName = " " & CStr(DGV_KU.SelectedRows(0).Cells("txt_name").Value)
            ResultName = Trim(ResultName)
        Else : Exit Sub
        End If
        Result = eAenderArt.OK
        Me.Hide()
        Application.DoEvents()

    End Sub
    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        Result = eAenderArt.Abbruch
        Me.Hide()
        Application.DoEvents()
    End Sub

    Private Sub Form_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Releases the customer table wrapper when the form closes.
        oKunden = Nothing
    End Sub

    Private Sub Text_Suche_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text_Suche.TextChanged
        DGV_Suche()
    End Sub
    ''' <summary>
    ''' Case-insensitive prefix search over the customer names in grid order. Example: "mü" scrolls
    ''' the first name starting with "Mü" to the top, without selecting it. An empty text scrolls
    ''' back to the first row.
    ''' </summary>
    Private Sub DGV_Suche()
        If Start Then Exit Sub
        If Text_Suche.Text = "" Then
            If DGV_KU.Rows.Count > 0 Then DGV_KU.FirstDisplayedScrollingRowIndex = 0
        Else
            Dim i As Integer
            For i = 0 To (DGV_KU.Rows.Count - 1)
                If (DGV_KU.Rows(i).Cells("txt_name").Value.ToString.ToLower).StartsWith(Text_Suche.Text.ToLower) Then
                    DGV_KU.FirstDisplayedScrollingRowIndex = i
                    Exit For
                End If
            Next
            ' Clearing the selection triggers DGV_Ku_SelectionChanged, so KundenID becomes empty
            ' while searching.
            DGV_KU.ClearSelection()
        End If
    End Sub
    Private Sub But_Loe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_loe.Click
        Text_Suche.Text = ""
    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the page kundenwahl.htm from the help file at HilfePfad.
        Help.ShowHelp(Me, HilfePfad, "kundenwahl.htm")
    End Sub
    Private Sub but_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Report.Click
        Dim oKundenListe As New Class_Kunden
        ' The same report method as but_RepDesign_Click, with argument 2 instead of 1; that button
        ' is only visible when Entwicklung is set.
        oKundenListe.Report_Kunden(2)
    End Sub
    Private Sub but_RepDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_RepDesign.Click
        Dim oKundenListe As New Class_Kunden
        oKundenListe.Report_Kunden(1)
    End Sub


    Private Sub DGV_KU_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV_KU.KeyDown
        ' Enter in the customer grid acts like the choose button; the key is marked as handled
        ' before that.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            but_Wahl_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Visible only when Entwicklung is set; it starts a Class_MAXTEST1 run.
    ''' </summary>
    Private Sub but_Test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Test.Click
        Dim x As New Class_MAXTEST1
        x.Starten()

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click

    End Sub

    Private Sub DGV_Pers_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV_Pers.CellContentClick

    End Sub
End Class
