' Shows the people stored in the Personen table in a list and opens Form_Person to edit whichever
' entry the user picks. DatenInListView_Einlesen fills the list from cPers on Load and again after
' each edit that is not cancelled. A button click or a double click runs Aufrufen, which takes the
' person number from the selected item's Tag and passes it to Form_Person. Aufrufen then reselects
' that person by working the list position back out from the number, so the list order and the
' number order have to stay in step.
Imports System.Data.OleDb
Imports System.Math
Public Class Form_PersonenWahl

    ''' <summary>
    ''' Created along with the form on the shared oDB.Conn connection, and filled again on every
    ''' reload of the list.
    ''' </summary>
    Dim cPers As New Class_DBTabelle("Personen", oDB.Conn)
    Dim PersNr As Byte

    Public Sub New()

        InitializeComponent()

        ' Runs after InitializeComponent, because PanelUEBS has to exist before the gradient can
        ' be set.
        SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

    End Sub

#Region "Kopfdaten"
    Public Sub Aufruf_aus_Form_Main()

        ' Show is called before Panel1 is centred, and the centring uses the form's Width and
        ' Height at that point; with a width of 800 and a 600-wide panel, Left becomes Fix(200 /
        ' 2) = 100.
        LiV_Liste.Anchor = AnchorStyles.Left Or AnchorStyles.Top
        but_schliessen.Visible = False

        Me.Show()

        Panel1.Left = Fix((Me.Width - Panel1.Width) / 2)
        Panel1.Top = Fix((Me.Height - Panel1.Height) / 2)

    End Sub
#End Region

#Region "Form.."
    Private Sub Form_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged

        ' The third column takes whatever width the first two leave, minus 4; with a list 500 wide
        ' and columns of 120 and 150, it gets 226.
        LiV_Liste.Columns(2).Width = LiV_Liste.Width - LiV_Liste.Columns(0).Width - LiV_Liste.Columns(1).Width - 4

    End Sub
    Private Sub Form_PersonenWahl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DatenInListView_Einlesen()
    End Sub

    Public Sub DatenInListView_Einlesen()

        LiV_Liste.Items.Clear()

        Try
            ' Sorting by byt_PersNr gives the fixed row order that the hard-coded row indices
            ' below depend on. The table needs at least nine rows, or reading a row throws and the
            ' error goes to Class_Fehler.Fehler.
            cPers.DT_aus_DB_fuellen("Select * From Personen Order By byt_PersNr", False)

            With LiV_Liste
                .BeginUpdate()

                Dim iDR As DataRow
                Dim LiV_Item As ListViewItem

                iDR = cPers.Get_DT.Rows(0)
                LiV_Item = New ListViewItem("1. Person")
                LiV_Item.SubItems.Add(iDR("txt_Name").ToString)
                LiV_Item.SubItems.Add(iDR("txt_Vorname").ToString)
                LiV_Item.Tag = iDR("byt_persNr")
                LiV_Liste.Items.Add(LiV_Item)

                iDR = cPers.Get_DT.Rows(1)
                LiV_Item = New ListViewItem("Ehegatte / Partner")
                LiV_Item.SubItems.Add(iDR("txt_Name").ToString)
                LiV_Item.SubItems.Add(iDR("txt_Vorname").ToString)
                LiV_Item.Tag = iDR("byt_persNr")
                LiV_Liste.Items.Add(LiV_Item)

                ' The row at index 2 is left out, so after the first two items each list position
                ' is one less than its row index.
                iDR = cPers.Get_DT.Rows(3)
                LiV_Item = New ListViewItem("1. Kind")
                LiV_Item.SubItems.Add(iDR("txt_Name").ToString)
                LiV_Item.SubItems.Add(iDR("txt_Vorname").ToString)
                LiV_Item.Tag = iDR("byt_persNr")
                LiV_Liste.Items.Add(LiV_Item)

                iDR = cPers.Get_DT.Rows(4)
                LiV_Item = New ListViewItem("2. Kind")
                LiV_Item.SubItems.Add(iDR("txt_Name").ToString)
                LiV_Item.SubItems.Add(iDR("txt_Vorname").ToString)
                LiV_Item.Tag = iDR("byt_persNr")
                LiV_Liste.Items.Add(LiV_Item)

                iDR = cPers.Get_DT.Rows(5)
                LiV_Item = New ListViewItem("3. Kind")
                LiV_Item.SubItems.Add(iDR("txt_Name").ToString)
                LiV_Item.SubItems.Add(iDR("txt_Vorname").ToString)
                LiV_Item.Tag = iDR("byt_persNr")
                LiV_Liste.Items.Add(LiV_Item)

                iDR = cPers.Get_DT.Rows(6)
                LiV_Item = New ListViewItem("4. Kind")
                LiV_Item.SubItems.Add(iDR("txt_Name").ToString)
                LiV_Item.SubItems.Add(iDR("txt_Vorname").ToString)
                LiV_Item.Tag = iDR("byt_persNr")
                LiV_Liste.Items.Add(LiV_Item)

                iDR = cPers.Get_DT.Rows(7)
                LiV_Item = New ListViewItem("5. Kind")
                LiV_Item.SubItems.Add(iDR("txt_Name").ToString)
                LiV_Item.SubItems.Add(iDR("txt_Vorname").ToString)
                LiV_Item.Tag = iDR("byt_persNr")
                LiV_Liste.Items.Add(LiV_Item)

                iDR = cPers.Get_DT.Rows(8)
                LiV_Item = New ListViewItem("6. Kind")
                LiV_Item.SubItems.Add(iDR("txt_Name").ToString)
                LiV_Item.SubItems.Add(iDR("txt_Vorname").ToString)
                LiV_Item.Tag = iDR("byt_persNr")
                LiV_Liste.Items.Add(LiV_Item)

                .EndUpdate()

                If LiV_Liste.Items.Count > 0 Then
                    LiV_Liste.Items(0).Selected = True
                End If
            End With

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        End Try

    End Sub
