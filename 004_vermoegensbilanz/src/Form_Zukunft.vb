''' <summary>
''' Builds a checkable two-level tree of one person's assets for a forecast view. Aufruf must run
''' first: it prepares the window, fills the person combo, loads the asset view and builds the tree,
''' and only then clears Start so that later combo changes reload the data. The top-level nodes come
''' from the category list with category number 11000. Each asset row with a positive current value
''' becomes a child under its category node. Check changes cascade between parent and child nodes,
''' and AutoCheckchange keeps the cascaded events from being handled again.
''' </summary>
Public Class Form_Zukunft
    Dim Start As Boolean = True
    Dim oForm As New Class_Fenster(Me)
    Dim oVerm As New Class_VermVerb

    Dim DV As DataView
    ''' <summary>
    ''' Holds the top-level node for each category ident from 0 to 10, so an asset can find its
    ''' parent through byt_bKategorie.
    ''' </summary>
    Dim HKn(10) As TreeNode

    ''' <summary>
    ''' AutoCheckchange is True while code itself sets Checked, so that AfterCheck ignores the
    ''' events this raises.
    ''' </summary>
    Dim KnStatus1, AutoCheckchange As Boolean
    Dim Rendite, dBetrag As Double

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)

    End Sub

    Public Sub Aufruf()

        oForm.FormEinrichten()

        M_Prog.Com_Pers_Fuellen(com_Pers)

        Daten_einlesen_inDV()
        TreeView_Einlesen()


        ' Start stays True while the combo is filled, so any SelectedIndexChanged raised then does
        ' not reload the data before the first load.
        Start = False
        Me.Show()

    End Sub

    Private Sub Daten_einlesen_inDV()
        ' The assets of the person whose number ends the combo text (0 = alle).
        oVerm.Aus_DB_fuellen(False)
        DV = oVerm.Get_DataView(1, False, Strings.Right(com_Pers.Text, 1))
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub

    Private Sub TreeView_Einlesen()

        TreeView1.Nodes.Clear()

        Dim SQL As String = "SELECT txt_text, lon_IdentNr from Listenkategorie WHERE lon_KatNr = 11000 ORDER BY lon_IdentNr"

        Dim Com As New OleDb.OleDbCommand(SQL, oDB.Conn)
        Try
            ' The connection is opened only when needed, and Finally closes it again even if the
            ' reader throws.
            If oDB.Conn.State <> ConnectionState.Open Then oDB.Conn.Open()
            Using DR As OleDb.OleDbDataReader = Com.ExecuteReader
                While DR.Read

                    Dim TN As TreeNode = TreeView1.Nodes.Add(DR("txt_Text"))
                    HKn(CByte(DR("lon_identNr"))) = TN
                    TN.NodeFont = New Font("Arial", 9, FontStyle.Bold)

                End While
            End Using
        Finally
            If oDB.Conn.State = ConnectionState.Open Then oDB.Conn.Close()
        End Try


        Dim txt As String

        For i As Integer = 0 To DV.Count - 1

            ' Rows whose current value is zero or negative get no node.
            If Service.AusDB(DV.Item(i).Row("wae_Wertaktuell"), 4) > 0 Then
                txt = Strings.Left(DV.Item(i).Row("txt_Bezeichnung"), 40)
                ' The value is formatted with the current culture's grouping, so 12345.6 becomes
                ' "12.346,-" under German settings.
                txt &= ", " & Format(DV.Item(i).Row("wae_Wertaktuell"), "n0") & ",-"

                txt += "  " + DV.Item(i).Row("txt_Kurzbezeichnung")
                ' Matches nine-character Art codes of the form 2020, then 1 or 2, then 01, then
                ' two digits, such as 202010133.
                If DV(i).Row("lon_Art") Like "2020[1-2]01##" Then txt &= " (selbstgenutzt)"

                ' The Tag keeps the DataRowView so that STDWahl2 can read the row back from the
                ' node.
                Dim TN As TreeNode = HKn(DV.Item(i).Row("byt_bKategorie")).Nodes.Add(txt)
                TN.Tag = DV.Item(i)
            End If

        Next

        ' The loop runs backwards so that removing an empty category does not shift the indices
        ' still to be visited.
        For i2 As Integer = TreeView1.Nodes.Count - 1 To 0 Step -1
            If TreeView1.Nodes(i2).Nodes.Count = 0 Then
                TreeView1.Nodes(i2).Remove()
            End If
        Next


        ' Every child is checked first, so Standardklappe then collapses every group, because no
        ' group is partly checked.
        STDWahl1()
        Standardklappe()

    End Sub

    Private Sub TreeView1_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        If Me.AutoCheckchange Then Exit Sub


        ' A change on a category node is pushed down to all of its children.
        If e.Node.Level = 0 Then
            If e.Node.Checked Then
                For Each TN As TreeNode In e.Node.Nodes
                    Me.AutoCheckchange = True
                    TN.Checked = True
                    Me.AutoCheckchange = False
                Next
            Else
                For Each TN As TreeNode In e.Node.Nodes
                    Me.AutoCheckchange = True
                    TN.Checked = False
                    Me.AutoCheckchange = False
                Next
            End If


        Else ' Level = 1

            If e.Node.Level = 1 Then
                Me.AutoCheckchange = True

                If e.Node.Checked Then
                    ' Checking a child always checks its parent.
                    e.Node.Parent.Checked = True
                End If

                Me.AutoCheckchange = False
            End If

            If e.Node.Level = 1 Then
                Me.AutoCheckchange = True
                Dim mitHaken, ohneHaken As Boolean
                ' The parent becomes checked when all children are checked and unchecked when none
                ' are; a mixed state leaves the parent as it is.
                For Each TN As TreeNode In e.Node.Parent.Nodes
                    If TN.Checked Then
                        mitHaken = True
                    End If

                    If TN.Checked = False Then
                        ohneHaken = True
                    End If
                Next

                If mitHaken And ohneHaken = False Then e.Node.Parent.Checked = True
                If mitHaken = False And ohneHaken Then e.Node.Parent.Checked = False

                Me.AutoCheckchange = False
            End If

        End If

    End Sub

    Private Sub But_Standardauswahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Standardauswahl.Click
        STDWahl1()
    End Sub
    Private Sub STDWahl1()
        For Each TN1 As TreeNode In Me.TreeView1.Nodes
            STDWahl2(TN1)
        Next
    End Sub
    Private Sub STDWahl2(ByVal tn As TreeNode)
        Dim art As String
        For Each TN1 As TreeNode In tn.Nodes

            ' Rendite and dBetrag are overwritten for each child, so afterwards they hold the last
            ' child's values.
            Rendite = Service.AusDB(CType(TN1.Tag, DataRowView).Row.Item("dbl_Rendite"), 4)
            dBetrag = Service.AusDB(CType(TN1.Tag, DataRowView).Row.Item("wae_WertAktuell"), 4)
            art = CType(TN1.Tag, DataRowView).Row.Item("lon_Art") ' für die 20200 brauchen wir eine andere Rendite

            ' Each check raises AfterCheck, which checks the parent as well.
            TN1.Checked = True

        Next
    End Sub

    Private Sub but_Standard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_Standard.Click
        Standardklappe()
    End Sub

    Private Sub Standardklappe()

        For Each TN1 As TreeNode In Me.TreeView1.Nodes
            Dim mitHaken As Boolean = False, ohneHaken As Boolean = False
            For Each TN2 As TreeNode In TN1.Nodes
                If TN2.Checked Then mitHaken = True
                If TN2.Checked = False Then ohneHaken = True
            Next

            ' Only groups whose children are partly checked stay expanded.
            If mitHaken And ohneHaken Then
                TN1.Expand()
            Else
                TN1.Collapse()
            End If
        Next
    End Sub

    Private Sub but_AlleAuf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AlleAuf.Click
        For Each TN1 As TreeNode In Me.TreeView1.Nodes
            TN1.Expand()
        Next
    End Sub

    Private Sub but_AlleZu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AlleZu.Click
        For Each TN1 As TreeNode In Me.TreeView1.Nodes
            TN1.Collapse()
        Next
    End Sub

    Private Sub Com_Pers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles com_Pers.SelectedIndexChanged
        ' The selected index is stored before the reload, which reads the person from the combo
        ' text.
        AnzeigeFuerPerson = com_Pers.SelectedIndex
        Aktualisieren()
    End Sub

    Private Sub Aktualisieren()

        ' Until Aufruf has finished, a combo change does nothing.
        If Start Then Exit Sub

        Daten_einlesen_inDV()

        TreeView_Einlesen()


    End Sub

    Private Sub but_Hilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_Hilfe.Click
        ' Opens the help topic inside the help file at HilfePfad.
        Help.ShowHelp(Me, HilfePfad, "gesamtrendite.htm")
    End Sub


End Class
