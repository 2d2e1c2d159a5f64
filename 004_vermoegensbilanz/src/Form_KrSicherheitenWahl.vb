''' <summary>
''' A modal picker that lists either the current customer's asset records or the land-register liens
''' held by the lender of one liability, and hands the chosen row back to the caller. Each of the
''' two entry methods loads its query into the shared DataTable, binds it to the grid, applies its
''' own column layout and then shows the form with ShowDialog. The boVerm flag records which entry
''' method ran, so that DGV_GewaehlteZeile reads the cell names of that query. OK or a double-click
''' copies the selected row's ID and values into fields and hides the form. After ShowDialog
''' returns, the caller reads Get_Result, Get_GewaehlteEAGuid and the public fields.
''' </summary>
Public Class Form_KrSicherheitenWahl
    ''' <summary>
    ''' True after Aufruf_Vermoegen and False after Aufruf_HuG. It decides which set of column names
    ''' DGV_GewaehlteZeile reads.
    ''' </summary>
    Private boVerm As Boolean
    ''' <summary>
    ''' Both entry methods load their query result through this one table helper, and each load
    ''' replaces what dt held before.
    ''' </summary>
    Dim oVV As New Class_DBTabelle("VermVerb", oDB.Conn)
    Dim dt As New DataTable
    Dim myGuid As Guid
    ''' <summary>
    ''' Starts as Abbruch, so a dialog that is closed without pressing OK reports a cancel to the
    ''' caller.
    ''' </summary>
    Dim Result As eAenderArt = eAenderArt.Abbruch
    ''' <summary>
    ''' These output fields are filled only by DGV_GewaehlteZeile. In asset mode GrPfR_Art and
    ''' Rangstelle are not written and keep whatever they held before.
    ''' </summary>
    Public VermBez As String = ""
    Public VermNr As String = ""
    Public VermVP As String = ""
    Public VermWert As Double = 0
    Public GrPfR_Art As Byte
    Public Rangstelle As String
    ''' <summary>
    ''' Set by Aufruf_HuG. The lender ID is looked up from it and then used as the creditor filter
    ''' for the lien list.
    ''' </summary>
    Private ID_Verbindlichkeit As Guid
    Private ID_Kreditgeber As Guid
    Public Sub Aufruf_Vermoegen()
        boVerm = True
        Label_HinweisGS.Visible = False
        Me.Text = " Liste aller Vermögenswerte, Geldanlagen, Forderungen"
        Dim Sql As String
        Sql = " SELECT VermVerb.ID, VermVerb.txt_Bezeichnung, VermVerb.wae_WertAktuell, Vertrag.byt_Vertragseigner, VermVerb.byt_Eigentuemer, Vertrag.txt_Vertragsnummer, Vertragspartner.txt_Firma1 "
        ' The right and left joins keep every asset row, even one with no contract. In that case
        ' the contract number and the company come back as null.
        Sql &= " FROM Vertragspartner RIGHT JOIN (VermVerb LEFT JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) ON Vertragspartner.ID = Vertrag.ID__Vertragspartner "
        Sql &= " WHERE (((VermVerb.jn__VermFord)=True))"
        Sql &= " AND (VermVerb.byt_Dialog <> 4) "
        Sql &= " AND (VermVerb.byt_Dialog <> 14) "
        ' The customer ID is written into the query text as a guid literal, and the same form is
        ' used in every query in this class.
        Sql &= " AND VermVerb.ID__idKunde={Guid {" & IDKunde.ToString & "}}"
        Sql &= " ORDER BY VermVerb.byt_bKategorie, VermVerb.txt_Bezeichnung"
        oVV.DT_aus_DB_fuellen(Sql, False)
        dt = oVV.Get_DT
        ' Column setup must follow the binding because it looks up the generated columns by their
        ' query names. Renaming a SELECT column breaks both the setup and DGV_GewaehlteZeile.
        ' Mono's grid binds anew when its window is made, dropping that setup, so the window is
        ' made first.
        Dim Fenster As IntPtr = DataGridView1.Handle
        Me.DataGridView1.DataSource = dt
        DataGridView_einrichten_Verm()
        ' This call blocks until one of the buttons hides the form.
        Me.ShowDialog()
    End Sub
    Public Sub DataGridView_einrichten_Verm()


        With DataGridView1
            .RowTemplate.Height = 20
            .GridColor = SystemColors.Control
            .BackgroundColor = SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            ' The columns already made by the binding stay in place. The code below only changes
            ' their layout.
            .AutoGenerateColumns = False
            ' Spalten
            Dim s As DataGridViewColumn
            ' Every column starts hidden, ID included. ID is still read on OK even though it is
            ' never shown.
            For Each s In .Columns
                s.Visible = False
            Next
            ' Columns("name") returns Nothing when the query has no column of that name. The With
            ' block would then throw, so these names must match the SELECT exactly.
            Dim c_wae_WertAktuell As DataGridViewColumn = .Columns("wae_WertAktuell")
            With c_wae_WertAktuell
                .DisplayIndex = 1
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Wert derzeit"
                ' The "n" format shows digit grouping and two decimals in the current culture, for
                ' example 12345.5 shows as 12,345.50 in an English culture.
                .DefaultCellStyle.Format = "n"
            End With
            Dim c_txt_Bezeichnung As DataGridViewColumn = .Columns("txt_Bezeichnung")
            With c_txt_Bezeichnung
                .DisplayIndex = 2
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bezeichnung"
                ' Both this column and txt_Firma1 use Fill, so they share whatever width the
                ' fixed-width columns leave over.
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With

            Dim c_Vertragsnummer As DataGridViewColumn = .Columns("txt_Vertragsnummer")
            With c_Vertragsnummer
                .DisplayIndex = 3
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Vertr.Nr."

            End With

            Dim c_txt_Firma1 As DataGridViewColumn = .Columns("txt_Firma1")
            With c_txt_Firma1
                .DisplayIndex = 4
                .Visible = True
                .Width = 160
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bank/Firma"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            Dim c_byt_Vertragseigner As DataGridViewColumn = .Columns("byt_Vertragseigner")
            With c_byt_Vertragseigner
                .DisplayIndex = 5
                .Visible = True
                ' The two owner columns hold single byte codes, so a width of 20 pixels is enough.
                .Width = 20
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "I"
            End With
            Dim c_byt_Eigentuemer As DataGridViewColumn = .Columns("byt_Eigentuemer")
            With c_byt_Eigentuemer
                .DisplayIndex = 6
                .Visible = True
                .Width = 20
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "E"
            End With


        End With


    End Sub

    Public Sub Aufruf_HuG(ByVal id_verbindlichkeit1 As Guid)
        boVerm = False
        Label_HinweisGS.Visible = True
        ID_Verbindlichkeit = id_verbindlichkeit1
        Me.Text = " Liste aller Grundpfandrechte zu Gunsten des Kreditgebers"
        ' Finds the contract partner linked to the liability. The inner joins mean that a
        ' liability with no contract or no partner returns nothing.
        Dim Sql As String = " Select Vertragspartner.ID "
        Sql &= " FROM Vertragspartner INNER JOIN (VermVerb INNER JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) ON Vertragspartner.ID = Vertrag.ID__Vertragspartner "
        Sql &= " WHERE VermVerb.ID = " & "{Guid {" & ID_Verbindlichkeit.ToString & "}}"
        Sql &= " AND VermVerb.ID__idKunde={Guid {" & IDKunde.ToString & "}}"
        Dim obj As Object = Class_DBCmd.DB_Scalar(Sql, oDB.Conn)
        ' When no lender is found, an error is reported but the method carries on, with an empty
        ' lender ID used as the filter below.
        If obj = Nothing Then
            ID_Kreditgeber = Guid.Empty
            Class_Fehler.Fehler("Form_KrSicherheitenWahl > Aufruf_HuG > Kreditgeber nicht gefunden")
        Else
            ' The scalar has to be a Guid here, because it is converted implicitly into the Guid
            ' field.
            ID_Kreditgeber = obj
        End If
        ' HuG joins the asset designation and the property address with a space between them,
        ' giving one text for the Immobilie column.
        Sql = " SELECT Grundbuch.ID, Grundbuch.wae_Betrag, Grundbuch.byt_Art, Grundbuch.byt_Rangstelle, Listen.txt_text, VermVerb.txt_Bezeichnung + ' ' + DetailImmobilie.txt_Adresse AS HuG,  Vertragspartner.txt_Firma1"
        ' Listen supplies the display text for the lien type by matching its lon_IdentNr to
        ' byt_Art. Because all the joins are inner, an entry with no property detail row or no
        ' list text is left out.
        Sql &= " FROM DetailImmobilie INNER JOIN (((Listen INNER JOIN Grundbuch ON Listen.lon_IdentNr = Grundbuch.byt_Art) INNER JOIN VermVerb ON Grundbuch.ID__VVHuG = VermVerb.ID) INNER JOIN Vertragspartner ON Grundbuch.ID__GSGlaeubiger = Vertragspartner.ID) ON DetailImmobilie.ID__VermVerb = VermVerb.ID"
        ' Keeps only department 3 entries whose type text comes from the GB3Eintrag list category.
        Sql &= " WHERE Listen.txt_kategorie = 'GB3Eintrag'  And Grundbuch.byt_Abteilung = 3 "
        ' Limits the list to liens whose creditor is the lender found above.
        Sql &= " And Grundbuch.id__GSGlaeubiger = " & "{Guid {" & ID_Kreditgeber.ToString & "}}"
        Sql &= " And VermVerb.id__IDKunde = " & "{Guid {" & IDKunde.ToString & "}}"

        oVV.DT_aus_DB_fuellen(Sql, False)
        dt = oVV.Get_DT
        Dim Fenster As IntPtr = DataGridView1.Handle
        Me.DataGridView1.DataSource = dt
        DataGridView_einrichten_GS()
        Me.ShowDialog()
    End Sub
    Public Sub DataGridView_einrichten_GS()


        With DataGridView1
            .RowTemplate.Height = 20
            .GridColor = SystemColors.Control
            .BackgroundColor = SystemColors.Control
            .StandardTab = True
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .RowHeadersVisible = False
            .MultiSelect = False
            .BorderStyle = BorderStyle.Fixed3D
            .AllowUserToResizeColumns = True
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .AllowUserToResizeRows = False
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .ShowCellToolTips = False
            .AutoGenerateColumns = False
            ' Spalten
            Dim s As DataGridViewColumn
            ' ID and byt_Art stay hidden, but DGV_GewaehlteZeile still reads byt_Art from the
            ' hidden column.
            For Each s In .Columns
                s.Visible = False
            Next
            Dim c_HuG As DataGridViewColumn = .Columns("HuG")
            With c_HuG
                .DisplayIndex = 1
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Immobilie"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            Dim c_txt_text As DataGridViewColumn = .Columns("txt_text")
            With c_txt_text
                .DisplayIndex = 2
                .Visible = True
                .Width = 160
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Grundpfandrecht"
            End With

            Dim c_Vertragsnummer As DataGridViewColumn = .Columns("byt_Rangstelle")
            With c_Vertragsnummer
                .DisplayIndex = 3
                .Visible = True
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "Rang"
            End With
            Dim c_Betrag As DataGridViewColumn = .Columns("wae_Betrag")
            With c_Betrag
                .DisplayIndex = 4
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .HeaderText = "Höhe"
                .DefaultCellStyle.Format = "n"
            End With
            Dim c_txt_Firma1 As DataGridViewColumn = .Columns("txt_Firma1")
            With c_txt_Firma1
                .DisplayIndex = 5
                .Visible = True
                .Width = 160
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "z.G."

            End With

        End With


    End Sub
    Private Sub DataGridView1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDown
        ' A right-click selects the row under the pointer, so a following OK acts on that row.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' die rechte Maustaste wurde gedrückt.
            ' Zeile unter Maus select.
            Try
                ' A click on the column header gives RowIndex -1. Rows(-1) then throws, and the
                ' empty Catch ignores it.
                DataGridView1.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub but_Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_abbrechen.Click
        Result = eAenderArt.Abbruch
        ' Hiding the form ends ShowDialog while keeping the instance and its fields readable.
        Me.Hide()
    End Sub
    Private Sub DataGridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.DoubleClick
        ' Any double-click on the grid, including one on the header, goes through the same OK
        ' path.
        but_OK_Click(sender, e)
    End Sub
    Private Sub but_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_ok.Click
        ' For a Guid, comparing with Nothing means comparing with Guid.Empty. When no ID is found
        ' the form stays open and Result is left unchanged.
        myGuid = Class_Fenster.DGV_GewaehlteZeile_ID_S(DataGridView1)
        If myGuid = Nothing Then Exit Sub
        ' The fields are copied before Result is set to OK, so a caller that sees OK finds them
        ' filled.
        DGV_GewaehlteZeile()
        Result = eAenderArt.OK

        Me.Hide()
    End Sub
    Private Sub DGV_GewaehlteZeile()
        With DataGridView1

            ' The notice does not stop the method. The reads below then fail on SelectedRows(0),
            ' On Error Resume Next skips them, and the fields keep their earlier values.
            If .SelectedRows.Count = 0 Then
                Dim oK As New Form_Kurzhinweis
                oK.Aufruf("Keine Zeile markiert", 1, 2)
                oK.Dispose()

            End If
            If boVerm = True Then
                On Error Resume Next
                ' A null cell holds DBNull, whose ToString gives an empty string. A contract-less
                ' asset therefore returns "" for VermNr and VermVP.
                VermBez = .SelectedRows(0).Cells("txt_Bezeichnung").Value.ToString
                VermNr = .SelectedRows(0).Cells("txt_Vertragsnummer").Value.ToString
                VermVP = .SelectedRows(0).Cells("txt_Firma1").Value.ToString
                VermWert = Convert.ToDouble(.SelectedRows(0).Cells("wae_WertAktuell").Value)
                On Error GoTo 0
            Else
                On Error Resume Next
                VermBez = .SelectedRows(0).Cells("HuG").Value.ToString
                VermNr = .SelectedRows(0).Cells("txt_text").Value.ToString
                VermVP = .SelectedRows(0).Cells("txt_Firma1").Value.ToString
                VermWert = Convert.ToDouble(.SelectedRows(0).Cells("wae_Betrag").Value)
                ' The type code goes through Double and then CByte. A value above 255 would
                ' overflow, and that line would be skipped as well.
                GrPfR_Art = CByte(Convert.ToDouble(.SelectedRows(0).Cells("byt_Art").Value))
                Rangstelle = .SelectedRows(0).Cells("byt_Rangstelle").Value.ToString
                On Error GoTo 0

            End If
        End With
    End Sub
    Public ReadOnly Property Get_GewaehlteEAGuid() As Object
        Get
            ' Returns Guid.Empty until OK has found an ID. The Guid is handed out boxed as Object.
            Return myGuid
        End Get
    End Property
    Friend ReadOnly Property Get_Result() As eAenderArt
        Get
            ' Abbruch unless the last OK click found a row ID.
            Return Result
        End Get
    End Property
End Class