#End Region

#Region "Aufruf Form_Person zur Datenerfassung..."
    Private Sub but_erfassen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_erfassen.Click
        Aufrufen()

    End Sub
    Private Sub LiV_Liste_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LiV_Liste.MouseDoubleClick
        Aufrufen()

    End Sub
    Private Sub Aufrufen()

        ' Reset first, so that when nothing is selected the value stays 0 and the hint below is
        ' shown.
        PersNr = 0

        Try
            ' DoppelKlick auf Eintrag:
            Dim i As Integer
            Dim Item As ListViewItem

            For i = 0 To LiV_Liste.SelectedItems.Count - 1
                Item = LiV_Liste.SelectedItems(i)
                ' The Tag is turned into a Byte implicitly. If several items are selected, the
                ' last one wins.
                PersNr = Item.Tag()
            Next i

            If PersNr = 0 Then
                MessageBox.Show( _
                    "Sie haben keine Auswahl getroffen." & vbCrLf & vbCrLf & _
                    "Bitte wählen Sie aus der Liste einen Eintrag aus, " & _
                    "indem Sie mit der Maus auf eine Zeile klicken.", _
                    "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim iForm As New Form_Person
            iForm.Aufruf(PersNr)
            ' Result is read after Aufruf returns and before the form is closed and disposed.
            Dim iResult As eAenderArt = iForm.Result
            iForm.Close()
            iForm.Dispose()

            If iResult <> eAenderArt.Abbruch Then

                DatenInListView_Einlesen()

                ' This assumes byt_PersNr runs 1, 2, 3 and so on in row order. Numbers 1 and 2 map
                ' to items 0 and 1, and higher numbers shift down by two because of the left-out
                ' row; for example, PersNr 5 selects item 3.
                If PersNr < 3 Then
                    LiV_Liste.Items(PersNr - 1).Selected = True
                Else
                    LiV_Liste.Items(PersNr - 2).Selected = True

                End If

            End If

        Catch ex As Exception
            Class_Fehler.Fehler(ex)
        End Try

    End Sub
#End Region

    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click

        ' After this, cPers is Nothing, so the list must not be filled again once this has run.
        cPers.Get_DT.Dispose()
        cPers = Nothing
        Me.Close()

    End Sub
End Class
