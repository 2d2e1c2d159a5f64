''' <summary>
''' Lists text records of one kind from the Texte table in a grid, lets the user open one in a
''' rich-text editor and saves the result back. The constructor stores the kind, fills a table
''' through Class_DBTabelleZumAnzeigen with a query chosen by that kind, and binds the resulting
''' DataTable to the grid. The Load handler then lays out the columns by name. Editing follows the
''' selected row's ID: a cTexte record is read, shown in Form_RTF_Editor and, on OK, saved with the
''' current time and user before the query runs again. A button, shown only when M_Prog.Entwicklung
''' is set, inserts a new record of the listed kind.
''' </summary>
Public Class Form_TexteErfassen


    ''' <summary>
    ''' Table returned by Get_DT after the first fill; the grid stays bound to it.
    ''' </summary>
    Private dt2 As DataTable
    Private oMyDB As Class_DBTabelleZumAnzeigen
    Private ID As Object
    ''' <summary>
    ''' "analyse" and "ziele" each pick a query; any other value makes Daten_EinlesenInDGV run no
    ''' query, and but_Neu treats it like "analyse".
    ''' </summary>
    Private Art As String

#Region "Neue Maske"
    Public Sub New(ByVal Art1 As String)

        InitializeComponent()

        Me.Art = Art1

        'Neue Instanz der Klasse
        Me.oMyDB = New Class_DBTabelleZumAnzeigen("Texte", M_Prog.oDB.Conn)

        ' The fill has to come before Get_DT and binding, because DGV_Einrichten later looks up
        ' the grid columns by the names this query selects.
        Call Me.Daten_EinlesenInDGV()

        Me.dt2 = oMyDB.Get_DT
        Me.DGV.DataSource = Me.dt2
        Me.but_Neu.Visible = M_Prog.Entwicklung


    End Sub

#End Region

#Region "Daten einlesen in DGV"
    Private Sub Daten_EinlesenInDGV()

        Select Case Me.Art
            Case "analyse"
                ' Without a wildcard, like matches only 'analyse' here, while the "ziele" query
                ' below matches every txt_Art that starts with Vorgabe1.
                Me.oMyDB.DT_aus_DB_fuellen("Select ID, lon_lfdNr, dat_Datum, txt_user, txt_InterneBeschreibung, txt_uebs" & _
                                " FROM Texte WHERE txt_Art like 'analyse'")
            Case "ziele"
                Me.oMyDB.DT_aus_DB_fuellen("Select ID, lon_lfdNr, dat_Datum, txt_user, txt_InterneBeschreibung, txt_uebs" & _
                " FROM Texte WHERE txt_Art like 'Vorgabe1%'")

        End Select


    End Sub
#End Region

#Region "Start"
    Private Sub Form_TexteErfassen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call Me.DGV_Einrichten()


    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try
            ' Clears the first-row selection the grid makes on its own, so nothing looks chosen;
            ' with no rows, Rows(0) throws and the error is ignored.
            Me.DGV.Rows(0).Selected = False
            Me.DGV.ClearSelection()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Dgv_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DGV.CellMouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' A right-click selects the row under the pointer so the context menu acts on it;
                ' on a header RowIndex is -1, and that exception is ignored.
                DGV.Rows(e.RowIndex).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub DGV_Einrichten()

        With Me.DGV

            ' Columns already created when the grid was bound stay in place; only later
            ' regeneration is turned off.
            .AutoGenerateColumns = False

            ' Alle unsichtbar, dann einzelne wieder einblenden
            For Each cSp As DataGridViewColumn In .Columns
                cSp.Visible = False
            Next

#Region "ID"
            With .Columns("ID")
                .DisplayIndex = 0
                .Visible = False
            End With
#End Region

#Region "lon_lfdNr"
            With .Columns("lon_lfdNr")
                .DisplayIndex = 1
                .Visible = True
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "Nr"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
#End Region

