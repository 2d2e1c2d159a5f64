' Shows all securities for one liability in a grid and lets the user add, change or delete them
' through Form_Kreditsicherheit. Einlesen runs three queries (securities on an asset with its
' contract partner, land-register entries in section 3, and securities with neither an asset nor a
' land-register link), merges them into one table, binds it and sets up the columns. Every change
' handler reloads through Einlesen unless the detail form returns "c", then re-enables the buttons
' from the new row count. A double-click on a row acts like the change button, and a right-click
' selects the row under the pointer.
Imports System.Data.OleDb
Public Class Form_Kreditsicherheiten

    ''' <summary>
    ''' Merged result of the three queries, bound to the grid; Buttons_aktivieren reads its row
    ''' count.
    ''' </summary>
    Dim dt2 As DataTable
    Dim oMyDB As Class_DBTabelle
    ''' <summary>
    ''' Untyped, so it holds the Guid as Object; the handlers convert it back with CType before
    ''' passing it on, while the queries use its ToString.
    ''' </summary>
    Dim ID_Kredit
    ''' <summary>
    ''' Set from a String through CType, so the argument must convert to the enum's underlying value
    ''' or the constructor throws.
    ''' </summary>
    Dim AenderArt As M_Prog.eAenderArt
    ''' <summary>
    ''' Reused and overwritten by each of the three queries in Einlesen.
    ''' </summary>
    Dim SQL As String = ""

    Public Sub New(ByVal id_VVKredit As System.Guid, ByVal Aenderart1 As String)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Stored before Einlesen is called, since every query filters on it.
        ID_Kredit = id_VVKredit
        AenderArt = CType(Aenderart1, M_Prog.eAenderArt)

        ' Einlesen binds the data source and sets up the columns it creates.
        Call Einlesen()

    End Sub

    ''' <summary>
    ''' Clears the selection on the first row once the form is visible; with an empty grid Rows(0)
    ''' throws and the exception is swallowed.
    ''' </summary>
    Private Sub Form_Kreditsicherheiten_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            DGV.Rows(0).Selected = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Einlesen()

        ' Recreated on every reload, while the three local tables below are each filled by one
        ' query.
        oMyDB = New Class_DBTabelle("Sicherheiten", M_Prog.oDB.Conn)
        Dim oDB_Kredit As New Class_DBTabelle("Sicherheiten", M_Prog.oDB.Conn)
        Dim oDB_VVRKK As New Class_DBTabelle("Sicherheiten", M_Prog.oDB.Conn)
        Dim oDB_VVR As New Class_DBTabelle("Sicherheiten", M_Prog.oDB.Conn)


        '*************************************************************************************************
        '*** Versicherungen ******************************************************************************
        '*************************************************************************************************
        SQL = "  SELECT Sicherheiten.ID, Vertragspartner.txt_Firma1, Listen.txt_text, VermVerb.txt_Bezeichnung as Bezeichnung, Sicherheiten.wae_Betrag "
        ' Asset-linked securities: the LEFT JOIN keeps assets without a contract and the RIGHT
        ' JOIN keeps rows without a partner, so txt_Firma1 can be null.
        SQL &= " FROM (Vertragspartner RIGHT JOIN ((Sicherheiten INNER JOIN VermVerb ON Sicherheiten.ID__Vermoegen = VermVerb.ID) LEFT JOIN Vertrag ON VermVerb.ID = Vertrag.ID__VermVerb) ON Vertragspartner.ID = Vertrag.ID__Vertragspartner) INNER JOIN Listen ON Sicherheiten.byt_Art = Listen.lon_IdentNr"
        SQL &= " WHERE Listen.txt_kategorie='Sicherheitenart'"
        ' The liability's Guid goes into a {Guid {...}} literal built from its hyphenated ToString
        ' form.
        SQL = SQL & " AND Sicherheiten.ID__Verbindlichkeit = {Guid {" & ID_Kredit.ToString & "}}"
        oDB_VVR.DT_aus_DB_fuellen(SQL, False)

        '*************************************************************************************************
        '*** Grundbuch ***********************************************************************************
        '*************************************************************************************************
        SQL = "  SELECT Sicherheiten.ID, Vertragspartner.txt_Firma1, Listen.txt_text, left(VermVerb.txt_Bezeichnung + ' ' + DetailImmobilie.txt_Adresse,50) as Bezeichnung, Grundbuch.wae_Betrag "
        ' Takes the amount from Grundbuch, not from Sicherheiten, and cuts name plus address to 50
        ' characters; the inner joins drop entries lacking a property detail or a creditor.
        SQL &= " FROM DetailImmobilie INNER JOIN ((((Sicherheiten INNER JOIN Listen ON Sicherheiten.byt_Art = Listen.lon_IdentNr) INNER JOIN Grundbuch ON Sicherheiten.ID__Grundbuch = Grundbuch.ID) INNER JOIN VermVerb ON Grundbuch.ID__VVHuG = VermVerb.ID) INNER JOIN Vertragspartner ON Grundbuch.ID__GSGlaeubiger = Vertragspartner.ID) ON DetailImmobilie.ID__VermVerb = VermVerb.ID"
        SQL &= " WHERE Grundbuch.byt_Abteilung = 3 "
        SQL &= " AND Listen.txt_kategorie='GB3Eintrag' "
        SQL = SQL & " AND Sicherheiten.ID__Verbindlichkeit = {Guid {" & ID_Kredit.ToString & "}}"
        oDB_VVRKK.DT_aus_DB_fuellen(SQL, False)


        '*************************************************************************************************
        '*** Sonstige Sicherheiten ***********************************************************************
        '*************************************************************************************************
        SQL = "  SELECT Sicherheiten.ID, ' ' as txt_Firma1, Listen.txt_text, Sicherheiten.txt_sText as Bezeichnung, Sicherheiten.wae_Betrag"
        ' Third query: securities tied to neither an asset nor a land-register entry, found by
        ' comparing both links to the empty Guid; a single space stands in for the partner column.
        SQL &= "  FROM Listen INNER JOIN Sicherheiten ON Listen.lon_IdentNr = Sicherheiten.byt_Art"
        SQL &= "  WHERE Listen.txt_kategorie='Sicherheitenart' "

        SQL = SQL & "  AND Sicherheiten.ID__Vermoegen = {Guid {" & Guid.Empty.ToString & "}}"
        SQL = SQL & "  AND Sicherheiten.ID__Grundbuch = {Guid {" & Guid.Empty.ToString & "}}"
        SQL = SQL & "  AND Sicherheiten.ID__Verbindlichkeit = {Guid {" & ID_Kredit.ToString & "}}"
        oDB_Kredit.DT_aus_DB_fuellen(SQL, False)

        ' Merge matches columns by name, which is why all three queries alias to the same five
        ' columns; the result keeps the first table's columns.
        oDB_VVR.Get_DT.Merge(oDB_VVRKK.Get_DT)
        oDB_VVR.Get_DT.Merge(oDB_Kredit.Get_DT)

        dt2 = oDB_VVR.Get_DT
        ' Each new table gets its columns anew (Mono keeps none of the old ones), then their set-up.
        ' Mono's grid also binds anew when its window is made, dropping the set-up, so the window is
        ' made first.
        Dim Fenster As IntPtr = DGV.Handle
        DGV.AutoGenerateColumns = True
        DGV.DataSource = dt2
        Call DGV_DoK_Einrichten()

        ' Run after rebinding, because the button states follow the new row count.
        Call Buttons_aktivieren()

        ' Same selection clearing as in Shown, repeated because every reload rebinds the grid.
        Try
            DGV.Rows(0).Selected = False
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DGV_DoK_Einrichten()

        With DGV

            ' Columns already generated stay, but later changes to DataSource add no new ones.
            .AutoGenerateColumns = False

            'alle unsichtbar
            For Each cl As DataGridViewColumn In .Columns
                cl.Visible = False
            Next


            With .Columns("ID")
                .DisplayIndex = 0
                .Visible = False
            End With

            With .Columns("txt_text")
                ' Set after ID also took index 0, so txt_text ends up first and ID moves back.
                .DisplayIndex = 0
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Sicherung"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            With .Columns("Bezeichnung")
                .DisplayIndex = 1
                .Visible = True
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Bezeichnung"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            ' Unlike the text columns it stays sortable; format "n" groups digits and shows two
            ' decimals, e.g. 12345.6 as 12,345.60 under en-US settings.
            With .Columns("wae_Betrag")
                .DisplayIndex = 2
                .Visible = True
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "n"
                .HeaderText = "Betrag"
            End With

            With .Columns("txt_Firma1")
                .DisplayIndex = 3
                .Visible = True
                .Width = 200
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "bei / z.G."
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

        End With

    End Sub

    Private Sub Buttons_aktivieren()
        ' Only change and delete depend on having rows; the new button is never disabled here.
        If dt2.Rows.Count = 0 Then
            but_Entfernen_Dok.Enabled = False
            but_Aendern_Dok.Enabled = False
        Else
            but_Entfernen_Dok.Enabled = True
            but_Aendern_Dok.Enabled = True
        End If
    End Sub

    Private Sub but_Neu_Dok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Neu_Dok.Click, NeuToolStripMenuItem.Click
        Dim frm As Form_Kreditsicherheit
        ' A new security must attach to a liability, so an empty id stops here with an error
        ' message.
        If CType(ID_Kredit, System.Guid) = Guid.Empty Then
            Class_Fehler.Fehler("Form_Kreditsicherheiten: Übergebene ID ist guid.empty bei Neuanlage einer Sicherheit." & vbNewLine & _
                   "Sicherheit kann nicht angelegt werden.")
            Exit Sub
        End If

        frm = New Form_Kreditsicherheit()
        ' Guid.Empty as the security id together with mode Neu asks the detail form for a new
        ' record.
        frm.Aufruf(CType(ID_Kredit, System.Guid), Guid.Empty, M_Prog.eAenderArt.Neu)
        ' Any result other than "c" triggers a reload; the form is disposed in either case.
        If frm.GetResult <> "c" Then
            Call Einlesen()
        End If
        frm.Dispose()
        Call Buttons_aktivieren()
    End Sub

    Private Sub but_Aendern_Dok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Aendern_Dok.Click, AendernToolStripMenuItem.Click
        Dim frm As Form_Kreditsicherheit
        ' An empty Guid means no row is chosen, and the handler then does nothing.
        Dim ID_Edit As Guid = Class_Fenster.DGV_GewaehlteZeile_ID_S(DGV)
        If ID_Edit = Guid.Empty Then
            Exit Sub
        End If

        frm = New Form_Kreditsicherheit()
        frm.Aufruf(CType(ID_Kredit, System.Guid), ID_Edit, M_Prog.eAenderArt.Aendern)
        If frm.GetResult <> "c" Then
            Call Einlesen()
        End If
        frm.Dispose()
        Call Buttons_aktivieren()
    End Sub

    Private Sub but_Entfernen_Dok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Entfernen_Dok.Click, LoeschenToolStripMenuItem.Click
        Dim frm As Form_Kreditsicherheit
        Dim ID_Edit As Guid = Class_Fenster.DGV_GewaehlteZeile_ID_S(DGV)
        If ID_Edit = Guid.Empty Then
            Exit Sub
        End If

        frm = New Form_Kreditsicherheit()
        ' Deletion goes through the same detail form, in mode Loeschen, so the form decides
        ' whether a row is removed.
        frm.Aufruf(CType(ID_Kredit, System.Guid), ID_Edit, M_Prog.eAenderArt.Loeschen)
        If frm.GetResult <> "c" Then
            Call Einlesen()
        End If
        frm.Dispose()
        Call Buttons_aktivieren()
    End Sub

    Private Sub DGV_Dok_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellDoubleClick
        ' Row index -1 is the header row, which does not open the change form.
        If e.RowIndex > -1 Then
            Call but_Aendern_Dok_Click(sender, e)
        End If
    End Sub
    Private Sub Dgv_Dok_CellMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' Selects the row under the pointer so a following menu command reads that row; a
                ' header click has index -1 and its exception is swallowed.
                DGV.Rows(e.RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If

    End Sub
    Private Sub Form_Kreditsicherheiten_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Drops the table object created by the last reload when the form closes.
        oMyDB = Nothing
    End Sub
End Class
