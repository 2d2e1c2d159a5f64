''' <summary>
''' Lists a person's assets in a tree grouped by category, lets the user tick which assets count,
''' and shows their value-weighted average return in a label and a circular gauge. Aufruf loads the
''' rows through oSLR for the person chosen in Com_Pers, TreeView_Einlesen builds the tree and
''' applies the default selection, and RenditeRechnen adds up the ticked leaves. Check changes
''' recompute the result unless Start or Standardauswahl is set. Both flags and AutoCheckchange are
''' shared by the event handlers to suppress recomputation or re-entry while the code itself changes
''' the tree.
''' </summary>
Public Class Form_Rendite
    ''' <summary>
    ''' Stays True until Aufruf has built the tree, so SelectedIndexChanged and AfterCheck raised
    ''' during setup neither reload nor recompute.
    ''' </summary>
    Private Start As Boolean = True
    ''' <summary>
    ''' Set only while STDWahl1 changes many check boxes, so RenditeRechnen runs once at the end
    ''' instead of once per node.
    ''' </summary>
    Private Standardauswahl As Boolean = False
    Private oForm As New Class_Fenster(Me)
    Private oSLR As New Class_RLV
    Private DV As DataView
    ''' <summary>
    ''' Category root nodes indexed by lon_IdentNr, so the identifiers must lie between 0 and 10.
    ''' </summary>
    Private HKn(10) As TreeNode
    Private KnStatus1 As Boolean
    ''' <summary>
    ''' True while the code sets Checked itself, so the nested AfterCheck events return at once
    ''' instead of cascading.
    ''' </summary>
    Private AutoCheckchange As Boolean = False
    ''' <summary>
    ''' Scratch values shared by several methods; RenditeRechnen overwrites Rendite with the overall
    ''' result.
    ''' </summary>
    Private Rendite As Double
    Private dBetrag As Double
    Private SummeRendite As Double
    Private SummeBetrag As Double
    Private SummeRxB As Decimal

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        Schrift()
        but_RenditeRechnen.Visible = M_Prog.Entwicklung
        but_Report_Rendite_Design.Visible = M_Prog.Entwicklung
    End Sub

    ''' <summary>
    ''' A monospaced font is needed because the node text is laid out in fixed-width columns by LSet
    ''' and RSet; Consolas is used if installed, otherwise Courier New, and any failure keeps the
    ''' designer font.
    ''' </summary>
    Private Sub Schrift()
        Try
            TreeView1.Font = New Font("Courier New", 10, FontStyle.Regular)
            If SystemFontExists("Consolas") Then TreeView1.Font = New Font("Consolas", 10, FontStyle.Regular)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Aufruf()
        oForm.FormEinrichten()
        M_Prog.Com_Pers_Fuellen(Com_Pers)
        ' The last character of the combo entry is the person key passed to the query;
        ' AnzeigeImHeader strips that same character for display.
        DV = oSLR.Get_Daten_Rendite(1, False, Microsoft.VisualBasic.Right(Com_Pers.Text, 1), False, Nothing)
        TreeView_Einlesen()
        RenditeRechnen()
        chk_Filter.Checked = M_Prog.EinstellungenAnzeigen
        ' Cleared only after the tree and the first result exist, so later selection changes may
        ' reload.
        Start = False
        Me.Show()
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        AnzeigeImHeader()
    End Sub

    ''' <summary>
    ''' Builds bold root nodes from the categories with lon_KatNr 11000, then hangs each data row
    ''' under its category and stores the DataRowView in Tag, where the check logic and the sum read
    ''' it later.
    ''' </summary>
    Private Sub TreeView_Einlesen()
        Dim Nodetext As String = "", tx As String = ""

        TreeView1.Nodes.Clear()

        Dim KateSelect As String = "SELECT txt_text, lon_IdentNr from Listenkategorie WHERE lon_KatNr = 11000 ORDER BY lon_IdentNr"
        Dim KateCommand As New OleDb.OleDbCommand(KateSelect, M_Prog.oDB.Conn)
        Dim hTN As TreeNode
        Dim TNI, RI As Integer

        Try
            ' The connection is opened only if needed and closed in Finally, even when the reader
            ' fails.
            If M_Prog.oDB.Conn.State <> ConnectionState.Open Then M_Prog.oDB.Conn.Open()

            Using rdrKate As OleDb.OleDbDataReader = KateCommand.ExecuteReader
                While rdrKate.Read
                    hTN = TreeView1.Nodes.Add(rdrKate("txt_Text"))
                    ' CByte throws for identifiers outside the byte range; values above 10 fail on
                    ' the HKn index.
                    HKn(CByte(rdrKate("lon_identNr"))) = hTN 'erster Knoten
                    hTN.NodeFont = New Font("Arial", 9, FontStyle.Bold)
                End While
            End Using
        Finally
            If M_Prog.oDB.Conn.State = ConnectionState.Open Then M_Prog.oDB.Conn.Close()
        End Try

        For RI = 0 To DV.Count - 1
            ' Rows with a current value of zero or less get no node, so they can never be ticked
            ' or summed.
            If AusDB(DV.Item(RI).Row("wae_Wertaktuell"), 4) > 0 Then
                Nodetext = ""

                ' Columns: name padded or cut to 22 characters, value right-aligned in 10 with no
                ' decimals, short name in 5, then the return, e.g. 3.5 gives "R:" followed by "
                ' 3.50 %".
                tx = LSet(CStr(DV.Item(RI).Row("txt_Bezeichnung")), 22)
                Nodetext &= tx & ""

                tx = RSet(Format(DV.Item(RI).Row("wae_Wertaktuell"), "n0"), 10)
                Nodetext &= tx & "  "

                tx = LSet(AusDB(DV.Item(RI).Row("txt_Kurzbezeichnung"), 5), 5)
                Nodetext &= tx & "  "

                If IsDBNull(DV.Item(RI).Row("Rendite")) Then
                    Nodetext = Nodetext & "Rendite nicht ermittelt"
                Else
                    Nodetext = Nodetext & "R:" & RSet(Format(AusDB(DV.Item(RI).Row("Rendite"), 4), "#0.00") & " %", 9)
                End If

                ' Every shown row's byt_bKategorie must name a category loaded above, otherwise
                ' the HKn entry is Nothing and Add fails.
                hTN = HKn(DV.Item(RI).Row("byt_bKategorie")).Nodes.Add(Nodetext)
                hTN.Tag = DV.Item(RI)
            End If
        Next

        ' Runs backwards because Remove shifts the indexes of later nodes; empty categories are
        ' dropped.
        For TNI = TreeView1.Nodes.Count - 1 To 0 Step -1
            If TreeView1.Nodes(TNI).Nodes.Count = 0 Then
                TreeView1.Nodes(TNI).Remove()
            End If
        Next

        STDWahl1()
        but_AlleAuf_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' A root passes its state down to all its children; a child ticks its parent, and the parent
    ''' is set to match its children only when they all agree.
    ''' </summary>
    Private Sub TreeView1_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        If AutoCheckchange Then
            Exit Sub
        End If

        If e.Node.Level = 0 Then
            If e.Node.Checked = True Then
                For Each nExp As TreeNode In e.Node.Nodes
                    ' The flag is set per child so each child's own AfterCheck returns without
                    ' touching the parent.
                    AutoCheckchange = True
                    nExp.Checked = True
                    AutoCheckchange = False
                Next
            Else
                For Each nExp As TreeNode In e.Node.Nodes
                    AutoCheckchange = True
                    nExp.Checked = False
                    AutoCheckchange = False
                Next
            End If
            If Not Start And Not Standardauswahl Then RenditeRechnen()
        Else
            If e.Node.Level = 1 Then
                AutoCheckchange = True

                If e.Node.Checked = True Then
                    e.Node.Parent.Checked = True
                End If

                AutoCheckchange = False
            End If

            If e.Node.Level = 1 Then
                AutoCheckchange = True
                Dim Angehakt As Boolean
                Dim NichtAngehakt As Boolean
                For Each nExp As TreeNode In e.Node.Parent.Nodes
                    If nExp.Checked = True Then
                        Angehakt = True
                    End If

                    If nExp.Checked = False Then
                        NichtAngehakt = True
                    End If
                Next
                ' With three children and one unticked, both flags are True and the parent keeps
                ' its state; only when all three are unticked does the parent get unticked.
                If Angehakt = True And NichtAngehakt = False Then e.Node.Parent.Checked = True
                If Angehakt = False And NichtAngehakt = True Then e.Node.Parent.Checked = False
                AutoCheckchange = False
            End If

            If Not Start And Not Standardauswahl Then RenditeRechnen()
        End If
    End Sub

    Private Sub But_Standardauswahl_Click(sender As Object, e As EventArgs) Handles But_Standardauswahl.Click
        STDWahl1()
    End Sub

    Private Sub STDWahl1()
        Standardauswahl = True
        For Each nExp As TreeNode In TreeView1.Nodes
            STDWahl2(nExp)
        Next
        Standardauswahl = False
        RenditeRechnen()
    End Sub

    ''' <summary>
    ''' Ticks every child, then unticks the ones whose Art matches an exclusion pattern; the Checked
    ''' changes still raise AfterCheck, which syncs the parent but skips recomputation.
    ''' </summary>
    Private Sub STDWahl2(ByVal tn As TreeNode)

        Dim Art As String
        For Each nExp As TreeNode In tn.Nodes

            Rendite = AusDB(CType(nExp.Tag, DataRowView).Row("dbl_Rendite"), 4)
            dBetrag = AusDB(CType(nExp.Tag, DataRowView).Row("wae_WertAktuell"), 4)

            ' Art is the lon_Art number as text, e.g. "202010123" matches "2020[1-2]01##" and ends
            ' unticked.
            Art = CType(nExp.Tag, DataRowView).Row("lon_Art")
            nExp.Checked = True
            If (Art Like "2020[1-2]01##") Then nExp.Checked = False 'alle Vertreterhaftungen
            If (Art Like "20[4]*") Then nExp.Checked = False 'Auslandskonten
            If (Art Like "1040[2-3]####") Then nExp.Checked = False 'aut fonds
            If (Art = "702010001") Then nExp.Checked = False 'office büro
            If (Art Like "1050[5-9]*") Then nExp.Checked = False 'KFZ-Kredite und Restwerte
        Next
    End Sub

    Private Sub but_Standard_Click(sender As Object, e As EventArgs) Handles but_Standard.Click
        Standardklappe()
    End Sub

    ''' <summary>
    ''' Expands only categories with a mix of ticked and unticked children, so partial selections
    ''' are visible and uniform ones collapse.
    ''' </summary>
    Private Sub Standardklappe()
        Dim Has, Nhas As Boolean

        For Each nExp As TreeNode In TreeView1.Nodes
            Has = False
            Nhas = False

            For Each vrt As TreeNode In nExp.Nodes
                If vrt.Checked Then Has = True
                If Not vrt.Checked Then Nhas = True
            Next

            If Has And Nhas Then
                nExp.Expand()
            Else
                nExp.Collapse()
            End If
        Next
    End Sub

    Private Sub but_AlleAuf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AlleAuf.Click
        For Each nExp As TreeNode In TreeView1.Nodes
            nExp.Expand()
        Next
    End Sub

    Private Sub but_AlleZu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AlleZu.Click
        For Each nExp As TreeNode In TreeView1.Nodes
            nExp.Collapse()
        Next
    End Sub

    Private Sub but_RenditeRechnen_Click(sender As Object, e As EventArgs) Handles but_RenditeRechnen.Click
        RenditeRechnen()
    End Sub
    ''' <summary>
    ''' Weighted mean of the ticked leaves: 10,000 at 2 and 30,000 at 4 give (20,000 + 120,000) /
    ''' 40,000 = 3.5 %.
    ''' </summary>
    Private Sub RenditeRechnen()

        SummeRendite = 0
        SummeBetrag = 0
        SummeRxB = 0

        For Each nExp As TreeNode In TreeView1.Nodes
            RekNodes(nExp)
        Next

        Rendite = CDbl(SummeRxB) / SummeBetrag

        ' With nothing checked, SummeBetrag is 0 and 0/0 gives NaN, so the label and the gauge
        ' are given 0 instead.
        If Double.IsNaN(Rendite) Then
            Rendite = 0
        End If

        LabelRendite.Text = Format(Rendite, "#0.00") & "%"

        ' The gauge runs from 0 to 10 with 11 major ticks, one per whole percent.
        CircularGauge2.Scales.Item(0).Value = Rendite
        CircularGauge2.Scales.Item(0).MaxValue = 10
        CircularGauge2.Scales.Item(0).MinValue = 0
        CircularGauge2.Scales.Item(0).MajorTickCount = CircularGauge2.Scales.Item(0).MaxValue + 1
    End Sub

    ''' <summary>
    ''' Only reads the direct children of a category, so each asset counts once; the Decimal total
    ''' holds the value-times-return products.
    ''' </summary>
    Private Sub RekNodes(ByVal tn As TreeNode)
        For Each nExp As TreeNode In tn.Nodes
            If nExp.Checked = True Then
                Rendite = AusDB(CType(nExp.Tag, DataRowView).Row("Rendite"), 4)
                dBetrag = AusDB(CType(nExp.Tag, DataRowView).Row("wae_WertAktuell"), 4)
                SummeBetrag += dBetrag
                SummeRxB += dBetrag * Rendite
            End If
        Next
    End Sub

    ''' <summary>
    ''' The panel state is stored in M_Prog.EinstellungenAnzeigen, which Aufruf reads back on the
    ''' next opening.
    ''' </summary>
    Private Sub chk_Filter_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Filter.CheckedChanged
        Panel_Filter.Visible = chk_Filter.Checked
        AnzeigeImHeader()
        M_Prog.EinstellungenAnzeigen = chk_Filter.Checked
    End Sub

    Private Sub PictureBox_close_Click(sender As Object, e As EventArgs) Handles PictureBox_close.Click
        chk_Filter.Checked = False
    End Sub

    Private Sub LabelUEBS_MouseClick(sender As Object, e As MouseEventArgs) Handles LabelUEBS.MouseClick, PanelUEBS.MouseClick
        chk_Filter.Checked = Not chk_Filter.Checked
    End Sub

    ''' <summary>
    ''' Index 0 shows no name; otherwise the entry minus its last character (the person key) is
    ''' shown trimmed.
    ''' </summary>
    Public Sub AnzeigeImHeader()
        If Com_Pers.SelectedIndex = 0 Then
            Lbl_Name.Visible = False
            Lbl_Name.Text = ""
        Else
            Lbl_Name.Visible = True
            Lbl_Name.Text = Trim(Microsoft.VisualBasic.Left(Com_Pers.Text, Com_Pers.Text.Length - 1))
        End If
    End Sub

    ''' <summary>
    ''' The choice is stored globally before reloading; during setup Aktualisieren does nothing
    ''' because Aufruf loads the data itself.
    ''' </summary>
    Private Sub Com_Pers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Com_Pers.SelectedIndexChanged
        M_Prog.AnzeigeFuerPerson = Com_Pers.SelectedIndex
        Aktualisieren()
    End Sub

    Private Sub Aktualisieren()
        If Not Start Then
            DV = Nothing
            ' Rebuilding the tree discards the user's ticks; TreeView_Einlesen applies the default
            ' selection again.
            DV = oSLR.Get_Daten_Rendite(1, False, Microsoft.VisualBasic.Right(Com_Pers.Text, 1), False, Nothing)
            TreeView_Einlesen()
            RenditeRechnen()
        End If
    End Sub

    Private Sub but_Hilfe_Click(sender As Object, e As EventArgs) Handles but_Hilfe.Click
        Help.ShowHelp(Me, M_Prog.HilfePfad, "gesamtrendite.htm")
    End Sub

    Private Sub but_Report_Rendite_Click(sender As Object, e As EventArgs) Handles but_Report_Rendite.Click
        Dim o As New Class_RLV
        ' Differs from the design button only in the first argument, 2 here and 1 there.
        o.Report_Rendite(2, 1, False, AnzeigeFuerPerson)
        o = Nothing
    End Sub

    Private Sub but_Report_Rendite_Design_Click(sender As Object, e As EventArgs) Handles but_Report_Rendite_Design.Click
        Dim o As New Class_RLV
        o.Report_Rendite(1, 1, False, AnzeigeFuerPerson)
        o = Nothing
    End Sub

    ''' <summary>
    ''' Compares the family names of the installed fonts exactly with the given name.
    ''' </summary>
    Private Function SystemFontExists(ByVal Schriftname As String) As Boolean
        Using fc As New Drawing.Text.InstalledFontCollection
            Return fc.Families.Any(Function(f) f.Name = Schriftname)
        End Using
    End Function

End Class
