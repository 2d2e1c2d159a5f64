''' <summary>
''' Fetches current exchange rates through an external download program, shows them beside the
''' stored rates and writes them back to the Laender table. There are two modes, kept in Art: a
''' modal window that fetches as soon as it is shown, and a modeless list that fetches only when the
''' update button is pressed. Both load oTLaender first and bind it to the grid before the column
''' layout is applied. A successful fetch fills DtK, and DtK is then used in order: by DTK_to_DGV
''' for the grid, by DB_Update for the database, and then by Werte_Berechnen.
''' </summary>
Public Class Form_Devisenkurse_auto

    Friend Result As eAenderArt = eAenderArt.Abbruch
    Private oTLaender As New Class_DBTabelle("Laender", oDB.Conn)
    Private DtK As New DataTable
    Private DtK_update As New Class_DBTabelle("Laender", oDB.Conn)
    Private Art As Byte ' 1-Devisenliste, 2-InternetDevisenkurse


    ''' <summary>
    ''' Modal mode: Art = 2 makes the Shown handler start the fetch, and the close button only
    ''' appears after that attempt, whether it succeeded or not.
    ''' </summary>
    Sub Aufruf_Waehrungskurse_Internet()
        Art = 2
        LabelUEBS.Visible = False
        PanelDL.Visible = True
        but_schliessen.Visible = False                  ' erst nach Update
        but_KurseAktualisieren.Visible = False
        Daten_aufbereiten()
        ' Mono's grid binds anew when its window is made, dropping the columns set up below, so the
        ' window is made first.
        Dim Fenster As IntPtr = DataGridView1.Handle
        DataGridView1.DataSource = oTLaender.Get_DT
        DGV_Einrichten(2)
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' Modeless list mode: only the stored rates are shown, and a fetch starts only from
    ''' but_KurseAktualisieren.
    ''' </summary>
    Public Sub Aufruf_Als_Devisenliste()
        Art = 1
        LabelUEBS.Visible = True
        SetGradientToLabel(LabelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        PanelDL.Visible = False
        but_schliessen.Visible = False
        but_KurseAktualisieren.Visible = True
        Daten_aufbereiten()
        ' Mono's grid binds anew when its window is made, dropping the columns set up below, so the
        ' window is made first.
        Dim Fenster As IntPtr = DataGridView1.Handle
        DataGridView1.DataSource = oTLaender.Get_DT
        DGV_Einrichten(1)
        Show()
    End Sub

    ''' <summary>
    ''' Switches the grid to layout 2 before fetching, so the new-rate and difference columns are
    ''' visible while they fill; Update repaints the grid before the blocking download. The grid,
    ''' database and recalculation steps run only on success, and the button is enabled again in
    ''' every case.
    ''' </summary>
    Private Sub but_KurseAktualisieren_Click(sender As Object, e As EventArgs) Handles but_KurseAktualisieren.Click
        but_KurseAktualisieren.Enabled = False
        DGV_Einrichten(2)
        DataGridView1.Update()

        Dim aktuelleKurseOK As Boolean = PerInternetDevisenkurseAktualisieren()
        If aktuelleKurseOK Then
            DTK_to_DGV()
            DB_Update()
            Werte_Berechnen()
        End If

        PanelDL.Visible = False
        but_KurseAktualisieren.Enabled = True
    End Sub

    ''' <summary>
    ''' The fetch runs here, after the window is on screen, so the wait panel and message are
    ''' visible during the download; any exception is passed to Class_Fehler.
    ''' </summary>
    Private Sub Form_Devisenkurse_auto_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            DataGridView1.ClearSelection()

            If Art = 2 Then
                Dim aktuelleKurseOK As Boolean = PerInternetDevisenkurseAktualisieren()
                If aktuelleKurseOK Then
                    DTK_to_DGV()
                    DB_Update()
                    Werte_Berechnen()
                End If

                but_schliessen.Visible = True
            End If

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Devisenkurse > Shown")
        End Try
    End Sub
#Region "Methoden"
    Private Sub Daten_aufbereiten()
        Try
            ' Only rows with WK true and a nonzero ISONum are loaded, in ISONum order; these rows
            ' are the grid rows that DTK_to_DGV matches by currency code.
            oTLaender.DT_aus_DB_fuellen("SELECT ISONum, Land, Whrg, KursBrief FROM Laender WHERE WK=true AND ISONum<>0 ORDER BY ISONum", False)
            ' The three added columns exist only in memory and stay empty until DTK_to_DGV fills
            ' them.
            oTLaender.Get_DT.Columns.Add("NeuerKurs", GetType(Double))
            oTLaender.Get_DT.Columns.Add("Kursdifferenz", GetType(Double))
            oTLaender.Get_DT.Columns.Add("KursdifferenzProz", GetType(Double))

            ' DtK holds one code and rate pair per XML element;
            ' PerInternetDevisenkurseAktualisieren clears and refills it on each fetch.
            With DtK                                ' DataTable DtK erstellen
                .Clear()
                .Columns.Add("Kuerzel", GetType(String))
                .Columns.Add("Kurs", GetType(Double))
            End With

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Devisenkurse > Daten_aufbereiten")
        End Try
    End Sub

    ''' <summary>
    ''' The parameter Art shadows the field of the same name, so the layout follows the argument and
    ''' not the form's mode; list mode switches to layout 2 when its button is pressed.
    ''' </summary>
    Private Sub DGV_Einrichten(ByVal Art As Byte)
        With DataGridView1

            ' Layout 1 shows country, rate and currency; an untitled Kursdifferenz column fills
            ' the remaining width.
            If Art = 1 Then
                ' DGV  -  für  Währungseinrichtung
                .DefaultCellStyle.BackColor = Color.White
                .DefaultCellStyle.SelectionBackColor = Color.LightYellow
                .DefaultCellStyle.SelectionForeColor = Color.Black
                DataGridView1.RowHeadersWidth = 36
                For Each column As DataGridViewColumn In DataGridView1.Columns
                    column.Visible = False
                Next


                With .Columns("ISONum")
                    .ReadOnly = True
                    .Visible = False
                End With

                With .Columns("Land")
                    .Visible = True
                    .Width = 250
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .ReadOnly = True
                    .HeaderText = "Land"
                    .DisplayIndex = 0
                End With

                With .Columns("KursBrief")
                    .Visible = True
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .ReadOnly = True
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0.0000"
                    ' The header reads the rate as units of the foreign currency per euro, with
                    ' four decimals and group separators.
                    .HeaderText = "Kurs  1€ ="
                    .DisplayIndex = 1
                End With

                With .Columns("WHRG")
                    .Visible = True
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .ReadOnly = True
                    .Width = 80
                    .HeaderText = "Währung"
                    .DisplayIndex = 2
                End With

                With .Columns("Kursdifferenz")
                    .Visible = True
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .ReadOnly = True
                    .HeaderText = ""
                    .DisplayIndex = 5
                End With

            End If

            ' Layout 2 adds the old rate, the new rate in bold, the absolute change and the
            ' percentage change.
            If Art = 2 Then
                ' DGV  -  für  INTERNET "Kurse_aktuallisieren"
                .DefaultCellStyle.BackColor = Color.White
                .DefaultCellStyle.SelectionBackColor = Color.LightYellow
                .DefaultCellStyle.SelectionForeColor = Color.Black
                DataGridView1.RowHeadersWidth = 36
                For Each column As DataGridViewColumn In DataGridView1.Columns
                    column.Visible = False
                Next

                With .Columns("ISONum")
                    .ReadOnly = True
                    .Visible = False
                End With

                With .Columns("Land")
                    .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    .Visible = True
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .ReadOnly = True
                    .HeaderText = "Land"
                    .DisplayIndex = 0
                End With

                With .Columns("WHRG")
                    .Visible = True
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .ReadOnly = True
                    .Width = 80
                    .HeaderText = "Währung"
                    .DisplayIndex = 1
                End With

                With .Columns("KursBrief")
                    .Visible = True
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .ReadOnly = True
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0.0000"
                    .HeaderText = "alter Kurs"
                    .DisplayIndex = 2
                End With

                With .Columns("NeuerKurs")
                    .Visible = True
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .ReadOnly = True
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0.0000"
                    .HeaderText = "neuer Kurs"
                    .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
                    .DisplayIndex = 3
                End With

                With .Columns("Kursdifferenz")
                    .Visible = True
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .ReadOnly = True
                    .Width = 100
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0.0000"
                    .HeaderText = "Verändg."
                    .DisplayIndex = 4
                End With

                With .Columns("KursdifferenzProz")
                    .Visible = True
                    .SortMode = DataGridViewColumnSortMode.Automatic
                    .ReadOnly = True
                    .Width = 80
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' The three sections cover positive, negative and zero values, and the %
                    ' multiplies by 100; a fraction of 0.0139 is shown as + 1.4 %.
                    .DefaultCellStyle.Format = "+ ###0.0 %; - ###0.0 %; ###0.0 %"
                    .HeaderText = "Verändg %"
                    .DisplayIndex = 5
                End With

            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns True only when the download program left the XML file and the file was read without
    ''' an XmlException; every failure path resets the cursor and hides the wait panel before
    ''' returning False.
    ''' </summary>
    Private Function PerInternetDevisenkurseAktualisieren() As Boolean
        ' Kursabruf über Webservices
        Dim Datei1 As String = IO.Path.Combine(tmpPfad(), "currency.xml")

        Try
            ' Any old file is deleted first, so that the existence check after the download can
            ' only succeed with a file from this run.
            If IO.File.Exists(Datei1) Then
                IO.File.Delete(Datei1)
            End If

            Cursor = Cursors.WaitCursor
            PanelDL.SetBounds(1, 1, PanelDL.Width, PanelDL.Height)
            PanelDL.Visible = True
            Label_WaehrungKurs.Text = "bitte warten ..."
            ' DoEvents lets the wait panel and message paint before the thread blocks on the
            ' external process.
            System.Windows.Forms.Application.DoEvents()

            'upload_download ausführen mit Timeout Überwachung
            Using prozess = New Process()
            ' The URL from the settings is the program's only argument, and the check further down
            ' looks for its result at tmpPfad()\currency.xml.
            prozess.StartInfo.FileName = My.Application.Info.DirectoryPath & "\downloadenVb.exe"
            prozess.StartInfo.Arguments = My.Settings.URL_Devisenkurse
            prozess.Start()
            ' The process gets 10000 ms, which is 10 seconds, and is killed if it has not exited
            ' by then; the file check that follows decides success.
            If Not prozess.WaitForExit(10000) Then
                prozess.Kill()
            End If
            End Using

            Threading.Thread.Sleep(100)
            System.Windows.Forms.Application.DoEvents()

            'Datei überprüfen ob vorhanden
            If Not IO.File.Exists(Datei1) Then
                MessageBox.Show("Kurse konnten nicht ermittelt werden!", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Cursor = Cursors.Default
                PanelDL.Visible = False
                Label_WaehrungKurs.Text = ""
                System.Windows.Forms.Application.DoEvents()
                Return False
            End If

        Catch ex As Net.WebException
            MessageBox.Show("Vermutlich ist keine Internetverbindung vorhanden!" & vbCrLf & "Stellen Sie eine Verbindung zum Internet her und versuchen Sie es nocheinmal.", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Cursor = Cursors.Default
            PanelDL.Visible = False
            Label_WaehrungKurs.Text = ""
            System.Windows.Forms.Application.DoEvents()
            Return False

        Catch ex As Exception
            Class_Fehler.Fehler(ex, "XMLImport")
            Cursor = Cursors.Default
            PanelDL.Visible = False
            Label_WaehrungKurs.Text = ""
            System.Windows.Forms.Application.DoEvents()
            Return False
        End Try

        Label_WaehrungKurs.Text = ""
        System.Windows.Forms.Application.DoEvents()

        ' XML Quelle für Datum, Währung und  Ausgangswerte öffnen
        Dim reader As System.Xml.XmlReader
        ' Settings for XML reading
        Dim settings As System.Xml.XmlReaderSettings = New System.Xml.XmlReaderSettings
        settings.ValidationType = System.Xml.ValidationType.Schema
        settings.IgnoreWhitespace = True
        reader = System.Xml.XmlReader.Create(Datei1, settings)
        DtK.Clear()

        Try
            ' Every element that has attributes is scanned. An element whose currency attribute is
            ' not empty becomes one DtK row, while elements without it add nothing; for example,
            ' currency="USD" rate="1.0950" gives the row USD, 1.095.
            Do While reader.Read() = True                   'Datei XML einlesen 
                Select Case reader.NodeType
                    Case System.Xml.XmlNodeType.Element
                        If reader.HasAttributes = True Then
                            reader.MoveToFirstAttribute()
                            Dim ISOCode As String = ""
                            ' An element that has a currency but no rate attribute keeps
                            ' Double.MinValue as its rate.
                            Dim Kurs As Double = Double.MinValue
                            Do
                                Dim schluessel As String = reader.Name
                                Dim Wert As String = reader.Value
                                If schluessel = "currency" Then ISOCode = Trim(Wert)
                                ' The rate is parsed with the invariant culture, so "." is the
                                ' decimal separator whatever the system culture is.
                                If schluessel = "rate" Then Kurs = Double.Parse(Wert, Globalization.CultureInfo.InvariantCulture)
                            Loop While reader.MoveToNextAttribute()

                            If Not ISOCode = "" Then
                                Dim NewRow As DataRow = DtK.NewRow()
                                NewRow("Kuerzel") = ISOCode
                                NewRow("Kurs") = Kurs
                                DtK.Rows.Add(NewRow)
                            End If
                        End If

                    ' The other node types need no handling.
                    Case System.Xml.XmlNodeType.EndElement
                    Case System.Xml.XmlNodeType.Text
                    Case System.Xml.XmlNodeType.XmlDeclaration
                    Case System.Xml.XmlNodeType.Whitespace
                End Select
            Loop

        Catch ex As System.Xml.XmlException
            Class_Fehler.Fehler(ex, "Form_WPKurserfassung > Waehrungskurse - but_XMLImport.Click")
            Cursor = Cursors.Default
            PanelDL.Visible = False
            Return False
        Finally
            ' The reader is closed on success and on an XmlException.
            reader.Close()
        End Try

        ' An XmlException is reported and False is returned, so the rows read before the error
        ' are neither displayed nor saved.
        Return True
    End Function

    ''' <summary>
    ''' Fills NeuerKurs for each grid row whose currency has a rate in DtK and derives the two
    ''' difference columns; rows with no match keep empty cells.
    ''' </summary>
    Private Sub DTK_to_DGV()
        ' Îm DataGridView die neuen Kurse als NeuerKurs_Aktualiseren nachtragen, Berechnungen vornehmen
        Try
            For Each dgvrow As DataGridViewRow In DataGridView1.Rows
                For Each item As DataRow In DtK.Rows
                    ' The match ignores case, and Exit For keeps the first DtK row for a code.
                    If dgvrow.Cells("WHRG").Value.ToString.ToUpper = item("Kuerzel").ToUpper Then
                        dgvrow.Cells("NeuerKurs").Value = item("Kurs")

                        ' Kursdifferenzen berechnen
                        If IsNumeric(dgvrow.Cells("NeuerKurs").Value) AndAlso IsNumeric(dgvrow.Cells("KursBrief").Value) Then
                            dgvrow.Cells("Kursdifferenz").Value = dgvrow.Cells("NeuerKurs").Value - dgvrow.Cells("KursBrief").Value
                            ' The percentage is stored as a fraction of the old rate. For example,
                            ' with old 1.0800 and new 1.0950, the difference is 0.0150 and the
                            ' fraction is 0.0150 / 1.0800 ≈ 0.0139.
                            dgvrow.Cells("KursdifferenzProz").Value = dgvrow.Cells("Kursdifferenz").Value / dgvrow.Cells("KursBrief").Value

                        End If
                        ' Moving the current cell to each new value, with the pause that follows,
                        ' shows the filling row by row; 30 matched currencies take at least 1.5
                        ' seconds.
                        dgvrow.Cells("NeuerKurs").Selected = True
                        DataGridView1.CurrentCell = dgvrow.Cells("NeuerKurs")
                        System.Windows.Forms.Application.DoEvents() ' schnelle Abarbeitung ausbremsen
                        Threading.Thread.Sleep(50)

                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            Class_Fehler.Fehler(ex, "Form_Devisenkurse > DTK_to_DGV")

        End Try
        ' The wait cursor set in PerInternetDevisenkurseAktualisieren is reset here on the success
        ' path.
        Cursor = Cursors.Default
        Label_WaehrungKurs.Text = ""
        ' Scrolls to the last row and clears the selection left by the row-by-row highlighting.
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count() - 1
        DataGridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Reloads the same rows into the separate DtK_update table, so the table that is saved has
    ''' only the database columns and not the three added grid columns.
    ''' </summary>
    Private Sub DB_Update()
        DtK_update.DT_aus_DB_fuellen("SELECT ISONum, Land, Whrg, KursBrief FROM Laender WHERE WK=true AND ISONum<>0 ORDER BY ISONum", False)


        For Each item As DataRow In DtK.Rows
            If Not IsNumeric(item("Kurs")) Then Continue For
            For Each dr As DataRow In DtK_update.Get_DT.Rows
                ' This comparison is exact, unlike the case-insensitive match in DTK_to_DGV.
                ' Because all DtK rows are applied, the last rate for a repeated code is the one
                ' stored.
                If dr("Whrg") = item("Kuerzel") Then
                    If IsNumeric(item("Kurs")) Then
                        dr("KursBrief") = item("Kurs")
                    End If
                End If
            Next
        Next
        ' KursBrief is written back from the changed DtK_update rows.
        DtK_update.Daten_Speichern_in_DB()
    End Sub

    Private Sub Werte_Berechnen()
        ' The shared history method runs before the instance recalculation, and both run only
        ' after DB_Update has saved the new rates.
        Call Class_KursAktualisierung.Waehrungskurse_In_Historie_schreiben()
        Dim KursAktualisieren As New Class_KursAktualisierung
        KursAktualisieren.Kurse_Aktualisieren_Waehrungskurse()
        KursAktualisieren = Nothing
    End Sub

    Private Sub but_schliessen_Click(sender As Object, e As EventArgs) Handles but_schliessen.Click
        Close()
    End Sub
#End Region

End Class