#Region "txt_InterneBeschreibung"
            With .Columns("txt_InterneBeschreibung")
                .DisplayIndex = 2
                .Visible = True
                .Width = 150
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Beschreibung"
                .SortMode = DataGridViewColumnSortMode.NotSortable

            End With
#End Region

#Region "txt_uebs"
            With .Columns("txt_uebs")
                .DisplayIndex = 3
                .Visible = True
                .Width = 130
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "Überschrift"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
#End Region

#Region "dat_Datum"
            With .Columns("dat_Datum")
                .DisplayIndex = 4
                .Visible = True
                .Width = 70
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "dd.MM.yyyy"
                .HeaderText = "Datum"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
#End Region

#Region "txt_User"
            With .Columns("txt_user")
                .DisplayIndex = 5
                .Visible = True
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .HeaderText = "User"
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
#End Region

            ' Rows start sorted by running number, even though no column can be sorted by clicking
            ' its header.
            .Sort(.Columns("lon_lfdNr"), System.ComponentModel.ListSortDirection.Ascending)

        End With

    End Sub
#End Region

#Region "Neuer Datensatz"
    Private Sub TSMI_Aufrufen_Click(sender As Object, e As EventArgs) Handles TSMI_Aufrufen.Click

        Call Me.Bearbeiten()

    End Sub

    Private Sub DGV_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV.CellDoubleClick

        ' RowIndex -1 is the header row, so double-clicking it opens nothing.
        If e.RowIndex > -1 Then Call Me.Bearbeiten()

    End Sub
    Private Sub Bearbeiten()

        Dim ID As Guid
        ID = Class_Fenster.DGV_GewaehlteZeile_ID_S(DGV)
        ' An empty Guid ends the edit before any database read or cursor change.
        If ID = Guid.Empty Then Exit Sub

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim myTxt As New cTexte
            myTxt.DatenLesenAusDB(ID)

            Dim myRTFEditor As New Form_RTF_Editor
            myRTFEditor.Text = "Text bearbeiten: " & myTxt.Uebs
            myRTFEditor.lbl_Hinweis.Text = ""
            myRTFEditor.Aufruf_als_Fenster(myTxt.Memo)

            If myRTFEditor.Result = eAenderArt.OK Then

                With myTxt
                    .Memo = myRTFEditor.RichEditControl1.RtfText
                    .Datum = Now()
                    .User = ActiveUserName
                    ' A missing user name is stored as an empty string.
                    If IsNothing(.User) Then .User = ""
                    .DatenSpeichernInDB(eAenderArt.geaendert)
                End With

                ' The reload happens only after OK; on cancel the record and the grid stay as they
                ' were.
                Call Me.Daten_EinlesenInDGV()

            End If


        Catch ex As Exception
            Call Class_Fehler.Fehler(ex, "Form_TexteErfassen > Bearbeiten")
        End Try
        ' Placed after the Catch, so the cursor is restored after an error too.
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub but_Neu_Click(sender As Object, e As EventArgs) Handles but_Neu.Click
        Dim myTxt As New cTexte
        myTxt.Datum = Now()
        myTxt.User = ActiveUserName
        ' New entries get the kind that this window lists.
        If Me.Art = "ziele" Then
            myTxt.Art = "Vorgabe1"
        Else
            myTxt.Art = "analyse"
        End If
        ' The record is saved before it has any text; the user then adds the text through
        ' Bearbeiten.
        myTxt.DatenSpeichernInDB(eAenderArt.neu)
        Call Me.Daten_EinlesenInDGV()
        MessageBox.Show("Datensatz angelegt. Jetzt Text editieren!")

    End Sub

#End Region

    Private Sub Form_TexteErfassen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.oMyDB = Nothing
    End Sub

    Private Sub but_schliessen_Click(sender As Object, e As EventArgs) Handles but_schliessen.Click

        Me.Close()

    End Sub

End Class
